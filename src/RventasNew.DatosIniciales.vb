' Fills the report form's filter controls, captions and default date and time fields from the
' caller's arguments, then loads the document report, and closes the form from its menu item.
Partial Public Class RventasNew
    Inherits System.Windows.Forms.Form

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
        MyBase.Dispose()
    End Sub

    Friend Sub SetDatosIniciales(ByVal ncaja As String, ByVal nusuario As String, ByVal nfecha1 As String, ByVal nfecha2 As String, ByVal TituloI As String, ByVal movindstr As String, ByVal elcriterio As String, ByVal lamonedal As String, ByVal OpcionesGlobales As Byte)
        ListarEstaciones()
        ListarOperadores()
        CmbCaja.Text = ncaja
        CmbUsuario.Text = nusuario
        If ncaja = "" Then CmbCaja.Text = "Todos"
        If nusuario = "" Then CmbUsuario.Text = "Todos"
        Me.Mnuseeproductos.Text = "Ver los Items incluidos en Documentos"
        Me.Text = TituloI
        InicioKitMonedas()
        InicioReporte()
        LocalClear()
        ' Both pickers take the date shown on the main form's LblFecaja; CDate throws if that text
        ' is not a valid date.
        Date1.Value = CDate(My.Forms.main.LblFecaja.Text)
        Date2.Value = CDate(My.Forms.main.LblFecaja.Text)
        LLenarUbicationesLugar()
        mtime1.Text = "06:00"
        mtime2.Text = "12:00"
        lstam.Text = "AM"
        lstpm.Text = "PM"
        lstam.Enabled = False
        lstpm.Enabled = False
        LblTipoDocs.Text = OpcionesGlobalesDetalleStr(OpcionesGlobales)
        CmbMoving.Text = movindstr
        lblCriterio.Text = elcriterio
        Lblmoneda.Text = lamonedal
        ' The report uses nfecha1 and nfecha2, not the Date1 and Date2 values set above.
        CargarRepDocs(nusuario, ncaja, nfecha1, nfecha2, CmbMoving.Text, lblCriterio.Text, "", "", "", False, False, lamonedal, OpcionesGlobales)

        Me.Location = New Point(3, 5)
    End Sub


    Public Sub LLenarUbicationesLugar()
        ' Sets only the displayed text to the all-locations choice; no list items are added here.
        Me.CmbLugar.Text = "Todas las Ubicaciones"
    End Sub

End Class
