''' <summary>
''' Financial and administrative reports: Rfinanciero's payments and totals by method, BalanceEmpresa's
''' day figures, both in the day's mail (SMTP stand-in on 127.0.0.1:2525 writing /tmp/smtp-mails), the places'
''' life report against the by-place report, and the 48-hour check of open places.
''' </summary>
Public Class ReportsFinancialTests
    Implements IDisposable
    Private Shared ReadOnly Formas As Global.Restaurant.My.MyProject.MyForms = Global.Restaurant.My.MyProject.Forms
    Private ReadOnly culturaAntes As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Private ReadOnly diaAntes As Object
    Private Const Dia As String = "03/03/2032"
    Private Shared ReadOnly D As New Date(2032, 3, 3)
    Private Const Borrar As String = "DELETE FROM ventas WHERE fpedid BETWEEN 880001 AND 880005; DELETE FROM ispagos WHERE sidped BETWEEN 880001 AND 880005;" &
        "DELETE FROM deudasupplierlist WHERE ldocnumber='RF-P'; DELETE FROM npide WHERE nmesa=97; DELETE FROM informes WHERE clave='03-03-2032'"

    ' Invoices of 30 (cash 50, change 20) and 40 (debit card, 1 USD at 40), a credit note of 11,60 and a credit
    ' invoice of 20 still owed, all at "Rapida", from 10:00 AM to 08:30 PM; a voided cash invoice of 30; a supplier
    ' document of 10 USD at 40 with 2,50 paid and an expense of 8. The business day is 03/03/2032.
    Public Sub New()
        UseTestDatabase()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-VE")
        Mone.Length = 0 : Mone.Append("Bs.") : Monex1.Length = 0 : Monex1.Append("USD") : decTot = 2 : Vmonexa1 = 40
        diaAntes = Consultar("SELECT dfecha1 FROM dailydat WHERE ddecovi=10")
        Consultar(Borrar & "; UPDATE dailydat SET dfecha1=@p0 WHERE ddecovi=10;" &
            "INSERT INTO ventas (fdate,fhora,ftipo,fpedid,fnumero,fclienten,ftotal,ftransporte) VALUES (@p0,'10:00:00 AM','FCT',880001,'RF-1','ANA',30,'Rapida'),(@p0,'08:30:00 PM','FCT',880002,'RF-2','LUIS',40,'Rapida'),(@p0,'12:00:00 PM','NCD',880003,'RF-3','ANA',11.6,'Rapida')," &
            "(@p0,'09:00:00 AM','FCT',880005,'RF-5','ANULADO',30,'Rapida');" &
            "INSERT INTO ventas (fdate,fhora,ftipo,fpedid,fnumero,fclienten,ftotal,ftransporte,fcondicion,fpco) VALUES (@p0,'01:00:00 PM','FCT',880004,'RF-4','LUIS',20,'Rapida','CREDITO',20);" &
            "UPDATE ventas SET fdetallepago=SHA2(CONCAT(fpedid,'_',ftotal),256) WHERE fpedid BETWEEN 880001 AND 880005;" &
            "INSERT INTO ispagos (sidped,stipodoc,sdeta,smoneda,smontoa,smontob,stcambio,sref,stipopago,sdatepay,sdebehaber) VALUES " &
            "(880001,0,'Efectivo',0,50,50,1,'',1,@p0,0),(880001,0,'Cambio',0,20,20,1,'',1,@p0,1),(880002,0,'Tarjeta de Débito',1,40,1,40,'REF-77',2,@p0,0),(880005,0,'Efectivo',0,30,30,1,'',1,@p0,0);" &
            "INSERT INTO deudasupplierlist (lidcliente,ldocnumber,lfecha,ltotaldeuda,ltotalpagado,lmonedeuda,ltasacambio,lidtipodeuda) VALUES (1,'RF-P',@p0,10,2.5,1,40,1),(1,'RF-P',@p0,8,0,0,0,2)", D)
        Formas.main.LblFecaja.Text = Dia
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Consultar(Borrar & "; UPDATE dailydat SET dfecha1=@p0 WHERE ddecovi=10", diaAntes)
        Threading.Thread.CurrentThread.CurrentCulture = culturaAntes
    End Sub

    Private Shared Function Fila(g As DataGridView, i As Integer, ParamArray columnas() As Integer) As String
        Return String.Join("|", columnas.Select(Function(c) g.Item(c, i).Value))
    End Function

    ' Fails if the payments are not listed in the columns Espreports reads (1, 2, 3, 9, 20), change as money out,
    ' or if the totals by method and currency are wrong or count the voided invoice.
    <Fact>
    Public Sub ReporteFinancieroListsThePaymentsAndTotalsByMethod()
        Dim f As New Rfinanciero
        f.SetDatosIniciales("", "", Dia, Dia, "Reporte Financiero", 0, 0, 0, False, False)
        Assert.Equal(3, f.Dbcaja.RowCount)
        Assert.Equal("Efectivo|Bs.|50,00|50,00|", Fila(f.Dbcaja, 0, 1, 2, 3, 9, 20))
        Assert.Equal("Cambio|Bs.|-20,00|-20,00|", Fila(f.Dbcaja, 1, 1, 2, 3, 9, 20))
        Assert.Equal("Tarjeta de Débito|USD|1,00|40,00|REF-77", Fila(f.Dbcaja, 2, 1, 2, 3, 9, 20))
        Assert.Equal(3, f.DbTotalMedios.RowCount)
        Assert.Equal("Efectivo Bs.|50,00|50,00", Fila(f.DbTotalMedios, 1, 1, 2, 3))
        Assert.Equal("Tarjeta de Débito USD|1,00|40,00", Fila(f.DbTotalMedios, 2, 1, 2, 3))
        f.Dispose()
    End Sub

    ' Fails if RventasNew's "pagos vinculados" button does not open the financial report of the period it shows.
    <Fact>
    Public Sub PagosVinculadosOpensTheFinancialReportOfTheChosenPeriod()
        Dim r As New RventasNew
        For Each fecha In {D, D.AddDays(1)}
            r.Date1.Value = fecha : r.Date2.Value = fecha
            Dim filas As Integer = -1
            Dim t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   Dim f = Application.OpenForms.OfType(Of Rfinanciero).FirstOrDefault(Function(x) x.Modal)
                                   If f IsNot Nothing Then t.Stop() : filas = f.Dbcaja.RowCount : f.Close()
                               End Sub
            t.Start() : r.ToolStripButton2.PerformClick() : t.Stop()
            Assert.Equal(If(fecha = D, 3, 0), filas)
        Next
        r.Dispose()
    End Sub

    ' Fails if the day's mail lacks section 1 (payments, totals by method) or section 2 (the day's balance:
    ' sales collected (less the credit note) and owed, the supplier document paid and owed, the expense; Bs. and USD at 40).
    <Fact>
    Public Sub DayMailHoldsTheFinancialAndAdministrativeSections()
        MailServidor.Length = 0 : MailServidor.Append("127.0.0.1") : MailPuerto = 2525 : MailSSL = False
        MailDe.Length = 0 : MailDe.Append("programa@restaurant.test") : MailPara.Length = 0 : MailPara.Append("gerente@restaurant.test")
        ParamEmailSends.Length = 0 : ParamEmailSends.Append("1100000000")
        Dim correo As String = ReportsTests.CorreoRecibido(Sub() Call New Espreports().PrepararelCorreoaEnviar(True))
        Assert.Contains("Reportes Requeridos del " & Dia, correo)
        Assert.Contains("Reporte financiero Todos los movimientos", correo)
        Assert.Contains("REF-77", correo)
        Assert.Contains("Tarjeta de Débito USD", correo)
        Assert.Contains("Reporte Administrativo", correo)
        Assert.Contains("Ventas cobradas</td><td align='right'>58,40</td><td align='right'>1,46", correo)
        Assert.Contains("Documentos de proveedores pagados</td><td align='right'>-100,00", correo)
        Assert.Contains("Ventas a crédito por cobrar</td><td align='right'>20,00</td><td align='right'>0,50", correo)
        Assert.Contains("Documentos de proveedores por pagar</td><td align='right'>-300,00", correo)
        Assert.Contains("Gastos</td><td align='right'>-8,00", correo)
        Assert.Contains("<strong>-329,60</strong></td><td align='right'><strong>-8,24</strong>", correo)
    End Sub

    ' Fails if the places' life report adds the credit note instead of subtracting it (it must agree with
    ' the by-place report), does not give the first and last time, or if an account open more than 48 hours in npide is not seen.
    <Fact>
    Public Sub PlacesLifeAgreesWithByPlaceAndOldAccountsAreSeen()
        Assert.True(ReporteCicloVidaPuestos("03-03-2032"))
        Dim fila As String = Consultar("SELECT contenido FROM informes WHERE clave='03-03-2032' AND informe='ciclopuestos'").ToString.Split(vbLf).First(Function(l) l.StartsWith("Rapida"))
        Assert.True(New ReportsAll().Rep_PorLugares(Dia, Dia))
        Assert.Equal(78.4D, CDec(fila.Split(vbTab).Last))
        Assert.Equal({"10:00:00 AM", "08:30:00 PM"}, fila.Split(vbTab).Skip(2).Take(2))
        Assert.Equal(78.4D, CDec(Formas.Lreports.Dbh.Item(7, 0).Value))
        Consultar("INSERT INTO npide (nmesa, ntipoi, ncuenta, nabierta) VALUES (97, 0, 1, @p0)", Now.AddHours(-47))
        Assert.False(PeriodoDeVidaPuestosToLock())
        Consultar("UPDATE npide SET nabierta=@p0 WHERE nmesa=97", Now.AddHours(-49))
        Assert.True(PeriodoDeVidaPuestosToLock())
    End Sub
End Class
