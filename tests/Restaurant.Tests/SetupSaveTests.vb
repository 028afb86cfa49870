' Cambia la fila de configuración y los globales que leen otras pruebas: corre sola, después de las demás.
<CollectionDefinition("SetupSave", DisableParallelization:=True)>
Public Class SetupSaveCollection
End Class

<Collection("SetupSave")>
Public Class SetupSaveTests
    ' Falla si Salir guarda algo, si Guardar no escribe en las tablas lo que muestran los controles
    ' (texto, casilla, número, combo por índice, impuesto, moneda, equipo) o no recarga los globales,
    ' o si al abrir la pantalla no muestra lo guardado.
    <Fact>
    Public Sub SalirNoGuardaYGuardarEscribeRecargaYSeVeAlAbrir()
        UseTestDatabase()
        Dim equipo As String = YoSoy
        YoSoy = "PRUEBA-SETUP"
        CONF_LOCAL_Open()
        Assert.True(CargarSetupValues())
        Dim nombre As String = NombreEmpresa.ToString, cupon As Boolean = YesCupon, mesas As Integer = MaxMesas,
            credito As Integer = IlimiteCredit, contri As Boolean = IsContribuyente, agente As Boolean = IsAgenteRetIva,
            envios As String = ParamEmailSends.ToString, tasa3 As Double = Iva3, moneb As String = Monex2.ToString
        Try
            Dim f As New setup
            f.Show()
            Assert.Equal(nombre, f.txtnameenpresa.Text)
            Assert.Equal(tasa3.ToString, f.txtiva3.Text)
            Cambiar(f)
            f.tlexit.PerformClick()
            Assert.True(CargarSetupValues())
            CONF_LOCAL_Open()
            Assert.Equal(nombre, NombreEmpresa.ToString)
            Assert.Equal(mesas, MaxMesas)
            Assert.Equal("", DisPuerto.ToString)

            f = New setup
            f.Show()
            Cambiar(f)
            f.tlsave.PerformClick()
            Assert.True(f.IsDisposed)
            Assert.Equal("PRUEBA SETUP", NombreEmpresa.ToString)
            Assert.True(YesCupon)
            Assert.Equal(35, MaxMesas)
            Assert.Equal(2, IlimiteCredit)
            Assert.True(IsContribuyente And IsAgenteRetIva)
            Assert.Equal("1011111000", ParamEmailSends.ToString)
            Assert.Equal(12.5, Iva3)
            Assert.Equal("COP", Monex2.ToString)
            Assert.Equal("COM7", DisPuerto.ToString)
            Assert.Equal(CByte(0), NBackTimeComp)
            Assert.True(FisPuertoAbierto)

            f = New setup
            f.Show()
            Assert.Equal("PRUEBA SETUP", f.txtnameenpresa.Text)
            Assert.True(f.chkcupones.Checked)
            Assert.Equal(1, f.CmbCreditLimit.SelectedIndex)
            Assert.Equal(24D, f.mtime1.Value)
            Assert.False(f.chksend2.Checked)
            f.Close()
        Finally
            CrearVarios("UPDATE configuracion SET nombreempresa='" & nombre & "', yescupon=" & CInt(cupon) * -1 & ", maxmesas=" & mesas &
                ", ilimitecredit=" & credito & ", iscontribuyente=" & CInt(contri) * -1 & ", isagenteretiva=" & CInt(agente) * -1 &
                ", paramemailsends='" & envios & "' WHERE idconf=1; UPDATE impuestos SET ivalor=" & Str(tasa3) & " WHERE idimpuesto=3;" &
                " UPDATE monedas SET mnombre='" & moneb & "' WHERE idmoneda=2; DELETE FROM stations WHERE nequipo='PRUEBA-SETUP'", 0)
            CargarSetupValues()
            YoSoy = equipo
        End Try
    End Sub

    ' Falla si una opción de "Configuración Local" se guarda para todos los equipos, o si Correlativos no muestra
    ' o no guarda el número que sigue AumentarNumbers.
    <Fact>
    Public Sub OpcionLocalQuedaEnSuEquipoYCorrelativosSeMuestranYGuardan()
        UseTestDatabase()
        Dim equipo As String = YoSoy, factura As Long = LeerTabla("SELECT cnumero FROM correlativos WHERE letra='a'").Rows(0)(0)
        YoSoy = "PRUEBA-LOCAL" : CONF_LOCAL_Open()
        Try
            Dim f As New setup
            f.Show()
            Assert.Equal(factura.ToString, f.txtfacn.Text)
            f.tlmodif.PerformClick()
            f.chkstartday.Checked = False
            f.txtfacn.Text = (factura + 40).ToString
            f.tlsave.PerformClick()
            Assert.False(claveBeginDay)
            Assert.Equal(factura + 41, AumentarNumbers("a"))
            YoSoy = "PRUEBA-OTRO" : CONF_LOCAL_Open()
            Assert.True(claveBeginDay)
        Finally
            CrearVarios("UPDATE correlativos SET cnumero=" & factura & " WHERE letra='a'; DELETE FROM stations WHERE nequipo IN ('PRUEBA-LOCAL','PRUEBA-OTRO')", 0)
            YoSoy = equipo : CONF_LOCAL_Open()
        End Try
    End Sub

    ' Falla si Guardar devuelve un correlativo que no se cambió en pantalla al número que cargó (otro equipo facturó
    ' mientras tanto), si no guarda el que se cambió, si un número mal escrito cambia lo guardado o termina el
    ' programa, o si "16.5" no se lee con el punto decimal como el resto del programa.
    <Fact>
    Public Sub GuardarNoRetrocedeCorrelativosYUnNumeroMalEscritoNoSeGuarda()
        UseTestDatabase() : CONF_LOCAL_Open()
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-VE")
        Dim t As DataTable = LeerTabla("SELECT (SELECT cnumero FROM correlativos WHERE letra='a'), (SELECT cnumero FROM correlativos WHERE letra='d'), (SELECT ivalor FROM impuestos WHERE idimpuesto=1), (SELECT ivalor FROM impuestos WHERE idimpuesto=2), (SELECT cnumero FROM correlativos WHERE letra='b')")
        Dim factura As Long = t.Rows(0)(0), entrega As Long = t.Rows(0)(1), tasa As Double = t.Rows(0)(2), tasa2 As Double = t.Rows(0)(3), nota As Long = t.Rows(0)(4)
        Try
            Dim f As New setup
            f.Show()
            CrearVarios("UPDATE correlativos SET cnumero=" & factura + 9 & " WHERE letra='a'", 0)
            f.tlmodif.PerformClick()
            f.TxtNotadeentrega.Text = (entrega + 5).ToString
            f.txtnotafn.Text = "17x"
            f.txtiva1.Text = "1x6"
            f.txtiva2.Text = "16.5"
            f.tlsave.PerformClick()
            t = LeerTabla("SELECT (SELECT cnumero FROM correlativos WHERE letra='a'), (SELECT cnumero FROM correlativos WHERE letra='d'), (SELECT cnumero FROM correlativos WHERE letra='b'), (SELECT ivalor FROM impuestos WHERE idimpuesto=1), (SELECT ivalor FROM impuestos WHERE idimpuesto=2)")
            Assert.Equal({factura + 9, entrega + 5, nota}, {CLng(t.Rows(0)(0)), CLng(t.Rows(0)(1)), CLng(t.Rows(0)(2))})
            Assert.Equal({tasa, 16.5}, {CDbl(t.Rows(0)(3)), CDbl(t.Rows(0)(4))})
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            CrearVarios("UPDATE correlativos SET cnumero=" & factura & " WHERE letra='a'; UPDATE correlativos SET cnumero=" & entrega & " WHERE letra='d'; UPDATE impuestos SET ivalor=" & Str(tasa) & " WHERE idimpuesto=1; UPDATE impuestos SET ivalor=" & Str(tasa2) & " WHERE idimpuesto=2", 0)
            CargarSetupValues()
        End Try
    End Sub

    ' Falla si "Comprobar Configuración" no envía con los datos de la pestaña Internet (la cuenta como remitente)
    ' o si "Almacenar Cambios" no los guarda para el programa.
    <Fact>
    Public Sub InternetComprobarEnviaDesdeLaCuentaYAlmacenarLaGuarda()
        UseTestDatabase() : CONF_LOCAL_Open()
        Dim f As New setup
        Try
            f.Show()
            f.tlmodif.PerformClick()
            f.txtstmp.Text = "127.0.0.1" : f.txtmailport.Text = "2525" : f.chkssl.Checked = False
            f.txthostuser.Text = "caja@restaurant.test" : f.txtrecip.Text = "gerente@restaurant.test"
            Assert.Contains("From: caja@restaurant.test", ReportsTests.CorreoRecibido(Sub() ConRespuestas(Sub() Pulsar(f.LinkLabel1))))
            ConRespuestas(Sub() Pulsar(f.LinkLabel2))
            Assert.Equal("caja@restaurant.test", MailDe.ToString)
            Assert.Equal(2525, MailPuerto)
        Finally
            f.Close()
            CrearVarios("UPDATE configuracion SET mailservidor=DEFAULT, mailpuerto=DEFAULT, mailssl=DEFAULT, mailusuario=DEFAULT, mailclave=DEFAULT, mailpara=DEFAULT WHERE idconf=1", 0)
            CargarSetupValues()
        End Try
    End Sub

    Private Sub Pulsar(l As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(l, {New LinkLabelLinkClickedEventArgs(l.Links(0))})
    End Sub

    Private Sub Cambiar(f As setup)
        f.tlmodif.PerformClick()
        f.txtnameenpresa.Text = "PRUEBA SETUP"
        f.chkcupones.Checked = True
        f.numesas.Value = 35
        f.CmbCreditLimit.SelectedIndex = 1
        f.cmbuseriva.SelectedIndex = 2
        f.chksend2.Checked = False
        f.txtiva3.Text = (12.5).ToString
        f.lblmonedab.Text = "COP"
        f.txtpuertodisplay.Text = "COM7"
        f.mtime1.Value = 24
        f.chkstarptoprinter.Checked = True
    End Sub
End Class
