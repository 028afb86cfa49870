Partial Class setup
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(setup))
        Me.Label217.Text = "Activa el Modulo de Sucursales, permitiendo replicación para duplicar cambios loc" &
    "ales en las sucursales vinculadas, y la no replicación solo para consultas sin d" &
    "uplicar cambios"
        Me.Label168.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label168.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label168.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label168.ForeColor = System.Drawing.Color.White
        Me.Label168.Location = New System.Drawing.Point(3, 3)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(750, 18)
        Me.Label168.TabIndex = 326
        Me.Label168.Text = "Módulos adicionales"
        '
        'TabPage19
        '
        Me.TabPage19.Controls.Add(Me.Label114)
        Me.TabPage19.Controls.Add(Me.Label119)
        Me.TabPage19.Controls.Add(Me.Label125)
        Me.TabPage19.Controls.Add(Me.BtnCajas)
        Me.TabPage19.Controls.Add(Me.lblcuanto)
        Me.TabPage19.Controls.Add(Me.Label170)
        Me.TabPage19.Controls.Add(Me.Label169)
        Me.TabPage19.Controls.Add(Me.Label38)
        Me.TabPage19.Controls.Add(Me.nsobregiro1)
        Me.TabPage19.Controls.Add(Me.Label171)
        Me.TabPage19.Controls.Add(Me.Label39)
        Me.TabPage19.Controls.Add(Me.txtmax2)
        Me.TabPage19.Controls.Add(Me.Label40)
        Me.TabPage19.Controls.Add(Me.txtmax1)
        Me.TabPage19.Controls.Add(Me.Label42)
        Me.TabPage19.Controls.Add(Me.Label214)
        Me.TabPage19.Controls.Add(Me.Label219)
        Me.TabPage19.Location = New System.Drawing.Point(4, 24)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage19.Size = New System.Drawing.Size(756, 436)
        Me.TabPage19.TabIndex = 15
        Me.TabPage19.Text = "Operadores y Estaciones"
        Me.TabPage19.UseVisualStyleBackColor = True
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.ForeColor = System.Drawing.Color.Maroon
        Me.Label114.Location = New System.Drawing.Point(29, 59)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(307, 17)
        Me.Label114.TabIndex = 485
        Me.Label114.Text = "Se requieren operadores para el control de Cajas"
        '
        'Label119
        '
        Me.Label119.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.ForeColor = System.Drawing.Color.DimGray
        Me.Label119.Location = New System.Drawing.Point(49, 83)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(314, 37)
        Me.Label119.TabIndex = 484
        Me.Label119.Text = "Debe existir al menos un operador y estación para el control de las Cajas y sus cu" &
    "entas."
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label125.ForeColor = System.Drawing.Color.Gray
        Me.Label125.Location = New System.Drawing.Point(15, 37)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(200, 17)
        Me.Label125.TabIndex = 483
        Me.Label125.Text = "Sesiones de operadores de caja"
        '
        'BtnCajas
        '
        Me.BtnCajas.Enabled = False
        Me.BtnCajas.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCajas.Location = New System.Drawing.Point(52, 126)
        Me.BtnCajas.Name = "BtnCajas"
        Me.BtnCajas.Size = New System.Drawing.Size(195, 42)
        Me.BtnCajas.TabIndex = 481
        Me.BtnCajas.Text = "Crear o Editar Estaciones"
        Me.BtnCajas.UseVisualStyleBackColor = True
        '
        'lblcuanto
        '
        Me.lblcuanto.AutoSize = True
        Me.lblcuanto.Location = New System.Drawing.Point(113, 273)
        Me.lblcuanto.Name = "lblcuanto"
        Me.lblcuanto.Size = New System.Drawing.Size(86, 15)
        Me.lblcuanto.TabIndex = 468
        Me.lblcuanto.Text = "Máximo 10.000"
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label170.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label170.Location = New System.Drawing.Point(15, 230)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(138, 17)
        Me.Label170.TabIndex = 466
        Me.Label170.Text = "Sobregiro en Vueltos"
        '
        'Label169
        '
        Me.Label169.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label169.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label169.Location = New System.Drawing.Point(29, 298)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(386, 85)
        Me.Label169.TabIndex = 467
        Me.Label169.Text = resources.GetString("Label169.Text")
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(425, 141)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(267, 19)
        Me.Label38.TabIndex = 471
        Me.Label38.Text = "Función disponible solo si utiliza operadores"
        '
        'nsobregiro1
        '
        Me.nsobregiro1.Enabled = False
        Me.nsobregiro1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.nsobregiro1.Location = New System.Drawing.Point(32, 269)
        Me.nsobregiro1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nsobregiro1.Name = "nsobregiro1"
        Me.nsobregiro1.Size = New System.Drawing.Size(75, 23)
        Me.nsobregiro1.TabIndex = 464
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Location = New System.Drawing.Point(29, 249)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(242, 15)
        Me.Label171.TabIndex = 465
        Me.Label171.Text = "Permitir sobre giro en Cambio / Vuelto hasta"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(534, 119)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(181, 15)
        Me.Label39.TabIndex = 470
        Me.Label39.Text = "Saldo Máximo en Otras Monedas"
        '
        'txtmax2
        '
        Me.txtmax2.Enabled = False
        Me.txtmax2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmax2.Location = New System.Drawing.Point(428, 113)
        Me.txtmax2.MaxLength = 8
        Me.txtmax2.Name = "txtmax2"
        Me.txtmax2.Size = New System.Drawing.Size(100, 25)
        Me.txtmax2.TabIndex = 469
        Me.txtmax2.Text = "0"
        Me.txtmax2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(534, 86)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(194, 15)
        Me.Label40.TabIndex = 468
        Me.Label40.Text = "Saldo Máximo en Moneda Principal"
        '
        'txtmax1
        '
        Me.txtmax1.Enabled = False
        Me.txtmax1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmax1.Location = New System.Drawing.Point(428, 80)
        Me.txtmax1.MaxLength = 8
        Me.txtmax1.Name = "txtmax1"
        Me.txtmax1.Size = New System.Drawing.Size(100, 25)
        Me.txtmax1.TabIndex = 467
        Me.txtmax1.Text = "0"
        Me.txtmax1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(410, 37)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(135, 17)
        Me.Label42.TabIndex = 466
        Me.Label42.Text = "Emitir Alerta en Caja"
        '
        'Label214
        '
        Me.Label214.AutoSize = True
        Me.Label214.Location = New System.Drawing.Point(425, 59)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(296, 15)
        Me.Label214.TabIndex = 465
        Me.Label214.Text = "Llamar al superisor al superar el saldo en caja (efectivo)"
        '
        'Label219
        '
        Me.Label219.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label219.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label219.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label219.ForeColor = System.Drawing.Color.White
        Me.Label219.Location = New System.Drawing.Point(3, 3)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(750, 20)
        Me.Label219.TabIndex = 317
        Me.Label219.Text = "Opciones de Estaciones y Operadores"
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.chkExigeRefPaysAll)
        Me.TabPage14.Controls.Add(Me.Label132)
        Me.TabPage14.Controls.Add(Me.Label133)
        Me.TabPage14.Controls.Add(Me.Label158)
        Me.TabPage14.Controls.Add(Me.Label159)
        Me.TabPage14.Controls.Add(Me.Label160)
        Me.TabPage14.Controls.Add(Me.Label165)
        Me.TabPage14.Controls.Add(Me.Label167)
        Me.TabPage14.Controls.Add(Me.Label173)
        Me.TabPage14.Controls.Add(Me.Label181)
        Me.TabPage14.Controls.Add(Me.Label266)
        Me.TabPage14.Controls.Add(Me.Label290)
        Me.TabPage14.Controls.Add(Me.Label291)
        Me.TabPage14.Controls.Add(Me.BtnMakeMedios)
        Me.TabPage14.Controls.Add(Me.Label267)
        Me.TabPage14.Controls.Add(Me.Label288)
        Me.TabPage14.Location = New System.Drawing.Point(4, 24)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(756, 436)
        Me.TabPage14.TabIndex = 16
        Me.TabPage14.Text = "Medios de Pago"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'chkExigeRefPaysAll
        '
        Me.chkExigeRefPaysAll.AutoSize = True
        Me.chkExigeRefPaysAll.Enabled = False
        Me.chkExigeRefPaysAll.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkExigeRefPaysAll.Location = New System.Drawing.Point(303, 240)
        Me.chkExigeRefPaysAll.Name = "chkExigeRefPaysAll"
        Me.chkExigeRefPaysAll.Size = New System.Drawing.Size(289, 19)
        Me.chkExigeRefPaysAll.TabIndex = 451
        Me.chkExigeRefPaysAll.Text = "Exigir Números de Referencias en Medios de Pago"
        Me.chkExigeRefPaysAll.UseVisualStyleBackColor = True
        '
        'Label132
        '
        Me.Label132.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label132.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label132.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label132.Location = New System.Drawing.Point(32, 318)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(214, 23)
        Me.Label132.TabIndex = 450
        Me.Label132.Text = "Saldo a Favor"
        Me.Label132.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label133.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label133.Location = New System.Drawing.Point(21, 274)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(336, 17)
        Me.Label133.TabIndex = 449
        Me.Label133.Text = "Categorías de Medios de Pagos - Propios del Sistema"
        '
        'Label158
        '
        Me.Label158.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label158.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label158.Location = New System.Drawing.Point(32, 240)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(214, 23)
        Me.Label158.TabIndex = 448
        Me.Label158.Text = "Apps"
        Me.Label158.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label159
        '
        Me.Label159.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label159.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label159.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label159.Location = New System.Drawing.Point(32, 291)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(214, 23)
        Me.Label159.TabIndex = 447
        Me.Label159.Text = "Crédito - Por cobrar"
        Me.Label159.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label160
        '
        Me.Label160.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label160.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label160.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label160.Location = New System.Drawing.Point(32, 215)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(214, 23)
        Me.Label160.TabIndex = 446
        Me.Label160.Text = "Pasarela de Pago Integrada"
        Me.Label160.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label165
        '
        Me.Label165.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label165.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label165.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label165.Location = New System.Drawing.Point(32, 190)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(214, 23)
        Me.Label165.TabIndex = 445
        Me.Label165.Text = "Documentos"
        Me.Label165.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label167
        '
        Me.Label167.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label167.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label167.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label167.Location = New System.Drawing.Point(32, 165)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(214, 23)
        Me.Label167.TabIndex = 444
        Me.Label167.Text = "Criptomonedas"
        Me.Label167.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label173
        '
        Me.Label173.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label173.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label173.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label173.Location = New System.Drawing.Point(32, 139)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(214, 23)
        Me.Label173.TabIndex = 443
        Me.Label173.Text = "Tarjetas Crédito"
        Me.Label173.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label181
        '
        Me.Label181.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label181.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label181.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label181.Location = New System.Drawing.Point(32, 114)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(214, 23)
        Me.Label181.TabIndex = 442
        Me.Label181.Text = "Tarjetas Debito"
        Me.Label181.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label266
        '
        Me.Label266.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label266.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label266.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label266.Location = New System.Drawing.Point(32, 89)
        Me.Label266.Name = "Label266"
        Me.Label266.Size = New System.Drawing.Size(214, 23)
        Me.Label266.TabIndex = 441
        Me.Label266.Text = "Bancos"
        Me.Label266.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label290
        '
        Me.Label290.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Label290.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label290.Location = New System.Drawing.Point(300, 195)
        Me.Label290.Name = "Label290"
        Me.Label290.Size = New System.Drawing.Size(366, 42)
        Me.Label290.TabIndex = 440
        Me.Label290.Text = "Módulo de configuración y personalziación de medios de pagos globales con funcion" &
    "es unicas por cada tipo y sección."
        '
        'Label291
        '
        Me.Label291.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label291.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label291.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label291.Location = New System.Drawing.Point(32, 64)
        Me.Label291.Name = "Label291"
        Me.Label291.Size = New System.Drawing.Size(214, 23)
        Me.Label291.TabIndex = 439
        Me.Label291.Text = "Efectivo"
        Me.Label291.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnMakeMedios
        '
        Me.BtnMakeMedios.Enabled = False
        Me.BtnMakeMedios.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMakeMedios.Location = New System.Drawing.Point(303, 64)
        Me.BtnMakeMedios.Name = "BtnMakeMedios"
        Me.BtnMakeMedios.Size = New System.Drawing.Size(273, 123)
        Me.BtnMakeMedios.TabIndex = 426
        Me.BtnMakeMedios.Text = "Crear o Editar Medios de Pagos"
        Me.BtnMakeMedios.UseVisualStyleBackColor = True
        '
        'Label267
        '
        Me.Label267.AutoSize = True
        Me.Label267.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label267.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label267.Location = New System.Drawing.Point(21, 41)
        Me.Label267.Name = "Label267"
        Me.Label267.Size = New System.Drawing.Size(275, 17)
        Me.Label267.TabIndex = 418
        Me.Label267.Text = "Categorí" & ChrW(173) & "as de Medios de Pagos - Editables"
        '
        'Label288
        '
        Me.Label288.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label288.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label288.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label288.ForeColor = System.Drawing.Color.White
        Me.Label288.Location = New System.Drawing.Point(3, 3)
        Me.Label288.Name = "Label288"
        Me.Label288.Size = New System.Drawing.Size(750, 20)
        Me.Label288.TabIndex = 406
        Me.Label288.Text = "Medios de Cobro y Pago"
        '
        'chkcardaccess
        '
        Me.chkcardaccess.AutoSize = True
        Me.chkcardaccess.Enabled = False
        Me.chkcardaccess.Location = New System.Drawing.Point(30, 116)
        Me.chkcardaccess.Name = "chkcardaccess"
        Me.chkcardaccess.Size = New System.Drawing.Size(230, 17)
        Me.chkcardaccess.TabIndex = 342
        Me.chkcardaccess.Text = "No pedir Tarjeta de Acceso en este Equipo"
        Me.chkcardaccess.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label164)
        Me.TabPage3.Controls.Add(Me.g11)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(756, 438)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Documentos"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label164
        '
        Me.Label164.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label164.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label164.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label164.ForeColor = System.Drawing.Color.White
        Me.Label164.Location = New System.Drawing.Point(3, 3)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(750, 19)
        Me.Label164.TabIndex = 316
        Me.Label164.Text = "Configuración de Documentos e Impresiones (Afecta solo a este equipo)"
        '
        'g11
        '
        Me.g11.Controls.Add(Me.TabPage11)
        Me.g11.Controls.Add(Me.TabPage12)
        Me.g11.Controls.Add(Me.TabPage17)
        Me.g11.Controls.Add(Me.TabPage13)
        Me.g11.Enabled = False
        Me.g11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.g11.Location = New System.Drawing.Point(4, 26)
        Me.g11.Name = "g11"
        Me.g11.SelectedIndex = 0
        Me.g11.Size = New System.Drawing.Size(749, 406)
        Me.g11.TabIndex = 304
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.TxtSerieNumberB)
        Me.TabPage11.Controls.Add(Me.Label317)
        Me.TabPage11.Controls.Add(Me.TxtSerieNumber)
        Me.TabPage11.Controls.Add(Me.Label307)
        Me.TabPage11.Controls.Add(Me.Label27)
        Me.TabPage11.Controls.Add(Me.Label28)
        Me.TabPage11.Controls.Add(Me.btnprinterfacturaAlterna)
        Me.TabPage11.Controls.Add(Me.Label154)
        Me.TabPage11.Controls.Add(Me.btnconfigfacturaAlterna)
        Me.TabPage11.Controls.Add(Me.txtimpresorafactAlterna)
        Me.TabPage11.Controls.Add(Me.cmfacturaaquiAlterna)
        Me.TabPage11.Controls.Add(Me.nucopiremote)
        Me.TabPage11.Controls.Add(Me.Label155)
        Me.TabPage11.Controls.Add(Me.Label156)
        Me.TabPage11.Controls.Add(Me.Label157)
        Me.TabPage11.Controls.Add(Me.Label249)
        Me.TabPage11.Controls.Add(Me.Label292)
        Me.TabPage11.Controls.Add(Me.btnconfigcopiafact)
        Me.TabPage11.Controls.Add(Me.Chkcbhojaser)
        Me.TabPage11.Controls.Add(Me.btnprintercopiafactura)
        Me.TabPage11.Controls.Add(Me.chkotros)
        Me.TabPage11.Controls.Add(Me.cmbremotafact)
        Me.TabPage11.Controls.Add(Me.Label299)
        Me.TabPage11.Controls.Add(Me.txtImpresoraRemota)
        Me.TabPage11.Controls.Add(Me.btnprinterfactura)
        Me.TabPage11.Controls.Add(Me.Label300)
        Me.TabPage11.Controls.Add(Me.btnconfigfactura)
        Me.TabPage11.Controls.Add(Me.txtimpresorafact)
        Me.TabPage11.Controls.Add(Me.cmfacturaaqui)
        Me.TabPage11.Controls.Add(Me.chkexigectrl)
        Me.TabPage11.Controls.Add(Me.Label68)
        Me.TabPage11.Controls.Add(Me.LinkLabel3)
        Me.TabPage11.Location = New System.Drawing.Point(4, 24)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(741, 378)
        Me.TabPage11.TabIndex = 0
        Me.TabPage11.Text = "Facturación"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'TxtSerieNumberB
        '
        Me.TxtSerieNumberB.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSerieNumberB.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerieNumberB.Location = New System.Drawing.Point(146, 198)
        Me.TxtSerieNumberB.MaxLength = 2
        Me.TxtSerieNumberB.Name = "TxtSerieNumberB"
        Me.TxtSerieNumberB.Size = New System.Drawing.Size(73, 25)
        Me.TxtSerieNumberB.TabIndex = 450
        '
        'Label317
        '
        Me.Label317.BackColor = System.Drawing.Color.Transparent
        Me.Label317.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label317.ForeColor = System.Drawing.Color.Black
        Me.Label317.Location = New System.Drawing.Point(26, 198)
        Me.Label317.Name = "Label317"
        Me.Label317.Size = New System.Drawing.Size(119, 25)
        Me.Label317.TabIndex = 449
        Me.Label317.Text = "Numero de Serie"
        Me.Label317.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtSerieNumber
        '
        Me.TxtSerieNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSerieNumber.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerieNumber.Location = New System.Drawing.Point(146, 86)
        Me.TxtSerieNumber.MaxLength = 2
        Me.TxtSerieNumber.Name = "TxtSerieNumber"
        Me.TxtSerieNumber.Size = New System.Drawing.Size(73, 25)
        Me.TxtSerieNumber.TabIndex = 444
        '
        'Label307
        '
        Me.Label307.BackColor = System.Drawing.Color.Transparent
        Me.Label307.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label307.ForeColor = System.Drawing.Color.Black
        Me.Label307.Location = New System.Drawing.Point(26, 86)
        Me.Label307.Name = "Label307"
        Me.Label307.Size = New System.Drawing.Size(119, 25)
        Me.Label307.TabIndex = 443
        Me.Label307.Text = "Numero de Serie"
        Me.Label307.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(26, 170)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(119, 25)
        Me.Label27.TabIndex = 440
        Me.Label27.Text = "Impresora"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(26, 143)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(119, 25)
        Me.Label28.TabIndex = 439
        Me.Label28.Text = "Modelo Actual"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnprinterfacturaAlterna
        '
        Me.btnprinterfacturaAlterna.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnprinterfacturaAlterna.Location = New System.Drawing.Point(466, 169)
        Me.btnprinterfacturaAlterna.Name = "btnprinterfacturaAlterna"
        Me.btnprinterfacturaAlterna.Size = New System.Drawing.Size(40, 27)
        Me.btnprinterfacturaAlterna.TabIndex = 437
        Me.btnprinterfacturaAlterna.Text = "..."
        Me.btnprinterfacturaAlterna.UseVisualStyleBackColor = True
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label154.ForeColor = System.Drawing.Color.Navy
        Me.Label154.Location = New System.Drawing.Point(6, 123)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(226, 17)
        Me.Label154.TabIndex = 438
        Me.Label154.Text = "Modelos de Facturación Secundaria"
        '
        'btnconfigfacturaAlterna
        '
        Me.btnconfigfacturaAlterna.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnconfigfacturaAlterna.Location = New System.Drawing.Point(466, 142)
        Me.btnconfigfacturaAlterna.Name = "btnconfigfacturaAlterna"
        Me.btnconfigfacturaAlterna.Size = New System.Drawing.Size(40, 27)
        Me.btnconfigfacturaAlterna.TabIndex = 434
        Me.btnconfigfacturaAlterna.Text = "..."
        Me.btnconfigfacturaAlterna.UseVisualStyleBackColor = True
        '
        'txtimpresorafactAlterna
        '
        Me.txtimpresorafactAlterna.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtimpresorafactAlterna.Location = New System.Drawing.Point(146, 170)
        Me.txtimpresorafactAlterna.Name = "txtimpresorafactAlterna"
        Me.txtimpresorafactAlterna.ReadOnly = True
        Me.txtimpresorafactAlterna.Size = New System.Drawing.Size(318, 25)
        Me.txtimpresorafactAlterna.TabIndex = 436
        '
        'cmfacturaaquiAlterna
        '
        Me.cmfacturaaquiAlterna.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmfacturaaquiAlterna.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmfacturaaquiAlterna.FormattingEnabled = True
        Me.cmfacturaaquiAlterna.Location = New System.Drawing.Point(146, 143)
        Me.cmfacturaaquiAlterna.Name = "cmfacturaaquiAlterna"
        Me.cmfacturaaquiAlterna.Size = New System.Drawing.Size(318, 25)
        Me.cmfacturaaquiAlterna.TabIndex = 435
        '
        'nucopiremote
        '
        Me.nucopiremote.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nucopiremote.Location = New System.Drawing.Point(524, 318)
        Me.nucopiremote.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nucopiremote.Name = "nucopiremote"
        Me.nucopiremote.Size = New System.Drawing.Size(51, 25)
        Me.nucopiremote.TabIndex = 432
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Enabled = False
        Me.Label155.Font = New System.Drawing.Font("Segoe UI", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label155.Location = New System.Drawing.Point(522, 303)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(89, 12)
        Me.Label155.TabIndex = 433
        Me.Label155.Text = "Copias adicionales"
        '
        'Label156
        '
        Me.Label156.BackColor = System.Drawing.Color.Transparent
        Me.Label156.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label156.ForeColor = System.Drawing.Color.Black
        Me.Label156.Location = New System.Drawing.Point(26, 306)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(119, 25)
        Me.Label156.TabIndex = 431
        Me.Label156.Text = "Impresora"
        Me.Label156.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label157
        '
        Me.Label157.BackColor = System.Drawing.Color.Transparent
        Me.Label157.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label157.ForeColor = System.Drawing.Color.Black
        Me.Label157.Location = New System.Drawing.Point(26, 279)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(119, 25)
        Me.Label157.TabIndex = 430
        Me.Label157.Text = "Modelo Actual"
        Me.Label157.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label249
        '
        Me.Label249.BackColor = System.Drawing.Color.Transparent
        Me.Label249.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label249.ForeColor = System.Drawing.Color.Black
        Me.Label249.Location = New System.Drawing.Point(26, 58)
        Me.Label249.Name = "Label249"
        Me.Label249.Size = New System.Drawing.Size(119, 25)
        Me.Label249.TabIndex = 429
        Me.Label249.Text = "Impresora"
        Me.Label249.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label292
        '
        Me.Label292.BackColor = System.Drawing.Color.Transparent
        Me.Label292.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label292.ForeColor = System.Drawing.Color.Black
        Me.Label292.Location = New System.Drawing.Point(26, 31)
        Me.Label292.Name = "Label292"
        Me.Label292.Size = New System.Drawing.Size(119, 25)
        Me.Label292.TabIndex = 428
        Me.Label292.Text = "Modelo Actual"
        Me.Label292.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnconfigcopiafact
        '
        Me.btnconfigcopiafact.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnconfigcopiafact.Location = New System.Drawing.Point(466, 279)
        Me.btnconfigcopiafact.Name = "btnconfigcopiafact"
        Me.btnconfigcopiafact.Size = New System.Drawing.Size(40, 27)
        Me.btnconfigcopiafact.TabIndex = 427
        Me.btnconfigcopiafact.Text = "..."
        Me.btnconfigcopiafact.UseVisualStyleBackColor = True
        '
        'Chkcbhojaser
        '
        Me.Chkcbhojaser.AutoSize = True
        Me.Chkcbhojaser.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Chkcbhojaser.Location = New System.Drawing.Point(21, 233)
        Me.Chkcbhojaser.Name = "Chkcbhojaser"
        Me.Chkcbhojaser.Size = New System.Drawing.Size(298, 19)
        Me.Chkcbhojaser.TabIndex = 420
        Me.Chkcbhojaser.Text = "Imprimir  Seriales al facturar (Documento No Fiscal)"
        Me.Chkcbhojaser.UseVisualStyleBackColor = True
        '
        'btnprintercopiafactura
        '
        Me.btnprintercopiafactura.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnprintercopiafactura.Location = New System.Drawing.Point(466, 306)
        Me.btnprintercopiafactura.Name = "btnprintercopiafactura"
        Me.btnprintercopiafactura.Size = New System.Drawing.Size(40, 27)
        Me.btnprintercopiafactura.TabIndex = 418
        Me.btnprintercopiafactura.Text = "..."
        Me.btnprintercopiafactura.UseVisualStyleBackColor = True
        '
        'chkotros
        '
        Me.chkotros.AutoSize = True
        Me.chkotros.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkotros.Location = New System.Drawing.Point(523, 279)
        Me.chkotros.Name = "chkotros"
        Me.chkotros.Size = New System.Drawing.Size(123, 21)
        Me.chkotros.TabIndex = 423
        Me.chkotros.Text = "Activar Función"
        Me.chkotros.UseVisualStyleBackColor = True
        '
        'cmbremotafact
        '
        Me.cmbremotafact.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbremotafact.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbremotafact.FormattingEnabled = True
        Me.cmbremotafact.Location = New System.Drawing.Point(146, 280)
        Me.cmbremotafact.Name = "cmbremotafact"
        Me.cmbremotafact.Size = New System.Drawing.Size(318, 25)
        Me.cmbremotafact.TabIndex = 424
        '
        'Label299
        '
        Me.Label299.AutoSize = True
        Me.Label299.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label299.ForeColor = System.Drawing.Color.Gray
        Me.Label299.Location = New System.Drawing.Point(6, 260)
        Me.Label299.Name = "Label299"
        Me.Label299.Size = New System.Drawing.Size(162, 17)
        Me.Label299.TabIndex = 426
        Me.Label299.Text = "Copia Remota de Factura"
        '
        'txtImpresoraRemota
        '
        Me.txtImpresoraRemota.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImpresoraRemota.Location = New System.Drawing.Point(146, 307)
        Me.txtImpresoraRemota.Name = "txtImpresoraRemota"
        Me.txtImpresoraRemota.ReadOnly = True
        Me.txtImpresoraRemota.Size = New System.Drawing.Size(318, 25)
        Me.txtImpresoraRemota.TabIndex = 417
        '
        'btnprinterfactura
        '
        Me.btnprinterfactura.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnprinterfactura.Location = New System.Drawing.Point(466, 57)
        Me.btnprinterfactura.Name = "btnprinterfactura"
        Me.btnprinterfactura.Size = New System.Drawing.Size(40, 27)
        Me.btnprinterfactura.TabIndex = 416
        Me.btnprinterfactura.Text = "..."
        Me.btnprinterfactura.UseVisualStyleBackColor = True
        '
        'Label300
        '
        Me.Label300.AutoSize = True
        Me.Label300.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label300.ForeColor = System.Drawing.Color.Navy
        Me.Label300.Location = New System.Drawing.Point(6, 12)
        Me.Label300.Name = "Label300"
        Me.Label300.Size = New System.Drawing.Size(213, 17)
        Me.Label300.TabIndex = 425
        Me.Label300.Text = "Modelos de Facturación Principal"
        '
        'btnconfigfactura
        '
        Me.btnconfigfactura.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnconfigfactura.Location = New System.Drawing.Point(466, 30)
        Me.btnconfigfactura.Name = "btnconfigfactura"
        Me.btnconfigfactura.Size = New System.Drawing.Size(40, 27)
        Me.btnconfigfactura.TabIndex = 413
        Me.btnconfigfactura.Text = "..."
        Me.btnconfigfactura.UseVisualStyleBackColor = True
        '
        'txtimpresorafact
        '
        Me.txtimpresorafact.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtimpresorafact.Location = New System.Drawing.Point(146, 58)
        Me.txtimpresorafact.Name = "txtimpresorafact"
        Me.txtimpresorafact.ReadOnly = True
        Me.txtimpresorafact.Size = New System.Drawing.Size(318, 25)
        Me.txtimpresorafact.TabIndex = 415
        '
        'cmfacturaaqui
        '
        Me.cmfacturaaqui.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmfacturaaqui.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmfacturaaqui.FormattingEnabled = True
        Me.cmfacturaaqui.Location = New System.Drawing.Point(146, 31)
        Me.cmfacturaaqui.Name = "cmfacturaaqui"
        Me.cmfacturaaqui.Size = New System.Drawing.Size(318, 25)
        Me.cmfacturaaqui.TabIndex = 414
        '
        'chkexigectrl
        '
        Me.chkexigectrl.AutoSize = True
        Me.chkexigectrl.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkexigectrl.Location = New System.Drawing.Point(350, 233)
        Me.chkexigectrl.Name = "chkexigectrl"
        Me.chkexigectrl.Size = New System.Drawing.Size(288, 19)
        Me.chkexigectrl.TabIndex = 419
        Me.chkexigectrl.Text = "Exigir el Numero de Control (Facturas forma libre)"
        Me.chkexigectrl.UseVisualStyleBackColor = True
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label68.Location = New System.Drawing.Point(234, 348)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(332, 15)
        Me.Label68.TabIndex = 303
        Me.Label68.Text = "Las configuraciones realizadas aqui solo afectan a este equipo"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.Location = New System.Drawing.Point(18, 346)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(189, 17)
        Me.LinkLabel3.TabIndex = 294
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Restaurar valores por defecto"
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Label309)
        Me.TabPage12.Controls.Add(Me.CmbOrdenCompra)
        Me.TabPage12.Controls.Add(Me.BtnOrdenCompra)
        Me.TabPage12.Controls.Add(Me.Label310)
        Me.TabPage12.Controls.Add(Me.Label276)
        Me.TabPage12.Controls.Add(Me.LinkLabel4)
        Me.TabPage12.Controls.Add(Me.nutraslado)
        Me.TabPage12.Controls.Add(Me.Label272)
        Me.TabPage12.Controls.Add(Me.Label236)
        Me.TabPage12.Controls.Add(Me.Label237)
        Me.TabPage12.Controls.Add(Me.btnprinttraslado)
        Me.TabPage12.Controls.Add(Me.txtimpresoratraslado)
        Me.TabPage12.Controls.Add(Me.cmbguiatraslado)
        Me.TabPage12.Controls.Add(Me.btnconfiguratraslado)
        Me.TabPage12.Controls.Add(Me.Label238)
        Me.TabPage12.Controls.Add(Me.Label101)
        Me.TabPage12.Controls.Add(Me.Button5)
        Me.TabPage12.Controls.Add(Me.Txtprefactura)
        Me.TabPage12.Controls.Add(Me.Label35)
        Me.TabPage12.Controls.Add(Me.Label259)
        Me.TabPage12.Controls.Add(Me.cmbprefactura)
        Me.TabPage12.Controls.Add(Me.Button25)
        Me.TabPage12.Location = New System.Drawing.Point(4, 24)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(741, 378)
        Me.TabPage12.TabIndex = 1
        Me.TabPage12.Text = "Otras Opciones"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Label309
        '
        Me.Label309.BackColor = System.Drawing.Color.Gainsboro
        Me.Label309.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label309.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label309.Location = New System.Drawing.Point(24, 200)
        Me.Label309.Name = "Label309"
        Me.Label309.Size = New System.Drawing.Size(119, 25)
        Me.Label309.TabIndex = 431
        Me.Label309.Text = "Modelo Actual"
        Me.Label309.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbOrdenCompra
        '
        Me.CmbOrdenCompra.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOrdenCompra.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.CmbOrdenCompra.FormattingEnabled = True
        Me.CmbOrdenCompra.Location = New System.Drawing.Point(144, 201)
        Me.CmbOrdenCompra.Name = "CmbOrdenCompra"
        Me.CmbOrdenCompra.Size = New System.Drawing.Size(325, 25)
        Me.CmbOrdenCompra.TabIndex = 430
        '
        'BtnOrdenCompra
        '
        Me.BtnOrdenCompra.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOrdenCompra.Location = New System.Drawing.Point(471, 199)
        Me.BtnOrdenCompra.Name = "BtnOrdenCompra"
        Me.BtnOrdenCompra.Size = New System.Drawing.Size(40, 27)
        Me.BtnOrdenCompra.TabIndex = 429
        Me.BtnOrdenCompra.Text = "..."
        Me.BtnOrdenCompra.UseVisualStyleBackColor = True
        '
        'Label310
        '
        Me.Label310.AutoSize = True
        Me.Label310.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label310.ForeColor = System.Drawing.Color.Gray
        Me.Label310.Location = New System.Drawing.Point(11, 183)
        Me.Label310.Name = "Label310"
        Me.Label310.Size = New System.Drawing.Size(130, 17)
        Me.Label310.TabIndex = 428
        Me.Label310.Text = "Ordenes de Compra"
        '
        'Label276
        '
        Me.Label276.AutoSize = True
        Me.Label276.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label276.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label276.Location = New System.Drawing.Point(227, 336)
        Me.Label276.Name = "Label276"
        Me.Label276.Size = New System.Drawing.Size(332, 15)
        Me.Label276.TabIndex = 427
        Me.Label276.Text = "Las configuraciones realizadas aqui solo afectan a este equipo"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel4.Location = New System.Drawing.Point(11, 334)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(189, 17)
        Me.LinkLabel4.TabIndex = 426
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Restaurar valores por defecto"
        '
        'nutraslado
        '
        Me.nutraslado.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nutraslado.Location = New System.Drawing.Point(527, 136)
        Me.nutraslado.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nutraslado.Name = "nutraslado"
        Me.nutraslado.Size = New System.Drawing.Size(51, 25)
        Me.nutraslado.TabIndex = 424
        '
        'Label272
        '
        Me.Label272.AutoSize = True
        Me.Label272.Enabled = False
        Me.Label272.Font = New System.Drawing.Font("Segoe UI", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label272.Location = New System.Drawing.Point(526, 117)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(163, 12)
        Me.Label272.TabIndex = 425
        Me.Label272.Text = "Copias adicionales del Documento"
        '
        'Label236
        '
        Me.Label236.BackColor = System.Drawing.Color.Gainsboro
        Me.Label236.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label236.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label236.Location = New System.Drawing.Point(31, 144)
        Me.Label236.Name = "Label236"
        Me.Label236.Size = New System.Drawing.Size(119, 25)
        Me.Label236.TabIndex = 420
        Me.Label236.Text = "Impresora"
        Me.Label236.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label237
        '
        Me.Label237.BackColor = System.Drawing.Color.Gainsboro
        Me.Label237.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label237.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label237.Location = New System.Drawing.Point(31, 117)
        Me.Label237.Name = "Label237"
        Me.Label237.Size = New System.Drawing.Size(119, 25)
        Me.Label237.TabIndex = 419
        Me.Label237.Text = "Modelo Actual"
        Me.Label237.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnprinttraslado
        '
        Me.btnprinttraslado.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnprinttraslado.Location = New System.Drawing.Point(471, 143)
        Me.btnprinttraslado.Name = "btnprinttraslado"
        Me.btnprinttraslado.Size = New System.Drawing.Size(40, 27)
        Me.btnprinttraslado.TabIndex = 418
        Me.btnprinttraslado.Text = "..."
        Me.btnprinttraslado.UseVisualStyleBackColor = True
        '
        'txtimpresoratraslado
        '
        Me.txtimpresoratraslado.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtimpresoratraslado.Location = New System.Drawing.Point(151, 144)
        Me.txtimpresoratraslado.Name = "txtimpresoratraslado"
        Me.txtimpresoratraslado.ReadOnly = True
        Me.txtimpresoratraslado.Size = New System.Drawing.Size(318, 25)
        Me.txtimpresoratraslado.TabIndex = 417
        '
        'cmbguiatraslado
        '
        Me.cmbguiatraslado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbguiatraslado.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmbguiatraslado.FormattingEnabled = True
        Me.cmbguiatraslado.Location = New System.Drawing.Point(151, 118)
        Me.cmbguiatraslado.Name = "cmbguiatraslado"
        Me.cmbguiatraslado.Size = New System.Drawing.Size(318, 25)
        Me.cmbguiatraslado.TabIndex = 416
        '
        'btnconfiguratraslado
        '
        Me.btnconfiguratraslado.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnconfiguratraslado.Location = New System.Drawing.Point(471, 117)
        Me.btnconfiguratraslado.Name = "btnconfiguratraslado"
        Me.btnconfiguratraslado.Size = New System.Drawing.Size(40, 27)
        Me.btnconfiguratraslado.TabIndex = 415
        Me.btnconfiguratraslado.Text = "..."
        Me.btnconfiguratraslado.UseVisualStyleBackColor = True
        '
        'Label238
        '
        Me.Label238.AutoSize = True
        Me.Label238.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label238.ForeColor = System.Drawing.Color.Gray
        Me.Label238.Location = New System.Drawing.Point(11, 100)
        Me.Label238.Name = "Label238"
        Me.Label238.Size = New System.Drawing.Size(160, 17)
        Me.Label238.TabIndex = 414
        Me.Label238.Text = "Guía de Traslado Interno"
        '
        'Label101
        '
        Me.Label101.BackColor = System.Drawing.Color.Gainsboro
        Me.Label101.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label101.Location = New System.Drawing.Point(31, 60)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(119, 25)
        Me.Label101.TabIndex = 385
        Me.Label101.Text = "Impresora"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(471, 59)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(40, 27)
        Me.Button5.TabIndex = 379
        Me.Button5.Text = "..."
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Txtprefactura
        '
        Me.Txtprefactura.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtprefactura.Location = New System.Drawing.Point(151, 60)
        Me.Txtprefactura.Name = "Txtprefactura"
        Me.Txtprefactura.ReadOnly = True
        Me.Txtprefactura.Size = New System.Drawing.Size(318, 25)
        Me.Txtprefactura.TabIndex = 377
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Gray
        Me.Label35.Location = New System.Drawing.Point(11, 13)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(204, 17)
        Me.Label35.TabIndex = 376
        Me.Label35.Text = "Impresora para Corte de Cuenta"
        '
        'Label259
        '
        Me.Label259.BackColor = System.Drawing.Color.Gainsboro
        Me.Label259.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label259.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label259.Location = New System.Drawing.Point(31, 33)
        Me.Label259.Name = "Label259"
        Me.Label259.Size = New System.Drawing.Size(119, 25)
        Me.Label259.TabIndex = 423
        Me.Label259.Text = "Modelo Actual"
        Me.Label259.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbprefactura
        '
        Me.cmbprefactura.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbprefactura.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmbprefactura.FormattingEnabled = True
        Me.cmbprefactura.Location = New System.Drawing.Point(151, 35)
        Me.cmbprefactura.Name = "cmbprefactura"
        Me.cmbprefactura.Size = New System.Drawing.Size(318, 25)
        Me.cmbprefactura.TabIndex = 422
        '
        'Button25
        '
        Me.Button25.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.Location = New System.Drawing.Point(471, 33)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(40, 27)
        Me.Button25.TabIndex = 421
        Me.Button25.Text = "..."
        Me.Button25.UseVisualStyleBackColor = True
        '
        'TabPage17
        '
        Me.TabPage17.AutoScroll = True
        Me.TabPage17.Controls.Add(Me.Label277)
        Me.TabPage17.Controls.Add(Me.LinkLabel5)
        Me.TabPage17.Controls.Add(Me.Label269)
        Me.TabPage17.Controls.Add(Me.CmbOrdenesServicio)
        Me.TabPage17.Controls.Add(Me.TxtPrinterOrdenservicio)
        Me.TabPage17.Controls.Add(Me.BtnOrdenServicio)
        Me.TabPage17.Controls.Add(Me.BtnSelectprintordencser)
        Me.TabPage17.Controls.Add(Me.Label270)
        Me.TabPage17.Controls.Add(Me.Label271)
        Me.TabPage17.Controls.Add(Me.Label34)
        Me.TabPage17.Controls.Add(Me.CmbpresuModelo)
        Me.TabPage17.Controls.Add(Me.Label19)
        Me.TabPage17.Controls.Add(Me.imprePresupuesto)
        Me.TabPage17.Controls.Add(Me.cmbtiporecibos)
        Me.TabPage17.Controls.Add(Me.Button19)
        Me.TabPage17.Controls.Add(Me.Label94)
        Me.TabPage17.Controls.Add(Me.Button18)
        Me.TabPage17.Controls.Add(Me.Label174)
        Me.TabPage17.Controls.Add(Me.Label100)
        Me.TabPage17.Controls.Add(Me.Label186)
        Me.TabPage17.Controls.Add(Me.Label99)
        Me.TabPage17.Controls.Add(Me.Button6)
        Me.TabPage17.Controls.Add(Me.Txtimpresorapedi)
        Me.TabPage17.Controls.Add(Me.cmbpedido)
        Me.TabPage17.Controls.Add(Me.Button7)
        Me.TabPage17.Controls.Add(Me.cmbrecip)
        Me.TabPage17.Controls.Add(Me.Label191)
        Me.TabPage17.Controls.Add(Me.Label192)
        Me.TabPage17.Location = New System.Drawing.Point(4, 24)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage17.Size = New System.Drawing.Size(741, 378)
        Me.TabPage17.TabIndex = 3
        Me.TabPage17.Text = "Presupuestos, Pedidos y Recibos"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'Label277
        '
        Me.Label277.AutoSize = True
        Me.Label277.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label277.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label277.Location = New System.Drawing.Point(227, 335)
        Me.Label277.Name = "Label277"
        Me.Label277.Size = New System.Drawing.Size(332, 15)
        Me.Label277.TabIndex = 422
        Me.Label277.Text = "Las configuraciones realizadas aqui solo afectan a este equipo"
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel5.Location = New System.Drawing.Point(11, 333)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(189, 17)
        Me.LinkLabel5.TabIndex = 421
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "Restaurar valores por defecto"
        '
        'Label269
        '
        Me.Label269.AutoSize = True
        Me.Label269.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label269.ForeColor = System.Drawing.Color.Gray
        Me.Label269.Location = New System.Drawing.Point(11, 256)
        Me.Label269.Name = "Label269"
        Me.Label269.Size = New System.Drawing.Size(131, 17)
        Me.Label269.TabIndex = 414
        Me.Label269.Text = "Ordenes de Servicio"
        '
        'CmbOrdenesServicio
        '
        Me.CmbOrdenesServicio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOrdenesServicio.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbOrdenesServicio.FormattingEnabled = True
        Me.CmbOrdenesServicio.Location = New System.Drawing.Point(151, 273)
        Me.CmbOrdenesServicio.Name = "CmbOrdenesServicio"
        Me.CmbOrdenesServicio.Size = New System.Drawing.Size(318, 25)
        Me.CmbOrdenesServicio.TabIndex = 416
        '
        'TxtPrinterOrdenservicio
        '
        Me.TxtPrinterOrdenservicio.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPrinterOrdenservicio.Location = New System.Drawing.Point(151, 300)
        Me.TxtPrinterOrdenservicio.Name = "TxtPrinterOrdenservicio"
        Me.TxtPrinterOrdenservicio.ReadOnly = True
        Me.TxtPrinterOrdenservicio.Size = New System.Drawing.Size(318, 25)
        Me.TxtPrinterOrdenservicio.TabIndex = 417
        '
        'BtnOrdenServicio
        '
        Me.BtnOrdenServicio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOrdenServicio.Location = New System.Drawing.Point(471, 272)
        Me.BtnOrdenServicio.Name = "BtnOrdenServicio"
        Me.BtnOrdenServicio.Size = New System.Drawing.Size(40, 27)
        Me.BtnOrdenServicio.TabIndex = 415
        Me.BtnOrdenServicio.Text = "..."
        Me.BtnOrdenServicio.UseVisualStyleBackColor = True
        '
        'BtnSelectprintordencser
        '
        Me.BtnSelectprintordencser.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSelectprintordencser.Location = New System.Drawing.Point(471, 299)
        Me.BtnSelectprintordencser.Name = "BtnSelectprintordencser"
        Me.BtnSelectprintordencser.Size = New System.Drawing.Size(40, 27)
        Me.BtnSelectprintordencser.TabIndex = 418
        Me.BtnSelectprintordencser.Text = "..."
        Me.BtnSelectprintordencser.UseVisualStyleBackColor = True
        '
        'Label270
        '
        Me.Label270.BackColor = System.Drawing.Color.Gainsboro
        Me.Label270.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label270.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label270.Location = New System.Drawing.Point(31, 273)
        Me.Label270.Name = "Label270"
        Me.Label270.Size = New System.Drawing.Size(119, 25)
        Me.Label270.TabIndex = 419
        Me.Label270.Text = "Modelo Actual"
        Me.Label270.TextAlign = System.Drawing.ContentAlignment.MiddleRight

    End Sub
End Class
