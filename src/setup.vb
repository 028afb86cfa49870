Imports MySql.Data.MySqlClient
Partial Public Class setup

    ' Dónde se guarda cada valor: "tabla WHERE condición" (@equipo = YoSoy), y los pares control, columna
    ' de los valores que cargan CargarSetupValues y CONF_LOCAL_Open.
    Private Const Conf As String = "configuracion WHERE idconf=1"
    Private Campos As Dictionary(Of String, Object())
    ' Fila guardada de cada tabla; el tipo de sus columnas distingue números de textos.
    Private ReadOnly Filas As New Dictionary(Of String, DataRow)
    ' Países que el programa conoce: código, nombre, ID fiscal e impuesto.
    Private ReadOnly Paises(,) As String = {{"862", "Venezuela", "RIF", "IVA"}, {"170", "Colombia", "NIT", "IVA"},
        {"32", "Argentina", "CUIT", "IVA"}, {"218", "Ecuador", "RUC", "IVA"}}

    Private Function Mapa() As Dictionary(Of String, Object())
        Return New Dictionary(Of String, Object()) From {
            {Conf, {txtnameenpresa, "nombreempresa", txtdireccione, "dirempresa", CmbCreditLimit, "ilimitecredit",
                chkexigevende, "lovenden", chkoblibames, "obligames", chkimprimealfinal, "impfindia",
                chkmesasSer, "yesmes", chkBarrasServ, "yesbar", chkDelivServ, "yesdeliv", nudescuento, "max_des",
                numesas, "maxmesas", nubarras, "maxbarras", lblidcountry, "mycodecountry", lblelifisc, "idpais",
                lbltaxname, "ivapais", Nutotales, "dectot", chkSiPvpOtra, "pvpenotramoneda", chkpreciossiniva, "yesiva",
                chkmenos, "vendersinexiste", chkcupones, "yescupon", chktasacambioprod, "sitasacambioxprod",
                ChKCuentasenDivisas, "cuentasendivisasshort", chkenviar, "envmail", chkenviainicio, "envmail1",
                chkenviafinal, "envmail2", lbldatosenviasend, "paramemailsends", chkdescuentos, "mdescu",
                chkenddays, "claveendday", chktiendavirtual, "tiendavirtualyes", chkparkingctrl, "parkcrlmdl",
                chkvpos, "modvpos", chkvpos, "yesvpos", CmbSucursales, "sucuryes",
                chkcmdcomanda, "comandassoloalfacturar", chkpesoint, "hcodibool", chkdesglosa, "hbaldesglose",
                txtstmp, "mailservidor", txtmailport, "mailpuerto", txthostuser, "mailusuario", txthostpassword, "mailclave",
                chkssl, "mailssl", txtrecip, "mailpara"}},
            {"monedas WHERE idmoneda=0", {cmbmoneda, "mnombre"}},
            {"monedas WHERE idmoneda=1", {lblmonedaa, "mnombre"}},
            {"monedas WHERE idmoneda=2", {lblmonedab, "mnombre"}},
            {"impuestos WHERE idimpuesto=1", {txtiva1, "ivalor"}},
            {"impuestos WHERE idimpuesto=2", {txtiva2, "ivalor"}},
            {"impuestos WHERE idimpuesto=3", {txtiva3, "ivalor"}},
            {"correlativos WHERE letra='a'", {txtfacn, "cnumero"}},
            {"correlativos WHERE letra='b'", {txtnotafn, "cnumero"}},
            {"correlativos WHERE letra='c'", {txtdebfn, "cnumero"}},
            {"correlativos WHERE letra='d'", {TxtNotadeentrega, "cnumero"}},
            {"stations WHERE nequipo=@equipo", {cmfacturaaqui, "impfact", txtpuertodisplay, "dispuerto", cmbdisplay, "distipo",
                txtpuertogaveta, "gavpuerto", cmbgavetamodelo, "gavtipo", txtpuertobalanza, "balpuerto",
                cmbbalanzadigital, "baltipo", chkMakeBackup, "nbackyeshere1", ChkRecomendarBackup, "nbackfullyeshere1",
                mtime1, "nbacktimecomp", Txtpuertoprinter, "fispuerto", TxtfiscalIP, "fisip", chkstarptoprinter, "fisabierto",
                chkstartday, "clavebeginday", ChkSelEmpresaStart, "startempresa", chkmnotifica, "notaliniciar", chkexigectrl, "exigecontroln"}}}
    End Function

    ' Cada control muestra el valor guardado en las tablas.
    Private Sub setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Campos = Mapa()
        Using cn As New MySqlConnection(CadenaConexion(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal))
            For Each t As String In Campos.Keys
                Using da As New MySqlDataAdapter("SELECT * FROM " & t, cn)
                    da.SelectCommand.Parameters.AddWithValue("@equipo", YoSoy)
                    Dim tb As New DataTable
                    da.Fill(tb)
                    Filas(t) = tb.Rows(0)
                End Using
            Next
        End Using
        CmbCreditLimit.Items.AddRange({Filas("monedas WHERE idmoneda=0")("mnombre"), Filas("monedas WHERE idmoneda=1")("mnombre"), Filas("monedas WHERE idmoneda=2")("mnombre")})
        CmbSucursales.Items.AddRange({"Desactivado", "Con Replicación", "Sin Replicación (solo consultas)"})
        cmbuseriva.Items.AddRange({"No Contribuyente", "Contribuyente Ordinario", "Contribuyente Especial (Agente de Retención)"})
        cmfacturaaqui.Items.AddRange({"Impresora Fiscal Bematech MP-4000", "Impresora Fiscal Bematech MP-2100", "Impresora Fiscal Devtech DTP-80I"})
        For i As Integer = 0 To Paises.GetUpperBound(0)
            cmbcountry.Items.Add(Paises(i, 1))
        Next
        For Each t As KeyValuePair(Of String, Object()) In Campos
            For i As Integer = 0 To t.Value.Length - 1 Step 2
                Mostrar(t.Value(i), Filas(t.Key)(CStr(t.Value(i + 1))))
            Next
        Next
        Dim r As DataRow = Filas(Conf)
        ' El RIF está vinculado al licenciamiento: se muestra y nunca se guarda desde aquí.
        txtrifempresa.Text = r("rifempresa").ToString
        cmbuseriva.SelectedIndex = If(CBool(r("isagenteretiva")), 2, If(CBool(r("iscontribuyente")), 1, 0))
        For n As Integer = 1 To 10
            Envio(n).Checked = Mid(lbldatosenviasend.Text, n, 1) = "1"
        Next
        For i As Integer = 0 To Paises.GetUpperBound(0)
            If Paises(i, 0) = lblidcountry.Text Then cmbcountry.SelectedIndex = i
        Next
    End Sub

    Private Sub Mostrar(c As Object, v As Object)
        Dim numero As Boolean = Not TypeOf v Is String
        If TypeOf c Is CheckBox Then
            c.Checked = CBool(v)
        ElseIf TypeOf c Is NumericUpDown Then
            ' La hora de respaldo se ve de 1 a 24; 24 es la hora 0.
            c.Value = If(c Is mtime1 AndAlso v = 0, 24, CDec(v))
        ElseIf TypeOf c Is ComboBox AndAlso numero Then
            c.SelectedIndex = Math.Max(0, CInt(v) - Base(c))
        ElseIf TypeOf c Is ComboBox Then
            If v <> "" AndAlso Not c.Items.Contains(v) Then c.Items.Add(v)
            c.Text = v
        Else
            c.Text = If(numero, CDbl(v).ToString, v)
        End If
    End Sub

    ' Valor de un control para su columna (numérica o de texto); Nothing para un número mal escrito, que no se guarda
    ' y vuelve a mostrar lo guardado.
    Private Function Valor(c As Object, numero As Boolean) As Object
        If TypeOf c Is CheckBox Then Return If(c.Checked, 1, 0)
        If c Is mtime1 Then Return c.Value Mod 24
        If TypeOf c Is NumericUpDown Then Return c.Value
        If TypeOf c Is ComboBox AndAlso numero Then Return c.SelectedIndex + Base(c)
        If numero AndAlso Not IsNumeric(Reemplazardecimales(c.Text)) Then Return Nothing
        If numero Then Return CDbl(Reemplazardecimales(c.Text))
        Return c.Text
    End Function

    ' IlimiteCredit: 1 moneda principal, 2 Moneda A, 3 Moneda B.
    Private Function Base(c As Object) As Integer
        Return If(c Is CmbCreditLimit, 1, 0)
    End Function

    Private Function Envio(n As Integer) As CheckBox
        Return Controls.Find("chksend" & n, True)(0)
    End Function

    ' Habilita los valores guardables; las casillas de puertos solo cambian con su botón "...".
    Private Sub tlmodif_Click(sender As Object, e As EventArgs) Handles tlmodif.Click
        Dim lista As New List(Of Control) From {cmbcountry, cmbuseriva}
        For Each v As Object() In Campos.Values
            For i As Integer = 0 To v.Length - 1 Step 2
                lista.Add(v(i))
            Next
        Next
        For n As Integer = 1 To 7
            lista.Add(Envio(n))
        Next
        Dim puertos() As Control = {txtpuertodisplay, txtpuertogaveta, txtpuertobalanza, Txtpuertoprinter}
        For Each c As Control In lista
            If TypeOf c Is TextBox Then CType(c, TextBox).ReadOnly = puertos.Contains(c)
            Dim p As Control = c
            Do Until p Is Me
                p.Enabled = True
                p = p.Parent
            Loop
        Next
        tlsave.Enabled = True
    End Sub

    ' Guarda todos los valores y sale.
    Private Sub tlsave_Click(sender As Object, e As EventArgs) Handles tlsave.Click
        Guardar(Me)
        Me.Close()
    End Sub

    ' "Almacenar Cambios" guarda solo los datos de la pestaña Internet.
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Guardar(TabPage9)
        MsgBox("¡Configuración de correo almacenada!", MsgBoxStyle.Information, "Internet")
    End Sub

    ' "Comprobar Configuración" envía un mensaje de prueba al destinatario con los datos que muestra la pestaña
    ' (sin guardarlos) y dice si salió; después el programa vuelve a los datos guardados.
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Poner(MailServidor, txtstmp.Text) : Poner(MailUsuario, txthostuser.Text) : Poner(MailClave, txthostpassword.Text)
        Poner(MailDe, txtfrom.Text) : Poner(MailPara, txtrecip.Text)
        MailPuerto = Val(txtmailport.Text) : MailSSL = chkssl.Checked
        Dim enviado As Boolean = New Correo().Enviar_correo("", "Prueba de configuración de correo", "<p>Mensaje de prueba de " & NombreEmpresa.ToString & ".</p>", "", "")
        CargarSetupValues()
        If enviado Then
            MsgBox("¡Mensaje de prueba enviado a: " & txtrecip.Text & "!", MsgBoxStyle.Information, "Comprobar Configuración")
        Else
            MsgBox("¡No se pudo enviar el mensaje de prueba!" & vbCrLf & "Verifique los datos del servidor de correo", MsgBoxStyle.Exclamation, "Comprobar Configuración")
        End If
    End Sub

    ' La dirección que envía es la cuenta de correo que se escribe.
    Private Sub txthostuser_TextChanged(sender As Object, e As EventArgs) Handles txthostuser.TextChanged
        txtfrom.Text = txthostuser.Text
    End Sub

    ' Guarda en sus tablas los valores de los controles que están dentro de parte y los recarga para que el
    ' programa los use de inmediato.
    Private Sub Guardar(parte As Control)
        lbldatosenviasend.Text = String.Concat(Enumerable.Range(1, 10).Select(Function(n) If(Envio(n).Checked, "1", "0")))
        Using cn As New MySqlConnection(CadenaConexion(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal)),
              cmd As New MySqlCommand("", cn)
            Dim sql As New Text.StringBuilder
            For Each t As KeyValuePair(Of String, Object()) In Campos
                Dim partes() As String = t.Key.Split({" WHERE "}, StringSplitOptions.None)
                Dim asigna As New List(Of String)
                For i As Integer = 0 To t.Value.Length - 1 Step 2
                    If Not parte.Contains(t.Value(i)) Then Continue For
                    Dim v As Object = Valor(t.Value(i), Filas(t.Key).Table.Columns(CStr(t.Value(i + 1))).DataType IsNot GetType(String))
                    If v Is Nothing Then Mostrar(t.Value(i), Filas(t.Key)(CStr(t.Value(i + 1)))) : Continue For
                    ' Un correlativo que no se cambió en pantalla queda como está: otro equipo pudo haber facturado.
                    If partes(0) = "correlativos" AndAlso v = Filas(t.Key)(CStr(t.Value(i + 1))) Then Continue For
                    asigna.Add(t.Value(i + 1) & "=@p" & cmd.Parameters.Count)
                    cmd.Parameters.AddWithValue("@p" & cmd.Parameters.Count, v)
                Next
                If asigna.Count > 0 Then sql.Append("UPDATE " & partes(0) & " SET " & String.Join(", ", asigna) & " WHERE " & partes(1) & ";")
            Next
            If parte Is Me Then sql.Append("UPDATE configuracion SET iscontribuyente=@contri, isagenteretiva=@agente WHERE idconf=1;")
            cmd.Parameters.AddWithValue("@contri", cmbuseriva.SelectedIndex > 0)
            cmd.Parameters.AddWithValue("@agente", cmbuseriva.SelectedIndex = 2)
            cmd.Parameters.AddWithValue("@equipo", YoSoy)
            cmd.CommandText = sql.ToString
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
        CargarSetupValues()
        CONF_LOCAL_Open()
    End Sub

    ' Salir sin guardar los cambios.
    Private Sub tlexit_Click(sender As Object, e As EventArgs) Handles tlexit.Click
        Me.Close()
    End Sub

    ' Al elegir el país cambian su código, su ID fiscal y su impuesto.
    Private Sub cmbcountry_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbcountry.SelectionChangeCommitted
        Dim i As Integer = cmbcountry.SelectedIndex
        lblidcountry.Text = Paises(i, 0) : lblelifisc.Text = Paises(i, 2) : lbltaxname.Text = Paises(i, 3)
    End Sub

    Private Sub cmbuseriva_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbuseriva.SelectedIndexChanged
        lblidcontribuye.Text = cmbuseriva.SelectedIndex
    End Sub

    ' Los "..." de puertos abren puertosT, que pone el puerto elegido en su casilla.
    Private Sub Puerto_Click(sender As Object, e As EventArgs) Handles Button1.Click, Button2.Click, Button4.Click, BtnFiscalPortAdd.Click
        puertosT.lbldiposi.Text = If(sender Is Button1, "Gaveta", If(sender Is Button2, "Display", If(sender Is Button4, "Balanza digital", "Impresora Fiscal")))
        puertosT.ShowDialog()
    End Sub

    ' Soporte Partner: muestra las funciones de uso en la pestaña Soporte.
    Private Sub TlSoporte_Click(sender As Object, e As EventArgs) Handles TlSoporte.Click
        Gpp2.Visible = True
        TabMain.SelectedTab = TabPage26
    End Sub

    Private Sub BtnImplementaFct_Click(sender As Object, e As EventArgs) Handles BtnImplementaFct.Click
        Fact_digi_config.ShowDialog()
    End Sub

End Class
