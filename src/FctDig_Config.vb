''' <summary>
''' Fact_digi_config's work with the providers: the chosen provider names the fields and loads and saves its own
''' settings file. Record: 0 user, 1 password, 2 series, 3-6 option combos, 7 branch address, 8 provider, 19 URL.
''' </summary>
Partial Public Class Fact_digi_config

    Private Proveedor As Object

    Private Sub Fact_digi_config_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CmbProveedor.Items.Clear()
        CmbProveedor.Items.Add("Ninguno")
        CmbProveedor.Items.AddRange(ProveedoresDigitales)
        CmbProveedor.SelectedIndex = Array.IndexOf(ProveedoresDigitales, ProveedorDigitalConfigurado()) + 1
    End Sub

    Private Sub CmbProveedor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbProveedor.SelectedIndexChanged
        Proveedor = NuevoProveedorDigital(CmbProveedor.Text)
        ' "Ninguno" has no fields and no service to try.
        For Each b As Button In {BtnLinkDefault, BtnProbar, BtnCorrelativos}
            b.Enabled = Proveedor IsNot Nothing
        Next
        If Proveedor Is Nothing Then Exit Sub
        Proveedor.ListarConfOptions()
        Dim c() As String = Split(Proveedor.OpenConfDfacture() & StrDup(40, "|"), "||")
        TxtDet1.Text = c(0) : TxtDet2.Text = c(1) : TxtDet3.Text = c(2)
        CmbM1.Text = c(3) : CmbM2.Text = c(4) : CmbM3.Text = c(5) : CmbM4.Text = c(6)
        TxtDet3Ext.Text = c(7) : TxtDet4Ext.Text = c(19)
    End Sub

    Private Sub BtnLinkDefault_Click(sender As Object, e As EventArgs) Handles BtnLinkDefault.Click
        TxtDet4Ext.Text = Proveedor.GetLinkDefault()
    End Sub

    Private Sub BtnGuardar_Click(sender As Object, e As EventArgs) Handles BtnGuardar.Click
        If Proveedor IsNot Nothing AndAlso Not TxtDet4Ext.Text.EndsWith("/") Then
            MsgBox("¡La URL del Servicio debe terminar en ""/""!", MsgBoxStyle.Exclamation, "Facturación Digital")
            Exit Sub
        End If
        Dim c(19) As String
        c(0) = TxtDet1.Text : c(1) = TxtDet2.Text : c(2) = TxtDet3.Text
        c(3) = CmbM1.Text : c(4) = CmbM2.Text : c(5) = CmbM3.Text : c(6) = CmbM4.Text
        c(7) = TxtDet3Ext.Text : c(CampoProveedor) = CmbProveedor.Text : c(19) = TxtDet4Ext.Text
        Dim carpeta As String = RutaMain.ToString & Empfolder & "Servicios"
        IO.Directory.CreateDirectory(carpeta)
        ' Only one provider (or none) is configured: the other settings files go, and so does the cached token (shared by all three).
        For Each otro As String In {"confUNidiL_Key.dll", "confSerdinpre_Key.dll"}
            IO.File.Delete(carpeta & "\" & otro)
        Next
        IO.File.Delete(RutaLocal.ToString & Empfolder & "Servicios\LocltokUnidigit.dll")
        If Proveedor Is Nothing OrElse Proveedor.Save_ConfDfacture(Join(c, "||")) Then
            ' Digital invoicing is on while a provider is configured (configuracion, read by CargarSetupValues).
            UsingDigInvoice = Proveedor IsNot Nothing
            LeerTabla("update configuracion set usingdiginvoice=@p0 where idconf=1", UsingDigInvoice)
            MsgBox("Configuración guardada", MsgBoxStyle.Information, "Facturación Digital")
        Else
            MsgBox("¡No se pudo guardar la configuración!", MsgBoxStyle.Exclamation, "Facturación Digital")
        End If
    End Sub

    Private Sub BtnProbar_Click(sender As Object, e As EventArgs) Handles BtnProbar.Click
        If NuevoProveedorDigital(CmbProveedor.Text).CheckConnectionion() Then
            MsgBox("Conexión establecida", MsgBoxStyle.Information, "Facturación Digital")
        Else
            MsgBox("¡No hay conexión con el servicio!", MsgBoxStyle.Exclamation, "Facturación Digital")
        End If
    End Sub

    Private Sub BtnCorrelativos_Click(sender As Object, e As EventArgs) Handles BtnCorrelativos.Click
        If Not NuevoProveedorDigital(CmbProveedor.Text).CheckCorrelativos() Then
            MsgBox("¡No se pudo leer el correlativo!", MsgBoxStyle.Exclamation, "Facturación Digital")
        End If
    End Sub
End Class
