' Layout of the checkout screen: customer (left), totals and document (right), payment methods
' (tab "Contado") and credit terms (tab "Crédito"). Amount labels start at "0" because the code
' compares and adds their text as numbers.
Partial Class Pagos
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        Me.Name = "Pagos"
        Me.Text = "Pagos"
        Me.ClientSize = New Size(1010, 700)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.KeyPreview = True
        Timer1 = New Timer(components) With {.Interval = 500}
        tpl1 = New ToolTip(components)

        ' Menus
        FacturarToolStripMenuItem = Item("Facturar", Keys.F5)
        FacturadoManualmenteToolStripMenuItem = Item("Facturado Manualmente")
        mnuntesi = Item("Nota de Entrega (postergar facturación)") : mnuntesi.Visible = False
        ToolStripSeparator2 = New ToolStripSeparator
        SeleccionarClienteToolStripMenuItem = Item("Seleccionar Cliente", Keys.F3)
        tladjuntar = Item("Adjuntar Archivo al Documento Digital") : tladjuntar.Enabled = False
        AlternarPagoExactoPagoMultipleToolStripMenuItem = Item("Alternar Pago Exacto / Pago Múltiple", Keys.F6)
        ToolStripSeparator1 = New ToolStripSeparator
        RegresarAVentasToolStripMenuItem = Item("Regresar a Ventas", Keys.Escape)
        ArchivoToolStripMenuItem = Item("Archivo")
        ArchivoToolStripMenuItem.DropDownItems.AddRange({FacturarToolStripMenuItem, FacturadoManualmenteToolStripMenuItem, mnuntesi, ToolStripSeparator2,
            SeleccionarClienteToolStripMenuItem, tladjuntar, AlternarPagoExactoPagoMultipleToolStripMenuItem, ToolStripSeparator1, RegresarAVentasToolStripMenuItem})
        PorRIFToolStripMenuItem = Item("Por RIF")
        PorMembresíaToolStripMenuItem = Item("Por Membresía")
        OpcionesDeBusquedaDeClienteToolStripMenuItem = Item("Opciones de búsqueda")
        OpcionesDeBusquedaDeClienteToolStripMenuItem.DropDownItems.AddRange({PorRIFToolStripMenuItem, PorMembresíaToolStripMenuItem})
        mnumedio1 = Item("", Keys.Control Or Keys.D0)
        ToolStripSeparator3 = New ToolStripSeparator
        mnumedio2 = Item("", Keys.Control Or Keys.D1) : mnumedio3 = Item("", Keys.Control Or Keys.D2)
        mnumedio4 = Item("", Keys.Control Or Keys.D3) : mnumedio5 = Item("", Keys.Control Or Keys.D4)
        mnumedio6 = Item("", Keys.Control Or Keys.D5) : mnumedio7 = Item("", Keys.Control Or Keys.D6)
        mnumedio8 = Item("", Keys.Control Or Keys.D7) : mnumedio9 = Item("", Keys.Control Or Keys.D8)
        mnumedio10 = Item("", Keys.Control Or Keys.D9) : mnumedio11 = Item("", Keys.Control Or Keys.I)
        AccesosRapidosAMediosDePagosToolStripMenuItem = Item("Accesos rápidos")
        AccesosRapidosAMediosDePagosToolStripMenuItem.DropDownItems.AddRange({mnumedio1, ToolStripSeparator3, mnumedio2, mnumedio3, mnumedio4, mnumedio5,
            mnumedio6, mnumedio7, mnumedio8, mnumedio9, mnumedio10, mnumedio11})
        MenuStrip1 = New MenuStrip With {.Name = "MenuStrip1"}
        MenuStrip1.Items.AddRange({ArchivoToolStripMenuItem, OpcionesDeBusquedaDeClienteToolStripMenuItem, AccesosRapidosAMediosDePagosToolStripMenuItem})
        Me.MainMenuStrip = MenuStrip1

        ' Customer (Panel1)
        Panel1 = Caja("Panel1", 5, 30, 480, 330)
        LblPordonde = Etq("LblPordonde", "Por RIF", 8, 10, 100)
        TxtSearch = Txt("TxtSearch", 110, 7, 280)
        Button5 = Boton("Button5", "...", 395, 5, 40, 25)
        lblinforma = Etq("lblinforma", "", 8, 35, 300) : lblinforma.ForeColor = Color.White
        lblstatus = Etq("lblstatus", "", 310, 35, 160) : lblstatus.ForeColor = Color.Red
        Label3 = Etq("Label3", "RIF / CI", 8, 65) : txtrifcaja = Txt("txtrifcaja", 110, 62, 160)
        Label27 = Etq("Label27", "Membresía", 280, 65, 70) : LblIdMembresia = Etq("LblIdMembresia", "0", 355, 65, 60)
        LblIdCl = Etq("LblIdCl", "0", 420, 65, 50) : LblIdCl.Visible = False
        Label20 = Etq("Label20", "Nombre", 8, 92) : txtnombrecaja = Txt("txtnombrecaja", 110, 89, 360)
        Label26 = Etq("Label26", "Dirección", 8, 119) : txtdircaja = Txt("txtdircaja", 110, 116, 360)
        Label28 = Etq("Label28", "Teléfono", 8, 146) : txttelcaja = Txt("txttelcaja", 110, 143, 160)
        Label22 = Etq("Label22", "Email", 8, 173) : txtemail = Txt("txtemail", 110, 170, 360)
        Label33 = Etq("Label33", "Persona", 8, 200) : cmbjuridica = Combo("cmbjuridica", 110, 197, 160)
        Label25 = Etq("Label25", "Identificación", 280, 200, 80) : cmbidentifica = Combo("cmbidentifica", 365, 197, 105)
        Label41 = Etq("Label41", "Contribuyente", 8, 227) : cmbcontribuye = Combo("cmbcontribuye", 110, 224, 250)
        btnmoredata = Boton("btnmoredata", "+ Datos", 365, 222, 105, 25) : btnmoredata.Enabled = False
        lblextradatos = Etq("lblextradatos", "", 8, 254, 460)
        lbladjuntar = Etq("lbladjuntar", "", 8, 274, 460)
        Label5 = Etq("Label5", "Vendedor", 8, 300) : cmbvende = Combo("cmbvende", 110, 297, 160)
        Label19 = Etq("Label19", "N. Control", 280, 300, 70) : cmbcontrol = Combo("cmbcontrol", 355, 297, 115)
        Panel1.Controls.AddRange({LblPordonde, TxtSearch, Button5, lblinforma, lblstatus, Label3, txtrifcaja, Label27, LblIdMembresia, LblIdCl,
            Label20, txtnombrecaja, Label26, txtdircaja, Label28, txttelcaja, Label22, txtemail, Label33, cmbjuridica, Label25, cmbidentifica,
            Label41, cmbcontribuye, btnmoredata, lblextradatos, lbladjuntar, Label5, cmbvende, Label19, cmbcontrol})

        ' Totals and document (Panel2)
        Panel2 = Caja("Panel2", 490, 30, 515, 330)
        Label31 = Etq("Label31", "Sub-Total", 8, 8) : lblsub = Monto("lblsub", 110, 8)
        Label32 = Etq("Label32", "% Dcto.", 8, 30) : lblprd = Monto("lblprd", 110, 30)
        Label34 = Etq("Label34", "Descuento", 8, 52) : lbldesc1 = Monto("lbldesc1", 110, 52)
        pidcto = Icono("pidcto", 215, 52)
        Label37 = Etq("Label37", "% Servicio", 8, 74) : lblrper = Monto("lblrper", 110, 74)
        Label44 = Etq("Label44", "Servicio", 8, 96) : lblrecar = Monto("lblrecar", 110, 96)
        pirecargo = Icono("pirecargo", 215, 96)
        Label2 = Etq("Label2", "%", 8, 118) : lblpiva = Monto("lblpiva", 110, 118)
        Label17 = Etq("Label17", "Impuesto", 8, 140) : lbliva = Monto("lbliva", 110, 140)
        Label8 = Etq("Label8", "%", 8, 162) : lblotriva = Monto("lblotriva", 110, 162)
        Label38 = Etq("Label38", "Otro Impuesto", 8, 184) : lbliva4 = Monto("lbliva4", 110, 184)
        Label36 = Etq("Label36", "Propina", 8, 206) : LblpropinaMain = Monto("LblpropinaMain", 110, 206)
        pbpicpropina = Icono("pbpicpropina", 215, 206)
        LblPropinaA = Monto("LblPropinaA", 240, 206) : LblPropinaA.Visible = False
        LblPropinaB = Monto("LblPropinaB", 240, 206) : LblPropinaB.Visible = False
        Label6 = Etq("Label6", "", 8, 232, 40)
        Label16 = Etq("Label16", "Total a Pagar", 50, 232)
        lblfinal = Monto("lblfinal", 150, 228, 150) : lblfinal.Font = New Font(Me.Font.FontFamily, 14, FontStyle.Bold) : lblfinal.Height = 30
        Label1 = Etq("Label1", "", 305, 234, 200)
        Label40 = Etq("Label40", "Total Pagado", 8, 262, 140) : lblpagado = Monto("lblpagado", 150, 262, 150)
        Label43 = Etq("Label43", "", 305, 262, 200)
        lbldetcambio = Etq("lbldetcambio", "Cambio", 8, 288, 140) : lblcambio = Monto("lblcambio", 150, 286, 150)
        lblcambio.Font = New Font(Me.Font.FontFamily, 12, FontStyle.Bold) : lblcambio.Height = 26
        Label50 = Etq("Label50", "", 305, 290, 200)
        Label24 = Etq("Label24", "Medio de Pago", 250, 8, 100) : Label24.ForeColor = Color.White
        lblpgo = Etq("lblpgo", "", 350, 8, 160) : lblpgo.ForeColor = Color.White
        pict1 = Icono("pict1", 480, 32)
        lbltipodevenTa = Etq("lbltipodevenTa", "Venta de Contado", 250, 34, 200)
        Label18 = Etq("Label18", "", 250, 56, 40) : Label21 = Etq("Label21", "Moneda Doc.", 295, 56, 80)
        lblmonedaNTE = Etq("lblmonedaNTE", "", 380, 56, 100)
        Label13 = Etq("Label13", "Emisión", 250, 78, 60) : lblfechae = Etq("lblfechae", "", 315, 78, 90)
        Label11 = Etq("Label11", "Vence", 250, 100, 60) : lblfechavence = Etq("lblfechavence", "", 315, 100, 90)
        Label9 = Etq("Label9", "Deuda", 250, 122, 60) : lbldeuda1 = Monto("lbldeuda1", 315, 122)
        Label10 = Etq("Label10", "Crédito", 250, 144, 60) : txtlimite = Monto("txtlimite", 315, 144)
        Label15 = Etq("Label15", "Pedido", 250, 166, 60) : LblPedidoNro = Etq("LblPedidoNro", "0", 315, 166, 90)
        lblncodePed = Etq("lblncodePed", "", 410, 166, 100)
        Label14 = Etq("Label14", "Pago previo", 250, 188, 70) : lblpayprev = Monto("lblpayprev", 315, 188)
        LblUltimoPago = Etq("LblUltimoPago", "Sin pago seleccionado", 250, 210, 260) : LblUltimoPago.Tag = 0
        Panel2.Controls.AddRange({Label31, lblsub, Label32, lblprd, Label34, lbldesc1, pidcto, Label37, lblrper, Label44, lblrecar, pirecargo,
            Label2, lblpiva, Label17, lbliva, Label8, lblotriva, Label38, lbliva4, Label36, LblpropinaMain, pbpicpropina, LblPropinaA, LblPropinaB,
            Label6, Label16, lblfinal, Label1, Label40, lblpagado, Label43, lbldetcambio, lblcambio, Label50, Label24, lblpgo, pict1,
            lbltipodevenTa, Label18, Label21, lblmonedaNTE, Label13, lblfechae, Label11, lblfechavence, Label9, lbldeuda1, Label10, txtlimite,
            Label15, LblPedidoNro, lblncodePed, Label14, lblpayprev, LblUltimoPago})

        ' IGTF (Venezuela only)
        PnlIGTF = Caja("PnlIGTF", 490, 362, 515, 30) : PnlIGTF.Visible = False
        Label35 = Etq("Label35", "IGTF 3% - Base", 8, 7, 100) : lblcaligtf = Monto("lblcaligtf", 110, 7)
        lbltotigtf = Monto("lbltotigtf", 215, 7) : piigtf = Icono("piigtf", 320, 5)
        chkcalcularigt = New CheckBox With {.Name = "chkcalcularigt", .Text = "Calcular IGTF", .Location = New Point(350, 5), .AutoSize = True, .Visible = False}
        PnlIGTF.Controls.AddRange({Label35, lblcaligtf, lbltotigtf, piigtf, chkcalcularigt})

        ' Bill adjustments and document buttons
        btnservicio = Boton("btnservicio", "% Servicio", 5, 365, 110, 28)
        btndescuento = Boton("btndescuento", "Descuentos (%)", 120, 365, 130, 28)
        btnpropina = Boton("btnpropina", "Propina", 255, 365, 90, 28)
        Button1 = Boton("Button1", "Facturar", 820, 655, 90, 35)
        Button2 = Boton("Button2", "Regresar", 915, 655, 90, 35)

        ' Payment methods (tab "Contado")
        rbexacto = New RadioButton With {.Name = "rbexacto", .Text = "Pago Exacto", .Location = New Point(110, 5), .AutoSize = True, .Checked = True}
        rbmultiple = New RadioButton With {.Name = "rbmultiple", .Text = "Pago Múltiple", .Location = New Point(220, 5), .AutoSize = True}
        Label4 = Etq("Label4", "Modo de pago", 8, 7, 100)
        Panel7 = Caja("Panel7", 0, 0, 990, 30) : Panel7.Dock = DockStyle.Top
        Panel7.Controls.AddRange({Label4, rbexacto, rbmultiple})
        btncash = MedioBoton("btncash") : lblcash = Monto("lblcash", 155, 8)
        pnlcash = Medio("pnlcash", btncash, lblcash)
        btnespecial = MedioBoton("btnespecial") : lblespecial = Monto("lblespecial", 155, 8)
        lblespecial1 = Monto("lblespecial1", 260, 8) : lblespecial2 = Monto("lblespecial2", 365, 8)
        lbldet_especial = Etq("lbldet_especial", "", 155, 30, 300)
        pnlotrmon = Medio("pnlotrmon", btnespecial, lblespecial, lblespecial1, lblespecial2, lbldet_especial)
        btnothers = MedioBoton("btnothers") : lblotros = Monto("lblotros", 155, 8)
        lblotro1 = Monto("lblotro1", 260, 8) : lblotro2 = Monto("lblotro2", 365, 8)
        lbldet_otrnacional = Etq("lbldet_otrnacional", "", 155, 30, 300)
        pnltrans = Medio("pnltrans", btnothers, lblotros, lblotro1, lblotro2, lbldet_otrnacional)
        btnpmovil = MedioBoton("btnpmovil") : lblpmovil = Monto("lblpmovil", 155, 8)
        lblpm0 = Monto("lblpm0", 260, 8) : lblpm1 = Monto("lblpm1", 365, 8) : lblpm2 = Monto("lblpm2", 365, 30)
        lbldet_pmovil = Etq("lbldet_pmovil", "", 155, 30, 200)
        pnlpmovil = Medio("pnlpmovil", btnpmovil, lblpmovil, lblpm0, lblpm1, lblpm2, lbldet_pmovil)
        btndebit = MedioBoton("btndebit") : lbltdebit = Monto("lbltdebit", 155, 8)
        lbltdebit0 = Monto("lbltdebit0", 260, 8) : lbltdebit1 = Monto("lbltdebit1", 365, 8) : lbltdebit2 = Monto("lbltdebit2", 365, 30)
        lbldet_tdebit = Etq("lbldet_tdebit", "", 155, 30, 200)
        pnltdebit = Medio("pnltdebit", btndebit, lbltdebit, lbltdebit0, lbltdebit1, lbltdebit2, lbldet_tdebit)
        btnvisa = MedioBoton("btnvisa") : lbltcredit = Monto("lbltcredit", 155, 8)
        lbltcredit0 = Monto("lbltcredit0", 260, 8) : lbltcredit1 = Monto("lbltcredit1", 365, 8) : lbltcredit2 = Monto("lbltcredit2", 365, 30)
        lbldet_tcredit = Etq("lbldet_tcredit", "", 155, 30, 200)
        pnltcredit = Medio("pnltcredit", btnvisa, lbltcredit, lbltcredit0, lbltcredit1, lbltcredit2, lbldet_tcredit)
        btncheque = MedioBoton("btncheque") : lblcheque = Monto("lblcheque", 155, 8)
        lbldet_cheques = Etq("lbldet_cheques", "", 155, 30, 300)
        pnlcheques = Medio("pnlcheques", btncheque, lblcheque, lbldet_cheques)
        btnsaldo = MedioBoton("btnsaldo") : btnsaldo.Enabled = False
        lbltotalafavor = Monto("lbltotalafavor", 155, 8) : lblutilizado = Monto("lblutilizado", 155, 30)
        lblafavorA = Monto("lblafavorA", 260, 8) : lblafavorB = Monto("lblafavorB", 365, 8) : lblafavorC = Monto("lblafavorC", 470, 8)
        lblafav1 = Monto("lblafav1", 260, 30) : lblafav2 = Monto("lblafav2", 365, 30) : lblafav3 = Monto("lblafav3", 470, 30)
        pnlsaldoafav = Medio("pnlsaldoafav", btnsaldo, lbltotalafavor, lblutilizado, lblafavorA, lblafavorB, lblafavorC, lblafav1, lblafav2, lblafav3)
        btnrettax = MedioBoton("btnrettax") : lblreteniva = Monto("lblreteniva", 155, 8)
        Button6 = Boton("Button6", "?", 0, 0, 25, 22) : Label30 = Etq("Label30", "", 30, 3, 200)
        Panel13 = Caja("Panel13", 260, 5, 240, 28) : Panel13.Controls.AddRange({Button6, Label30})
        pnlretenciones = Medio("pnlretenciones", btnrettax, lblreteniva, Panel13)
        btnretiroefectivo = MedioBoton("btnretiroefectivo") : btnretiroefectivo.Text = "Avance de Efectivo"
        lblavanceef = Monto("lblavanceef", 155, 8)
        pnlretcash = Medio("pnlretcash", btnretiroefectivo, lblavanceef)
        btninternacional = MedioBoton("btninternacional") : lblinternacional = Monto("lblinternacional", 155, 8)
        lbldet_internacional = Etq("lbldet_internacional", "", 155, 30, 300)
        pnlinternacional = Medio("pnlinternacional", btninternacional, lblinternacional, lbldet_internacional)
        Label29 = Etq("Label29", "¡No hay medios de pago habilitados en el perfil de cobro!", 8, 8, 420) : Label29.ForeColor = Color.Red
        Button4 = Boton("Button4", "Aceptar", 430, 4, 70, 25)
        Panel3 = Caja("Panel3", 0, 0, 560, 36) : Panel3.Controls.AddRange({Label29, Button4})
        pnlerrorpagos = Caja("pnlerrorpagos", 0, 0, 560, 40) : pnlerrorpagos.Visible = False : pnlerrorpagos.Controls.Add(Panel3)
        FlowLayoutPanel1 = New FlowLayoutPanel With {.Name = "FlowLayoutPanel1", .Dock = DockStyle.Fill, .AutoScroll = True}
        FlowLayoutPanel1.Controls.AddRange({pnlerrorpagos, pnlcash, pnlotrmon, pnlinternacional, pnltrans, pnlpmovil, pnltdebit, pnltcredit,
            pnlcheques, pnlsaldoafav, pnlretenciones, pnlretcash})
        TableLayoutPanel2 = New TableLayoutPanel With {.Name = "TableLayoutPanel2", .Dock = DockStyle.Fill, .ColumnCount = 1, .RowCount = 1}
        TableLayoutPanel2.Controls.Add(FlowLayoutPanel1, 0, 0)
        TabPage3 = New TabPage With {.Name = "TabPage3", .Text = "Contado"}
        TabPage3.Controls.AddRange({TableLayoutPanel2, Panel7})

        ' Credit terms (tab "Crédito")
        TabPage4 = New TabPage With {.Name = "TabPage4", .Text = "Crédito"}
        r5 = New RadioButton With {.Name = "r5", .Text = "Días", .Location = New Point(10, 15), .AutoSize = True, .Checked = True}
        Nu1 = New NumericUpDown With {.Name = "Nu1", .Location = New Point(80, 13), .Width = 60, .Minimum = 0, .Maximum = 365}
        r2 = New RadioButton With {.Name = "r2", .Text = "10 días", .Location = New Point(10, 45), .AutoSize = True}
        r3 = New RadioButton With {.Name = "r3", .Text = "15 días", .Location = New Point(10, 70), .AutoSize = True}
        r4 = New RadioButton With {.Name = "r4", .Text = "30 días", .Location = New Point(10, 95), .AutoSize = True}
        Label7 = Etq("Label7", "La fecha de vencimiento se muestra en el resumen del documento.", 160, 15, 400)
        Label12 = Etq("Label12", "Bloqueo", 160, 45, 80) : lblfechabloq = Etq("lblfechabloq", "", 245, 45, 100)
        Label23 = Etq("Label23", "Última compra", 160, 70, 80) : lblultimafecha = Etq("lblultimafecha", "", 245, 70, 100)
        TabPage4.Controls.AddRange({r5, Nu1, r2, r3, r4, Label7, Label12, lblfechabloq, Label23, lblultimafecha})

        tabformasp = New TabControl With {.Name = "tabformasp", .Location = New Point(5, 398), .Size = New Size(1000, 252)}
        tabformasp.TabPages.AddRange({TabPage3, TabPage4})

        txtmensaje = New TextBox With {.Name = "txtmensaje", .Location = New Point(5, 660), .Width = 500, .Visible = False}

        ' "Printing" overlay (BloquearPantalla)
        lbllinka = New Label With {.Name = "lbllinka", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font(Me.Font.FontFamily, 16, FontStyle.Bold)}
        Plock = New Panel With {.Name = "Plock", .Visible = False, .BackColor = Color.WhiteSmoke}
        Plock.Controls.Add(lbllinka)

        Me.Controls.AddRange({Plock, MenuStrip1, Panel1, Panel2, PnlIGTF, btnservicio, btndescuento, btnpropina, tabformasp, txtmensaje, Button1, Button2})
        Plock.BringToFront()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Shared Function Item(texto As String, Optional tecla As Keys = Keys.None) As ToolStripMenuItem
        Return New ToolStripMenuItem(texto) With {.ShortcutKeys = tecla}
    End Function

    Private Shared Function Etq(nombre As String, texto As String, x As Integer, y As Integer, Optional ancho As Integer = 100) As Label
        Return New Label With {.Name = nombre, .Text = texto, .Location = New Point(x, y), .Size = New Size(ancho, 18)}
    End Function

    ' An amount label: right-aligned and starting at "0".
    Private Shared Function Monto(nombre As String, x As Integer, y As Integer, Optional ancho As Integer = 100) As Label
        Dim l As Label = Etq(nombre, "0", x, y, ancho)
        l.TextAlign = ContentAlignment.MiddleRight
        l.AutoSize = False
        Return l
    End Function

    Private Shared Function Txt(nombre As String, x As Integer, y As Integer, ancho As Integer) As TextBox
        Return New TextBox With {.Name = nombre, .Location = New Point(x, y), .Width = ancho}
    End Function

    Private Shared Function Combo(nombre As String, x As Integer, y As Integer, ancho As Integer) As ComboBox
        Return New ComboBox With {.Name = nombre, .Location = New Point(x, y), .Width = ancho}
    End Function

    Private Shared Function Boton(nombre As String, texto As String, x As Integer, y As Integer, ancho As Integer, alto As Integer) As Button
        Return New Button With {.Name = nombre, .Text = texto, .Location = New Point(x, y), .Size = New Size(ancho, alto)}
    End Function

    Private Shared Function Icono(nombre As String, x As Integer, y As Integer) As PictureBox
        Return New PictureBox With {.Name = nombre, .Location = New Point(x, y), .Size = New Size(20, 20), .SizeMode = PictureBoxSizeMode.Zoom}
    End Function

    Private Shared Function Caja(nombre As String, x As Integer, y As Integer, ancho As Integer, alto As Integer) As Panel
        Return New Panel With {.Name = nombre, .Location = New Point(x, y), .Size = New Size(ancho, alto), .BorderStyle = BorderStyle.FixedSingle}
    End Function

    ' A payment method: its button on the left (caption from RellenarBotonesText), its amounts beside it.
    Private Shared Function MedioBoton(nombre As String) As Button
        Return Boton(nombre, "", 5, 5, 145, 45)
    End Function

    Private Shared Function Medio(nombre As String, ParamArray controles() As Control) As Panel
        Dim p As Panel = Caja(nombre, 0, 0, 580, 56)
        p.Controls.AddRange(controles)
        Return p
    End Function
End Class
