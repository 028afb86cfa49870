''' <summary>
''' What main's Load does to its own menus: show them, lock them while the routes or the network
''' fail, turn on the modules the settings name, limit the free demo, remind an unlicensed copy,
''' title and background.
''' </summary>
Partial Public Class main
    ' Menus that run the business; the lock leaves Avanzados (Utilidades, Datos del Servidor) and Ayuda.
    Private Function MenusDeOperacion() As ToolStripItem()
        Return New ToolStripItem() {mnucaja, mnuventas, mnubuscarT, mnuctas, mnureportes, mnumisce}
    End Function

    Friend Sub HideLMenus(ocultar As Boolean)
        For Each m As ToolStripItem In MenusDeOperacion()
            m.Visible = Not ocultar
        Next
        ToolStrip2.Visible = Not ocultar
    End Sub

    Friend Sub DeteneryBloquear(bloquear As Boolean)
        For Each m As ToolStripItem In MenusDeOperacion()
            m.Visible = Not bloquear
        Next
        ToolStrip2.Enabled = Not bloquear
        ToolStripButton10.Enabled = Not bloquear
    End Sub

    Friend Sub VerificarModulos()
        mnuvpos.Visible = ModVpos <> 0
        MnuModext1.Visible = ParkCrlMdl
        TiendaVirtualToolStripMenuItem.Visible = TiendaVirtualYes
        mnuenviarabalanzas.Visible = hCodiBool
    End Sub

    ' The free demo (LdemoX = 2) has no multi-company functions.
    Friend Sub LimitedLMenus(mostrar As Boolean)
        SucursalesToolStripMenuItem.Visible = mostrar
        mnuFilialMain.Visible = mostrar
        mnuRepEmpresas.Visible = mostrar
        BalanceAdministrativoToolStripMenuItem.Visible = mostrar
    End Sub

    Friend Sub Cobremos()
        If Not Ltrue Then MsgBox("¡Este programa no está activado!" & vbCrLf & "Actívelo en Ayuda > " & mnuactivarSofware.Text, MsgBoxStyle.Information, "Programa sin activar")
    End Sub

    Friend Sub SetMsgMainTitle()
        Text = "Restaurant - " & NombreEmpresa.ToString & If(Ltrue, "", " (sin activar)")
    End Sub

    ' Background n is RutaLocal\Fondos\fondo{n}.jpg when that file exists.
    Friend Sub MyFondoImagen(n As Integer)
        Dim archivo As String = RutaLocal.ToString & "Fondos\fondo" & n & ".jpg"
        If IO.File.Exists(archivo) Then BackgroundImage = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(archivo)))
    End Sub

    ' Back to this station's own company after working on a branch (BtnFinSucursal).
    Friend Sub ReinicioEmpresa()
        If VerificarVerDB() AndAlso CargarSetupValues() Then CONF_LOCAL_Open()
        BtnFinSucursal.Visible = False
        UpdateHeres()
        IniciaFlagData()
        SetMsgMainTitle()
    End Sub
End Class
