Partial Class setup
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(setup))
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(11, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(168, 18)
        Me.Label4.TabIndex = 380
        Me.Label4.Text = "Teléfono"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtdireccione
        '
        Me.txtdireccione.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdireccione.Location = New System.Drawing.Point(185, 79)
        Me.txtdireccione.MaxLength = 200
        Me.txtdireccione.Name = "txtdireccione"
        Me.txtdireccione.ReadOnly = True
        Me.txtdireccione.Size = New System.Drawing.Size(405, 25)
        Me.txtdireccione.TabIndex = 379
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(168, 18)
        Me.Label3.TabIndex = 378
        Me.Label3.Text = "Dirección"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtrifempresa
        '
        Me.txtrifempresa.BackColor = System.Drawing.SystemColors.Control
        Me.txtrifempresa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtrifempresa.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtrifempresa.Location = New System.Drawing.Point(185, 53)
        Me.txtrifempresa.MaxLength = 22
        Me.txtrifempresa.Name = "txtrifempresa"
        Me.txtrifempresa.Size = New System.Drawing.Size(170, 25)
        Me.txtrifempresa.TabIndex = 377
        '
        'txtnameenpresa
        '
        Me.txtnameenpresa.BackColor = System.Drawing.SystemColors.Control
        Me.txtnameenpresa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnameenpresa.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnameenpresa.Location = New System.Drawing.Point(185, 27)
        Me.txtnameenpresa.MaxLength = 200
        Me.txtnameenpresa.Name = "txtnameenpresa"
        Me.txtnameenpresa.Size = New System.Drawing.Size(405, 25)
        Me.txtnameenpresa.TabIndex = 375
        '
        'Label109
        '
        Me.Label109.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(19, 30)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(160, 18)
        Me.Label109.TabIndex = 374
        Me.Label109.Text = "Nombre de la Empresa"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblbasever
        '
        Me.lblbasever.AutoSize = True
        Me.lblbasever.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbasever.Location = New System.Drawing.Point(429, 371)
        Me.lblbasever.Name = "lblbasever"
        Me.lblbasever.Size = New System.Drawing.Size(22, 17)
        Me.lblbasever.TabIndex = 373
        Me.lblbasever.Text = "01"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(375, 371)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(54, 17)
        Me.Label71.TabIndex = 372
        Me.Label71.Text = "Versión:"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Firebrick
        Me.Label72.Location = New System.Drawing.Point(374, 358)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(155, 13)
        Me.Label72.TabIndex = 371
        Me.Label72.Text = "Información de Base de Datos"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(236, 371)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(22, 17)
        Me.Label69.TabIndex = 370
        Me.Label69.Text = "01"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(182, 371)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(54, 17)
        Me.Label67.TabIndex = 369
        Me.Label67.Text = "Versión:"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Firebrick
        Me.Label66.Location = New System.Drawing.Point(182, 358)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(135, 13)
        Me.Label66.TabIndex = 368
        Me.Label66.Text = "Información del programa"
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Location = New System.Drawing.Point(7, 332)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(172, 18)
        Me.Label59.TabIndex = 366
        Me.Label59.Text = "En todos los Documentos"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtMensajeINAlldocs
        '
        Me.TxtMensajeINAlldocs.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMensajeINAlldocs.Location = New System.Drawing.Point(185, 330)
        Me.TxtMensajeINAlldocs.MaxLength = 100
        Me.TxtMensajeINAlldocs.Name = "TxtMensajeINAlldocs"
        Me.TxtMensajeINAlldocs.ReadOnly = True
        Me.TxtMensajeINAlldocs.Size = New System.Drawing.Size(450, 25)
        Me.TxtMensajeINAlldocs.TabIndex = 365
        '
        'TxtMensajeInAlldocsFiscales
        '
        Me.TxtMensajeInAlldocsFiscales.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMensajeInAlldocsFiscales.Location = New System.Drawing.Point(185, 303)
        Me.TxtMensajeInAlldocsFiscales.MaxLength = 100
        Me.TxtMensajeInAlldocsFiscales.Name = "TxtMensajeInAlldocsFiscales"
        Me.TxtMensajeInAlldocsFiscales.ReadOnly = True
        Me.TxtMensajeInAlldocsFiscales.Size = New System.Drawing.Size(450, 25)
        Me.TxtMensajeInAlldocsFiscales.TabIndex = 363
        '
        'Label105
        '
        Me.Label105.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label105.ForeColor = System.Drawing.Color.Black
        Me.Label105.Location = New System.Drawing.Point(13, 225)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(166, 18)
        Me.Label105.TabIndex = 362
        Me.Label105.Text = "En Facturas y Notas"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label106
        '
        Me.Label106.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label106.ForeColor = System.Drawing.Color.Black
        Me.Label106.Location = New System.Drawing.Point(6, 278)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(173, 18)
        Me.Label106.TabIndex = 361
        Me.Label106.Text = "En Presupuestos"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtmensaje3
        '
        Me.txtmensaje3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmensaje3.Location = New System.Drawing.Point(185, 276)
        Me.txtmensaje3.MaxLength = 255
        Me.txtmensaje3.Name = "txtmensaje3"
        Me.txtmensaje3.ReadOnly = True
        Me.txtmensaje3.Size = New System.Drawing.Size(511, 25)
        Me.txtmensaje3.TabIndex = 360
        '
        'Label129
        '
        Me.Label129.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label129.ForeColor = System.Drawing.Color.Black
        Me.Label129.Location = New System.Drawing.Point(10, 251)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(169, 18)
        Me.Label129.TabIndex = 359
        Me.Label129.Text = "En Corte de Cuenta"
        Me.Label129.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtmensaje2
        '
        Me.txtmensaje2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmensaje2.Location = New System.Drawing.Point(185, 249)
        Me.txtmensaje2.MaxLength = 255
        Me.txtmensaje2.Name = "txtmensaje2"
        Me.txtmensaje2.ReadOnly = True
        Me.txtmensaje2.Size = New System.Drawing.Size(511, 25)
        Me.txtmensaje2.TabIndex = 358
        '
        'TxtmensajeFacturayNotas
        '
        Me.TxtmensajeFacturayNotas.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtmensajeFacturayNotas.Location = New System.Drawing.Point(185, 222)
        Me.TxtmensajeFacturayNotas.MaxLength = 255
        Me.TxtmensajeFacturayNotas.Name = "TxtmensajeFacturayNotas"
        Me.TxtmensajeFacturayNotas.ReadOnly = True
        Me.TxtmensajeFacturayNotas.Size = New System.Drawing.Size(511, 25)
        Me.TxtmensajeFacturayNotas.TabIndex = 357
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(750, 18)
        Me.Label1.TabIndex = 333
        Me.Label1.Text = "Datos de la Empresa"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label268)
        Me.TabPage2.Controls.Add(Me.CmbCreditLimit)
        Me.TabPage2.Controls.Add(Me.lblbasic)
        Me.TabPage2.Controls.Add(Me.chkDelivServ)
        Me.TabPage2.Controls.Add(Me.Label152)
        Me.TabPage2.Controls.Add(Me.Label53)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.Label145)
        Me.TabPage2.Controls.Add(Me.Label144)
        Me.TabPage2.Controls.Add(Me.Label84)
        Me.TabPage2.Controls.Add(Me.Label104)
        Me.TabPage2.Controls.Add(Me.chkBarrasServ)
        Me.TabPage2.Controls.Add(Me.chkmesasSer)
        Me.TabPage2.Controls.Add(Me.nuservicios)
        Me.TabPage2.Controls.Add(Me.Label52)
        Me.TabPage2.Controls.Add(Me.Label102)
        Me.TabPage2.Controls.Add(Me.nudescuento)
        Me.TabPage2.Controls.Add(Me.Label55)
        Me.TabPage2.Controls.Add(Me.Label45)
        Me.TabPage2.Controls.Add(Me.chkoblibames)
        Me.TabPage2.Controls.Add(Me.chkimprimealfinal)
        Me.TabPage2.Controls.Add(Me.chkexigevende)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(756, 436)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Básicos"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label268
        '
        Me.Label268.AutoSize = True
        Me.Label268.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label268.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label268.Location = New System.Drawing.Point(27, 79)
        Me.Label268.Name = "Label268"
        Me.Label268.Size = New System.Drawing.Size(171, 15)
        Me.Label268.TabIndex = 473
        Me.Label268.Text = "Limites de Crédito y la moneda"
        '
        'CmbCreditLimit
        '
        Me.CmbCreditLimit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCreditLimit.Enabled = False
        Me.CmbCreditLimit.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CmbCreditLimit.FormattingEnabled = True
        Me.CmbCreditLimit.Location = New System.Drawing.Point(30, 53)
        Me.CmbCreditLimit.Name = "CmbCreditLimit"
        Me.CmbCreditLimit.Size = New System.Drawing.Size(186, 23)
        Me.CmbCreditLimit.TabIndex = 472
        '
        'lblbasic
        '
        Me.lblbasic.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.lblbasic.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblbasic.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblbasic.ForeColor = System.Drawing.Color.White
        Me.lblbasic.Location = New System.Drawing.Point(3, 3)
        Me.lblbasic.Name = "lblbasic"
        Me.lblbasic.Size = New System.Drawing.Size(750, 20)
        Me.lblbasic.TabIndex = 378
        Me.lblbasic.Text = "Funcionamiento Básico" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'chkDelivServ
        '
        Me.chkDelivServ.AutoSize = True
        Me.chkDelivServ.Enabled = False
        Me.chkDelivServ.Location = New System.Drawing.Point(30, 269)
        Me.chkDelivServ.Name = "chkDelivServ"
        Me.chkDelivServ.Size = New System.Drawing.Size(167, 19)
        Me.chkDelivServ.TabIndex = 377
        Me.chkDelivServ.Text = "Cobrar Servicio en Delivery"
        Me.chkDelivServ.UseVisualStyleBackColor = True
        '
        'Label152
        '
        Me.Label152.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label152.Location = New System.Drawing.Point(328, 53)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(239, 52)
        Me.Label152.TabIndex = 376
        Me.Label152.Text = "Si está activada la opción de comandas, siempre se imprimiran, al cerrar la mesa o" & _
    " al facturar."
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Gray
        Me.Label53.Location = New System.Drawing.Point(318, 31)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(212, 17)
        Me.Label53.TabIndex = 372
        Me.Label53.Text = "Ordenes o Comandas en Pantalla"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Gray
        Me.Label29.Location = New System.Drawing.Point(19, 211)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(226, 17)
        Me.Label29.TabIndex = 371
        Me.Label29.Text = "Descuentos, Recargos por Servicios"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label145.ForeColor = System.Drawing.Color.Gray
        Me.Label145.Location = New System.Drawing.Point(19, 169)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(62, 17)
        Me.Label145.TabIndex = 370
        Me.Label145.Text = "Reportes"
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label144.ForeColor = System.Drawing.Color.Gray
        Me.Label144.Location = New System.Drawing.Point(19, 30)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(109, 17)
        Me.Label144.TabIndex = 369
        Me.Label144.Text = "Ventas a Crédito"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Gray
        Me.Label84.Location = New System.Drawing.Point(19, 108)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(75, 17)
        Me.Label84.TabIndex = 368
        Me.Label84.Text = "Mesoneros"
        '
        'Label104
        '
        Me.Label104.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Label104.ForeColor = System.Drawing.Color.Teal
        Me.Label104.Location = New System.Drawing.Point(328, 111)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(239, 54)
        Me.Label104.TabIndex = 294
        Me.Label104.Text = "Para configurar la ubicación de las comandas e impresoras ingrese en; Configuraci" & _
    "ón local - Documentos - Comandas."
        '
        'chkBarrasServ
        '
        Me.chkBarrasServ.AutoSize = True
        Me.chkBarrasServ.Enabled = False
        Me.chkBarrasServ.Location = New System.Drawing.Point(30, 250)
        Me.chkBarrasServ.Name = "chkBarrasServ"
        Me.chkBarrasServ.Size = New System.Drawing.Size(167, 19)
        Me.chkBarrasServ.TabIndex = 343
        Me.chkBarrasServ.Text = "Cobrar Servicio a las Barras"
        Me.chkBarrasServ.UseVisualStyleBackColor = True
        '
        'chkmesasSer
        '
        Me.chkmesasSer.AutoSize = True
        Me.chkmesasSer.Enabled = False
        Me.chkmesasSer.Location = New System.Drawing.Point(30, 231)
        Me.chkmesasSer.Name = "chkmesasSer"
        Me.chkmesasSer.Size = New System.Drawing.Size(168, 19)
        Me.chkmesasSer.TabIndex = 342
        Me.chkmesasSer.Text = "Cobrar Servicio a las Mesas"
        Me.chkmesasSer.UseVisualStyleBackColor = True
        '
        'nuservicios
        '
        Me.nuservicios.Enabled = False
        Me.nuservicios.Location = New System.Drawing.Point(30, 311)
        Me.nuservicios.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nuservicios.Name = "nuservicios"
        Me.nuservicios.Size = New System.Drawing.Size(51, 23)
        Me.nuservicios.TabIndex = 338
        Me.nuservicios.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label52.Location = New System.Drawing.Point(87, 313)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(17, 15)
        Me.Label52.TabIndex = 337
        Me.Label52.Text = "%"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(19, 291)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(198, 17)
        Me.Label102.TabIndex = 336
        Me.Label102.Text = "Maximo porcentaje de servicio"
        '
        'nudescuento
        '
        Me.nudescuento.Enabled = False
        Me.nudescuento.Location = New System.Drawing.Point(30, 358)
        Me.nudescuento.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudescuento.Name = "nudescuento"
        Me.nudescuento.Size = New System.Drawing.Size(51, 23)
        Me.nudescuento.TabIndex = 295
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label55.Location = New System.Drawing.Point(87, 360)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(17, 15)
        Me.Label55.TabIndex = 292
        Me.Label55.Text = "%"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(19, 338)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(213, 17)
        Me.Label45.TabIndex = 288
        Me.Label45.Text = "Maximo porcentaje de descuento"
        '
        'chkoblibames
        '
        Me.chkoblibames.AutoSize = True
        Me.chkoblibames.Enabled = False
        Me.chkoblibames.Location = New System.Drawing.Point(30, 147)
        Me.chkoblibames.Name = "chkoblibames"
        Me.chkoblibames.Size = New System.Drawing.Size(253, 19)
        Me.chkoblibames.TabIndex = 284
        Me.chkoblibames.Text = "Exigir Mesonero para Ingresar a Mesa/Barra"
        Me.chkoblibames.UseVisualStyleBackColor = True
        '
        'chkimprimealfinal
        '
        Me.chkimprimealfinal.AutoSize = True
        Me.chkimprimealfinal.Enabled = False
        Me.chkimprimealfinal.Location = New System.Drawing.Point(30, 189)
        Me.chkimprimealfinal.Name = "chkimprimealfinal"
        Me.chkimprimealfinal.Size = New System.Drawing.Size(250, 19)
        Me.chkimprimealfinal.TabIndex = 283
        Me.chkimprimealfinal.Text = "Imprimir detalle de ventas al finalizar el día"
        Me.chkimprimealfinal.UseVisualStyleBackColor = True
        '
        'chkexigevende
        '
        Me.chkexigevende.AutoSize = True
        Me.chkexigevende.Enabled = False
        Me.chkexigevende.Location = New System.Drawing.Point(30, 128)
        Me.chkexigevende.Name = "chkexigevende"
        Me.chkexigevende.Size = New System.Drawing.Size(173, 19)
        Me.chkexigevende.TabIndex = 281
        Me.chkexigevende.Text = "Exigir Mesoneros al Facturar"
        Me.chkexigevende.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.TabControl3)
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(756, 436)
        Me.TabPage6.TabIndex = 10
        Me.TabPage6.Text = "Apariencia"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage4)
        Me.TabControl3.Controls.Add(Me.TabPage10)
        Me.TabControl3.Controls.Add(Me.TabPage27)
        Me.TabControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl3.Location = New System.Drawing.Point(3, 3)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(750, 430)
        Me.TabControl3.TabIndex = 372
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.nuQuickSales)
        Me.TabPage4.Controls.Add(Me.Label293)
        Me.TabPage4.Controls.Add(Me.Label294)
        Me.TabPage4.Controls.Add(Me.btncolofbann)
        Me.TabPage4.Controls.Add(Me.Label203)
        Me.TabPage4.Controls.Add(Me.LblColorbanners)
        Me.TabPage4.Controls.Add(Me.lblcolorall)
        Me.TabPage4.Controls.Add(Me.Label48)
        Me.TabPage4.Controls.Add(Me.lblespcolor)
        Me.TabPage4.Controls.Add(Me.lbltarea)
        Me.TabPage4.Controls.Add(Me.Label202)
        Me.TabPage4.Controls.Add(Me.btnareas)
        Me.TabPage4.Controls.Add(Me.Label201)
        Me.TabPage4.Controls.Add(Me.nudelivery)
        Me.TabPage4.Controls.Add(Me.nubarras)
        Me.TabPage4.Controls.Add(Me.Label197)
        Me.TabPage4.Controls.Add(Me.Label198)
        Me.TabPage4.Controls.Add(Me.Label199)
        Me.TabPage4.Controls.Add(Me.btncolorespace)
        Me.TabPage4.Controls.Add(Me.Panel1)
        Me.TabPage4.Controls.Add(Me.Label200)
        Me.TabPage4.Controls.Add(Me.numesas)
        Me.TabPage4.Controls.Add(Me.Label204)
        Me.TabPage4.Controls.Add(Me.Label205)
        Me.TabPage4.Controls.Add(Me.Label206)
        Me.TabPage4.Controls.Add(Me.Label207)
        Me.TabPage4.Controls.Add(Me.Label208)
        Me.TabPage4.Controls.Add(Me.Label209)
        Me.TabPage4.Controls.Add(Me.Label210)
        Me.TabPage4.Controls.Add(Me.Label211)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(742, 402)
        Me.TabPage4.TabIndex = 10
        Me.TabPage4.Text = "Mesas y Barras"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'nuQuickSales
        '
        Me.nuQuickSales.Enabled = False
        Me.nuQuickSales.Location = New System.Drawing.Point(17, 193)
        Me.nuQuickSales.Maximum = New Decimal(New Integer() {80, 0, 0, 0})
        Me.nuQuickSales.Name = "nuQuickSales"
        Me.nuQuickSales.Size = New System.Drawing.Size(51, 23)
        Me.nuQuickSales.TabIndex = 420
        Me.nuQuickSales.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label293
        '
        Me.Label293.AutoSize = True
        Me.Label293.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label293.Location = New System.Drawing.Point(74, 195)
        Me.Label293.Name = "Label293"
        Me.Label293.Size = New System.Drawing.Size(99, 15)
        Me.Label293.TabIndex = 419
        Me.Label293.Text = "Q. Sales (max. 80)"
        '
        'Label294
        '
        Me.Label294.AutoSize = True
        Me.Label294.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label294.Location = New System.Drawing.Point(14, 171)
        Me.Label294.Name = "Label294"
        Me.Label294.Size = New System.Drawing.Size(113, 17)
        Me.Label294.TabIndex = 418
        Me.Label294.Text = "Total Quick Sales"
        '
        'btncolofbann
        '
        Me.btncolofbann.Enabled = False
        Me.btncolofbann.Location = New System.Drawing.Point(244, 120)
        Me.btncolofbann.Name = "btncolofbann"
        Me.btncolofbann.Size = New System.Drawing.Size(51, 25)
        Me.btncolofbann.TabIndex = 403
        Me.btncolofbann.Text = "..."
        Me.btncolofbann.UseVisualStyleBackColor = True
        '
        'Label203
        '
        Me.Label203.ForeColor = System.Drawing.Color.Firebrick
        Me.Label203.Location = New System.Drawing.Point(238, 264)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(242, 35)
        Me.Label203.TabIndex = 396
        Me.Label203.Text = "Para definir las areas y mesas pulse sobre el botón; ""Definir las areas"""
        '
        'LblColorbanners
        '
        Me.LblColorbanners.AutoSize = True
        Me.LblColorbanners.Location = New System.Drawing.Point(355, 97)
        Me.LblColorbanners.Name = "LblColorbanners"
        Me.LblColorbanners.Size = New System.Drawing.Size(53, 15)
        Me.LblColorbanners.TabIndex = 400
        Me.LblColorbanners.Text = "Label203"
        Me.LblColorbanners.Visible = False
        '
        'lblcolorall
        '
        Me.lblcolorall.AutoSize = True
        Me.lblcolorall.Location = New System.Drawing.Point(517, 5)
        Me.lblcolorall.Name = "lblcolorall"
        Me.lblcolorall.Size = New System.Drawing.Size(53, 15)
        Me.lblcolorall.TabIndex = 395
        Me.lblcolorall.Text = "Label203"
        Me.lblcolorall.Visible = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(236, 97)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(118, 17)
        Me.Label48.TabIndex = 402
        Me.Label48.Text = "Color de Titulares"
        '
        'lblespcolor
        '
        Me.lblespcolor.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.lblespcolor.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.lblespcolor.Location = New System.Drawing.Point(301, 120)
        Me.lblespcolor.Name = "lblespcolor"
        Me.lblespcolor.Size = New System.Drawing.Size(107, 23)
        Me.lblespcolor.TabIndex = 401
        '
        'lbltarea
        '
        Me.lbltarea.AutoSize = True
        Me.lbltarea.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltarea.ForeColor = System.Drawing.Color.Maroon
        Me.lbltarea.Location = New System.Drawing.Point(239, 237)
        Me.lbltarea.Name = "lbltarea"
        Me.lbltarea.Size = New System.Drawing.Size(19, 21)
        Me.lbltarea.TabIndex = 394
        Me.lbltarea.Text = "0"
        '
        'Label202
        '
        Me.Label202.AutoSize = True
        Me.Label202.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label202.Location = New System.Drawing.Point(290, 241)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(166, 17)
        Me.Label202.TabIndex = 393
        Me.Label202.Text = "Total de areas registradas"
        '
        'btnareas
        '
        Me.btnareas.Enabled = False
        Me.btnareas.Location = New System.Drawing.Point(244, 203)
        Me.btnareas.Name = "btnareas"
        Me.btnareas.Size = New System.Drawing.Size(51, 25)
        Me.btnareas.TabIndex = 392
        Me.btnareas.Text = "..."
        Me.btnareas.UseVisualStyleBackColor = True
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label201.Location = New System.Drawing.Point(301, 206)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(108, 17)
        Me.Label201.TabIndex = 391
        Me.Label201.Text = "Definir las areas"
        '
        'nudelivery
        '
        Me.nudelivery.Enabled = False
        Me.nudelivery.Location = New System.Drawing.Point(19, 145)
        Me.nudelivery.Maximum = New Decimal(New Integer() {80, 0, 0, 0})
        Me.nudelivery.Name = "nudelivery"
        Me.nudelivery.Size = New System.Drawing.Size(51, 23)
        Me.nudelivery.TabIndex = 359
        Me.nudelivery.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'nubarras
        '
        Me.nubarras.Enabled = False
        Me.nubarras.Location = New System.Drawing.Point(17, 94)
        Me.nubarras.Maximum = New Decimal(New Integer() {208, 0, 0, 0})
        Me.nubarras.Name = "nubarras"
        Me.nubarras.Size = New System.Drawing.Size(51, 23)
        Me.nubarras.TabIndex = 335
        Me.nubarras.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label197.Location = New System.Drawing.Point(251, 185)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(260, 15)
        Me.Label197.TabIndex = 390
        Me.Label197.Text = "Define los espacios donde se ubicaran las mesas"
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label198.Location = New System.Drawing.Point(236, 168)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(102, 17)
        Me.Label198.TabIndex = 389
        Me.Label198.Text = "Editor de Areas"
        '
        'Label199
        '
        Me.Label199.ForeColor = System.Drawing.Color.Firebrick
        Me.Label199.Location = New System.Drawing.Point(16, 243)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(189, 109)
        Me.Label199.TabIndex = 383
        Me.Label199.Text = resources.GetString("Label199.Text")
        '
        'btncolorespace
        '
        Me.btncolorespace.Enabled = False
        Me.btncolorespace.Location = New System.Drawing.Point(244, 48)
        Me.btncolorespace.Name = "btncolorespace"
        Me.btncolorespace.Size = New System.Drawing.Size(51, 25)
        Me.btncolorespace.TabIndex = 382
        Me.btncolorespace.Text = "..."
        Me.btncolorespace.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Controls.Add(Me.Button20)
        Me.Panel1.Controls.Add(Me.btnmesaseze)
        Me.Panel1.Location = New System.Drawing.Point(520, 23)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(182, 89)
        Me.Panel1.TabIndex = 381
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.DimGray
        Me.Button20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button20.Location = New System.Drawing.Point(86, 4)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(77, 79)
        Me.Button20.TabIndex = 373
        Me.Button20.Text = "Mesa X"
        Me.Button20.UseVisualStyleBackColor = False
        '
        'btnmesaseze
        '
        Me.btnmesaseze.BackColor = System.Drawing.Color.DimGray
        Me.btnmesaseze.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmesaseze.Location = New System.Drawing.Point(3, 4)
        Me.btnmesaseze.Name = "btnmesaseze"
        Me.btnmesaseze.Size = New System.Drawing.Size(77, 79)
        Me.btnmesaseze.TabIndex = 372
        Me.btnmesaseze.Text = "Mesa X"
        Me.btnmesaseze.UseVisualStyleBackColor = False
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label200.Location = New System.Drawing.Point(301, 51)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(172, 17)
        Me.Label200.TabIndex = 380
        Me.Label200.Text = "Color de Fondo de Espacio"
        '
        'numesas
        '
        Me.numesas.Enabled = False
        Me.numesas.Location = New System.Drawing.Point(17, 47)
        Me.numesas.Maximum = New Decimal(New Integer() {208, 0, 0, 0})
        Me.numesas.Name = "numesas"
        Me.numesas.Size = New System.Drawing.Size(51, 23)
        Me.numesas.TabIndex = 332
        Me.numesas.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label204
        '
        Me.Label204.AutoSize = True
        Me.Label204.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label204.Location = New System.Drawing.Point(233, 28)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(203, 17)
        Me.Label204.TabIndex = 375
        Me.Label204.Text = "Organización de Mesas y Barras"
        '
        'Label205
        '
        Me.Label205.AutoSize = True
        Me.Label205.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label205.ForeColor = System.Drawing.Color.Gray
        Me.Label205.Location = New System.Drawing.Point(7, 3)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(345, 17)
        Me.Label205.TabIndex = 368
        Me.Label205.Text = "Parametros de organización (Mesas, Barras y Delivery)"
        '
        'Label206
        '
        Me.Label206.AutoSize = True
        Me.Label206.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label206.Location = New System.Drawing.Point(76, 96)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(96, 15)
        Me.Label206.TabIndex = 334
        Me.Label206.Text = "Barras (max. 208)"
        '
        'Label207
        '
        Me.Label207.AutoSize = True
        Me.Label207.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label207.Location = New System.Drawing.Point(16, 28)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(100, 17)
        Me.Label207.TabIndex = 330
        Me.Label207.Text = "Total de Mesas"
        '
        'Label208
        '
        Me.Label208.AutoSize = True
        Me.Label208.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label208.Location = New System.Drawing.Point(16, 74)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(100, 17)
        Me.Label208.TabIndex = 333
        Me.Label208.Text = "Total de Barras"
        '
        'Label209
        '
        Me.Label209.AutoSize = True
        Me.Label209.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label209.Location = New System.Drawing.Point(76, 147)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(101, 15)
        Me.Label209.TabIndex = 358
        Me.Label209.Text = "Cuentas (max. 80)"
        '
        'Label210
        '
        Me.Label210.AutoSize = True
        Me.Label210.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label210.Location = New System.Drawing.Point(74, 50)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(97, 15)
        Me.Label210.TabIndex = 331
        Me.Label210.Text = "Mesas (max. 208)"
        '
        'Label211
        '
        Me.Label211.AutoSize = True
        Me.Label211.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label211.Location = New System.Drawing.Point(16, 123)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(148, 17)
        Me.Label211.TabIndex = 357
        Me.Label211.Text = "Total Cuentas Delivery"
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Button28)
        Me.TabPage10.Controls.Add(Me.LblcolorfuenteButton)
        Me.TabPage10.Controls.Add(Me.Label289)
        Me.TabPage10.Controls.Add(Me.LblColorFuenteMuestra)
        Me.TabPage10.Controls.Add(Me.Label212)
        Me.TabPage10.Controls.Add(Me.gmesas)
        Me.TabPage10.Controls.Add(Me.gtablaleft)
        Me.TabPage10.Controls.Add(Me.gtablasup)
        Me.TabPage10.Location = New System.Drawing.Point(4, 24)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(742, 402)
        Me.TabPage10.TabIndex = 12
        Me.TabPage10.Text = "Botones en Módulo de Ventas"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Enabled = False
        Me.Button28.Location = New System.Drawing.Point(386, 217)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(51, 25)
        Me.Button28.TabIndex = 407
        Me.Button28.Text = "..."
        Me.Button28.UseVisualStyleBackColor = True
        '
        'LblcolorfuenteButton
        '
        Me.LblcolorfuenteButton.AutoSize = True
        Me.LblcolorfuenteButton.Location = New System.Drawing.Point(563, 196)
        Me.LblcolorfuenteButton.Name = "LblcolorfuenteButton"
        Me.LblcolorfuenteButton.Size = New System.Drawing.Size(53, 15)
        Me.LblcolorfuenteButton.TabIndex = 404
        Me.LblcolorfuenteButton.Text = "Label203"
        Me.LblcolorfuenteButton.Visible = False
        '
        'Label289
        '
        Me.Label289.AutoSize = True
        Me.Label289.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label289.Location = New System.Drawing.Point(378, 194)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New System.Drawing.Size(179, 17)
        Me.Label289.TabIndex = 406
        Me.Label289.Text = "Color de Fuente de Botones"
        '
        'LblColorFuenteMuestra
        '
        Me.LblColorFuenteMuestra.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.LblColorFuenteMuestra.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.LblColorFuenteMuestra.Location = New System.Drawing.Point(443, 217)
        Me.LblColorFuenteMuestra.Name = "LblColorFuenteMuestra"
        Me.LblColorFuenteMuestra.Size = New System.Drawing.Size(107, 23)
        Me.LblColorFuenteMuestra.TabIndex = 405
        '
        'Label212
        '
        Me.Label212.AutoSize = True
        Me.Label212.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label212.ForeColor = System.Drawing.Color.Gray
        Me.Label212.Location = New System.Drawing.Point(6, 3)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(183, 17)
        Me.Label212.TabIndex = 369
        Me.Label212.Text = "Tabla de Botones de Acceso "
        '
        'gmesas
        '
        Me.gmesas.Controls.Add(Me.Label30)
        Me.gmesas.Controls.Add(Me.Label149)
        Me.gmesas.Controls.Add(Me.Label150)
        Me.gmesas.Controls.Add(Me.nualtolineamesas)
        Me.gmesas.Controls.Add(Me.Label151)
        Me.gmesas.Controls.Add(Me.nucolmesas)
        Me.gmesas.Enabled = False
        Me.gmesas.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gmesas.Location = New System.Drawing.Point(9, 208)
        Me.gmesas.Name = "gmesas"
        Me.gmesas.Size = New System.Drawing.Size(320, 95)
        Me.gmesas.TabIndex = 371
        Me.gmesas.TabStop = False
        Me.gmesas.Text = "Oraganización de Mesas, Barras"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label30.ForeColor = System.Drawing.Color.Gray
        Me.Label30.Location = New System.Drawing.Point(4, 57)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(130, 15)
        Me.Label30.TabIndex = 367
        Me.Label30.Text = "Filas = Max mesas /Col"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label149.ForeColor = System.Drawing.Color.Gray
        Me.Label149.Location = New System.Drawing.Point(165, 26)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(137, 17)
        Me.Label149.TabIndex = 366
        Me.Label149.Text = "Ancho Columnas (%)"
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label150.Location = New System.Drawing.Point(225, 57)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(66, 17)
        Me.Label150.TabIndex = 365
        Me.Label150.Text = "Alto Filas"
        '
        'nualtolineamesas
        '
        Me.nualtolineamesas.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nualtolineamesas.Location = New System.Drawing.Point(168, 55)
        Me.nualtolineamesas.Maximum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.nualtolineamesas.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nualtolineamesas.Name = "nualtolineamesas"
        Me.nualtolineamesas.Size = New System.Drawing.Size(51, 25)
        Me.nualtolineamesas.TabIndex = 364
        Me.nualtolineamesas.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label151.Location = New System.Drawing.Point(64, 26)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(69, 17)
        Me.Label151.TabIndex = 363
        Me.Label151.Text = "Columnas"
        '
        'nucolmesas
        '
        Me.nucolmesas.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nucolmesas.Location = New System.Drawing.Point(7, 24)
        Me.nucolmesas.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nucolmesas.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nucolmesas.Name = "nucolmesas"
        Me.nucolmesas.Size = New System.Drawing.Size(51, 25)
        Me.nucolmesas.TabIndex = 360
        Me.nucolmesas.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'gtablaleft
        '
        Me.gtablaleft.Controls.Add(Me.PictureBox6)
        Me.gtablaleft.Controls.Add(Me.Label137)
        Me.gtablaleft.Controls.Add(Me.Label136)
        Me.gtablaleft.Controls.Add(Me.numaxlinetable)
        Me.gtablaleft.Controls.Add(Me.Label135)
        Me.gtablaleft.Controls.Add(Me.nulinetable)
        Me.gtablaleft.Controls.Add(Me.Label134)
        Me.gtablaleft.Controls.Add(Me.nucoltable)
        Me.gtablaleft.Enabled = False
        Me.gtablaleft.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gtablaleft.Location = New System.Drawing.Point(373, 23)
        Me.gtablaleft.Name = "gtablaleft"
        Me.gtablaleft.Size = New System.Drawing.Size(349, 149)
        Me.gtablaleft.TabIndex = 360
        Me.gtablaleft.TabStop = False
        Me.gtablaleft.Text = "Tabla de Acceso en Ventas (Lado Derecho)"
        '
        'PictureBox6
        '
        Me.PictureBox6.BackgroundImage = CType(resources.GetObject("PictureBox6.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(157, 26)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(183, 113)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 370
        Me.PictureBox6.TabStop = False
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label137.ForeColor = System.Drawing.Color.Gray
        Me.Label137.Location = New System.Drawing.Point(5, 54)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(137, 17)
        Me.Label137.TabIndex = 366
        Me.Label137.Text = "Ancho Columnas (%)"
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label136.Location = New System.Drawing.Point(64, 114)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(66, 17)
        Me.Label136.TabIndex = 365
        Me.Label136.Text = "Alto Filas"
        '
        'numaxlinetable
        '
        Me.numaxlinetable.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numaxlinetable.Location = New System.Drawing.Point(7, 112)
        Me.numaxlinetable.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.numaxlinetable.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numaxlinetable.Name = "numaxlinetable"
        Me.numaxlinetable.Size = New System.Drawing.Size(51, 25)
        Me.numaxlinetable.TabIndex = 364
        Me.numaxlinetable.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label135.Location = New System.Drawing.Point(64, 26)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(69, 17)
        Me.Label135.TabIndex = 363
        Me.Label135.Text = "Columnas"
        '
        'nulinetable
        '
        Me.nulinetable.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nulinetable.Location = New System.Drawing.Point(7, 81)
        Me.nulinetable.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nulinetable.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nulinetable.Name = "nulinetable"
        Me.nulinetable.Size = New System.Drawing.Size(51, 25)
        Me.nulinetable.TabIndex = 362
        Me.nulinetable.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label134.Location = New System.Drawing.Point(65, 83)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(36, 17)
        Me.Label134.TabIndex = 361
        Me.Label134.Text = "Filas"
        '
        'nucoltable
        '
        Me.nucoltable.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nucoltable.Location = New System.Drawing.Point(7, 24)
        Me.nucoltable.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nucoltable.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nucoltable.Name = "nucoltable"
        Me.nucoltable.Size = New System.Drawing.Size(51, 25)
        Me.nucoltable.TabIndex = 360
        Me.nucoltable.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'gtablasup
        '
        Me.gtablasup.Controls.Add(Me.PictureBox5)
        Me.gtablasup.Controls.Add(Me.nuanchoespacio)
        Me.gtablasup.Controls.Add(Me.Label143)
        Me.gtablasup.Controls.Add(Me.Label139)
        Me.gtablasup.Controls.Add(Me.Label140)
        Me.gtablasup.Controls.Add(Me.numaxlinetableb)
        Me.gtablasup.Controls.Add(Me.Label141)
        Me.gtablasup.Controls.Add(Me.nulinetableb)
        Me.gtablasup.Controls.Add(Me.Label142)
        Me.gtablasup.Controls.Add(Me.nucoltableb)
        Me.gtablasup.Enabled = False
        Me.gtablasup.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gtablasup.Location = New System.Drawing.Point(9, 23)
        Me.gtablasup.Name = "gtablasup"
        Me.gtablasup.Size = New System.Drawing.Size(358, 179)
        Me.gtablasup.TabIndex = 363
        Me.gtablasup.TabStop = False
        Me.gtablasup.Text = "Tabla de Acceso en Ventas (Superior Izquierdo)"
        '
        'PictureBox5
        '
        Me.PictureBox5.BackgroundImage = CType(resources.GetObject("PictureBox5.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(8, 117)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(332, 53)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 369
        Me.PictureBox5.TabStop = False
        '
        'nuanchoespacio
        '
        Me.nuanchoespacio.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nuanchoespacio.Location = New System.Drawing.Point(7, 86)
        Me.nuanchoespacio.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nuanchoespacio.Minimum = New Decimal(New Integer() {48, 0, 0, 0})
        Me.nuanchoespacio.Name = "nuanchoespacio"
        Me.nuanchoespacio.Size = New System.Drawing.Size(51, 25)
        Me.nuanchoespacio.TabIndex = 368
        Me.nuanchoespacio.Value = New Decimal(New Integer() {48, 0, 0, 0})
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label143.Location = New System.Drawing.Point(64, 88)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(166, 17)
        Me.Label143.TabIndex = 367
        Me.Label143.Text = "Alto de Espacio para Filas"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label139.ForeColor = System.Drawing.Color.Gray
        Me.Label139.Location = New System.Drawing.Point(195, 26)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(137, 17)
        Me.Label139.TabIndex = 366
        Me.Label139.Text = "Ancho Columnas (%)"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label140.Location = New System.Drawing.Point(255, 57)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(66, 17)
        Me.Label140.TabIndex = 365
        Me.Label140.Text = "Alto Filas"
        '
        'numaxlinetableb
        '
        Me.numaxlinetableb.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numaxlinetableb.Location = New System.Drawing.Point(198, 55)
        Me.numaxlinetableb.Maximum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.numaxlinetableb.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numaxlinetableb.Name = "numaxlinetableb"
        Me.numaxlinetableb.Size = New System.Drawing.Size(51, 25)
        Me.numaxlinetableb.TabIndex = 364
        Me.numaxlinetableb.Value = New Decimal(New Integer() {45, 0, 0, 0})
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label141.Location = New System.Drawing.Point(64, 26)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(69, 17)
        Me.Label141.TabIndex = 363
        Me.Label141.Text = "Columnas"
        '
        'nulinetableb
        '
        Me.nulinetableb.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nulinetableb.Location = New System.Drawing.Point(7, 55)
        Me.nulinetableb.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nulinetableb.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nulinetableb.Name = "nulinetableb"
        Me.nulinetableb.Size = New System.Drawing.Size(51, 25)
        Me.nulinetableb.TabIndex = 362
        Me.nulinetableb.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label142.Location = New System.Drawing.Point(64, 57)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(36, 17)
        Me.Label142.TabIndex = 361
        Me.Label142.Text = "Filas"
        '
        'nucoltableb
        '
        Me.nucoltableb.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nucoltableb.Location = New System.Drawing.Point(7, 24)
        Me.nucoltableb.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nucoltableb.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nucoltableb.Name = "nucoltableb"
        Me.nucoltableb.Size = New System.Drawing.Size(51, 25)
        Me.nucoltableb.TabIndex = 360
        Me.nucoltableb.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'TabPage27
        '
        Me.TabPage27.Controls.Add(Me.Label64)
        Me.TabPage27.Controls.Add(Me.Label108)
        Me.TabPage27.Controls.Add(Me.Label196)
        Me.TabPage27.Controls.Add(Me.Label279)
        Me.TabPage27.Controls.Add(Me.Label280)
        Me.TabPage27.Controls.Add(Me.Label306)
        Me.TabPage27.Controls.Add(Me.Label7)
        Me.TabPage27.Controls.Add(Me.Pbsello)
        Me.TabPage27.Controls.Add(Me.pbfondo)
        Me.TabPage27.Controls.Add(Me.pboxlogo)
        Me.TabPage27.Location = New System.Drawing.Point(4, 24)
        Me.TabPage27.Name = "TabPage27"
        Me.TabPage27.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage27.Size = New System.Drawing.Size(742, 402)
        Me.TabPage27.TabIndex = 13
        Me.TabPage27.Text = "Fondo y Logo"
        Me.TabPage27.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.DimGray
        Me.Label64.Location = New System.Drawing.Point(449, 207)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(205, 33)
        Me.Label64.TabIndex = 435
        Me.Label64.Text = "Para cambiar la imagen pulse sobre la misma."
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label108.Location = New System.Drawing.Point(449, 48)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(185, 17)
        Me.Label108.TabIndex = 434
        Me.Label108.Text = "Sello y Firma de Retenciones"
        '
        'Label196
        '
        Me.Label196.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label196.ForeColor = System.Drawing.Color.DimGray
        Me.Label196.Location = New System.Drawing.Point(211, 209)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(205, 39)
        Me.Label196.TabIndex = 432
        Me.Label196.Text = "Para cambiar la imagen pulse sobre la misma."
        '
        'Label279
        '
        Me.Label279.AutoSize = True
        Me.Label279.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label279.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label279.Location = New System.Drawing.Point(211, 48)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(116, 17)
        Me.Label279.TabIndex = 430
        Me.Label279.Text = "Imagen de Fondo"
        '
        'Label280
        '
        Me.Label280.AutoSize = True
        Me.Label280.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label280.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label280.Location = New System.Drawing.Point(34, 48)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(129, 17)
        Me.Label280.TabIndex = 428
        Me.Label280.Text = "Logo de la empresa"
        '
        'Label306
        '
        Me.Label306.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label306.ForeColor = System.Drawing.Color.DimGray
        Me.Label306.Location = New System.Drawing.Point(34, 183)
        Me.Label306.Name = "Label306"
        Me.Label306.Size = New System.Drawing.Size(126, 38)
        Me.Label306.TabIndex = 429
        Me.Label306.Text = "Para cambiar el logo pulse sobre la imagen."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Location = New System.Drawing.Point(16, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(147, 17)
        Me.Label7.TabIndex = 426
        Me.Label7.Text = "Imagenes corporativas"
        '
        'Pbsello
        '
        Me.Pbsello.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pbsello.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pbsello.Enabled = False
        Me.Pbsello.Location = New System.Drawing.Point(452, 68)
        Me.Pbsello.Name = "Pbsello"
        Me.Pbsello.Size = New System.Drawing.Size(217, 138)
        Me.Pbsello.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pbsello.TabIndex = 433
        Me.Pbsello.TabStop = False
        '
        'pbfondo
        '
        Me.pbfondo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbfondo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbfondo.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub

End Class
