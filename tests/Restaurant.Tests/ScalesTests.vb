Imports System.IO
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
''' <summary>
''' Scales: Balanzas_all against two network-scale stand-ins, which must be running:
'''   dotnet run --project stubs/scale -- 127.0.0.1 &amp;   dotnet run --project stubs/scale -- 127.0.0.2 &amp;
''' and the Departamentos / BalStreCon jobs on restaurant_test.
''' </summary>
Public Class ScalesTests
    ''' <summary>
    ''' xUnit creates a new instance of the class for each test, so every test gets its own
    ''' Balanzas_all, built after the constructor has reset the paths.
    ''' </summary>
    Private ReadOnly Nf As Balanzas_all

    Public Sub New()
        ' The connection globals are set first, so the Sql helper and all database reads in these
        ' tests use the test schema.
        UseTestDatabase()
        Dim dir = Path.Combine(Path.GetTempPath(), "scales_t")
        ' Deleting scales_t with its contents gives each test an empty temporary folder. PLU files
        ' read back by a test therefore come from that test's own sends.
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
        ' RutaMain is cleared and appended in place rather than reassigned, with a trailing "/"
        ' added. Empfolder is emptied in the same statement.
        RutaMain.Clear().Append(dir & "/") : Empfolder = ""
        ' Balanzas_all is constructed only after RutaMain and Empfolder hold their test values.
        Nf = New Balanzas_all
    End Sub

    ''' <summary>
    ''' Opens its own connection for each call and runs the whole text as one non-query. Callers
    ''' pass several semicolon-separated statements at once, and DBGlobal must already be set.
    ''' </summary>
    Private Shared Sub Sql(texto As String)
        Using cn As New MySqlConnection("server=127.0.0.1;database=" & DBGlobal & ";user id=restaurant;password=restaurant"), cmd As New MySqlCommand(texto, cn)
            cn.Open() : cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>A grid laid out like BalStreCon.Db1 (Código, Producto, Departamento, ID Dep, Precio, "", Tipo, KeyAcces).</summary>
    Private Shared Function ListaPlu() As DataGridView
        ' Without the extra new-row placeholder, the grid holds exactly the two rows added below.
        Dim g As New DataGridView With {.AllowUserToAddRows = False}
        ' The columns are named "0" to "7" and matter only by position.
        For c = 0 To 7 : g.Columns.Add(CStr(c), CStr(c)) : Next
        ' The price 12.5 becomes "1250" and the department id "3" becomes the last field of the
        ' expected file line.
        g.Rows.Add("100", "Queso blanco ñ", "Charcutería", "3", 12.5, "", "KG", 1)
        g.Rows.Add("2001", "Pan canilla", "Panadería", "4", 0.125, "", "UNI", 2)
        Return g
    End Function

    <Fact>
    Public Sub PriceInScaleUnitsFollowsTheDecimalsCode()
        Assert.Equal("1250", Balanzas_all.PrecioBalanza(12.5, 0))   ' 0: two decimals
        Assert.Equal("13", Balanzas_all.PrecioBalanza(12.5, 1))     ' 1: none, half away from zero
        Assert.Equal("125", Balanzas_all.PrecioBalanza(12.5, 2))    ' 2: one decimal
        ' 0.125 × 100 = 12.5 rounds away from zero to 13. 9.99 × 10 = 99.9 rounds up to 100.
        ' Rounding happens after scaling.
        Assert.Equal("13", Balanzas_all.PrecioBalanza(0.125, 0))
        Assert.Equal("100", Balanzas_all.PrecioBalanza(9.99, 2))
    End Sub

    <Fact>
    Public Sub PluListSentToTwoScalesIsReadBackEqual()
        ' Each expected line is code, name, scale-unit price, type and department id, separated by
        ' tabs. The "ñ" must survive the round trip unchanged.
        Dim esperado = {"100" & vbTab & "Queso blanco ñ" & vbTab & "1250" & vbTab & "KG" & vbTab & "3", "2001" & vbTab & "Pan canilla" & vbTab & "13" & vbTab & "UNI" & vbTab & "4"}
        For Each ip In {"127.0.0.1", "127.0.0.2"}
            ' For each reachable address, the send returns 1 and the read-back returns 2. The file
            ' for that address is then checked below.
            Assert.Equal(1, Nf.EnviarListadosPlu(Balanzas_all.ModeloRed, ip, ListaPlu(), "Caja", 0, 0))
            Assert.Equal(2, Nf.RecibirFromPlu(Balanzas_all.ModeloRed, ip))
        Next
        ' Each address has its own file, so reading from the second scale does not overwrite the
        ' first.
        Assert.Equal(esperado, File.ReadAllLines(Balanzas_all.RutaPlu() & "PLU_127.0.0.2.txt"))
        Assert.Equal(esperado, File.ReadAllLines(Balanzas_all.RutaPlu() & "PLU_127.0.0.1.txt"))
        ' An address with nothing listening gives 0 instead of an exception.
        Assert.Equal(0, Nf.EnviarListadosPlu(Balanzas_all.ModeloRed, "127.0.0.3", ListaPlu(), "Caja", 0, 0))  ' no scale there
    End Sub

    <Fact>
    Public Sub HotKeysSentAreReadBackInKeyOrder()
        Dim teclas As New DataGridView With {.AllowUserToAddRows = False}
        teclas.Columns.Add("0", "Codigo") : teclas.Columns.Add("1", "Producto")
        ' The rows are added with 2001 before 100, not sorted by code. The read-back must
        ' therefore keep the sent order.
        teclas.Rows.Add("2001", "Pan canilla") : teclas.Rows.Add("100", "Queso blanco")
        Assert.Equal(1, Nf.PredefinirHotKeys(Balanzas_all.ModeloRed, "127.0.0.1", teclas))
        ' A placeholder row replaces the sent ones, so the read must remove "9" for the two cells
        ' below to match.
        teclas.Rows.Clear() : teclas.Rows.Add("9", "viejo")
        Assert.Equal(2, Nf.RecibirLoadHotKeys(Balanzas_all.ModeloRed, "127.0.0.1", teclas))
        Assert.Equal({"2001", "100"}, {teclas.Item(0, 0).Value, teclas.Item(0, 1).Value})
    End Sub

    <Fact>
    Public Sub FileModelWritesThePluFileAndNeverUsesTheNetwork()
        ' Only the network model passes the options check and connects.
        Assert.True(Nf.CheckValidarCheckOptions(Balanzas_all.ModeloRed))
        Assert.False(Nf.CheckValidarCheckOptions(Balanzas_all.ModeloArchivo))
        Assert.True(Nf.VerificarConection(Balanzas_all.ModeloRed, "127.0.0.1"))
        Assert.False(Nf.VerificarConection(Balanzas_all.ModeloArchivo, "127.0.0.1"))   ' a scale listens, but this model has no IP
        ' The expected price "0" is what PrecioBalanza gives 0.125 under code 1. The network sends
        ' passed 0 here and got "13".
        Assert.Equal(1, Nf.EnviarListadosPlu(Balanzas_all.ModeloArchivo, "0", ListaPlu(), "No Aplica", 1, 0))
        Assert.Equal("2001" & vbTab & "Pan canilla" & vbTab & "0" & vbTab & "UNI" & vbTab & "4", File.ReadAllLines(Balanzas_all.RutaPlu() & "PLU.txt")(1))
        ' Reading from the file model gives 0 even though a scale is listening.
        Assert.Equal(0, Nf.RecibirFromPlu(Balanzas_all.ModeloArchivo, "127.0.0.1"))
    End Sub

    <Fact>
    Public Sub DepartmentPickReturnsTheChosenIdOnlyToBalStreCon()
        ' The earlier delete lets the insert run again without duplicate keys. 9101 is the only
        ' dtipo 0 row of the three.
        Sql("DELETE FROM departamentos WHERE did BETWEEN 9101 AND 9103; INSERT INTO departamentos (did, dnombre, dtipo) VALUES (9101,'Charcuteria T',0),(9102,'Quesos T',1),(9103,'Embutidos T',1)")
        ' Resetting the tag to 0 means a later 9102 can only come from Elegir.
        Restaurant.My.MyProject.Forms.BalStreCon.Label6.Tag = 0
        Dim d As New Departamentos
        d.lblllamada.Text = 7 : d.IniciaLocal(1) : d.Show()
        Dim nombres = d.Db1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToList
        Assert.Contains("Quesos T", nombres) : Assert.DoesNotContain("Charcuteria T", nombres)   ' sub-departments only
        ' The row is found by name, since the order of departments in the grid is not fixed.
        d.Db1.CurrentCell = d.Db1.Rows(nombres.IndexOf("Quesos T")).Cells(0)
        d.Elegir()
        Assert.Equal(9102, Val(Restaurant.My.MyProject.Forms.BalStreCon.Label6.Tag))
        d = New Departamentos
        d.lblllamada.Text = 0 : d.IniciaLocal(0) : d.Show()
        d.Db1.CurrentCell = d.Db1.Rows(0).Cells(0)
        d.Elegir()                                                      ' from main: nothing goes back
        Assert.Equal(9102, Val(Restaurant.My.MyProject.Forms.BalStreCon.Label6.Tag))
    End Sub

    <Fact>
    Public Sub ListByDepartmentKeepsItsKgProductsWithNumericShortCodes()
        ' Of these six products, only 7001 and 7002 are KG, in 9201, with a four-digit numeric
        ' code. The assertion expects exactly those two. Each of the others tests one exclusion:
        ' 7003 is UNI, 7004 is in another department, E2E1 is not numeric and 1234567 has seven
        ' digits.
        Sql("DELETE FROM productos WHERE pcode IN ('7001','7002','7003','7004','E2E1','1234567'); DELETE FROM departamentos WHERE did IN (9201,9202);" &
            "INSERT INTO departamentos (did,dnombre,dtipo) VALUES (9201,'Carnes T',0),(9202,'Frutas T',0);" &
            "INSERT INTO productos (pcode,pdescribe,pdepartamento,pdepaid,pmedida,pventa1) VALUES ('7001','Lomo','Carnes T',9201,'KG',12.5),('7002','Costilla','Carnes T',9201,'KG',8)," &
            "('7003','Pollo','Carnes T',9201,'UNI',5),('7004','Fresa','Frutas T',9202,'KG',3),('E2E1','Chuleta','Carnes T',9201,'KG',9),('1234567','Bistec','Carnes T',9201,'KG',9)")
        ' PerformClick below blocks while dialogs are open. This WinForms timer ticks on the UI
        ' thread inside their message loop, so it is what answers them.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()   ' answers Yes to the message boxes and picks department 9201
                               ' OpenForms is copied with ToList, because Elegir and setting
                               ' DialogResult close forms while the loop runs.
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                   If TypeOf f Is Departamentos Then
                                       Dim d = CType(f, Departamentos)
                                       d.Db1.CurrentCell = d.Db1.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(0).Value) = 9201).Cells(0) : d.Elegir()
                                   ElseIf f.Modal Then
                                       f.DialogResult = DialogResult.Yes
                                   End If
                               Next
                           End Sub
        t.Start()
        Dim b = Restaurant.My.MyProject.Forms.BalStreCon
        ' The timer is stopped as soon as the click returns, so it cannot act on forms opened
        ' later.
        b.Show() : b.PorDepartamentoToolStripMenuItem.PerformClick() : t.Stop()
        ' Only the two KG products of 9201 remain, in this order.
        Assert.Equal({"7001", "7002"}, b.Db1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
        b.Close()
    End Sub

    <Fact>
    Public Sub ListSavedOnProfile1ComesBackOnReopenProfileSwitchAndLastList()
        Sql("DELETE FROM productos WHERE pcode IN ('9110','9111'); INSERT INTO productos (pcode, pdescribe, pdepartamento, pdepaid, pmedida, pventa1) VALUES ('9110','Lomo T','Perfil T',9301,'KG',10),('9111','Pernil T','Perfil T',9301,'KG',20)")
        Dim b As New BalStreCon
        b.Show()
        ' Each call adds one product to Db1, which is what Close then saves under profile 1.
        b.BuscarProductoAqui("9110") : b.BuscarProductoAqui("9111")
        b.Close()                                                          ' the list is kept under profile 1
        Assert.True(File.Exists(Balanzas_all.RutaPlu() & "ibalNous1341.dat"))
        b = New BalStreCon
        ConRespuestas(Sub() b.Show())                                      ' "¿Desea actualizar los precios del listado?"
        Assert.Equal(2, b.Db1.Rows.Count)
        ' Profile 2 has no saved list, so switching to it empties the grid, and profile 1 reloads
        ' both rows.
        ConRespuestas(Sub() b.PerfilDeDatos2ToolStripMenuItem.PerformClick())
        Assert.Equal(0, b.Db1.Rows.Count)
        ConRespuestas(Sub() b.PerfilDeDatos1ToolStripMenuItem.PerformClick())
        Assert.Equal(2, b.Db1.Rows.Count)
        b.Db1.Rows.Clear()
        ' The grid is emptied first, so the two codes here can only come from the last template
        ' sent to the scales.
        b.UltimaPlantillaDeProductosEnviadosABalanzasToolStripMenuItem.PerformClick()
        Assert.Equal({"9110", "9111"}, b.Db1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
        b.Db1.Rows.Clear() : b.Close()
    End Sub

    ' Fails if on the unlicensed copy the price refresh of the list or of the hot keys gives back a name the listing
    ' hides (past its first five query rows, a skipped non-numeric code among them), or if the counts keep the old
    ' rows after a profile switch, an added hot key or a new hot-key list.
    <Fact>
    Public Sub RefreshKeepsTheUnlicensedLimitAndCountsFollowTheRows()
        ' As a string, '00942A' sorts between '00942' and '00943', so the BETWEEN delete also
        ' removes it on reruns.
        Sql("DELETE FROM productos WHERE pcode BETWEEN '00941' AND '00946'; INSERT INTO productos (pcode, pdescribe, pdepartamento, pdepaid, pmedida, pventa1) VALUES " &
            "('00941','Chorizo 1','Carnes T',9401,'KG',1),('00942','Chorizo 2','Carnes T',9401,'KG',1),('00942A','Chorizo 2A','Carnes T',9401,'KG',1),('00943','Chorizo 3','Carnes T',9401,'KG',1)," &
            "('00944','Chorizo 4','Carnes T',9401,'KG',1),('00945','Chorizo 5','Carnes T',9401,'KG',1),('00946','Chorizo 6','Carnes T',9401,'KG',1)")
        ' The flags are set before BalStreCon is created.
        Ltrue = False : LdemoX = 0
        Dim b As New BalStreCon
        b.Show()
        ConRespuestas(Sub() b.ListadoConTodosLosProductosEnKGYUNIToolStripMenuItem.PerformClick())
        ' Each row becomes "name|column 2" for Db1 and "name|" for the hot keys. A refresh that
        ' unmasks a name, or changes the column, alters the list.
        Dim Filas = Function(g As DataGridView) g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value & "|" & If(g Is b.Db1, r.Cells(2).Value, "")).ToList
        Dim listado = Filas(b.Db1), teclas = Filas(b.Dbhotkey)
        ' The query yields 00941, 00942, 00942A, 00943, 00944 and 00945. 00942A is skipped as
        ' non-numeric, so 00945 is the sixth query row but grid index 4, and its name is masked.
        Assert.Equal("00945", b.Db1.Item(0, 4).Value)
        Assert.StartsWith("Debe activar el Producto|Demo", listado(4))
        ' These two clicks refresh the prices of the list and then of the hot keys. Both lists
        ' must stay equal to the captures taken before.
        b.tlupateplu.PerformClick() : b.tlupdatecom.PerformClick()
        Assert.Equal(listado, Filas(b.Db1))
        Assert.Equal(teclas, Filas(b.Dbhotkey))
        ' Adding a hot key from the selected row must make Label7 count the current Dbhotkey rows.
        b.Db1.CurrentCell = b.Db1.Rows(0).Cells(0) : b.Seleccionar(0) : ConRespuestas(Sub() b.tlcrearacc.PerformClick())
        Assert.Equal(b.Dbhotkey.RowCount & " Accesos directos Listados para Registrar en Balanzas", b.Label7.Text)
        ' Starting a new hot-key list restores the plain title.
        ConRespuestas(Sub() b.ToolStripDropDownButton1.PerformClick())
        Assert.Equal("Lista de Accesos Directos a Registrar en Balanzas", b.Label7.Text)
        ' A profile switch must reset both labels to their titles without counts.
        ConRespuestas(Sub() b.PerfilDeDatos2ToolStripMenuItem.PerformClick())
        Assert.Equal({"Listado de Productos a Registrar en Balanza", "Lista de Accesos Directos a Registrar en Balanzas"}, {b.Label6.Text, b.Label7.Text})
        b.Db1.Rows.Clear() : b.Close()
    End Sub

    <Fact>
    Public Sub ListRefreshUpdatesPricesAndMarksMissingProducts()
        Sql("DELETE FROM productos WHERE pcode IN ('9100','9101'); INSERT INTO productos (pcode, pdescribe, pdepartamento, pdepaid, pmedida, pventa1) VALUES ('9100','Jamon T','Charcuteria T',9101,'KG',10),('9101','Salami T','Charcuteria T',9101,'KG',20)")
        ' YesIva is set before the form is built.
        YesIva = True
        Dim b As New BalStreCon
        b.Show()
        b.BuscarProductoAqui("9100") : b.BuscarProductoAqui("9101")
        Assert.Equal(2, b.Db1.Rows.Count)
        ' The price change and the deletion happen behind the open form, so only the refresh can
        ' pick them up.
        Sql("UPDATE productos SET pventa1=11 WHERE pcode='9100'; DELETE FROM productos WHERE pcode='9101'")
        b.tlupateplu.PerformClick()
        ' Column 4 holds the new price formatted with My_Formati. Column 0 of the removed product
        ' becomes "?".
        Assert.Equal(My_Formati(11, decTot, 1), b.Db1.Item(4, 0).Value)
        Assert.Equal("?", b.Db1.Item(0, 1).Value)
        b.Close()
    End Sub
End Class
