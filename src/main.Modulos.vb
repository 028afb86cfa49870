Imports System.Drawing.Printing

Imports MySql.Data.MySqlClient
Imports System.Threading

Partial Public Class main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Menu handler for customer accounts: code 20 is checked first, then the shared Cuenta form is
    ''' prepared and shown inside this MDI window.
    ''' </summary>
    Private Sub PorPagarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PorPagarToolStripMenuItem.Click
        Seguro(20, "Cuentas por Pagar a clientes")
        ' HRespA is read right after Seguro returns; when it is False the accounts form is neither
        ' prepared nor shown.
        If HRespA = False Then Exit Sub
        ' The account context (1, 0, empty text, 0, 0) is set before MdiParent and Show, so the
        ' form opens already set up for this menu.
        Cuenta.PreparaEntornodeCuentas(1, 0, "", 0, 0)
        Cuenta.MdiParent = Me
        Cuenta.Show()

    End Sub

    Private Sub mnuRepEmpresas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepEmpresas.Click
        ' While toton is True another advanced function is running, so this report is refused
        ' before the legal check and Seguro are reached.
        If toton = True Then
            MsgBox("¡Hay una función avanzada en Uso!", MsgBoxStyle.Exclamation, "Ejecución Administrativa")
            Exit Sub
        End If

        If Legaliza() = False Then Exit Sub

        ' No form is opened here; after the two guards, all this handler does is call Seguro with
        ' code 80 and its description.
        Seguro(80, "Reporte varias empresas") 'acceder para las respuestas de seguridad
    End Sub
    Private Sub SelecciónDeEmpresaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelecciónDeEmpresaToolStripMenuItem.Click
        If Legaliza() = False Then Exit Sub
        ' A count above 1 blocks the company change and a count of exactly 1 lets EmpresaS open,
        ' so the user must close every other window first.
        Dim CountF As Short = VentanasAbiertas()
        If CountF > 1 Then
            MsgBox("¡Debe cerrar todas las ventanas abiertas antes de cambiar de empresa!", MsgBoxStyle.Exclamation, "Cambio de Empresa")
            Exit Sub
        End If
        EmpresaS.ShowDialog()
    End Sub
    ''' <summary>
    ''' The timer shrinks the bold font of lblconfiguration by 8 points per tick, using its own Tag
    ''' as the countdown, and stops itself at the end.
    ''' </summary>
    Private Sub TMRENVOCA_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMRENVOCA.Tick
        ' A Tag that is not numeric becomes 0, so the next lines subtract 8, get -8 and disable
        ' the timer on the same tick.
        If IsNumeric(TMRENVOCA.Tag) = False Then
            TMRENVOCA.Tag = 0
        End If
        ' Example: Tag 40 gives sizes 32, 24 and 16 on three ticks; on the fourth tick it reaches
        ' 8 and the timer turns itself off.
        TMRENVOCA.Tag -= 8
        ' Both statements after Then belong to the single-line If, so the timer is disabled and
        ' the sub returns only when the size is 8 or less.
        If TMRENVOCA.Tag <= 8 Then TMRENVOCA.Enabled = False : Exit Sub
        Try
            ' The Tag is converted with CInt so the new Font gets a whole point size in the
            ' label's current font family.
            Me.lblconfiguration.Font = New System.Drawing.Font(lblconfiguration.Font.FontFamily, CInt(TMRENVOCA.Tag), FontStyle.Bold)
            If lblconfiguration.Visible = False Then lblconfiguration.Visible = True
        Catch ex As Exception
            lblconfiguration.Visible = False
            TMRENVOCA.Enabled = False
        End Try
    End Sub
    Private Sub ImportarBaseDeDatosAPartirDeArchivosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportarBaseDeDatosAPartirDeArchivosToolStripMenuItem.Click
        ' Same toton guard as the other advanced functions: the import is refused while one is
        ' running, and no form is opened here beyond the Seguro call with code 28.
        If toton = True Then
            MsgBox("¡Hay una función avanzada en Uso!", MsgBoxStyle.Exclamation, "Ejecución Administrativa")
            Exit Sub
        End If
        Seguro(28, "Crear inventario a partir de archivos")
    End Sub
    ''' <summary>
    ''' Toolbar shortcut: PerformClick runs the exit menu's own handler, so both paths close the
    ''' program the same way.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        mnusalir.PerformClick()
    End Sub

    Private Sub mnuetiquetas22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuetiquetas22.Click
        Etiquet.MdiParent = Me
        Etiquet.Show()
    End Sub
    Private Sub LoNuevoDelProductoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoNuevoDelProductoToolStripMenuItem.Click
        ' The caption and the page are set on web1 before it is shown, so the browser opens
        ' already pointing at the product news page.
        web1.Tlt1.Text = "http:\\www.dordabex.example"
        web1.wbro1.Navigate("http://www.dordabex.example/ve/productos/restaurant_/last_modified11.html")
        web1.Show()
    End Sub
    Private Sub mnuretislrrec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Seguro(92, "Retenciones de ISLR recibidas")
    End Sub

    Private Sub BuscarServiciosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnubuscarservicios.Click
        ' ListadoServicios is put in General mode with its add button disabled, so this menu only
        ' lets the user look up services.
        ListadoServicios.lblllamada.Text = "General"
        ListadoServicios.Text = "Lista de Servicios"
        ListadoServicios.btnadd.Enabled = False
        ListadoServicios.MdiParent = Me
        ListadoServicios.TextBox1.Focus()
        ListadoServicios.Show()


    End Sub

    Private Sub CuponesDeDescuentoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PromocionesYOfertasToolStripMenuItem.Click
        Seguro(97, "Cupones de Descuentos")
    End Sub

    ''' <summary>
    ''' Three guards run in order: toton, then Legaliza, then Seguro code 102 through HRespA;
    ''' BalanceEmpresa opens only when all three pass.
    ''' </summary>
    Private Sub BalanceAdministrativoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceAdministrativoToolStripMenuItem.Click
        If toton = True Then
            MsgBox("¡Hay una función avanzada en Uso!", MsgBoxStyle.Exclamation, "Ejecución Administrativa")
            Exit Sub
        End If
        If Legaliza() = False Then Exit Sub
        Seguro(102, "")
        If HRespA = False Then Exit Sub
        ' BalanceEmpresa is shown without an MdiParent, so it opens as its own window outside the
        ' main MDI area.
        BalanceEmpresa.Show()
    End Sub

    Private Sub CalculadoraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnucalculadora.Click
        Try
            ' Shell starts the system calculator minimized with focus and without waiting; any
            ' exception, such as the program not being found, is caught and ignored.
            Call Shell("Calc.exe", AppWinStyle.MinimizedFocus, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnuvpos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuvpos.Click
        ' Checks go from place to permission: a branch is refused, then a remote company, then a
        ' missing module, and only then is Seguro code 106 asked.
        If soy_sucursal = True Then
            MsgBox("¡Función deshabilitada en sucursales!", MsgBoxStyle.Critical, "Función Deshabilitada en Sucrusales")
            Exit Sub
        End If

        If WhereIam = True Then
            MsgBox("¡Función deshabilitada para Empresa Remota!", MsgBoxStyle.Critical, "No permitido para: " & Ser_localHost)
            Exit Sub
        End If

        ' VerificarModulos already hides this menu when ModVpos is 0; this check also stops the
        ' handler when it is reached some other way.
        If ModVpos = 0 Then Exit Sub

        Seguro(106, "Configuración y funciones Merchant")
        If HRespA = False Then Exit Sub


        MerchantOtp.ShowDialog()
    End Sub

    Private Sub MnuModext1_Click(sender As Object, e As EventArgs) Handles MnuModext1.Click
        ' ParkCrlMdl also drives this menu's visibility in VerificarModulos; when it is False the
        ' handler returns at once.
        If ParkCrlMdl = False Then Exit Sub : ' instruccion de alerta que no puede hacer venta en modo estacionamiento

        ' Parking charges need operators on shift; when VerificarOperadoresEnTurno returns False
        ' the form is not opened.
        If VerificarOperadoresEnTurno() = False Then Exit Sub


        ' UpdateHeres runs before the modal parking form opens, so the form starts from refreshed
        ' main-window data.
        UpdateHeres()
        ParkMdlFrm.Text = "Cobro de Estacionamiento"
        ParkMdlFrm.ShowDialog()
    End Sub
    ''' <summary>
    ''' Toolbar shortcut to the tables menu; DeteneryBloquear disables this button while the
    ''' business menus are locked.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        MesasBarrasYDeliveryToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens the tables, bars and delivery screen after refreshing state; a future program date
    ''' only warns, and a finished day blocks entry.
    ''' </summary>
    Private Sub MesasBarrasYDeliveryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MesasBarrasYDeliveryToolStripMenuItem.Click
        UpdateHeres()
        ' CDate fails when LblFecaja does not hold a date; a program date later than today shows a
        ' warning but does not stop the handler.
        If CDate(LblFecaja.Text) > Today.Date Then
            MsgBox("La fecha del programa es: " & LblFecaja.Text & vbNewLine & "Fecha de computador: " & Today.Date & vbNewLine & "¡No se ha finalizado el dia!" & vbNewLine & "fecha de ventas incorrecta", MsgBoxStyle.Exclamation, "No se ha finalizado el dia")
        End If
        ' The label text must read exactly Finalizado for the day to count as closed; then the
        ' screen is refused and the state refreshed again.
        If LblEstado.Text = "Finalizado" Then
            MsgBox("Día Finalizado, Inicie el día", MsgBoxStyle.Information, "Denegado el Acceso")
            UpdateHeres()

        Else
            ' Places open more than 48 hours only trigger a warning; Restaurantset is still shown
            ' afterwards.
            If PeriodoDeVidaPuestosToLock() = True Then
                MsgBox("¡Tiene puestos con mas de 48 horas abiertos, debe procesar la facturación del mismo para poder Finalizar el día!", MsgBoxStyle.Critical, "Puestos demorados por mas de 48 horas")
            End If

            Restaurantset.Show()

        End If
    End Sub

    ''' <summary>
    ''' Toolbar buttons 5, 8, 11, 12, 13 and 14 forward to menu items through PerformClick, so each
    ''' one goes through the menu handler's checks.
    ''' </summary>
    Private Sub ToolStripButton5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        mnuvender.PerformClick()
    End Sub
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        mnubuscaproductos.PerformClick()
    End Sub
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        mnudevolverventa.PerformClick()
    End Sub
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        InventariosToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        FichaDeClientesToolStripMenuItem1.PerformClick()
    End Sub
    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        mnucomisiones.PerformClick()
    End Sub


    Private Sub NotificacionesYAlertasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotificacionesYAlertasToolStripMenuItem.Click
        ' A new Espreports instance is made on each click and only its news-search report is run.
        Dim report As New Espreports
        report.RepNoticiasfind()
    End Sub

    ''' <summary>
    ''' Code 20 guards the customer file here, the same code that guards the accounts form above.
    ''' </summary>
    Private Sub FichaDeClientesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FichaDeClientesToolStripMenuItem1.Click
        Seguro(20, "Ingreso a ficha de clientes")
        If HRespA = False Then Exit Sub
        Clientes.MdiParent = Me
        Clientes.Show()
    End Sub


    Private Sub ClientesPorGruposToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientesPorGruposToolStripMenuItem.Click
        Seguro(40, "")
    End Sub

    Private Sub ComprasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComprasToolStripMenuItem.Click
        ' Branches are refused before Seguro; the message states that purchases are entered at
        ' headquarters and products are then sent to the branches.
        If soy_sucursal = True Then
            MsgBox("¡Función deshabilitada en sucursales, Las compras solo deben ser cargadas solo en la Sede principal, y luego trasladado los productos a las sucursales!", MsgBoxStyle.Critical, "Función Deshabilitada para Sucursales")
            Exit Sub
        End If

        Seguro(10, "Ingresar a compras de productos")
        If HRespA = False Then Exit Sub
        compraspro.MdiParent = Me
        compraspro.Show()
    End Sub

    Private Sub ComprasGastosServiciosOProductosQueNoAfectanElInventarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComprasGastosServiciosOProductosQueNoAfectanElInventarioToolStripMenuItem.Click
        ' The expenses form has the branch guard but no Seguro call, so any user at the main site
        ' can open it.
        If soy_sucursal = True Then
            MsgBox("¡Función deshabilitada en sucursales, Las compras solo deben ser cargadas solo en la Sede principal, y luego trasladado los productos a las sucursales!", MsgBoxStyle.Critical, "Función Deshabilitada para Sucursales")
            Exit Sub
        End If
        Gastos.MdiParent = Me
        Gastos.Show()
    End Sub

    Private Sub OrdenesDeCompraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrdenesDeCompraToolStripMenuItem.Click
        Seguro(116, "Ingreso a Ordenes de compras")
        If HRespA = False Then Exit Sub
        OrdenC.MdiParent = Me
        OrdenC.Show()
    End Sub
    Private Sub InventariosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InventariosToolStripMenuItem.Click
        ' Seguro code 2 is the only action for the inventory menu; no form is opened in this
        ' handler.
        Seguro(2, "") 'Acceso a la configuracion del Inventario 10-12-07
    End Sub
    Private Sub InventariosDeServiciosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InventariosDeServiciosToolStripMenuItem.Click
        Seguro(34, "")
    End Sub
    Private Sub ProcesosDeProducciónToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcesosDeProducciónToolStripMenuItem.Click
        ' Seguro code 94 is the only action; the result in HRespA is not read here.
        Seguro(94, "Producción y procesos")

    End Sub

    Private Sub InventarioDeEquiposYMobiliarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InventarioDeEquiposYMobiliarioToolStripMenuItem.Click
        ' Equipment and furniture, and the supplies menu below, both use code 91, so one
        ' permission covers both forms.
        Seguro(91, "Ingresar a Equipos y Mobiliario")
        If HRespA = False Then Exit Sub
        muebles.MdiParent = Me
        muebles.Show()

    End Sub

    Private Sub MnuInsumos_Click(sender As Object, e As EventArgs) Handles MnuInsumos.Click
        Seguro(91, "Ingresar a Insumos y articulos internos")
        If HRespA = False Then Exit Sub
        InsumosInv.MdiParent = Me
        InsumosInv.Show()
    End Sub

    Private Sub mnufiscal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnufiscal.Click
        'Acceso a la configuracion de la impresora fiscal
        If Pfiscal = False Then
            MsgBox("¡Función no disponible sin impresora Fiscal!", MsgBoxStyle.Exclamation, "Impresora Fiscal")
            Exit Sub
        End If

        Seguro(76, "Acceso a consola de Impresoras fiscales")
        If HRespA = False Then Exit Sub
        FiscalInf.ShowDialog()
    End Sub

    Private Sub DefinirTasaDeCambioDeMonedasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefinirTasaDeCambioDeMonedasToolStripMenuItem.Click
        ' The exchange-rate dialog needs currencies set up: when Monex1 holds text, code 103 is
        ' checked and the form is set with SeriedeAcciLocales(0) before the modal dialog opens.
        If Monex1.ToString <> "" Then
            Seguro(103, "Redefinir valor de cambio de monedas")
            If HRespA = False Then Exit Sub
            MoneyAllsType.SeriedeAcciLocales(0)
            MoneyAllsType.ShowDialog()
        Else
            MsgBox("¡No estan definidas las monedas para establecer el cambio!", MsgBoxStyle.Exclamation, "Faltan los datos de las monedas")
            Exit Sub
        End If

    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles mnupriceconsulter.Click
        ' PriceConsulter opens with no permission check and no MdiParent.
        PriceConsulter.Show()
    End Sub

    Private Sub mnuajustarinv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuajustarinv.Click


        ' Code 11 guards product adjustments; AjustesAll opens inside the MDI window only when
        ' HRespA is True.
        Seguro(11, "Ajuste de Productos")
        If HRespA = False Then Exit Sub
        AjustesAll.MdiParent = Me
        AjustesAll.Show()
    End Sub
    Private Sub CajaChicaValoresAcumuladosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CajaChicaValoresAcumuladosToolStripMenuItem.Click
        ' State is refreshed first; then a branch needs CheckRutaMainInSucursales and a remote
        ' company needs CheckRutaMaininRemote to return True before Seguro code 110.
        UpdateHeres()

        If soy_sucursal = True Then
            ' For a branch, petty cash is allowed only when the check on the main route passes;
            ' otherwise the handler stops with a message.
            If CheckRutaMainInSucursales() = False Then
                MsgBox("¡Función deshabilitada en sucursales!", MsgBoxStyle.Critical, "Función Deshabilitada en Sucrusales")
                Exit Sub
            End If
        End If

        If WhereIam = True Then
            If CheckRutaMaininRemote() = False Then
                MsgBox("¡Función deshabilitada para Empresa Remota!", MsgBoxStyle.Critical, "No permitido para: " & Ser_localHost)
                Exit Sub
            End If
        End If

        Seguro(110, "Ingresar a Valores acumulados - Caja Chica")
        If HRespA = False Then Exit Sub
        CajaChica.MdiParent = Me
        CajaChica.Show()
    End Sub
    Private Sub OrdenesDeServicioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrdenesDeServicioToolStripMenuItem.Click
        'el acceso a su cuadrante de servicios
        OrderServices.MdiParent = Me
        OrderServices.Show()
    End Sub
    Private Sub mnuauxilio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuauxilio.Click
        ' Help is opened through Showhelp1 with the ineedhelp key and no extra argument.
        Showhelp1("ineedhelp", "")
    End Sub
    Private Sub mnuenviarabalanzas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuenviarabalanzas.Click
        ' hCodiBool also sets this menu's visibility in VerificarModulos; when it is False the
        ' scale dialog is refused here too.
        If hCodiBool = False Then
            MsgBox("¡La configuración Actual de Balanza, No esta establecida!", MsgBoxStyle.Exclamation, "No aplica esta opción")
            Exit Sub
        End If

        ' Sending to scales needs the product-edit right checked by LimitarUsuarios(1002), not a
        ' Seguro code.
        If LimitarUsuarios(1002) = False Then
            MsgBox("¡No está autorizado para Editar Productos!", MsgBoxStyle.Exclamation, "No autorizado a Editar")
            Exit Sub
        End If

        BalStreCon.ShowDialog()
    End Sub

    Private Sub RecepciónDeMercancíaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecepciónDeMercancíaToolStripMenuItem.Click
        ' Seguro code 114 is asked only when RecepcInven is not already open; an open instance
        ' just gets a message.
        If FormIsOpenYet("RecepcInven") = False Then
            Seguro(114, "Ingresar a Recepción de Mercancia")
            If HRespA = False Then Exit Sub

            RecepcInven.MdiParent = Me
            RecepcInven.Show()
        Else
            MsgBox("¡Ya esta abierto el módulo de Recepción de Mercancia!", MsgBoxStyle.Exclamation, "Recepción de Mercancia")
        End If

    End Sub

    Private Sub DepartamentosYMarcasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepartamentosYMarcasToolStripMenuItem.Click
        If FormIsOpenYet("Departamentos") = False Then
            Seguro(108, "Ingresar a Departamentos, lineas y marcas")
            If HRespA = False Then Exit Sub
            ' The Integer 0 becomes the text "0" on lblllamada; IniciaLocal(0) then prepares the
            ' form before the modal dialog opens.
            Departamentos.lblllamada.Text = 0
            Departamentos.IniciaLocal(0)
            Departamentos.ShowDialog()
        Else
            MsgBox("¡Ya esta abierto el módulo de departamentos!", MsgBoxStyle.Exclamation, "Departamentos")
        End If
    End Sub

    Private Sub AnalisisDeComprasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalisisDeComprasToolStripMenuItem.Click
        Seguro(10, "Recomendaciones en compras")
        If HRespA = False Then Exit Sub
        ' The analysis starts with no supplier: the supplier id and action labels get 0 and the
        ' name label gets a placeholder.
        ComprasAnalist.LblIdProveedor.Text = 0
        ComprasAnalist.LblAccion.Text = 0
        ComprasAnalist.Lblnameprovee.Text = "PROVEEDOR NO ESPECIFICO"


        ' Each label shows the days as text, for example "3 días", while its Tag keeps the bare
        ' number, 3 for dispatch and 7 for visits.
        ComprasAnalist.Lblfrecdesp.Text = 3 & " días"
        ComprasAnalist.Lblfrecdesp.Tag = 3
        ComprasAnalist.LblFrecVisit.Text = 7 & " días"
        ComprasAnalist.LblFrecVisit.Tag = 7


        ComprasAnalist.MdiParent = Me
        ComprasAnalist.Show()
    End Sub

    Private Sub CompararListasDePreciosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompararListasDePreciosToolStripMenuItem.Click
        Seguro(10, "Comparación de listas de precios para compras")
        If HRespA = False Then Exit Sub
        ComparaPriceList.MdiParent = Me
        ComparaPriceList.Show()
    End Sub

    Private Sub FormularioDeProveedorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormularioDeProveedorToolStripMenuItem.Click
        ' Only one supplier form may be open; when FrmProveedor is already open the handler
        ' returns, and no permission code is asked.
        If FormIsOpenYet("FrmProveedor") = True Then
            MsgBox("Ya esta abierto el modulo de Formulario de Proveedores", MsgBoxStyle.Exclamation, "Módulo ya abierto")
            Exit Sub
        End If
        FrmProveedor.MdiParent = Me
        FrmProveedor.Show()
    End Sub

    Private Sub TiendaVirtualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiendaVirtualToolStripMenuItem.Click
        ' When TiendaVirtualYes is True, Seguro code 103 (the same as the exchange rate) guards
        ' the dialog; when it is False only a message is shown.
        If TiendaVirtualYes = True Then
            Seguro(103, "Redefinir datos de Tienda Virtual")
            If HRespA = False Then Exit Sub
            TiendaVirtualForm.ShowDialog()
        Else
            MsgBox("¡No está configurado este módulo de Tienda Virtual!", MsgBoxStyle.Exclamation, "Módulo no disponible")
            Exit Sub
        End If

    End Sub

    Private Sub Mnupedidovirtulstore_Click(sender As Object, e As EventArgs) Handles Mnupedidovirtulstore.Click
        ' Remote orders open with no permission check.
        PedidosRemotos.MdiParent = Me
        PedidosRemotos.Show()
    End Sub

    Private Sub RecepciónDeTrasladosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecepciónDeTrasladosToolStripMenuItem.Click
        ' Receiving transfers and sending products (next handler) both use code 14.
        Seguro(14, "Recepción de traslados desde sucursales")
        If HRespA = False Then Exit Sub
        TrasladosRecibidos.MdiParent = Me
        TrasladosRecibidos.Show()

    End Sub

    Private Sub TrasladarProductosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrasladarProductosToolStripMenuItem.Click
        Seguro(14, "Traslado de productos")
        If HRespA = False Then Exit Sub
        Traslados.MdiParent = Me
        Traslados.Show()
    End Sub

    Private Sub ValidadorDePedidosToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ValidadorDocumentos.ShowDialog()
    End Sub

    Private Sub BtnFinSucursal_Click(sender As Object, e As EventArgs) Handles BtnFinSucursal.Click
        ' MsgBox gives a MsgBoxResult that is stored as a Short; choosing No leaves the branch
        ' connection as it is.
        Dim result As Short = MsgBox("¿Desea finalizar la conexión con la Sucursal?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Finalizar conexión actual")
        If result = MsgBoxResult.No Then Exit Sub
        ' ReinicioEmpresa runs only when LeerInicio returns True, and it runs before soy_sucursal
        ' is cleared, so during the reload the station is still marked as a branch.
        If LeerInicio() = True Then ReinicioEmpresa()
        Me.lblsuc.Text = ""
        BtnFinSucursal.Visible = False
        UpdateHeres()
        ' The flag is cleared after the reload, and IniciaFlagData runs again so it sees the
        ' station as the main company, even when LeerInicio failed.
        soy_sucursal = False
        IniciaFlagData()
    End Sub

    Private Sub Tlfondo_Click(sender As Object, e As EventArgs) Handles Tlfondo.Click
        ' Clicking the background label forwards to the info menu item.
        mnuinfo.PerformClick()
    End Sub

    Private Sub mnutrasladar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnutrasladar.Click

    End Sub

    Private Sub mnuListarFilial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuListarFilial.Click
        ' Affiliate companies need Legaliza and then Seguro code 49; the status label is reset
        ' before the modal dialog opens.
        If Legaliza() = False Then Exit Sub

        Seguro(49, "Ingresando a empresas filiales")
        If HRespA = False Then Exit Sub

        EmpresasFilialesMain.lblcambioprocess.Text = "Ningún cambio por implementar"
        EmpresasFilialesMain.ShowDialog()
    End Sub

    Private Sub PaquetesYCombosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaquetesYCombosToolStripMenuItem.Click
        ' Combos follow the same pattern as departments: code 108 only when PaqueteProd is closed,
        ' and LblLlamada gets 0 before the modal dialog.
        If FormIsOpenYet("PaqueteProd") = False Then
            Seguro(108, "Ingresar a Paquetes o Combos")
            If HRespA = False Then Exit Sub
            PaqueteProd.LblLlamada.Text = 0
            PaqueteProd.ShowDialog()
        Else
            MsgBox("¡Ya esta abierto el módulo de departamentos!", MsgBoxStyle.Exclamation, "Departamentos")
        End If
    End Sub

    Private Sub ReporteDeDocumentosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReporteDeDocumentosToolStripMenuItem.Click
        ' Code 17 is shared by the document, financial and expense reports.
        Seguro(17, "Reporte de Documentos")
        If HRespA = False Then Exit Sub

        'prepara el form para reporte de Documentos
        RventasNew.SetDatosIniciales("", "", LblFecaja.Text, LblFecaja.Text, "Reporte de Documentos", "", "", Mone.ToString, 1)
        ' RventasNew was prepared just above with the sales date in LblFecaja as both start and
        ' end, and with the Mone currency, before it is attached and shown.
        RventasNew.MdiParent = Me
        RventasNew.Show()
    End Sub
    Private Sub ReporteFinancieroToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReporteFinancieroToolStripMenuItem.Click
        Seguro(17, "Reporte Financiero")
        If HRespA = False Then Exit Sub


        ' The financial report also opens on the single sales date, with numeric and boolean
        ' options set to 0 and False.
        Rfinanciero.SetDatosIniciales("", "", LblFecaja.Text, LblFecaja.Text, "Reporte Financiero", 0, 0, 0, False, False)

        Rfinanciero.MdiParent = Me
        Rfinanciero.Show()
    End Sub
    Private Sub EstacionDeAutopagoClienteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstacionDeAutopagoClienteToolStripMenuItem.Click
        ' Acceso a Pantalla de Autopago (Autoatención del cliente)


        AutoPagoPedido.LblMesname.Text = ""
        ' The self-pay screen opens as a quick sale with place number 0 and no permission check.
        AutoPagoPedido.lblTipoPlace.Text = "Rapida"
        AutoPagoPedido.lblNroPlace.Text = 0
        AutoPagoPedido.ShowDialog()
    End Sub
    Private Sub MnuRepEgresos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuRepEgresos.Click
        Seguro(17, "Reporte deEgresos")
        If HRespA = False Then Exit Sub

        ' The expense report gets True as its first argument, the sales date and the Mone currency
        ' before being shown in the MDI window.
        EgresoGastoExt.SetDatosIniciales(True, "", "", LblFecaja.Text, Mone.ToString)
        EgresoGastoExt.MdiParent = Me
        EgresoGastoExt.Show()
    End Sub
    Private Sub AuditoriaSeniatToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuditoriaSeniatToolStripMenuItem.Click
        ' The audit form opens only when the typed key equals a country word followed by the year
        ' of the sales date in LblFecaja.
        Dim validate As String = InputBox("¡Introduzca su clave de Auditoria!", "Función de Soporte")
        ' Assigning the label text to a Date fails when LblFecaja does not hold a date.
        Dim I As Date = LblFecaja.Text
        Dim Pais = "fiscal"
        ' The word defaults to fiscal; MyCodeCountry 170 and 862 each choose a different word
        ' through the nested single-line If.
        If MyCodeCountry = 170 Then Pais = "dian" Else If MyCodeCountry = 862 Then Pais = "seniat"

        ' Any other input, including Cancel on the InputBox, leaves the handler without opening
        ' the form.
        If validate <> Pais & I.Year Then Exit Sub
        AuditoriaFiscal.MdiParent = Me
        AuditoriaFiscal.Show()
    End Sub
    Private Sub mnuRetIvaRecibe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRetIvaRecibe.Click
        ' Received and issued tax withholdings share code 63; the two ISLR handlers below share
        ' code 92.
        Seguro(63, "Retenciones de Impuestos Recibidas")
        If HRespA = False Then Exit Sub
        RetenidoIVA.MdiParent = Me
        RetenidoIVA.Show()
    End Sub
    Private Sub mnuRetIvaEmite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRetIvaEmite.Click
        Seguro(63, "Retenciones de Impuestos Emitidas")
        If HRespA = False Then Exit Sub
        RetencionesIVA.MdiParent = Me
        RetencionesIVA.Show()
    End Sub

    Private Sub mnuRetISLRRecibe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRetISLRRecibe.Click
        Seguro(92, "Retenciones de ISLR recibidas")
        If HRespA = False Then Exit Sub
        RetenidoISLR.MdiParent = Me
        RetenidoISLR.Show()
    End Sub

    Private Sub mnuRetISLREmite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRetISLREmite.Click
        Seguro(92, "Retenciones de ISLR Emitidas")
        If HRespA = False Then Exit Sub
        RetencionesISLR.MdiParent = Me
        RetencionesISLR.Show()
    End Sub
    ''' <summary>
    ''' This handler carries the Handles clause for the order validator and opens
    ''' ValidadorDocumentos as a modal dialog.
    ''' </summary>
    Private Sub ValidadorDePedidosToolStripMenuItem_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles ValidadorDePedidosToolStripMenuItem.Click
        ValidadorDocumentos.ShowDialog()
    End Sub

    Private Sub DespachosDirectosToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DespachosDirectosToolStripMenuItem.Click
        MsgBox("Funcion adicional aun en desarrollo")
    End Sub
End Class
