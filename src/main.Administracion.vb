Partial Public Class main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each handler here follows the same order: Seguro is called with a permission number and a
    ''' description, then HRespA is read at once, and only True lets the screen open as a child of
    ''' this MDI window.
    ''' </summary>
    Private Sub mnuCososFijos_Click(sender As Object, e As EventArgs) Handles mnuCososFijos.Click
        Seguro(91, "Ingresar a Costos Fijos")
        If HRespA = False Then
            Exit Sub
        End If
        CostosFijos.MdiParent = Me
        CostosFijos.Show()
    End Sub
    Private Sub EmisiónToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmisiónToolStripMenuItem.Click
        Seguro(92, "Retenciones Municipales Emitidas")
        If HRespA = False Then
            Exit Sub
        End If
        RetMcpalEmite.MdiParent = Me
        RetMcpalEmite.Show()
    End Sub
    ''' <summary>
    ''' Uses permission 92, like the emitted-withholdings entry above, so one grant opens both
    ''' screens.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Seguro(92, "Retenciones Municipales Recibidas")
        If HRespA = False Then
            Exit Sub
        End If
        RetMcpal.MdiParent = Me
        RetMcpal.Show()
    End Sub

    Private Sub mnuconteoManualVendidoDiario_Click(sender As Object, e As EventArgs) Handles mnuconteoManualVendidoDiario.Click
        Seguro(102, "Conteo Manual de inventarios sobre ventas diarias")
        If HRespA = False Then
            Exit Sub
        End If
        ' Both date arguments are the house day from LblFecaja, so the manual count covers a
        ' single day. The data is set before Show.
        ContarInventManual.SetDatosIniciales(0, "Comprobación Manual de Productos Vendidos en el día", LblFecaja.Text, LblFecaja.Text)
        ContarInventManual.MdiParent = Me
        ContarInventManual.Show()
    End Sub

    Private Sub EnviarSMSMasivoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnviarSMSMasivoToolStripMenuItem.Click
        Seguro(120, "Acceso a Envío Masivo de SMS")
        If HRespA = False Then
            Exit Sub
        End If
        ' The warning appears only after the permission check passes, and the screen opens once it
        ' is dismissed.
        MsgBox("¡El envío de mensajería masiva por SMS de forma inapropiada puede generar Sanciones Penales!", MsgBoxStyle.Exclamation, "Regulación sobre el uso de SMS de forma masiva")
        SmsProfile.MdiParent = Me
        SmsProfile.Show()
    End Sub

    Private Sub RetencionesPorRecibirDelClienteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RetencionesPorRecibirDelClienteToolStripMenuItem.Click
        ' No Seguro call or HRespA test comes before this, so the screen opens without a
        ' permission step.
        RetencionesByGet.MdiParent = Me
        RetencionesByGet.Show()
    End Sub

    Private Sub ProveedoresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProveedoresToolStripMenuItem.Click
        Seguro(7, "Ingreso a ficha de proveedores")
        If HRespA = False Then
            Exit Sub
        End If
        proveedor.MdiParent = Me
        proveedor.Show()
    End Sub

    Private Sub PagoAProveedoresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PagoAProveedoresToolStripMenuItem.Click
        ' FormIsOpenYet compares open form names without regard to case. The test runs before
        ' Seguro, so no permission is asked while the payment screen is already open.
        If FormIsOpenYet("PagoProveedores") Then
            MsgBox("El Módulo de pago a proveedores se encuentra abierto desde otra función", MsgBoxStyle.Exclamation, "Módulo abierto desde otra función")
            Exit Sub
        End If
        Seguro(7, "Ingreso a Pago de proveedores")
        If HRespA = False Then
            Exit Sub
        End If
        ' If PagoProveedores is a Visual Basic default form instance, setting it to Nothing makes
        ' the next reference create a fresh form.
        PagoProveedores = Nothing
        PagoProveedores.MdiParent = Me
        PagoProveedores.Show()
    End Sub

    Private Sub LibrosDeVentaCompraYResumenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LibrosDeVentaCompraYResumenToolStripMenuItem.Click
        Seguro(38, "Libro de Ventas Compras y Resumen")
        If HRespA = False Then
            Exit Sub
        End If
        ' The book screen starts at the house day, with "Mes" in cmbmoving.
        Libros.date1.Value = CDate(LblFecaja.Text)
        Libros.cmbmoving.Text = "Mes"
        Libros.MdiParent = Me
        Libros.Show()
    End Sub

    Private Sub LibroDeEntradasSalidasYAjustesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LibroDeEntradasSalidasYAjustesToolStripMenuItem.Click
        Seguro(37, "Históricos Reportes")
        If HRespA = False Then
            Exit Sub
        End If
        ' Unlike mnudetalles, which opens Reportes directly, this entry first calls
        ' PrepararEntorno with mode 1, the house day as both ends and "Mes".
        Reportes.PrepararEntorno(1, LblFecaja.Text, LblFecaja.Text, "Mes")
        Reportes.MdiParent = Me
        Reportes.Show()
    End Sub

    Private Sub CheckListDeDeberesFormalesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckListDeDeberesFormalesToolStripMenuItem.Click
        ' Uses permission 37, as do the historical-reports and restaurant-reports entries, so one
        ' grant opens all three.
        Seguro(37, "Check List de Deberes Formales")
        If HRespA = False Then
            Exit Sub
        End If
        CheckListDF.MdiParent = Me
        CheckListDF.Show()
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Seguro(37, "Reportes Básicos de Restaurantes")
        If HRespA = False Then
            Exit Sub
        End If
        RepRestaurantes.MdiParent = Me
        RepRestaurantes.Show()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' PerformClick runs ToolStripMenuItem2's handler, so the toolbar button goes through the
        ' same permission 37 check as the menu.
        ToolStripMenuItem2.PerformClick()
    End Sub
End Class
