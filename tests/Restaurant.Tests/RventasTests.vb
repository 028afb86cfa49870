Imports System.Globalization
Imports System.Threading
Imports MySql.Data.MySqlClient
Public Class RventasTests
    Implements IDisposable
    ' Preparar switches the thread to es-VE; each test gives back the culture it found.
    Private ReadOnly Antes As CultureInfo = Thread.CurrentThread.CurrentCulture
    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.CurrentThread.CurrentCulture = Antes
    End Sub

    Private Shared ReadOnly D1 As New Date(2001, 1, 20)
    Private Shared ReadOnly D2 As New Date(2001, 1, 21)

    Private Shared Sub Sql(texto As String)
        Using cn As New MySqlConnection(CadenaConexion(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal)), cmd As New MySqlCommand(texto, cn)
            cn.Open() : cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' Documents of two days: FCT 116 (base 100 + tax 16) at 09:00 on D1; FCT 58 (base 50) at 15:00, NCD 23.20
    ' (base 20), PAG 30 and COB 40 on D2; all at rate 10 (fameri), each with its SHA-256 check of "fpedid_ftotal".
    Private Shared Function Preparar() As RventasNew
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-VE")
        UseTestDatabase()
        Mone.Length = 0 : Mone.Append("Bs") : Monex1.Length = 0 : Monex1.Append("USD") : decTot = 2 : Iva1 = 16
        Sql("DELETE FROM ventas WHERE fdate BETWEEN '2001-01-20' AND '2001-01-21';" &
            "INSERT INTO ventas (fdate,fhora,ftipo,fpedid,fnumero,fclienten,fcondicion,ftotal,fbase1,fiva1,fameri,fequipo,fuser,ftransporte) VALUES " &
            "('2001-01-20','09:00','FCT',9001,'F1','Ana','CONTADO',116,100,16,10,'CAJA1','admin','Mesa')," &
            "('2001-01-21','15:00','FCT',9002,'F2','Luis','CREDITO',58,50,8,10,'CAJA2','admin','Barra')," &
            "('2001-01-21','16:00','NCD',9003,'N1','Ana','CONTADO',23.20,20,3.20,10,'CAJA1','admin','Mesa')," &
            "('2001-01-21','17:00','PAG',9004,'P1','Eva','CONTADO',30,0,0,10,'CAJA1','admin','')," &
            "('2001-01-21','18:00','COB',9005,'C1','Luis','CONTADO',40,0,0,10,'CAJA1','admin','');" &
            "UPDATE ventas SET fdetallepago=SHA2(CONCAT(fpedid,'_',ftotal),256) WHERE fdate BETWEEN '2001-01-20' AND '2001-01-21'")
        Return New RventasNew()
    End Function

    Private Shared Function Cargar(f As RventasNew, desde As Date, hasta As Date, periodo As String, moneda As String, Optional criterio As String = "Todos", Optional caja As String = "Todos", Optional h1 As String = "", Optional h2 As String = "") As Integer
        f.CargarRepDocs("Todos", caja, CStr(desde), CStr(hasta), periodo, criterio, h1, h2, "", False, False, moneda, 0)
        Return f.Db1.Rows.Count
    End Function

    <Fact>
    Public Sub TotalsFollowThePeriodAndTheCurrency()
        Dim f = Preparar()
        Assert.Equal(1, Cargar(f, D1, D1, "EL DIA", "Bs"))
        Assert.Equal(My_Formati(100, 2, 1), f.LblCampo1.Text)         ' invoiced base
        Assert.Equal(5, Cargar(f, D1, D2, "POR RANGO", "Bs"))
        Assert.Equal(My_Formati(150, 2, 1), f.LblCampo1.Text)
        Assert.Equal(My_Formati(20, 2, 1), f.LblCampo3.Text)          ' credit notes
        Assert.Equal(My_Formati(130, 2, 1), f.lte3.Text)              ' fiscal base: 150 - 20
        Assert.Equal(My_Formati(40, 2, 1), f.LblCampo5.Text)          ' collections (COB)
        Assert.Equal(My_Formati(30, 2, 1), f.LblCampo6.Text)          ' other income (PAG)
        Assert.Equal(5, Cargar(f, D1, D2, "POR RANGO", "USD"))        ' divided by the row's rate 10
        Assert.Equal(My_Formati(15, 2, 1), f.LblCampo1.Text)
        Assert.Equal(My_Formati(11.6, 2, 1), f.Db1.Item(8, 4).Value)
    End Sub

    <Fact>
    Public Sub QueryFiltersByCriterionStationAndHours()
        Dim f = Preparar()
        f.TxtCriterio.Text = "NCD"
        Assert.Equal(1, Cargar(f, D1, D2, "POR RANGO", "Bs", "Documento Tipo"))
        Assert.Equal(1, Cargar(f, D1, D2, "POR RANGO", "Bs", caja:="CAJA2"))
        f.lstam.Text = "AM" : f.lstpm.Text = "PM"
        Assert.Equal(0, Cargar(f, D1, D1, "EL DIA", "Bs", h1:="10:00", h2:="12:00"))   ' 09:00 AM is before 10:00 AM
        Assert.Equal(1, Cargar(f, D1, D1, "EL DIA", "Bs", h1:="06:00", h2:="12:00"))
        f.TxtCriterio.Text = "57,5"
        Assert.Equal(2, Cargar(f, D1, D2, "POR RANGO", "Bs", "Monto Determinado"))
    End Sub

    ' Fails if the printed document list takes the date cell's raw value (date and time) instead of the date the grid shows.
    <Fact>
    Public Sub PrintedListShowsTheDateAsTheGridDoes()
        Dim f = Preparar()
        Cargar(f, D1, D1, "EL DIA", "Bs")
        Dim p As New OpcionPrint
        Dim t As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each w As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList
                                   w.Close()
                               Next
                           End Sub
        t.Start()
        p.MadeReportPrinted(False, f.Db1, 0, "Listado de documentos", "", 8, 8, False, {0, 1}, {60, 30}, {0, 60}, {0, 0}, {"", ""}, {60, 30}, 0, True)
        t.Stop()
        Assert.Equal("20/01/2001", p.Celda(0, 0))
    End Sub

    ' Fails if Desde and Hasta show no date (Mono draws a Custom format without CustomFormat as nothing).
    <Fact>
    Public Sub RangePickersShowTheirDates()
        Dim f = Preparar()
        f.Show()
        f.Date1.Value = New Date(2026, 1, 20) : f.Date2.Value = New Date(2026, 1, 21)
        Assert.Equal({"20/01/2026", "21/01/2026"}, {f.Date1.Text, f.Date2.Text})
        f.Close()
    End Sub

    <Fact>
    Public Sub TamperCheckFlagsAnAlteredRow()
        Dim f = Preparar()
        Sql("UPDATE ventas SET ftotal=999 WHERE fpedid=9002 AND fdate='2001-01-21'")
        Dim aviso As Boolean
        Dim t As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each w As Form In Application.OpenForms.Cast(Of Form).ToList
                                   If w.Text.StartsWith("Intrusión") Then aviso = True : w.Close()
                               Next
                           End Sub
        t.Start()
        Cargar(f, D1, D2, "POR RANGO", "Bs")
        t.Stop()
        Dim estados = f.Db1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(2).Value & ":" & r.Cells(37).Value).ToList
        Assert.Contains("9002:Alterado", estados)
        Assert.Equal(4, estados.Where(Function(s) s.EndsWith(":OK")).Count)
        Assert.True(aviso)
    End Sub

    <Fact>
    Public Sub CollectionsReportSplitsCobFromAbonosAndExportWritesTheRows()
        Dim f = Preparar()
        Cargar(f, D1, D2, "POR RANGO", "Bs")
        Assert.True(f.Otr_ReportedeCobranza(0))
        Assert.Equal("C1", Restaurant.My.MyProject.Forms.Lreports.Dbh.Item(1, 0).Value)
        Assert.Equal(1, Restaurant.My.MyProject.Forms.Lreports.Dbh.RowCount)
        Assert.True(f.Otr_ReportedeCobranza(1))                       ' Abonos are the PAG documents
        Assert.Equal("P1", Restaurant.My.MyProject.Forms.Lreports.Dbh.Item(1, 0).Value)
        Sql("UPDATE ventas SET fvence='2001-02-20' WHERE fpedid=9002")
        Assert.True(f.Otr_ReporteVentasaCredito())                    ' the credit sale F2 with its due date
        Assert.Equal(New Date(2001, 2, 20), Restaurant.My.MyProject.Forms.Lreports.Dbh.Item(6, 0).Value)
        Dim archivo As String = IO.Path.GetTempFileName() & ".csv"
        Assert.True(ExportarReporteS(f.Db1, "t", archivo, "", vbTab, False))
        Dim lineas = IO.File.ReadAllLines(archivo)
        Assert.Equal(6, lineas.Length)                                 ' headers + 5 documents
        Assert.Contains("""F2"";", String.Join("", lineas))
    End Sub

    <Fact>
    Public Sub SalesByPlaceSubtractCreditNotes()
        Preparar()
        Assert.True(New ReportsAll().Rep_PorLugares(CStr(D1), CStr(D2)))
        Dim mesa = Restaurant.My.MyProject.Forms.Lreports.Dbh.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value = "Mesa")
        Assert.Equal(My_Formati(92.8, 2, 1), mesa.Cells(7).Value)     ' 116 - 23.20
        Assert.Equal(2, Restaurant.My.MyProject.Forms.Lreports.Dbh.RowCount)                         ' Mesa, Barra (PAG/COB are not sales)
    End Sub

    ' Fails if the customer picked in "Buscar Mediante Listado" does not reach the criterion that Consultar reads.
    <Fact>
    Public Sub CustomerPickedFromTheListFillsTheCriterion()
        Dim f = Preparar()
        Sql("DELETE FROM clientes WHERE crif='V-9001'; INSERT INTO clientes (crif,cnombre) VALUES ('V-9001','ANA LISTA'); UPDATE ventas SET fclienterif='V-9001' WHERE fpedid=9001")
        f.Show() : f.lblCriterio.Text = "Cliente"
        f.TlFiltros.PerformClick()
        Dim lista = Restaurant.My.MyProject.Forms.ListaClientes
        lista.TextBox1.Text = "ANA LISTA"
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lista.Db1, {New DataGridViewCellEventArgs(0, 0)})
        Assert.Equal("V-9001", f.TxtCriterio.Text)
        Assert.Equal(1, Cargar(f, D1, D2, "POR RANGO", "Bs", "Cliente"))
        f.Close()
    End Sub

    ' Fails if a sale's global discount is also stored in its lines: 2 x 10 at 16 % + 5 exempt, 10 % off, charged in
    ' Pagos, must give the sale's discount and total in the items report, sub-total less discount in the product
    ' summary and in the department report, whose current cost totals are stock times cost.
    <Fact>
    Public Sub GlobalDiscountCountsOnceInTheReports()
        Dim f = Preparar()
        Dim fr = Restaurant.My.MyProject.Forms
        Iva4 = 0 : LosMediosCobros.Length = 0 : LosMediosCobros.Append("111111111111")
        Sql("DELETE FROM ventas WHERE fdate='2001-01-22'; DELETE FROM docventas WHERE dv_dateseals='2001-01-22'; UPDATE dailydat SET dfecha1='2001-01-22' WHERE ddecovi=10;" &
            "REPLACE INTO productos (pcode,pdescribe,pventa1,piva,pcosto,pexiste,pdepaid) VALUES ('TD1','Uno',10,1,4,5,1),('TD2','Dos',5,0,2,5,1)")
        fr.main.LblFecaja.Text = "22/01/2001"
        AbrirCuentaPLace(True, DevTiposPuestosINT("R"), 0, 0)
        fr.ventas.AgregarProducto("TD1", 2) : fr.ventas.AgregarProducto("TD2", 1)
        fr.ventas.Lblprd.Text = 10 : fr.ventas.AutosumaFac()
        fr.Pagos.IClonInf() : fr.Pagos.Show()
        fr.Pagos.txtrifcaja.Text = "V-7777" : fr.Pagos.txtnombrecaja.Text = "Cliente Prueba"
        fr.Pagos.rbexacto.Checked = True : fr.Pagos.LblUltimoPago.Tag = 1 : fr.Pagos.btncash.PerformClick()
        fr.Pagos.FacturarLegal(0)
        Assert.Equal(1, Cargar(f, New Date(2001, 1, 22), New Date(2001, 1, 22), "EL DIA", "Bs"))
        f.Mnuseeproductos.PerformClick()
        Assert.Equal(My_Formati(25, 2, 1), fr.Lreports.lblp3.Text)      ' sub-total
        Assert.Equal(My_Formati(2.5, 2, 1), fr.Lreports.lblp4.Text)     ' the sale's discount, once
        Assert.Equal(My_Formati(25.38, 2, 1), fr.Lreports.lblp6.Text)   ' the sale's total: 18 + 2.88 + 4.50
        f.TodoToolStripMenuItem.PerformClick()
        Assert.Equal(My_Formati(22.5, 2, 1), fr.Lreports.lblp3.Text)
        Assert.Equal(My_Formati(20, 2, 1), fr.Lreports.lblp5.Text)     ' current cost: stock left times cost, 3 x 4 + 4 x 2
        f.DepartamentosToolStripMenuItem.PerformClick()
        Assert.Equal(My_Formati(20, 2, 1), fr.Lreports.lblp5.Text)
        Assert.True(New ReportsAll().Inf_DepMarProv_diario("Itempo", 0))
        Assert.Equal(My_Formati(22.5, 2, 1), fr.Lreports.lblp2.Text)
    End Sub
End Class
