Imports MySql.Data.MySqlClient
''' <summary>
''' Digital invoicing through the provider's own code against the web-service stand-in (stubs/einvoice, started on
''' 127.0.0.1:8091), with the settings saved in Implementar Facturación (Fact_digi_config).
''' </summary>
Public Class FctDigTests
    Implements IDisposable
    Private Const Servicio As String = "http://127.0.0.1:8091/digitalinvoice-core/"
    Private Const Parado As String = "http://127.0.0.1:8099/digitalinvoice-core/"

    ' The other tests' documents are not sent.
    Public Sub Dispose() Implements IDisposable.Dispose
        UsingDigInvoice = False
        Sql("update configuracion set usingdiginvoice=0 where idconf=1")
    End Sub

    ' Provider saved as a user does, in the program's folder (where splash puts RutaLocal and RutaMain).
    Private Sub Guardar(proveedor As String, Optional url As String = Servicio, Optional serie As String = "1")
        TestDb.UseTestDatabase()
        RutaLocal.Length = 0 : RutaLocal.Append(Global.Restaurant.My.MyProject.Application.Info.DirectoryPath & "\")
        RutaMain.Length = 0 : RutaMain.Append(RutaLocal.ToString) : Empfolder = ""
        Dim f As Fact_digi_config = Global.Restaurant.My.MyProject.Forms.Fact_digi_config
        f.Show()
        f.CmbProveedor.SelectedItem = proveedor
        f.TxtDet1.Text = "prueba" : f.TxtDet2.Text = "clave" : f.TxtDet3.Text = serie : f.TxtDet4Ext.Text = url
        ConRespuestas(Sub() f.BtnGuardar.PerformClick())
        f.Close()
    End Sub

    ' A stored invoice whose number was already taken.
    Private Function Preparar(url As String, proveedor As String, Optional ftipo As String = "FCT", Optional serie As String = "1") As String
        Guardar(proveedor, url, serie)
        Dim numero As String = CStr(New Random().Next(100000, 999999))
        Sql("update correlativos set cnumero=@n where letra='" & If(ftipo = "NTE", "d", "a") & "'", numero)
        Sql("insert into ventas (fdate,ftipo,fpedid,fnumero,fclienten,fclienterif,ftotal,fbase1,fiva1) values (curdate(),'" & ftipo & "',@n,@n,'Cliente Prueba','V12345678',116,100,16)", numero)
        Sql("insert into docventas (dv_idpedido,dv_dateseals,dv_qty,dv_code,dv_details,dv_priceunit,dv_taxid,dv_taxvalue) values (@n,curdate(),2,'P1','Producto',50,1,16)", numero)
        Return numero
    End Function

    Private Function Enviar(numero As String, Optional ftipo As String = "FCT") As Boolean
        Dim montos(10) As Double, detalles(10) As String
        montos(0) = 116
        For i As Integer = 0 To 10 : detalles(i) = "" : Next
        Return EnviarVentaDigital(ftipo, numero, "cliente@correo.com", "04140000000", "Efectivo", False, montos, detalles, 0, "Bs.", 1)
    End Function

    Private Function Sql(q As String, Optional n As String = "") As Object
        Using cn As New MySqlConnection("server=127.0.0.1;database=" & DBGlobal & ";user=restaurant;password=restaurant"), cmd As New MySqlCommand(q, cn)
            cmd.Parameters.AddWithValue("@n", n)
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    <Fact>
    Public Sub FacturaRecibeNumeroDeControlDelServicio()
        Dim numero As String = Preparar(Servicio, "Unidigital")
        Assert.True(Enviar(numero))
        Dim fuuid As String = Sql("select fuuid from ventas where ftipo='FCT' and fnumero=@n", numero)
        Assert.True(Val(fuuid) > 0, "fuuid: " & fuuid)
        ' The provider sent the invoice under the number FacturarLegal took; the counter did not move on.
        Assert.Equal(CLng(numero), CLng(Sql("select cnumero from correlativos where letra='a'")))
        Assert.Equal(fuuid, NuevoProveedorDigital("Unidigital").ObtenerNroControl("FA", numero))
        ' A nota de entrega goes as dispatch guide (GD) on counter "d".
        numero = Preparar(Servicio, "Unidigital", "NTE")
        Assert.True(Enviar(numero, "NTE"))
        Assert.Equal(NuevoProveedorDigital("Unidigital").ObtenerNroControl("GD", numero), Sql("select fuuid from ventas where ftipo='NTE' and fnumero=@n", numero))
        Assert.Equal(CLng(numero), CLng(Sql("select cnumero from correlativos where letra='d'")))
    End Sub

    ' Every provider sends the sale's own emission date, and a customer name with quotes and a backslash as valid JSON.
    <Fact>
    Public Sub CadaProveedorEnviaLaFechaYUnNombreConComillas()
        For Each proveedor As String In {"CGImprenta", "Serdimpre", "Unidigital"}
            ' CGImprenta takes the series' strong id itself, the others its name.
            Dim numero As String = Preparar(Servicio, proveedor, serie:=If(proveedor = "CGImprenta", "SERIE-A-0001", "1"))
            Sql("update ventas set fclienten='Cliente ""Prueba"" \\ B' where ftipo='FCT' and fnumero=@n", numero)
            Dim enviado As Boolean
            ConRespuestas(Sub() enviado = Enviar(numero))   ' a refused document shows a message
            Assert.True(enviado, proveedor)
        Next
    End Sub

    <Fact>
    Public Sub ServicioParadoDejaLaFacturaEnContingencia()
        Dim numero As String = Preparar(Parado, "Unidigital")
        Assert.False(Enviar(numero))
        Assert.Equal(FuuidContingencia, Sql("select fuuid from ventas where ftipo='FCT' and fnumero=@n", numero))
        ' The stored document keeps its number.
        Assert.Equal(CLng(numero), CLng(Sql("select cnumero from correlativos where letra='a'")))
    End Sub

    ' Fails if Probar, with no provider settings saved yet, throws instead of answering with the service's message.
    <Fact>
    Public Sub ProbarAntesDeGuardarRespondeConMensaje()
        Guardar("Ninguno")
        Dim f As Fact_digi_config = Global.Restaurant.My.MyProject.Forms.Fact_digi_config
        f.Show()
        f.CmbProveedor.SelectedItem = "Unidigital"
        ConRespuestas(Sub() f.BtnProbar.PerformClick())
        f.Close()
    End Sub

    <Fact>
    Public Sub ElProveedorConfiguradoEsElQueNombraSuArchivo()
        Guardar("CGImprenta")
        Assert.Equal("CGImprenta", ProveedorDigitalConfigurado())
        Guardar("Serdimpre")
        Assert.Equal("Serdimpre", ProveedorDigitalConfigurado())
        Assert.True(UsingDigInvoice)
        Assert.True(CBool(Sql("select usingdiginvoice from configuracion where idconf=1")))
        Guardar("Ninguno")
        Assert.Equal("", ProveedorDigitalConfigurado())
        Assert.False(CBool(Sql("select usingdiginvoice from configuracion where idconf=1")))
    End Sub
End Class
