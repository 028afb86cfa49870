Partial Class main
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main))
        Me.vPORT = New System.IO.Ports.SerialPort(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnucaja = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuabrir = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnucerrar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuline21 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuinfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.CajaChicaValoresAcumuladosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuline31 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuopenbox = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuline33 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnusalir = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuventas = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuvender = New System.Windows.Forms.ToolStripMenuItem()
        Me.MesasBarrasYDeliveryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TarjetasDeCuentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuModext1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mnupedidovirtulstore = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentosPorFacturarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnucotiza = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuline6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnudevolverventa = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnubuscarT = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnubuscaproductos = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnubuscarservicios = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnubuscaclientes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuctas = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuclientesctas = New System.Windows.Forms.ToolStripMenuItem()
        Me.CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PorPagarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuproveectas = New System.Windows.Forms.ToolStripMenuItem()
        Me.PorPagarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuavanced = New System.Windows.Forms.ToolStripMenuItem()
        Me.FichaDeClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FichaDeClientesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClientesPorGruposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnufiscal = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ProductosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepartamentosYMarcasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnucompranalizar = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalisisDeComprasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompararListasDePreciosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrdenesDeCompraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecepciónDeMercancíaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuajustarinv = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnutrasladar = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrasladarProductosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecepciónDeTrasladosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProcesosDeProducciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaquetesYCombosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.InventariosDeServiciosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasGastosServiciosOProductosQueNoAfectanElInventarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrdenesDeServicioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EquiposYMobiliarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventarioDeEquiposYMobiliarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuInsumos = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCososFijos = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuprovee = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProveedoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PagoAProveedoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnucomisiones = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmpleadosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuline = New System.Windows.Forms.ToolStripSeparator()
        Me.LibroResumenDeIvaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibrosDeVentaCompraYResumenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibroDeEntradasSalidasYAjustesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckListDeDeberesFormalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RetenMnuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RetencionesIVAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRetIvaEmite = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRetIvaRecibe = New System.Windows.Forms.ToolStripMenuItem()
        Me.RetencionesPorRecibirDelClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RetencionesISLRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRetISLREmite = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRetISLRRecibe = New System.Windows.Forms.ToolStripMenuItem()
        Me.RetencionesMunicipalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmisiónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuparametros = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsuariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelecciónDeEmpresaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SucursalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListarSucursalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilialMain = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListarFilial = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuline4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuutilidades = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuditoriaSeniatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusavedcopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosDelServidorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnudatabase = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarBaseDeDatosAPartirDeArchivosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefinirTasaDeCambioDeMonedasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiendaVirtualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlsep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuenviarabalanzas = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnureportes = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReporteDeDocumentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReporteFinancieroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuRepEgresos = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnudetalles = New System.Windows.Forms.ToolStripMenuItem()
        Me.BalanceAdministrativoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRepEmpresas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnumisce = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnucalculadora = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnucheqdep = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnupriceconsulter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusendcorreo = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnviarSMSMasivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuetiquetas22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColocarUnMensajeDeRecordatorioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotificacionesYAlertasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PublicidadAleatoriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PromocionesYOfertasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BandejaDeComandaOnlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormularioDeProveedorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuotrasintegrad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuvpos = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstacionDeAutopagoClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DespachosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ValidadorDePedidosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.DespachosDirectosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuconteoManualVendidoDiario = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuayuda = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBuscarHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuauxilio = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoNuevoDelProductoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuactivarSofware = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblconfiguration = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblcaptions = New System.Windows.Forms.ToolStripLabel()
        Me.LblEstado = New System.Windows.Forms.ToolStripLabel()
        Me.LblFecaja = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.LblFecat = New System.Windows.Forms.ToolStripLabel()
        Me.LblHora = New System.Windows.Forms.ToolStripLabel()
        Me.lblsuc = New System.Windows.Forms.ToolStripLabel()
        Me.LblVtasades = New System.Windows.Forms.ToolStripLabel()
        Me.LblTasaMain = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.BtnFinSucursal = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.tmrtime = New System.Windows.Forms.Timer(Me.components)
        Me.PrTBalanza = New System.IO.Ports.SerialPort(Me.components)
        Me.TMRENVOCA = New System.Windows.Forms.Timer(Me.components)
        Me.PrGaveta = New System.IO.Ports.SerialPort(Me.components)
        Me.PrtDisplay = New System.IO.Ports.SerialPort(Me.components)
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.Tlfondo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.pblogomain = New System.Windows.Forms.PictureBox()
        Me.MainMenu1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.pblogomain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnucaja, Me.mnuventas, Me.mnubuscarT, Me.mnuctas, Me.mnuavanced, Me.mnureportes, Me.mnumisce, Me.mnuayuda})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(884, 24)
        Me.MainMenu1.TabIndex = 42
        '
        'mnucaja
        '
        Me.mnucaja.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuabrir, Me.mnucerrar, Me.mnuline21, Me.mnuinfo, Me.CajaChicaValoresAcumuladosToolStripMenuItem, Me.mnuline31, Me.mnuopenbox, Me.mnuline33, Me.mnusalir})
        Me.mnucaja.Name = "mnucaja"
        Me.mnucaja.Size = New System.Drawing.Size(36, 20)
        Me.mnucaja.Text = "&Dia"
        '
        'mnuabrir
        '
        Me.mnuabrir.Name = "mnuabrir"
        Me.mnuabrir.Size = New System.Drawing.Size(202, 22)
        Me.mnuabrir.Text = "Iniciar &Dia  "
        '
        'mnucerrar
        '
        Me.mnucerrar.Name = "mnucerrar"
        Me.mnucerrar.Size = New System.Drawing.Size(202, 22)
        Me.mnucerrar.Text = "&Finalizar Día"
        '
        'mnuline21
        '
        Me.mnuline21.Name = "mnuline21"
        Me.mnuline21.Size = New System.Drawing.Size(199, 6)
        '
        'mnuinfo
        '
        Me.mnuinfo.Name = "mnuinfo"
        Me.mnuinfo.Size = New System.Drawing.Size(202, 22)
        Me.mnuinfo.Text = "Estaciones y Operadores"
        '
        'CajaChicaValoresAcumuladosToolStripMenuItem
        '
        Me.CajaChicaValoresAcumuladosToolStripMenuItem.Name = "CajaChicaValoresAcumuladosToolStripMenuItem"
        Me.CajaChicaValoresAcumuladosToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.CajaChicaValoresAcumuladosToolStripMenuItem.Text = "Caja Chica"
        '
        'mnuline31
        '
        Me.mnuline31.Name = "mnuline31"
        Me.mnuline31.Size = New System.Drawing.Size(199, 6)
        '
        'mnuopenbox
        '
        Me.mnuopenbox.Name = "mnuopenbox"
        Me.mnuopenbox.Size = New System.Drawing.Size(202, 22)
        Me.mnuopenbox.Text = "Abrir Cajón de Dinero"
        '
        'mnuline33
        '
        Me.mnuline33.Name = "mnuline33"
        Me.mnuline33.Size = New System.Drawing.Size(199, 6)
        '
        'mnusalir
        '
        Me.mnusalir.Name = "mnusalir"
        Me.mnusalir.Size = New System.Drawing.Size(202, 22)
        Me.mnusalir.Text = "&Salir del Programa"
        '
        'mnuventas
        '
        Me.mnuventas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuvender, Me.MesasBarrasYDeliveryToolStripMenuItem, Me.TarjetasDeCuentaToolStripMenuItem, Me.MnuModext1, Me.ToolStripSeparator4, Me.Mnupedidovirtulstore, Me.DocumentosPorFacturarToolStripMenuItem, Me.mnucotiza, Me.mnuline6, Me.mnudevolverventa})
        Me.mnuventas.Name = "mnuventas"
        Me.mnuventas.Size = New System.Drawing.Size(53, 20)
        Me.mnuventas.Text = "&Ventas"
        '
        'mnuvender
        '
        Me.mnuvender.Name = "mnuvender"
        Me.mnuvender.Size = New System.Drawing.Size(248, 22)
        Me.mnuvender.Text = "Ventas Rapidas"
        '
        'MesasBarrasYDeliveryToolStripMenuItem
        '
        Me.MesasBarrasYDeliveryToolStripMenuItem.Name = "MesasBarrasYDeliveryToolStripMenuItem"
        Me.MesasBarrasYDeliveryToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.MesasBarrasYDeliveryToolStripMenuItem.Text = "Mesas, Barras y Delivery"
        '
        'TarjetasDeCuentaToolStripMenuItem
        '
        Me.TarjetasDeCuentaToolStripMenuItem.Name = "TarjetasDeCuentaToolStripMenuItem"
        Me.TarjetasDeCuentaToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.TarjetasDeCuentaToolStripMenuItem.Text = "Tarjetas de Cuentas"
        Me.TarjetasDeCuentaToolStripMenuItem.Visible = False
        '
        'MnuModext1
        '
        Me.MnuModext1.Name = "MnuModext1"
        Me.MnuModext1.Size = New System.Drawing.Size(248, 22)
        Me.MnuModext1.Text = "Parking Control"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(245, 6)
        '
        'Mnupedidovirtulstore
        '
        Me.Mnupedidovirtulstore.Name = "Mnupedidovirtulstore"
        Me.Mnupedidovirtulstore.Size = New System.Drawing.Size(248, 22)
        Me.Mnupedidovirtulstore.Text = "Pedidos en la Tienda Virtual"
        '
        'DocumentosPorFacturarToolStripMenuItem
        '
        Me.DocumentosPorFacturarToolStripMenuItem.Name = "DocumentosPorFacturarToolStripMenuItem"
        Me.DocumentosPorFacturarToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.DocumentosPorFacturarToolStripMenuItem.Text = "Documentos por Facturar"
        '
        'mnucotiza
        '
        Me.mnucotiza.Name = "mnucotiza"
        Me.mnucotiza.Size = New System.Drawing.Size(248, 22)
        Me.mnucotiza.Text = "Cotizaciones y Presupuestos"
        '
        'mnuline6
        '
        Me.mnuline6.Name = "mnuline6"
        Me.mnuline6.Size = New System.Drawing.Size(245, 6)
        '
        'mnudevolverventa
        '
        Me.mnudevolverventa.Name = "mnudevolverventa"
        Me.mnudevolverventa.Size = New System.Drawing.Size(248, 22)
        Me.mnudevolverventa.Text = "Devoluciones  - Notas de Credito"
        '
        'mnubuscarT
        '
        Me.mnubuscarT.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnubuscaproductos, Me.mnubuscarservicios, Me.mnubuscaclientes})
        Me.mnubuscarT.Name = "mnubuscarT"
        Me.mnubuscarT.Size = New System.Drawing.Size(71, 20)
        Me.mnubuscarT.Text = "&Busqueda"
        '
        'mnubuscaproductos
        '
        Me.mnubuscaproductos.Name = "mnubuscaproductos"
        Me.mnubuscaproductos.Size = New System.Drawing.Size(166, 22)
        Me.mnubuscaproductos.Text = "&Buscar Productos"
        '
        'mnubuscarservicios
        '
        Me.mnubuscarservicios.Name = "mnubuscarservicios"
        Me.mnubuscarservicios.Size = New System.Drawing.Size(166, 22)
        Me.mnubuscarservicios.Text = "Buscar Servicios"
        '
        'mnubuscaclientes
        '
        Me.mnubuscaclientes.Name = "mnubuscaclientes"
        Me.mnubuscaclientes.Size = New System.Drawing.Size(166, 22)
        Me.mnubuscaclientes.Text = "Buscar Clientes"
        '
        'mnuctas
        '
        Me.mnuctas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuclientesctas, Me.mnuproveectas})
        Me.mnuctas.Name = "mnuctas"
        Me.mnuctas.Size = New System.Drawing.Size(62, 20)
        Me.mnuctas.Text = "Cuen&tas"
        '
        'mnuclientesctas
        '
        Me.mnuclientesctas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CToolStripMenuItem, Me.PorPagarToolStripMenuItem})
        Me.mnuclientesctas.Name = "mnuclientesctas"
        Me.mnuclientesctas.Size = New System.Drawing.Size(139, 22)
        Me.mnuclientesctas.Text = " Clientes"
        '
        'CToolStripMenuItem
        '
        Me.CToolStripMenuItem.Name = "CToolStripMenuItem"
        Me.CToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.CToolStripMenuItem.Text = "Por Cobrar"
        '
        'PorPagarToolStripMenuItem
        '
        Me.PorPagarToolStripMenuItem.Name = "PorPagarToolStripMenuItem"
        Me.PorPagarToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.PorPagarToolStripMenuItem.Text = "Por Pagar"
        '
        'mnuproveectas
        '
        Me.mnuproveectas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PorPagarToolStripMenuItem1})
        Me.mnuproveectas.Name = "mnuproveectas"
        Me.mnuproveectas.Size = New System.Drawing.Size(139, 22)
        Me.mnuproveectas.Text = "Proveedores"
        '
        'PorPagarToolStripMenuItem1
        '
        Me.PorPagarToolStripMenuItem1.Name = "PorPagarToolStripMenuItem1"
        Me.PorPagarToolStripMenuItem1.Size = New System.Drawing.Size(125, 22)
        Me.PorPagarToolStripMenuItem1.Text = "Por Pagar"
        '
        'mnuavanced
        '
        Me.mnuavanced.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FichaDeClientesToolStripMenuItem, Me.mnufiscal, Me.ToolStripSeparator1, Me.ProductosToolStripMenuItem, Me.EquiposYMobiliarioToolStripMenuItem, Me.ToolStripSeparator2, Me.mnuprovee, Me.mnucomisiones, Me.EmpleadosToolStripMenuItem1, Me.mnuline, Me.LibroResumenDeIvaToolStripMenuItem, Me.RetenMnuItem, Me.ToolStripSeparator5, Me.mnuparametros, Me.UsuariosToolStripMenuItem, Me.SelecciónDeEmpresaToolStripMenuItem, Me.SucursalesToolStripMenuItem, Me.mnuFilialMain, Me.mnuline4, Me.mnuutilidades})
        Me.mnuavanced.Name = "mnuavanced"
        Me.mnuavanced.Size = New System.Drawing.Size(76, 20)
        Me.mnuavanced.Text = "&Avanzados"
        '
        'FichaDeClientesToolStripMenuItem
        '
        Me.FichaDeClientesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FichaDeClientesToolStripMenuItem1, Me.ClientesPorGruposToolStripMenuItem})
        Me.FichaDeClientesToolStripMenuItem.Name = "FichaDeClientesToolStripMenuItem"
        Me.FichaDeClientesToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.FichaDeClientesToolStripMenuItem.Text = "Clientes"
        '
        'FichaDeClientesToolStripMenuItem1
        '
        Me.FichaDeClientesToolStripMenuItem1.Name = "FichaDeClientesToolStripMenuItem1"
        Me.FichaDeClientesToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.FichaDeClientesToolStripMenuItem1.Text = "Ficha de Clientes"
        '
        'ClientesPorGruposToolStripMenuItem
        '
        Me.ClientesPorGruposToolStripMenuItem.Name = "ClientesPorGruposToolStripMenuItem"
        Me.ClientesPorGruposToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ClientesPorGruposToolStripMenuItem.Text = "Grupo o Zona de Clientes"
        '
        'mnufiscal
        '
        Me.mnufiscal.Name = "mnufiscal"
        Me.mnufiscal.Size = New System.Drawing.Size(296, 22)
        Me.mnufiscal.Text = "Consola de Control de Impresoras Fiscales"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(293, 6)
        '
        'ProductosToolStripMenuItem
        '
        Me.ProductosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DepartamentosYMarcasToolStripMenuItem, Me.InventariosToolStripMenuItem, Me.ComprasToolStripMenuItem, Me.mnucompranalizar, Me.OrdenesDeCompraToolStripMenuItem, Me.RecepciónDeMercancíaToolStripMenuItem, Me.mnuajustarinv, Me.mnutrasladar, Me.ProcesosDeProducciónToolStripMenuItem, Me.PaquetesYCombosToolStripMenuItem, Me.ToolStripSeparator9, Me.InventariosDeServiciosToolStripMenuItem, Me.ComprasGastosServiciosOProductosQueNoAfectanElInventarioToolStripMenuItem, Me.OrdenesDeServicioToolStripMenuItem})
        Me.ProductosToolStripMenuItem.Name = "ProductosToolStripMenuItem"
        Me.ProductosToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.ProductosToolStripMenuItem.Text = "Productos y Servicios"
        '
        'DepartamentosYMarcasToolStripMenuItem
        '
        Me.DepartamentosYMarcasToolStripMenuItem.Name = "DepartamentosYMarcasToolStripMenuItem"
        Me.DepartamentosYMarcasToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.DepartamentosYMarcasToolStripMenuItem.Text = "Departamentos y Marcas"
        '
        'InventariosToolStripMenuItem
        '
        Me.InventariosToolStripMenuItem.Name = "InventariosToolStripMenuItem"
        Me.InventariosToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.InventariosToolStripMenuItem.Text = "Inventario de Productos"
        '
        'ComprasToolStripMenuItem
        '
        Me.ComprasToolStripMenuItem.Name = "ComprasToolStripMenuItem"
        Me.ComprasToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ComprasToolStripMenuItem.Text = "Compras de Productos"
        '
        'mnucompranalizar
        '
        Me.mnucompranalizar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnalisisDeComprasToolStripMenuItem, Me.CompararListasDePreciosToolStripMenuItem})
        Me.mnucompranalizar.Name = "mnucompranalizar"
        Me.mnucompranalizar.Size = New System.Drawing.Size(234, 22)
        Me.mnucompranalizar.Text = "Analisis de Compras"
        '
        'AnalisisDeComprasToolStripMenuItem
        '
        Me.AnalisisDeComprasToolStripMenuItem.Name = "AnalisisDeComprasToolStripMenuItem"
        Me.AnalisisDeComprasToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.AnalisisDeComprasToolStripMenuItem.Text = "Recomendaciones en compras"
        '
        'CompararListasDePreciosToolStripMenuItem
        '
        Me.CompararListasDePreciosToolStripMenuItem.Name = "CompararListasDePreciosToolStripMenuItem"
        Me.CompararListasDePreciosToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.CompararListasDePreciosToolStripMenuItem.Text = "Comparar listas de precios"
        '
        'OrdenesDeCompraToolStripMenuItem
        '
        Me.OrdenesDeCompraToolStripMenuItem.Name = "OrdenesDeCompraToolStripMenuItem"
        Me.OrdenesDeCompraToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.OrdenesDeCompraToolStripMenuItem.Text = "Ordenes de compra"
        '
        'RecepciónDeMercancíaToolStripMenuItem
        '
        Me.RecepciónDeMercancíaToolStripMenuItem.Name = "RecepciónDeMercancíaToolStripMenuItem"
        Me.RecepciónDeMercancíaToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.RecepciónDeMercancíaToolStripMenuItem.Text = "Recepción de Mercancía"
        '
        'mnuajustarinv
        '
        Me.mnuajustarinv.Name = "mnuajustarinv"
        Me.mnuajustarinv.Size = New System.Drawing.Size(234, 22)
        Me.mnuajustarinv.Text = "Ajustar Productos"
        '
        'mnutrasladar
        '
        Me.mnutrasladar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TrasladarProductosToolStripMenuItem, Me.RecepciónDeTrasladosToolStripMenuItem})
        Me.mnutrasladar.Name = "mnutrasladar"
        Me.mnutrasladar.Size = New System.Drawing.Size(234, 22)
        Me.mnutrasladar.Text = "Trasladar Productos"
        '
        'TrasladarProductosToolStripMenuItem
        '
        Me.TrasladarProductosToolStripMenuItem.Name = "TrasladarProductosToolStripMenuItem"
        Me.TrasladarProductosToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.TrasladarProductosToolStripMenuItem.Text = "Traslado de Productos"
        '
        'RecepciónDeTrasladosToolStripMenuItem
        '
        Me.RecepciónDeTrasladosToolStripMenuItem.Name = "RecepciónDeTrasladosToolStripMenuItem"
        Me.RecepciónDeTrasladosToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.RecepciónDeTrasladosToolStripMenuItem.Text = "Recepción de Traslados"
        '
        'ProcesosDeProducciónToolStripMenuItem
        '
        Me.ProcesosDeProducciónToolStripMenuItem.Name = "ProcesosDeProducciónToolStripMenuItem"
        Me.ProcesosDeProducciónToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ProcesosDeProducciónToolStripMenuItem.Text = "Procesos de Producción"
        '
        'PaquetesYCombosToolStripMenuItem
        '
        Me.PaquetesYCombosToolStripMenuItem.Name = "PaquetesYCombosToolStripMenuItem"
        Me.PaquetesYCombosToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.PaquetesYCombosToolStripMenuItem.Text = "Paquetes y combos"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(231, 6)
        '
        'InventariosDeServiciosToolStripMenuItem
        '
        Me.InventariosDeServiciosToolStripMenuItem.Name = "InventariosDeServiciosToolStripMenuItem"
        Me.InventariosDeServiciosToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.InventariosDeServiciosToolStripMenuItem.Text = "Inventario de Servicios"
        '
        'ComprasGastosServiciosOProductosQueNoAfectanElInventarioToolStripMenuItem
        '
        Me.ComprasGastosServiciosOProductosQueNoAfectanElInventarioToolStripMenuItem.Name = "ComprasGastosServiciosOProductosQueNoAfectanElInventarioToolStripMenuItem"
        Me.ComprasGastosServiciosOProductosQueNoAfectanElInventarioToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ComprasGastosServiciosOProductosQueNoAfectanElInventarioToolStripMenuItem.Text = "Compras de Gastos y Servicios"
        '
        'OrdenesDeServicioToolStripMenuItem
        '
        Me.OrdenesDeServicioToolStripMenuItem.Name = "OrdenesDeServicioToolStripMenuItem"
        Me.OrdenesDeServicioToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.OrdenesDeServicioToolStripMenuItem.Text = "Ordenes de Servicio"
        '
        'EquiposYMobiliarioToolStripMenuItem
        '
        Me.EquiposYMobiliarioToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InventarioDeEquiposYMobiliarioToolStripMenuItem, Me.MnuInsumos, Me.ToolStripSeparator12, Me.mnuCososFijos})
        Me.EquiposYMobiliarioToolStripMenuItem.Name = "EquiposYMobiliarioToolStripMenuItem"
        Me.EquiposYMobiliarioToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.EquiposYMobiliarioToolStripMenuItem.Text = "Costos, Equipos, Mobiliario e Insumos"
        '
        'InventarioDeEquiposYMobiliarioToolStripMenuItem
        '
        Me.InventarioDeEquiposYMobiliarioToolStripMenuItem.Name = "InventarioDeEquiposYMobiliarioToolStripMenuItem"
        Me.InventarioDeEquiposYMobiliarioToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.InventarioDeEquiposYMobiliarioToolStripMenuItem.Text = "Inventario de Equipos y Mobiliario"
        '
        'MnuInsumos
        '
        Me.MnuInsumos.Name = "MnuInsumos"
        Me.MnuInsumos.Size = New System.Drawing.Size(254, 22)
        Me.MnuInsumos.Text = "Inventario de Insumos"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(251, 6)
        '
        'mnuCososFijos
        '
        Me.mnuCososFijos.Name = "mnuCososFijos"
        Me.mnuCososFijos.Size = New System.Drawing.Size(254, 22)
        Me.mnuCososFijos.Text = "Costos Fijos"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(293, 6)
        '
        'mnuprovee
        '
        Me.mnuprovee.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProveedoresToolStripMenuItem, Me.PagoAProveedoresToolStripMenuItem})
        Me.mnuprovee.Name = "mnuprovee"
        Me.mnuprovee.Size = New System.Drawing.Size(296, 22)
        Me.mnuprovee.Text = "&Proveedores"
        '
        'ProveedoresToolStripMenuItem
        '
        Me.ProveedoresToolStripMenuItem.Name = "ProveedoresToolStripMenuItem"
        Me.ProveedoresToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.ProveedoresToolStripMenuItem.Text = "Proveedores"
        '
        'PagoAProveedoresToolStripMenuItem
        '
        Me.PagoAProveedoresToolStripMenuItem.Name = "PagoAProveedoresToolStripMenuItem"
        Me.PagoAProveedoresToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.PagoAProveedoresToolStripMenuItem.Text = "Pago a Proveedores"
        '
        'mnucomisiones
        '
        Me.mnucomisiones.Name = "mnucomisiones"
        Me.mnucomisiones.Size = New System.Drawing.Size(296, 22)
        Me.mnucomisiones.Text = "&Mesoneros"
        '
        'EmpleadosToolStripMenuItem1
        '
        Me.EmpleadosToolStripMenuItem1.Name = "EmpleadosToolStripMenuItem1"
        Me.EmpleadosToolStripMenuItem1.Size = New System.Drawing.Size(296, 22)
        Me.EmpleadosToolStripMenuItem1.Text = "Empleados (Nómina)"
        '
        'mnuline
        '
        Me.mnuline.Name = "mnuline"
        Me.mnuline.Size = New System.Drawing.Size(293, 6)
        '
        'LibroResumenDeIvaToolStripMenuItem
        '
        Me.LibroResumenDeIvaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LibrosDeVentaCompraYResumenToolStripMenuItem, Me.LibroDeEntradasSalidasYAjustesToolStripMenuItem, Me.CheckListDeDeberesFormalesToolStripMenuItem})
        Me.LibroResumenDeIvaToolStripMenuItem.Name = "LibroResumenDeIvaToolStripMenuItem"
        Me.LibroResumenDeIvaToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.LibroResumenDeIvaToolStripMenuItem.Text = "Debers formales"
        '
        'LibrosDeVentaCompraYResumenToolStripMenuItem
        '
        Me.LibrosDeVentaCompraYResumenToolStripMenuItem.Name = "LibrosDeVentaCompraYResumenToolStripMenuItem"
        Me.LibrosDeVentaCompraYResumenToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.LibrosDeVentaCompraYResumenToolStripMenuItem.Text = "Libro de Venta, Compra y Resumen"
        '
        'LibroDeEntradasSalidasYAjustesToolStripMenuItem
        '
        Me.LibroDeEntradasSalidasYAjustesToolStripMenuItem.Name = "LibroDeEntradasSalidasYAjustesToolStripMenuItem"
        Me.LibroDeEntradasSalidasYAjustesToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.LibroDeEntradasSalidasYAjustesToolStripMenuItem.Text = "Libro de Entradas, Salidas y Ajustes"
        '
        'CheckListDeDeberesFormalesToolStripMenuItem
        '
        Me.CheckListDeDeberesFormalesToolStripMenuItem.Name = "CheckListDeDeberesFormalesToolStripMenuItem"
        Me.CheckListDeDeberesFormalesToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.CheckListDeDeberesFormalesToolStripMenuItem.Text = "Check List de Deberes Formales"
        '
        'RetenMnuItem
        '
        Me.RetenMnuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RetencionesIVAToolStripMenuItem, Me.RetencionesISLRToolStripMenuItem, Me.RetencionesMunicipalesToolStripMenuItem})
        Me.RetenMnuItem.Name = "RetenMnuItem"
        Me.RetenMnuItem.Size = New System.Drawing.Size(296, 22)
        Me.RetenMnuItem.Text = "Retenciones"
        '
        'RetencionesIVAToolStripMenuItem
        '
        Me.RetencionesIVAToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRetIvaEmite, Me.mnuRetIvaRecibe, Me.RetencionesPorRecibirDelClienteToolStripMenuItem})
        Me.RetencionesIVAToolStripMenuItem.Name = "RetencionesIVAToolStripMenuItem"
        Me.RetencionesIVAToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.RetencionesIVAToolStripMenuItem.Text = "Retenciones IVA"
        '
        'mnuRetIvaEmite
        '
        Me.mnuRetIvaEmite.Name = "mnuRetIvaEmite"
        Me.mnuRetIvaEmite.Size = New System.Drawing.Size(254, 22)
        Me.mnuRetIvaEmite.Text = "IVA Emisión"
        '
        'mnuRetIvaRecibe
        '
        Me.mnuRetIvaRecibe.Name = "mnuRetIvaRecibe"
        Me.mnuRetIvaRecibe.Size = New System.Drawing.Size(254, 22)
        Me.mnuRetIvaRecibe.Text = "IVA Recepción"
        '
        'RetencionesPorRecibirDelClienteToolStripMenuItem
        '
        Me.RetencionesPorRecibirDelClienteToolStripMenuItem.Name = "RetencionesPorRecibirDelClienteToolStripMenuItem"
        Me.RetencionesPorRecibirDelClienteToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.RetencionesPorRecibirDelClienteToolStripMenuItem.Text = "Retenciones por recibir del Cliente"
        '
        'RetencionesISLRToolStripMenuItem
        '
        Me.RetencionesISLRToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRetISLREmite, Me.mnuRetISLRRecibe})
        Me.RetencionesISLRToolStripMenuItem.Name = "RetencionesISLRToolStripMenuItem"
        Me.RetencionesISLRToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.RetencionesISLRToolStripMenuItem.Text = "Retenciones ISLR"
        '
        'mnuRetISLREmite
        '
        Me.mnuRetISLREmite.Name = "mnuRetISLREmite"
        Me.mnuRetISLREmite.Size = New System.Drawing.Size(154, 22)
        Me.mnuRetISLREmite.Text = "ISLR Emisión"
        '
        'mnuRetISLRRecibe
        '
        Me.mnuRetISLRRecibe.Name = "mnuRetISLRRecibe"
        Me.mnuRetISLRRecibe.Size = New System.Drawing.Size(154, 22)
        Me.mnuRetISLRRecibe.Text = "ISLR Recepción"
        '
        'RetencionesMunicipalesToolStripMenuItem
        '
        Me.RetencionesMunicipalesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmisiónToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.RetencionesMunicipalesToolStripMenuItem.Name = "RetencionesMunicipalesToolStripMenuItem"
        Me.RetencionesMunicipalesToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.RetencionesMunicipalesToolStripMenuItem.Text = "Retenciones Municipales"
        '
        'EmisiónToolStripMenuItem
        '
        Me.EmisiónToolStripMenuItem.Name = "EmisiónToolStripMenuItem"
        Me.EmisiónToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.EmisiónToolStripMenuItem.Text = "MCPAL Emisión"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(171, 22)
        Me.ToolStripMenuItem1.Text = "MCPAL Recepción"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(293, 6)
        '
        'mnuparametros
        '
        Me.mnuparametros.Name = "mnuparametros"
        Me.mnuparametros.Size = New System.Drawing.Size(296, 22)
        Me.mnuparametros.Text = "&Configuración"
        '
        'UsuariosToolStripMenuItem
        '
        Me.UsuariosToolStripMenuItem.Name = "UsuariosToolStripMenuItem"
        Me.UsuariosToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.UsuariosToolStripMenuItem.Text = "&Usuarios"
        '
        'SelecciónDeEmpresaToolStripMenuItem
        '
        Me.SelecciónDeEmpresaToolStripMenuItem.Name = "SelecciónDeEmpresaToolStripMenuItem"
        Me.SelecciónDeEmpresaToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.SelecciónDeEmpresaToolStripMenuItem.Text = "Selección de Emp&resa"
        '
        'SucursalesToolStripMenuItem
        '
        Me.SucursalesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListarSucursalesToolStripMenuItem})
        Me.SucursalesToolStripMenuItem.Name = "SucursalesToolStripMenuItem"
        Me.SucursalesToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.SucursalesToolStripMenuItem.Text = "&Sucursales"
        '
        'ListarSucursalesToolStripMenuItem
        '
        Me.ListarSucursalesToolStripMenuItem.Name = "ListarSucursalesToolStripMenuItem"
        Me.ListarSucursalesToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.ListarSucursalesToolStripMenuItem.Text = "Listar Sucursales"
        '
        'mnuFilialMain
        '
        Me.mnuFilialMain.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuListarFilial})
        Me.mnuFilialMain.Name = "mnuFilialMain"
        Me.mnuFilialMain.Size = New System.Drawing.Size(296, 22)
        Me.mnuFilialMain.Text = "Empresas Filiales"
        Me.mnuFilialMain.Visible = False
        '
        'mnuListarFilial
        '
        Me.mnuListarFilial.Name = "mnuListarFilial"
        Me.mnuListarFilial.Size = New System.Drawing.Size(193, 22)
        Me.mnuListarFilial.Text = "Listar Empresas Filiales"
        '
        'mnuline4
        '
        Me.mnuline4.Name = "mnuline4"
        Me.mnuline4.Size = New System.Drawing.Size(293, 6)
        '
        'mnuutilidades
        '
        Me.mnuutilidades.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AuditoriaSeniatToolStripMenuItem, Me.mnusavedcopy, Me.DatosDelServidorToolStripMenuItem, Me.mnudatabase, Me.ImportarBaseDeDatosAPartirDeArchivosToolStripMenuItem, Me.DefinirTasaDeCambioDeMonedasToolStripMenuItem, Me.TiendaVirtualToolStripMenuItem, Me.tlsep1, Me.mnuenviarabalanzas})
        Me.mnuutilidades.Name = "mnuutilidades"
        Me.mnuutilidades.Size = New System.Drawing.Size(296, 22)
        Me.mnuutilidades.Text = "Utilidades"
        '
        'AuditoriaSeniatToolStripMenuItem
        '
        Me.AuditoriaSeniatToolStripMenuItem.Name = "AuditoriaSeniatToolStripMenuItem"
        Me.AuditoriaSeniatToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.AuditoriaSeniatToolStripMenuItem.Text = "Auditoría por Deberes Formales"
        '
        'mnusavedcopy
        '
        Me.mnusavedcopy.Name = "mnusavedcopy"
        Me.mnusavedcopy.Size = New System.Drawing.Size(302, 22)
        Me.mnusavedcopy.Text = "Copia de seguridad"
        '
        'DatosDelServidorToolStripMenuItem
        '
        Me.DatosDelServidorToolStripMenuItem.Name = "DatosDelServidorToolStripMenuItem"
        Me.DatosDelServidorToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.DatosDelServidorToolStripMenuItem.Text = "&Datos del Servidor"
        '
        'mnudatabase
        '
        Me.mnudatabase.Name = "mnudatabase"
        Me.mnudatabase.Size = New System.Drawing.Size(302, 22)
        Me.mnudatabase.Text = "&Funciones Avanzadas de Base de Datos"
        '
        'ImportarBaseDeDatosAPartirDeArchivosToolStripMenuItem
        '
        Me.ImportarBaseDeDatosAPartirDeArchivosToolStripMenuItem.Name = "ImportarBaseDeDatosAPartirDeArchivosToolStripMenuItem"
        Me.ImportarBaseDeDatosAPartirDeArchivosToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.ImportarBaseDeDatosAPartirDeArchivosToolStripMenuItem.Text = "Importar Base de Datos a partir de archivos "
        '
        'DefinirTasaDeCambioDeMonedasToolStripMenuItem
        '
        Me.DefinirTasaDeCambioDeMonedasToolStripMenuItem.Name = "DefinirTasaDeCambioDeMonedasToolStripMenuItem"
        Me.DefinirTasaDeCambioDeMonedasToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.DefinirTasaDeCambioDeMonedasToolStripMenuItem.Text = "Definir Tasa de Cambio de Monedas"
        '
        'TiendaVirtualToolStripMenuItem
        '
        Me.TiendaVirtualToolStripMenuItem.Name = "TiendaVirtualToolStripMenuItem"
        Me.TiendaVirtualToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.TiendaVirtualToolStripMenuItem.Text = "Tienda Virtual"
        Me.TiendaVirtualToolStripMenuItem.Visible = False
        '
        'tlsep1
        '
        Me.tlsep1.Name = "tlsep1"
        Me.tlsep1.Size = New System.Drawing.Size(299, 6)
        '
        'mnuenviarabalanzas
        '
        Me.mnuenviarabalanzas.Name = "mnuenviarabalanzas"
        Me.mnuenviarabalanzas.Size = New System.Drawing.Size(302, 22)
        Me.mnuenviarabalanzas.Text = "Enviar Productos en Balanzas Digitales"
        Me.mnuenviarabalanzas.Visible = False
        '
        'mnureportes
        '
        Me.mnureportes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReporteDeDocumentosToolStripMenuItem, Me.ReporteFinancieroToolStripMenuItem, Me.MnuRepEgresos, Me.ToolStripSeparator13, Me.mnudetalles, Me.BalanceAdministrativoToolStripMenuItem, Me.mnuRepEmpresas, Me.ToolStripMenuItem2})
        Me.mnureportes.Name = "mnureportes"
        Me.mnureportes.Size = New System.Drawing.Size(65, 20)
        Me.mnureportes.Text = "&Reportes"
        '
        'ReporteDeDocumentosToolStripMenuItem
        '
        Me.ReporteDeDocumentosToolStripMenuItem.Name = "ReporteDeDocumentosToolStripMenuItem"
        Me.ReporteDeDocumentosToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.ReporteDeDocumentosToolStripMenuItem.Text = "Reporte de Documentos"
        '
        'ReporteFinancieroToolStripMenuItem
        '
        Me.ReporteFinancieroToolStripMenuItem.Name = "ReporteFinancieroToolStripMenuItem"
        Me.ReporteFinancieroToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.ReporteFinancieroToolStripMenuItem.Text = "Reporte Financiero"
        '
        'MnuRepEgresos
        '
        Me.MnuRepEgresos.Name = "MnuRepEgresos"
        Me.MnuRepEgresos.Size = New System.Drawing.Size(251, 22)
        Me.MnuRepEgresos.Text = "Reporte de Egresos"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(248, 6)
        '
        'mnudetalles
        '
        Me.mnudetalles.Name = "mnudetalles"
        Me.mnudetalles.Size = New System.Drawing.Size(251, 22)
        Me.mnudetalles.Text = "Reportes Historicos"
        '
        'BalanceAdministrativoToolStripMenuItem
        '
        Me.BalanceAdministrativoToolStripMenuItem.Name = "BalanceAdministrativoToolStripMenuItem"
        Me.BalanceAdministrativoToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.BalanceAdministrativoToolStripMenuItem.Text = "Reporte Administrativo"
        '
        'mnuRepEmpresas
        '
        Me.mnuRepEmpresas.Name = "mnuRepEmpresas"
        Me.mnuRepEmpresas.Size = New System.Drawing.Size(251, 22)
        Me.mnuRepEmpresas.Text = "Reportes Consolidado (Empresas)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(251, 22)
        Me.ToolStripMenuItem2.Text = "Reportes Básicos de Restaurant"
        '
        'mnumisce
        '
        Me.mnumisce.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnucalculadora, Me.mnucheqdep, Me.mnupriceconsulter, Me.mnusendcorreo, Me.EnviarSMSMasivoToolStripMenuItem, Me.mnuetiquetas22, Me.ColocarUnMensajeDeRecordatorioToolStripMenuItem, Me.NotificacionesYAlertasToolStripMenuItem, Me.PublicidadAleatoriaToolStripMenuItem, Me.PromocionesYOfertasToolStripMenuItem, Me.BandejaDeComandaOnlineToolStripMenuItem, Me.FormularioDeProveedorToolStripMenuItem, Me.mnuotrasintegrad, Me.EstacionDeAutopagoClienteToolStripMenuItem, Me.DespachosToolStripMenuItem, Me.mnuconteoManualVendidoDiario})
        Me.mnumisce.Name = "mnumisce"
        Me.mnumisce.Size = New System.Drawing.Size(84, 20)
        Me.mnumisce.Text = "&Misceláneos"
        '
        'mnucalculadora
        '
        Me.mnucalculadora.Name = "mnucalculadora"
        Me.mnucalculadora.Size = New System.Drawing.Size(326, 22)
        Me.mnucalculadora.Text = "Calculadora"
        '
        'mnucheqdep
        '
        Me.mnucheqdep.Name = "mnucheqdep"
        Me.mnucheqdep.Size = New System.Drawing.Size(326, 22)
        Me.mnucheqdep.Text = "Bancos, Cuentas y Conciliaciones"
        '
        'mnupriceconsulter
        '
        Me.mnupriceconsulter.Name = "mnupriceconsulter"
        Me.mnupriceconsulter.Size = New System.Drawing.Size(326, 22)
        Me.mnupriceconsulter.Text = "Consulta de Precios por Pantalla"
        '
        'mnusendcorreo
        '
        Me.mnusendcorreo.Name = "mnusendcorreo"
        Me.mnusendcorreo.Size = New System.Drawing.Size(326, 22)
        Me.mnusendcorreo.Text = "E&nviar Correo Electronico"
        '
        'EnviarSMSMasivoToolStripMenuItem
        '
        Me.EnviarSMSMasivoToolStripMenuItem.Name = "EnviarSMSMasivoToolStripMenuItem"
        Me.EnviarSMSMasivoToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.EnviarSMSMasivoToolStripMenuItem.Text = "Enviar SMS Masivo"
        Me.EnviarSMSMasivoToolStripMenuItem.Visible = False
        '
        'mnuetiquetas22
        '
        Me.mnuetiquetas22.Name = "mnuetiquetas22"
        Me.mnuetiquetas22.Size = New System.Drawing.Size(326, 22)
        Me.mnuetiquetas22.Text = "&Etiquetas de Código de Barra"
        '
        'ColocarUnMensajeDeRecordatorioToolStripMenuItem
        '
        Me.ColocarUnMensajeDeRecordatorioToolStripMenuItem.Name = "ColocarUnMensajeDeRecordatorioToolStripMenuItem"
        Me.ColocarUnMensajeDeRecordatorioToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.ColocarUnMensajeDeRecordatorioToolStripMenuItem.Text = "&Colocar un Recordatorio Corto"
        '
        'NotificacionesYAlertasToolStripMenuItem
        '
        Me.NotificacionesYAlertasToolStripMenuItem.Name = "NotificacionesYAlertasToolStripMenuItem"
        Me.NotificacionesYAlertasToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.NotificacionesYAlertasToolStripMenuItem.Text = "Notificaciones y Alertas"
        '
        'PublicidadAleatoriaToolStripMenuItem
        '
        Me.PublicidadAleatoriaToolStripMenuItem.Name = "PublicidadAleatoriaToolStripMenuItem"
        Me.PublicidadAleatoriaToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.PublicidadAleatoriaToolStripMenuItem.Text = "Publicidad por Pantalla"
        '
        'PromocionesYOfertasToolStripMenuItem
        '
        Me.PromocionesYOfertasToolStripMenuItem.Name = "PromocionesYOfertasToolStripMenuItem"
        Me.PromocionesYOfertasToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.PromocionesYOfertasToolStripMenuItem.Text = "Cupones de Descuento"
        '
        'BandejaDeComandaOnlineToolStripMenuItem
        '
        Me.BandejaDeComandaOnlineToolStripMenuItem.Name = "BandejaDeComandaOnlineToolStripMenuItem"
        Me.BandejaDeComandaOnlineToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.BandejaDeComandaOnlineToolStripMenuItem.Text = "Comandas por pantalla"
        '
        'FormularioDeProveedorToolStripMenuItem
        '
        Me.FormularioDeProveedorToolStripMenuItem.Name = "FormularioDeProveedorToolStripMenuItem"
        Me.FormularioDeProveedorToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.FormularioDeProveedorToolStripMenuItem.Text = "Formulario de proveedor"
        '
        'mnuotrasintegrad
        '
        Me.mnuotrasintegrad.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuvpos})
        Me.mnuotrasintegrad.Name = "mnuotrasintegrad"
        Me.mnuotrasintegrad.Size = New System.Drawing.Size(326, 22)
        Me.mnuotrasintegrad.Text = "Otras integraciones"
        '
        'mnuvpos
        '
        Me.mnuvpos.Name = "mnuvpos"
        Me.mnuvpos.Size = New System.Drawing.Size(182, 22)
        Me.mnuvpos.Text = "Funciones Merchant"
        '
        'EstacionDeAutopagoClienteToolStripMenuItem
        '
        Me.EstacionDeAutopagoClienteToolStripMenuItem.Name = "EstacionDeAutopagoClienteToolStripMenuItem"
        Me.EstacionDeAutopagoClienteToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.EstacionDeAutopagoClienteToolStripMenuItem.Text = "Estacion de AutoPago Cliente"
        '
        'DespachosToolStripMenuItem
        '
        Me.DespachosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ValidadorDePedidosToolStripMenuItem, Me.ToolStripSeparator11, Me.DespachosDirectosToolStripMenuItem})
        Me.DespachosToolStripMenuItem.Name = "DespachosToolStripMenuItem"
        Me.DespachosToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.DespachosToolStripMenuItem.Text = "Despacho y Entrega de mercancía"
        '
        'ValidadorDePedidosToolStripMenuItem
        '
        Me.ValidadorDePedidosToolStripMenuItem.Name = "ValidadorDePedidosToolStripMenuItem"
        Me.ValidadorDePedidosToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.ValidadorDePedidosToolStripMenuItem.Text = "Validador de Documentos y Pedidos"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(261, 6)
        '
        'DespachosDirectosToolStripMenuItem
        '
        Me.DespachosDirectosToolStripMenuItem.Name = "DespachosDirectosToolStripMenuItem"
        Me.DespachosDirectosToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.DespachosDirectosToolStripMenuItem.Text = "Despacho y entrega directa"
        '
        'mnuconteoManualVendidoDiario
        '
        Me.mnuconteoManualVendidoDiario.Name = "mnuconteoManualVendidoDiario"
        Me.mnuconteoManualVendidoDiario.Size = New System.Drawing.Size(326, 22)
        Me.mnuconteoManualVendidoDiario.Text = "Conteo Manual de existencias por ventas diarias"
        '
        'mnuayuda
        '
        Me.mnuayuda.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBuscarHelp, Me.mnuauxilio, Me.LoNuevoDelProductoToolStripMenuItem, Me.mnuactivarSofware})
        Me.mnuayuda.Name = "mnuayuda"
        Me.mnuayuda.Size = New System.Drawing.Size(53, 20)
        Me.mnuayuda.Text = "Ay&uda"
        '
        'mnuBuscarHelp
        '
        Me.mnuBuscarHelp.Name = "mnuBuscarHelp"
        Me.mnuBuscarHelp.Size = New System.Drawing.Size(218, 22)
        Me.mnuBuscarHelp.Text = "&Ayuda en Linea"
        '
        'mnuauxilio
        '
        Me.mnuauxilio.Name = "mnuauxilio"
        Me.mnuauxilio.Size = New System.Drawing.Size(218, 22)
        Me.mnuauxilio.Text = "Auxilio,tengo un Problema!"
        '
        'LoNuevoDelProductoToolStripMenuItem
        '
        Me.LoNuevoDelProductoToolStripMenuItem.Name = "LoNuevoDelProductoToolStripMenuItem"
        Me.LoNuevoDelProductoToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.LoNuevoDelProductoToolStripMenuItem.Text = "Lo nuevo del Producto"
        '
        'mnuactivarSofware
        '
        Me.mnuactivarSofware.Name = "mnuactivarSofware"
        Me.mnuactivarSofware.Size = New System.Drawing.Size(218, 22)
        Me.mnuactivarSofware.Text = "Activar Programa"
        '
        'lblconfiguration
        '
        Me.lblconfiguration.AutoSize = True
        Me.lblconfiguration.BackColor = System.Drawing.Color.Transparent
        Me.lblconfiguration.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblconfiguration.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblconfiguration.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblconfiguration.Location = New System.Drawing.Point(234, 77)
        Me.lblconfiguration.Name = "lblconfiguration"
        Me.lblconfiguration.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblconfiguration.Size = New System.Drawing.Size(172, 21)
        Me.lblconfiguration.TabIndex = 44
        Me.lblconfiguration.Text = "Configuración Actual"
        Me.lblconfiguration.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.SteelBlue
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton10, Me.ToolStripSeparator3, Me.lblcaptions, Me.LblEstado, Me.LblFecaja, Me.ToolStripSeparator7, Me.ToolStripLabel3, Me.LblFecat, Me.LblHora, Me.lblsuc, Me.LblVtasades, Me.LblTasaMain, Me.ToolStripSeparator6, Me.BtnFinSucursal, Me.ToolStripButton6})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(884, 39)
        Me.ToolStrip1.TabIndex = 212
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(168, 36)
        Me.ToolStripButton10.Text = "Mesas, Barras, Delivery..."
        Me.ToolStripButton10.ToolTipText = "Mesas, Barras y Delivery"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 39)
        '
        'lblcaptions
        '
        Me.lblcaptions.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lblcaptions.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblcaptions.Name = "lblcaptions"
        Me.lblcaptions.Size = New System.Drawing.Size(56, 36)
        Me.lblcaptions.Text = "Programa"
        '
        'LblEstado
        '
        Me.LblEstado.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEstado.ForeColor = System.Drawing.Color.Gold
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Size = New System.Drawing.Size(68, 36)
        Me.LblEstado.Text = "Programa"
        '
        'LblFecaja
        '
        Me.LblFecaja.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFecaja.ForeColor = System.Drawing.Color.Gold
        Me.LblFecaja.Name = "LblFecaja"
        Me.LblFecaja.Size = New System.Drawing.Size(68, 36)
        Me.LblFecaja.Text = "Programa"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.ToolStripLabel3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(41, 36)
        Me.ToolStripLabel3.Text = "Hoy es"
        '
        'LblFecat
        '
        Me.LblFecat.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LblFecat.ForeColor = System.Drawing.Color.LightGray
        Me.LblFecat.Name = "LblFecat"
        Me.LblFecat.Size = New System.Drawing.Size(58, 36)
        Me.LblFecat.Text = "Programa"
        '
        'LblHora
        '
        Me.LblHora.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblHora.ForeColor = System.Drawing.Color.LightGray
        Me.LblHora.Name = "LblHora"
        Me.LblHora.Size = New System.Drawing.Size(61, 36)
        Me.LblHora.Text = "Programa"
        '
        'lblsuc
        '
        Me.lblsuc.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsuc.ForeColor = System.Drawing.Color.Cyan
        Me.lblsuc.Name = "lblsuc"
        Me.lblsuc.Size = New System.Drawing.Size(72, 36)
        Me.lblsuc.Text = "SUCURSAL"
        '
        'LblVtasades
        '
        Me.LblVtasades.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVtasades.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblVtasades.Name = "LblVtasades"
        Me.LblVtasades.Size = New System.Drawing.Size(104, 36)
        Me.LblVtasades.Text = "Tasa de Cambio"
        '
        'LblTasaMain
        '
        Me.LblTasaMain.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTasaMain.ForeColor = System.Drawing.Color.White
        Me.LblTasaMain.LinkColor = System.Drawing.Color.White
        Me.LblTasaMain.Name = "LblTasaMain"
        Me.LblTasaMain.Size = New System.Drawing.Size(19, 36)
        Me.LblTasaMain.Text = "0"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 39)
        '
        'BtnFinSucursal
        '
        Me.BtnFinSucursal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFinSucursal.Image = My.Resources.cross
        Me.BtnFinSucursal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnFinSucursal.Name = "BtnFinSucursal"
        Me.BtnFinSucursal.Size = New System.Drawing.Size(36, 36)
        Me.BtnFinSucursal.ToolTipText = "Finalizar conexión con sucursal"
        Me.BtnFinSucursal.Visible = False
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton6.Image = My.Resources.door_out
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButton6.ToolTipText = "Cerrar esta Ventana"
        '
        'tmrtime
        '
        Me.tmrtime.Interval = 10000
        '
        'TMRENVOCA
        '
        Me.TMRENVOCA.Tag = "0"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolStrip2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton5, Me.ToolStripSeparator8, Me.ToolStripButton8, Me.ToolStripButton11, Me.ToolStripButton12, Me.Tlfondo, Me.ToolStripButton13, Me.ToolStripButton14, Me.ToolStripButton15, Me.ToolStripSeparator10, Me.ToolStripButton1})
        Me.ToolStrip2.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 63)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(37, 598)
        Me.ToolStrip2.TabIndex = 213
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Image = My.Resources.lightning_go
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(34, 36)
        Me.ToolStripButton5.ToolTipText = "Ventas Rapidas"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(34, 6)
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(34, 36)
        Me.ToolStripButton8.ToolTipText = "Busqueda de Productos"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(34, 36)
        Me.ToolStripButton11.ToolTipText = "Devoluciones y Notas de Credito"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(34, 36)
        Me.ToolStripButton12.ToolTipText = "Inventarios"
        '
        'Tlfondo
        '
        Me.Tlfondo.Image = My.Resources.ticke
        Me.Tlfondo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tlfondo.Name = "Tlfondo"
        Me.Tlfondo.Size = New System.Drawing.Size(34, 36)
        Me.Tlfondo.ToolTipText = "Caja Fondos y Operadores"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.Image = My.Resources.clientes
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(34, 36)
        Me.ToolStripButton13.ToolTipText = "Ficha de Clientes"
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.Image = CType(resources.GetObject("ToolStripButton14.Image"), System.Drawing.Image)
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(34, 36)
        Me.ToolStripButton14.ToolTipText = "Ficha de Mesoneros"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.Image = My.Resources.medal_bronze_add
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(34, 36)
        Me.ToolStripButton15.ToolTipText = "Registrar Propina"
        Me.ToolStripButton15.Visible = False
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(34, 6)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.application_view_list
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(34, 36)
        Me.ToolStripButton1.ToolTipText = "Reportes Básicos de Restaurantes"
        '
        'pblogomain
        '
        Me.pblogomain.Image = CType(resources.GetObject("pblogomain.Image"), System.Drawing.Image)
        Me.pblogomain.Location = New System.Drawing.Point(40, 66)
        Me.pblogomain.Name = "pblogomain"
        Me.pblogomain.Size = New System.Drawing.Size(28, 25)
        Me.pblogomain.TabIndex = 218
        Me.pblogomain.TabStop = False
        Me.pblogomain.Visible = False
        '
        'main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(884, 661)
        Me.Controls.Add(Me.pblogomain)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.lblconfiguration)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cafeteria y Restaurant "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.pblogomain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents vPORT As System.IO.Ports.SerialPort
    Friend WithEvents CajaChicaValoresAcumuladosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MesasBarrasYDeliveryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TarjetasDeCuentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuModext1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mnupedidovirtulstore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentosPorFacturarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnubuscarservicios As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnubuscaclientes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PorPagarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuproveectas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PorPagarToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FichaDeClientesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FichaDeClientesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClientesPorGruposToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ProductosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DepartamentosYMarcasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventariosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComprasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnucompranalizar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnalisisDeComprasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompararListasDePreciosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrdenesDeCompraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecepciónDeMercancíaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuajustarinv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnutrasladar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrasladarProductosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecepciónDeTrasladosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProcesosDeProducciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaquetesYCombosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InventariosDeServiciosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComprasGastosServiciosOProductosQueNoAfectanElInventarioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrdenesDeServicioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EquiposYMobiliarioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventarioDeEquiposYMobiliarioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuInsumos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCososFijos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ProveedoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PagoAProveedoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmpleadosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LibroResumenDeIvaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LibrosDeVentaCompraYResumenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LibroDeEntradasSalidasYAjustesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckListDeDeberesFormalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RetenMnuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RetencionesIVAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRetIvaEmite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRetIvaRecibe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RetencionesPorRecibirDelClienteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RetencionesISLRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRetISLREmite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRetISLRRecibe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RetencionesMunicipalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmisiónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsuariosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelecciónDeEmpresaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SucursalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListarSucursalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFilialMain As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuListarFilial As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuditoriaSeniatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatosDelServidorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnudatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarBaseDeDatosAPartirDeArchivosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefinirTasaDeCambioDeMonedasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiendaVirtualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlsep1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuenviarabalanzas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReporteDeDocumentosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReporteFinancieroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuRepEgresos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BalanceAdministrativoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRepEmpresas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnucalculadora As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnupriceconsulter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnviarSMSMasivoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuetiquetas22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColocarUnMensajeDeRecordatorioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotificacionesYAlertasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PublicidadAleatoriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PromocionesYOfertasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BandejaDeComandaOnlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormularioDeProveedorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuotrasintegrad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuvpos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstacionDeAutopagoClienteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DespachosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ValidadorDePedidosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DespachosDirectosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuconteoManualVendidoDiario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuauxilio As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoNuevoDelProductoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblcaptions As System.Windows.Forms.ToolStripLabel
    Friend WithEvents LblEstado As System.Windows.Forms.ToolStripLabel
    Friend WithEvents LblFecaja As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents LblFecat As System.Windows.Forms.ToolStripLabel
    Friend WithEvents LblHora As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblsuc As System.Windows.Forms.ToolStripLabel
    Friend WithEvents LblVtasades As System.Windows.Forms.ToolStripLabel
    Friend WithEvents LblTasaMain As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BtnFinSucursal As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tmrtime As System.Windows.Forms.Timer
    Friend WithEvents PrTBalanza As System.IO.Ports.SerialPort
    Private WithEvents TMRENVOCA As System.Windows.Forms.Timer
    Friend WithEvents PrGaveta As System.IO.Ports.SerialPort
    Friend WithEvents PrtDisplay As System.IO.Ports.SerialPort
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tlfondo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents pblogomain As System.Windows.Forms.PictureBox
End Class
