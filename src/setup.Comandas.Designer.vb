Partial Class setup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.Label271.BackColor = System.Drawing.Color.Gainsboro
        Me.Label271.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label271.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label271.Location = New System.Drawing.Point(31, 300)
        Me.Label271.Name = "Label271"
        Me.Label271.Size = New System.Drawing.Size(119, 25)
        Me.Label271.TabIndex = 420
        Me.Label271.Text = "Impresora"
        Me.Label271.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Gray
        Me.Label34.Location = New System.Drawing.Point(11, 174)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(182, 17)
        Me.Label34.TabIndex = 369
        Me.Label34.Text = "Presupuestos y Cotizaciones"
        '
        'CmbpresuModelo
        '
        Me.CmbpresuModelo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbpresuModelo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbpresuModelo.FormattingEnabled = True
        Me.CmbpresuModelo.Location = New System.Drawing.Point(151, 191)
        Me.CmbpresuModelo.Name = "CmbpresuModelo"
        Me.CmbpresuModelo.Size = New System.Drawing.Size(318, 25)
        Me.CmbpresuModelo.TabIndex = 371
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Gainsboro
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(31, 108)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(119, 25)
        Me.Label19.TabIndex = 413
        Me.Label19.Text = "Modelo Actual"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'imprePresupuesto
        '
        Me.imprePresupuesto.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imprePresupuesto.Location = New System.Drawing.Point(151, 218)
        Me.imprePresupuesto.Name = "imprePresupuesto"
        Me.imprePresupuesto.ReadOnly = True
        Me.imprePresupuesto.Size = New System.Drawing.Size(318, 25)
        Me.imprePresupuesto.TabIndex = 372
        '
        'cmbtiporecibos
        '
        Me.cmbtiporecibos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtiporecibos.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbtiporecibos.FormattingEnabled = True
        Me.cmbtiporecibos.Location = New System.Drawing.Point(152, 108)
        Me.cmbtiporecibos.Name = "cmbtiporecibos"
        Me.cmbtiporecibos.Size = New System.Drawing.Size(359, 25)
        Me.cmbtiporecibos.TabIndex = 412
        '
        'Button19
        '
        Me.Button19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.Location = New System.Drawing.Point(471, 190)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(40, 27)
        Me.Button19.TabIndex = 370
        Me.Button19.Text = "..."
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.Gainsboro
        Me.Label94.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.Maroon
        Me.Label94.Location = New System.Drawing.Point(31, 136)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(119, 25)
        Me.Label94.TabIndex = 411
        Me.Label94.Text = "Impresora"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button18
        '
        Me.Button18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Location = New System.Drawing.Point(471, 217)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(40, 27)
        Me.Button18.TabIndex = 375
        Me.Button18.Text = "..."
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Label174
        '
        Me.Label174.BackColor = System.Drawing.Color.Gainsboro
        Me.Label174.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label174.ForeColor = System.Drawing.Color.Maroon
        Me.Label174.Location = New System.Drawing.Point(31, 57)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(119, 25)
        Me.Label174.TabIndex = 410
        Me.Label174.Text = "Impresora"
        Me.Label174.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label100
        '
        Me.Label100.BackColor = System.Drawing.Color.Gainsboro
        Me.Label100.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label100.Location = New System.Drawing.Point(31, 191)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(119, 25)
        Me.Label100.TabIndex = 383
        Me.Label100.Text = "Modelo Actual"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label186
        '
        Me.Label186.BackColor = System.Drawing.Color.Gainsboro
        Me.Label186.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label186.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label186.Location = New System.Drawing.Point(31, 30)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(119, 25)
        Me.Label186.TabIndex = 409
        Me.Label186.Text = "Modelo Actual"
        Me.Label186.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label99
        '
        Me.Label99.BackColor = System.Drawing.Color.Gainsboro
        Me.Label99.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label99.Location = New System.Drawing.Point(31, 218)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(119, 25)
        Me.Label99.TabIndex = 384
        Me.Label99.Text = "Impresora"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(471, 56)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(40, 27)
        Me.Button6.TabIndex = 408
        Me.Button6.Text = "..."
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Txtimpresorapedi
        '
        Me.Txtimpresorapedi.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtimpresorapedi.Location = New System.Drawing.Point(152, 57)
        Me.Txtimpresorapedi.Name = "Txtimpresorapedi"
        Me.Txtimpresorapedi.ReadOnly = True
        Me.Txtimpresorapedi.Size = New System.Drawing.Size(317, 25)
        Me.Txtimpresorapedi.TabIndex = 407
        '
        'cmbpedido
        '
        Me.cmbpedido.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbpedido.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbpedido.FormattingEnabled = True
        Me.cmbpedido.Location = New System.Drawing.Point(152, 30)
        Me.cmbpedido.Name = "cmbpedido"
        Me.cmbpedido.Size = New System.Drawing.Size(317, 25)
        Me.cmbpedido.TabIndex = 406
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(471, 29)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(40, 27)
        Me.Button7.TabIndex = 405
        Me.Button7.Text = "..."
        Me.Button7.UseVisualStyleBackColor = True
        '
        'cmbrecip
        '
        Me.cmbrecip.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbrecip.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbrecip.FormattingEnabled = True
        Me.cmbrecip.Items.AddRange(New Object() {"Usar Impresora Fiscal", "Selección de Impresoras Instaladas"})
        Me.cmbrecip.Location = New System.Drawing.Point(152, 136)
        Me.cmbrecip.Name = "cmbrecip"
        Me.cmbrecip.Size = New System.Drawing.Size(359, 25)
        Me.cmbrecip.TabIndex = 403
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label191.ForeColor = System.Drawing.Color.Gray
        Me.Label191.Location = New System.Drawing.Point(11, 91)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(97, 17)
        Me.Label191.TabIndex = 404
        Me.Label191.Text = "Recibos Varios"
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label192.ForeColor = System.Drawing.Color.Gray
        Me.Label192.Location = New System.Drawing.Point(11, 13)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(57, 17)
        Me.Label192.TabIndex = 402
        Me.Label192.Text = "Pedidos"
        '
        'TabPage13
        '
        Me.TabPage13.AutoScroll = True
        Me.TabPage13.Controls.Add(Me.Label278)
        Me.TabPage13.Controls.Add(Me.LinkLabel6)
        Me.TabPage13.Controls.Add(Me.Label275)
        Me.TabPage13.Controls.Add(Me.ChkcmdmonB10)
        Me.TabPage13.Controls.Add(Me.ChkcmdmonB9)
        Me.TabPage13.Controls.Add(Me.ChkcmdmonB8)
        Me.TabPage13.Controls.Add(Me.ChkcmdmonB7)
        Me.TabPage13.Controls.Add(Me.ChkcmdmonB6)
        Me.TabPage13.Controls.Add(Me.ChkcmdmonB5)
        Me.TabPage13.Controls.Add(Me.ChkcmdmonB4)
        Me.TabPage13.Controls.Add(Me.ChkcmdmonB3)
        Me.TabPage13.Controls.Add(Me.ChkcmdmonB2)
        Me.TabPage13.Controls.Add(Me.ChkcmdmonB1)
        Me.TabPage13.Controls.Add(Me.Label274)
        Me.TabPage13.Controls.Add(Me.Label273)
        Me.TabPage13.Controls.Add(Me.TxtPrintmonitoreo2)
        Me.TabPage13.Controls.Add(Me.Button27)
        Me.TabPage13.Controls.Add(Me.Label258)
        Me.TabPage13.Controls.Add(Me.chkcmdmon10)
        Me.TabPage13.Controls.Add(Me.chkcmdmon9)
        Me.TabPage13.Controls.Add(Me.chkcmdmon8)
        Me.TabPage13.Controls.Add(Me.chkcmdmon7)
        Me.TabPage13.Controls.Add(Me.chkcmdmon6)
        Me.TabPage13.Controls.Add(Me.chkcmdmon5)
        Me.TabPage13.Controls.Add(Me.chkcmdmon4)
        Me.TabPage13.Controls.Add(Me.chkcmdmon3)
        Me.TabPage13.Controls.Add(Me.chkcmdmon2)
        Me.TabPage13.Controls.Add(Me.Label257)
        Me.TabPage13.Controls.Add(Me.chkcmdmon1)
        Me.TabPage13.Controls.Add(Me.Label256)
        Me.TabPage13.Controls.Add(Me.Button24)
        Me.TabPage13.Controls.Add(Me.txtimpresorJ)
        Me.TabPage13.Controls.Add(Me.Label255)
        Me.TabPage13.Controls.Add(Me.Button23)
        Me.TabPage13.Controls.Add(Me.txtimpresorI)
        Me.TabPage13.Controls.Add(Me.Label254)
        Me.TabPage13.Controls.Add(Me.Button22)
        Me.TabPage13.Controls.Add(Me.txtimpresorH)
        Me.TabPage13.Controls.Add(Me.Label253)
        Me.TabPage13.Controls.Add(Me.Button21)
        Me.TabPage13.Controls.Add(Me.txtimpresorG)
        Me.TabPage13.Controls.Add(Me.Label252)
        Me.TabPage13.Controls.Add(Me.Button17)
        Me.TabPage13.Controls.Add(Me.txtimpresorF)
        Me.TabPage13.Controls.Add(Me.Label251)
        Me.TabPage13.Controls.Add(Me.TxtPrintmonitoreo1)
        Me.TabPage13.Controls.Add(Me.Button13)
        Me.TabPage13.Controls.Add(Me.Label172)
        Me.TabPage13.Controls.Add(Me.chkcmdcomanda)
        Me.TabPage13.Controls.Add(Me.Label95)
        Me.TabPage13.Controls.Add(Me.cmbtipoubica)
        Me.TabPage13.Controls.Add(Me.lblmodprinter)
        Me.TabPage13.Controls.Add(Me.Label163)
        Me.TabPage13.Controls.Add(Me.Label162)
        Me.TabPage13.Controls.Add(Me.Label124)
        Me.TabPage13.Controls.Add(Me.Label161)
        Me.TabPage13.Controls.Add(Me.Button16)
        Me.TabPage13.Controls.Add(Me.cmbtipoCMD)
        Me.TabPage13.Controls.Add(Me.txtimpresorE)
        Me.TabPage13.Controls.Add(Me.Label92)
        Me.TabPage13.Controls.Add(Me.Label122)
        Me.TabPage13.Controls.Add(Me.Button15)
        Me.TabPage13.Controls.Add(Me.txtimpresorD)
        Me.TabPage13.Controls.Add(Me.Label36)
        Me.TabPage13.Controls.Add(Me.Label86)
        Me.TabPage13.Controls.Add(Me.txtimpresorA)
        Me.TabPage13.Controls.Add(Me.Button9)
        Me.TabPage13.Controls.Add(Me.txtimpresorB)
        Me.TabPage13.Controls.Add(Me.txtimpresorC)
        Me.TabPage13.Controls.Add(Me.Button14)
        Me.TabPage13.Controls.Add(Me.Label32)
        Me.TabPage13.Controls.Add(Me.Button10)
        Me.TabPage13.Controls.Add(Me.btntest)
        Me.TabPage13.Location = New System.Drawing.Point(4, 24)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(741, 378)
        Me.TabPage13.TabIndex = 2
        Me.TabPage13.Text = "Comandas"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'Label278
        '
        Me.Label278.AutoSize = True
        Me.Label278.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label278.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label278.Location = New System.Drawing.Point(219, 444)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New System.Drawing.Size(332, 15)
        Me.Label278.TabIndex = 519
        Me.Label278.Text = "Las configuraciones realizadas aqui solo afectan a este equipo"
        '
        'LinkLabel6
        '
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel6.Location = New System.Drawing.Point(3, 442)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(189, 17)
        Me.LinkLabel6.TabIndex = 518
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = "Restaurar valores por defecto"
        '
        'Label275
        '
        Me.Label275.AutoSize = True
        Me.Label275.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label275.ForeColor = System.Drawing.Color.Sienna
        Me.Label275.Location = New System.Drawing.Point(479, 144)
        Me.Label275.Name = "Label275"
        Me.Label275.Size = New System.Drawing.Size(13, 15)
        Me.Label275.TabIndex = 517
        Me.Label275.Text = "2"
        Me.Label275.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkcmdmonB10
        '
        Me.ChkcmdmonB10.AutoSize = True
        Me.ChkcmdmonB10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkcmdmonB10.Location = New System.Drawing.Point(477, 416)
        Me.ChkcmdmonB10.Name = "ChkcmdmonB10"
        Me.ChkcmdmonB10.Size = New System.Drawing.Size(15, 14)
        Me.ChkcmdmonB10.TabIndex = 516
        Me.ChkcmdmonB10.UseVisualStyleBackColor = True
        '
        'ChkcmdmonB9
        '
        Me.ChkcmdmonB9.AutoSize = True
        Me.ChkcmdmonB9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkcmdmonB9.Location = New System.Drawing.Point(477, 388)
        Me.ChkcmdmonB9.Name = "ChkcmdmonB9"
        Me.ChkcmdmonB9.Size = New System.Drawing.Size(15, 14)
        Me.ChkcmdmonB9.TabIndex = 515
        Me.ChkcmdmonB9.UseVisualStyleBackColor = True
        '
        'ChkcmdmonB8
        '
        Me.ChkcmdmonB8.AutoSize = True
        Me.ChkcmdmonB8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkcmdmonB8.Location = New System.Drawing.Point(477, 360)
        Me.ChkcmdmonB8.Name = "ChkcmdmonB8"
        Me.ChkcmdmonB8.Size = New System.Drawing.Size(15, 14)
        Me.ChkcmdmonB8.TabIndex = 514
        Me.ChkcmdmonB8.UseVisualStyleBackColor = True
        '
        'ChkcmdmonB7
        '
        Me.ChkcmdmonB7.AutoSize = True
        Me.ChkcmdmonB7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkcmdmonB7.Location = New System.Drawing.Point(477, 333)
        Me.ChkcmdmonB7.Name = "ChkcmdmonB7"
        Me.ChkcmdmonB7.Size = New System.Drawing.Size(15, 14)
        Me.ChkcmdmonB7.TabIndex = 513
        Me.ChkcmdmonB7.UseVisualStyleBackColor = True
        '
        'ChkcmdmonB6
        '
        Me.ChkcmdmonB6.AutoSize = True
        Me.ChkcmdmonB6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkcmdmonB6.Location = New System.Drawing.Point(477, 305)
        Me.ChkcmdmonB6.Name = "ChkcmdmonB6"
        Me.ChkcmdmonB6.Size = New System.Drawing.Size(15, 14)
        Me.ChkcmdmonB6.TabIndex = 512
        Me.ChkcmdmonB6.UseVisualStyleBackColor = True
        '
        'ChkcmdmonB5
        '
        Me.ChkcmdmonB5.AutoSize = True
        Me.ChkcmdmonB5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkcmdmonB5.Location = New System.Drawing.Point(477, 277)
        Me.ChkcmdmonB5.Name = "ChkcmdmonB5"
        Me.ChkcmdmonB5.Size = New System.Drawing.Size(15, 14)
        Me.ChkcmdmonB5.TabIndex = 511
        Me.ChkcmdmonB5.UseVisualStyleBackColor = True
        '
        'ChkcmdmonB4
        '
        Me.ChkcmdmonB4.AutoSize = True
        Me.ChkcmdmonB4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkcmdmonB4.Location = New System.Drawing.Point(477, 248)
        Me.ChkcmdmonB4.Name = "ChkcmdmonB4"
        Me.ChkcmdmonB4.Size = New System.Drawing.Size(15, 14)
        Me.ChkcmdmonB4.TabIndex = 510
        Me.ChkcmdmonB4.UseVisualStyleBackColor = True
        '
        'ChkcmdmonB3
        '
        Me.ChkcmdmonB3.AutoSize = True
        Me.ChkcmdmonB3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkcmdmonB3.Location = New System.Drawing.Point(477, 221)
        Me.ChkcmdmonB3.Name = "ChkcmdmonB3"
        Me.ChkcmdmonB3.Size = New System.Drawing.Size(15, 14)
        Me.ChkcmdmonB3.TabIndex = 509
        Me.ChkcmdmonB3.UseVisualStyleBackColor = True
        '
        'ChkcmdmonB2
        '
        Me.ChkcmdmonB2.AutoSize = True
        Me.ChkcmdmonB2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkcmdmonB2.Location = New System.Drawing.Point(477, 192)
        Me.ChkcmdmonB2.Name = "ChkcmdmonB2"
        Me.ChkcmdmonB2.Size = New System.Drawing.Size(15, 14)
        Me.ChkcmdmonB2.TabIndex = 508
        Me.ChkcmdmonB2.UseVisualStyleBackColor = True
        '
        'ChkcmdmonB1
        '
        Me.ChkcmdmonB1.AutoSize = True
        Me.ChkcmdmonB1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkcmdmonB1.Location = New System.Drawing.Point(477, 165)
        Me.ChkcmdmonB1.Name = "ChkcmdmonB1"
        Me.ChkcmdmonB1.Size = New System.Drawing.Size(15, 14)
        Me.ChkcmdmonB1.TabIndex = 507
        Me.ChkcmdmonB1.UseVisualStyleBackColor = True
        '
        'Label274
        '
        Me.Label274.AutoSize = True
        Me.Label274.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label274.ForeColor = System.Drawing.Color.Sienna
        Me.Label274.Location = New System.Drawing.Point(458, 144)
        Me.Label274.Name = "Label274"
        Me.Label274.Size = New System.Drawing.Size(13, 15)
        Me.Label274.TabIndex = 506
        Me.Label274.Text = "1"
        Me.Label274.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label273
        '
        Me.Label273.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label273.ForeColor = System.Drawing.Color.Sienna
        Me.Label273.Location = New System.Drawing.Point(3, 130)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(137, 22)
        Me.Label273.TabIndex = 504
        Me.Label273.Text = "Impresora Monitoreo 2"
        Me.Label273.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtPrintmonitoreo2
        '
        Me.TxtPrintmonitoreo2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPrintmonitoreo2.Location = New System.Drawing.Point(146, 127)
        Me.TxtPrintmonitoreo2.Name = "TxtPrintmonitoreo2"
        Me.TxtPrintmonitoreo2.ReadOnly = True
        Me.TxtPrintmonitoreo2.Size = New System.Drawing.Size(243, 25)
        Me.TxtPrintmonitoreo2.TabIndex = 503
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(392, 126)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(55, 27)
        Me.Button27.TabIndex = 505
        Me.Button27.Text = "..."
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Label258
        '
        Me.Label258.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label258.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label258.Location = New System.Drawing.Point(510, 300)
        Me.Label258.Name = "Label258"
        Me.Label258.Size = New System.Drawing.Size(189, 74)
        Me.Label258.TabIndex = 502
        Me.Label258.Text = "La funcion de monitorear comandas permite imprimir todas las comandas emitidas po" & _
    "r la impresora de monitoreo."
        Me.Label258.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkcmdmon10
        '
        Me.chkcmdmon10.AutoSize = True
        Me.chkcmdmon10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkcmdmon10.Location = New System.Drawing.Point(456, 416)
        Me.chkcmdmon10.Name = "chkcmdmon10"
        Me.chkcmdmon10.Size = New System.Drawing.Size(15, 14)
        Me.chkcmdmon10.TabIndex = 501
        Me.chkcmdmon10.UseVisualStyleBackColor = True
        '
        'chkcmdmon9
        '
        Me.chkcmdmon9.AutoSize = True
        Me.chkcmdmon9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkcmdmon9.Location = New System.Drawing.Point(456, 388)
        Me.chkcmdmon9.Name = "chkcmdmon9"
        Me.chkcmdmon9.Size = New System.Drawing.Size(15, 14)
        Me.chkcmdmon9.TabIndex = 500
        Me.chkcmdmon9.UseVisualStyleBackColor = True
        '
        'chkcmdmon8
        '
        Me.chkcmdmon8.AutoSize = True
        Me.chkcmdmon8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkcmdmon8.Location = New System.Drawing.Point(456, 360)
        Me.chkcmdmon8.Name = "chkcmdmon8"
        Me.chkcmdmon8.Size = New System.Drawing.Size(15, 14)
        Me.chkcmdmon8.TabIndex = 499
        Me.chkcmdmon8.UseVisualStyleBackColor = True
        '
        'chkcmdmon7
        '
        Me.chkcmdmon7.AutoSize = True
        Me.chkcmdmon7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkcmdmon7.Location = New System.Drawing.Point(456, 333)
        Me.chkcmdmon7.Name = "chkcmdmon7"
        Me.chkcmdmon7.Size = New System.Drawing.Size(15, 14)
        Me.chkcmdmon7.TabIndex = 498
        Me.chkcmdmon7.UseVisualStyleBackColor = True
        '
        'chkcmdmon6
        '
        Me.chkcmdmon6.AutoSize = True
        Me.chkcmdmon6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkcmdmon6.Location = New System.Drawing.Point(456, 305)
        Me.chkcmdmon6.Name = "chkcmdmon6"
        Me.chkcmdmon6.Size = New System.Drawing.Size(15, 14)
        Me.chkcmdmon6.TabIndex = 497
        Me.chkcmdmon6.UseVisualStyleBackColor = True
        '
        'chkcmdmon5
        '
        Me.chkcmdmon5.AutoSize = True
        Me.chkcmdmon5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkcmdmon5.Location = New System.Drawing.Point(456, 277)
        Me.chkcmdmon5.Name = "chkcmdmon5"
        Me.chkcmdmon5.Size = New System.Drawing.Size(15, 14)
        Me.chkcmdmon5.TabIndex = 496
        Me.chkcmdmon5.UseVisualStyleBackColor = True
        '
        'chkcmdmon4
        '
        Me.chkcmdmon4.AutoSize = True
        Me.chkcmdmon4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkcmdmon4.Location = New System.Drawing.Point(456, 248)
        Me.chkcmdmon4.Name = "chkcmdmon4"
        Me.chkcmdmon4.Size = New System.Drawing.Size(15, 14)
        Me.chkcmdmon4.TabIndex = 495
        Me.chkcmdmon4.UseVisualStyleBackColor = True
        '
        'chkcmdmon3
        '
        Me.chkcmdmon3.AutoSize = True
        Me.chkcmdmon3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkcmdmon3.Location = New System.Drawing.Point(456, 221)
        Me.chkcmdmon3.Name = "chkcmdmon3"
        Me.chkcmdmon3.Size = New System.Drawing.Size(15, 14)
        Me.chkcmdmon3.TabIndex = 494
        Me.chkcmdmon3.UseVisualStyleBackColor = True
        '
        'chkcmdmon2
        '
        Me.chkcmdmon2.AutoSize = True
        Me.chkcmdmon2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkcmdmon2.Location = New System.Drawing.Point(456, 192)
        Me.chkcmdmon2.Name = "chkcmdmon2"
        Me.chkcmdmon2.Size = New System.Drawing.Size(15, 14)
        Me.chkcmdmon2.TabIndex = 493
        Me.chkcmdmon2.UseVisualStyleBackColor = True
        '
        'Label257
        '
        Me.Label257.Font = New System.Drawing.Font("Segoe UI", 7.0!)
        Me.Label257.ForeColor = System.Drawing.Color.Sienna
        Me.Label257.Location = New System.Drawing.Point(453, 91)
        Me.Label257.Name = "Label257"
        Me.Label257.Size = New System.Drawing.Size(61, 50)
        Me.Label257.TabIndex = 492
        Me.Label257.Text = "Monitorear Comandas"
        Me.Label257.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkcmdmon1
        '
        Me.chkcmdmon1.AutoSize = True
        Me.chkcmdmon1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkcmdmon1.Location = New System.Drawing.Point(456, 165)
        Me.chkcmdmon1.Name = "chkcmdmon1"
        Me.chkcmdmon1.Size = New System.Drawing.Size(15, 14)
        Me.chkcmdmon1.TabIndex = 491
        Me.chkcmdmon1.UseVisualStyleBackColor = True
        '
        'Label256
        '
        Me.Label256.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label256.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label256.Location = New System.Drawing.Point(40, 410)
        Me.Label256.Name = "Label256"
        Me.Label256.Size = New System.Drawing.Size(100, 22)
        Me.Label256.TabIndex = 489
        Me.Label256.Text = "Impresora J"
        Me.Label256.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(403, 409)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(44, 27)
        Me.Button24.TabIndex = 490
        Me.Button24.Text = "..."
        Me.Button24.UseVisualStyleBackColor = True
        '
        'txtimpresorJ
        '
        Me.txtimpresorJ.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtimpresorJ.Location = New System.Drawing.Point(146, 411)
        Me.txtimpresorJ.Name = "txtimpresorJ"
        Me.txtimpresorJ.ReadOnly = True
        Me.txtimpresorJ.Size = New System.Drawing.Size(253, 25)
        Me.txtimpresorJ.TabIndex = 488
        '
        'Label255
        '
        Me.Label255.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label255.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label255.Location = New System.Drawing.Point(40, 383)
        Me.Label255.Name = "Label255"
        Me.Label255.Size = New System.Drawing.Size(100, 22)
        Me.Label255.TabIndex = 486
        Me.Label255.Text = "Impresora I"
        Me.Label255.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(403, 381)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(44, 27)
        Me.Button23.TabIndex = 487
        Me.Button23.Text = "..."
        Me.Button23.UseVisualStyleBackColor = True
        '
        'txtimpresorI
        '
        Me.txtimpresorI.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtimpresorI.Location = New System.Drawing.Point(146, 383)
        Me.txtimpresorI.Name = "txtimpresorI"
        Me.txtimpresorI.ReadOnly = True
        Me.txtimpresorI.Size = New System.Drawing.Size(253, 25)
        Me.txtimpresorI.TabIndex = 485
        '
        'Label254
        '
        Me.Label254.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label254.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label254.Location = New System.Drawing.Point(40, 355)
        Me.Label254.Name = "Label254"
        Me.Label254.Size = New System.Drawing.Size(100, 22)
        Me.Label254.TabIndex = 483
        Me.Label254.Text = "Impresora H"
        Me.Label254.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(403, 353)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(44, 27)
        Me.Button22.TabIndex = 484
        Me.Button22.Text = "..."
        Me.Button22.UseVisualStyleBackColor = True
        '
        'txtimpresorH
        '
        Me.txtimpresorH.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtimpresorH.Location = New System.Drawing.Point(146, 355)
        Me.txtimpresorH.Name = "txtimpresorH"
        Me.txtimpresorH.ReadOnly = True
        Me.txtimpresorH.Size = New System.Drawing.Size(253, 25)
        Me.txtimpresorH.TabIndex = 482
        '
        'Label253
        '
        Me.Label253.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label253.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label253.Location = New System.Drawing.Point(40, 327)
        Me.Label253.Name = "Label253"
        Me.Label253.Size = New System.Drawing.Size(100, 22)
        Me.Label253.TabIndex = 480
        Me.Label253.Text = "Impresora G"
        Me.Label253.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(403, 326)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(44, 27)
        Me.Button21.TabIndex = 481
        Me.Button21.Text = "..."
        Me.Button21.UseVisualStyleBackColor = True
        '
        'txtimpresorG
        '
        Me.txtimpresorG.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtimpresorG.Location = New System.Drawing.Point(146, 327)
        Me.txtimpresorG.Name = "txtimpresorG"
        Me.txtimpresorG.ReadOnly = True
        Me.txtimpresorG.Size = New System.Drawing.Size(253, 25)
        Me.txtimpresorG.TabIndex = 479
        '
        'Label252
        '
        Me.Label252.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label252.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label252.Location = New System.Drawing.Point(40, 299)
        Me.Label252.Name = "Label252"
        Me.Label252.Size = New System.Drawing.Size(100, 22)
        Me.Label252.TabIndex = 477
        Me.Label252.Text = "Impresora F"
        Me.Label252.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(403, 298)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(44, 27)
        Me.Button17.TabIndex = 478
        Me.Button17.Text = "..."
        Me.Button17.UseVisualStyleBackColor = True
        '
        'txtimpresorF
        '
        Me.txtimpresorF.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtimpresorF.Location = New System.Drawing.Point(146, 299)
        Me.txtimpresorF.Name = "txtimpresorF"
        Me.txtimpresorF.ReadOnly = True
        Me.txtimpresorF.Size = New System.Drawing.Size(253, 25)
        Me.txtimpresorF.TabIndex = 476
        '
        'Label251
        '
        Me.Label251.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label251.ForeColor = System.Drawing.Color.Sienna
        Me.Label251.Location = New System.Drawing.Point(3, 101)
        Me.Label251.Name = "Label251"
        Me.Label251.Size = New System.Drawing.Size(137, 22)
        Me.Label251.TabIndex = 474
        Me.Label251.Text = "Impresora Monitoreo 1"
        Me.Label251.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtPrintmonitoreo1
        '
        Me.TxtPrintmonitoreo1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPrintmonitoreo1.Location = New System.Drawing.Point(146, 100)
        Me.TxtPrintmonitoreo1.Name = "TxtPrintmonitoreo1"
        Me.TxtPrintmonitoreo1.ReadOnly = True
        Me.TxtPrintmonitoreo1.Size = New System.Drawing.Size(243, 25)
        Me.TxtPrintmonitoreo1.TabIndex = 473
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(392, 99)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(55, 27)
        Me.Button13.TabIndex = 475
        Me.Button13.Text = "..."
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Label172
        '
        Me.Label172.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label172.ForeColor = System.Drawing.Color.DarkGray
        Me.Label172.Location = New System.Drawing.Point(513, 232)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(199, 49)
        Me.Label172.TabIndex = 472
        Me.Label172.Text = "Por defecto se envian al cerrar las mesas o barras, si activa esta opción, se imp" & _
    "rimirán solo al facturar"
        Me.Label172.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkcmdcomanda
        '
        Me.chkcmdcomanda.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkcmdcomanda.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkcmdcomanda.Location = New System.Drawing.Point(533, 184)
        Me.chkcmdcomanda.Name = "chkcmdcomanda"
        Me.chkcmdcomanda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkcmdcomanda.Size = New System.Drawing.Size(147, 45)
        Me.chkcmdcomanda.TabIndex = 471
        Me.chkcmdcomanda.Text = "Imprimir Comandas SOLO al Facturar"
        Me.chkcmdcomanda.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkcmdcomanda.UseVisualStyleBackColor = False
        '
        'Label95
        '
        Me.Label95.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label95.Location = New System.Drawing.Point(43, 37)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(97, 26)
        Me.Label95.TabIndex = 380
        Me.Label95.Text = "Ubicación"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbtipoubica
        '
        Me.cmbtipoubica.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtipoubica.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbtipoubica.ForeColor = System.Drawing.Color.Teal
        Me.cmbtipoubica.FormattingEnabled = True
        Me.cmbtipoubica.Location = New System.Drawing.Point(146, 38)
        Me.cmbtipoubica.MaxLength = 30
        Me.cmbtipoubica.Name = "cmbtipoubica"
        Me.cmbtipoubica.Size = New System.Drawing.Size(301, 25)
        Me.cmbtipoubica.TabIndex = 379
        '
        'lblmodprinter
        '
        Me.lblmodprinter.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmodprinter.ForeColor = System.Drawing.Color.Black
        Me.lblmodprinter.Location = New System.Drawing.Point(530, 41)
        Me.lblmodprinter.Name = "lblmodprinter"
        Me.lblmodprinter.Size = New System.Drawing.Size(182, 20)
        Me.lblmodprinter.TabIndex = 378
        Me.lblmodprinter.Text = "No Seleccionada"
        Me.lblmodprinter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label163
        '
        Me.Label163.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label163.ForeColor = System.Drawing.Color.DarkGray
        Me.Label163.Location = New System.Drawing.Point(530, 21)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(182, 20)
        Me.Label163.TabIndex = 377
        Me.Label163.Text = "Impresora de Prueba"
        Me.Label163.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label162
        '
        Me.Label162.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label162.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label162.Location = New System.Drawing.Point(520, 141)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(179, 43)
        Me.Label162.TabIndex = 376
        Me.Label162.Text = "Pulse sobre el campo, cuando aparezca el nombre de la impresora pulse este botón." & _
    ""
        Me.Label162.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label124
        '
        Me.Label124.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label124.Location = New System.Drawing.Point(40, 271)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(100, 22)
        Me.Label124.TabIndex = 29
        Me.Label124.Text = "Impresora E"
        Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label161
        '
        Me.Label161.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label161.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label161.Location = New System.Drawing.Point(43, 69)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(97, 26)
        Me.Label161.TabIndex = 374
        Me.Label161.Text = "Modelo Actual"
        Me.Label161.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(403, 270)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(44, 27)
        Me.Button16.TabIndex = 30
        Me.Button16.Text = "..."
        Me.Button16.UseVisualStyleBackColor = True
        '
        'cmbtipoCMD
        '
        Me.cmbtipoCMD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtipoCMD.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbtipoCMD.FormattingEnabled = True
        Me.cmbtipoCMD.Location = New System.Drawing.Point(146, 69)
        Me.cmbtipoCMD.MaxLength = 30
        Me.cmbtipoCMD.Name = "cmbtipoCMD"
        Me.cmbtipoCMD.Size = New System.Drawing.Size(301, 25)
        Me.cmbtipoCMD.TabIndex = 31
        '
        'txtimpresorE
        '
        Me.txtimpresorE.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtimpresorE.Location = New System.Drawing.Point(146, 271)
        Me.txtimpresorE.Name = "txtimpresorE"
        Me.txtimpresorE.ReadOnly = True
        Me.txtimpresorE.Size = New System.Drawing.Size(253, 25)
        Me.txtimpresorE.TabIndex = 28
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.Gray
        Me.Label92.Location = New System.Drawing.Point(11, 12)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(246, 17)
        Me.Label92.TabIndex = 369
        Me.Label92.Text = "Comandas (Ordenes en cocina directo)"
        '
        'Label122
        '
        Me.Label122.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label122.Location = New System.Drawing.Point(40, 243)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(100, 22)
        Me.Label122.TabIndex = 26
        Me.Label122.Text = "Impresora D"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(403, 241)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(44, 27)
        Me.Button15.TabIndex = 27
        Me.Button15.Text = "..."
        Me.Button15.UseVisualStyleBackColor = True
        '
        'txtimpresorD
        '
        Me.txtimpresorD.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtimpresorD.Location = New System.Drawing.Point(146, 243)
        Me.txtimpresorD.Name = "txtimpresorD"
        Me.txtimpresorD.ReadOnly = True
        Me.txtimpresorD.Size = New System.Drawing.Size(253, 25)
        Me.txtimpresorD.TabIndex = 25
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label36.Location = New System.Drawing.Point(40, 159)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(100, 22)
        Me.Label36.TabIndex = 4
        Me.Label36.Text = "Impresora A"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label86
        '
        Me.Label86.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label86.Location = New System.Drawing.Point(40, 215)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(100, 22)
        Me.Label86.TabIndex = 7
        Me.Label86.Text = "Impresora C"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtimpresorA
        '
        Me.txtimpresorA.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtimpresorA.Location = New System.Drawing.Point(146, 159)
        Me.txtimpresorA.Name = "txtimpresorA"
        Me.txtimpresorA.ReadOnly = True
        Me.txtimpresorA.Size = New System.Drawing.Size(253, 25)
        Me.txtimpresorA.TabIndex = 2
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(403, 213)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(44, 27)
        Me.Button9.TabIndex = 8
        Me.Button9.Text = "..."
        Me.Button9.UseVisualStyleBackColor = True
        '
        'txtimpresorB
        '
        Me.txtimpresorB.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtimpresorB.Location = New System.Drawing.Point(146, 187)
        Me.txtimpresorB.Name = "txtimpresorB"
        Me.txtimpresorB.ReadOnly = True
        Me.txtimpresorB.Size = New System.Drawing.Size(253, 25)
        Me.txtimpresorB.TabIndex = 2
        '
        'txtimpresorC
        '
        Me.txtimpresorC.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtimpresorC.Location = New System.Drawing.Point(146, 215)
        Me.txtimpresorC.Name = "txtimpresorC"
        Me.txtimpresorC.ReadOnly = True
        Me.txtimpresorC.Size = New System.Drawing.Size(253, 25)
        Me.txtimpresorC.TabIndex = 6
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(403, 158)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(44, 27)
        Me.Button14.TabIndex = 5
        Me.Button14.Text = "..."
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label32.Location = New System.Drawing.Point(40, 186)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(100, 22)
        Me.Label32.TabIndex = 4
        Me.Label32.Text = "Impresora B"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(403, 185)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(44, 27)
        Me.Button10.TabIndex = 5
        Me.Button10.Text = "..."
        Me.Button10.UseVisualStyleBackColor = True
        '
        'btntest
        '
        Me.btntest.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btntest.Image = My.Resources.Resources.printer_empty
        Me.btntest.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btntest.Location = New System.Drawing.Point(569, 67)
        Me.btntest.Name = "btntest"
        Me.btntest.Size = New System.Drawing.Size(87, 71)
        Me.btntest.TabIndex = 375
        Me.btntest.Text = "Imprimir Prueba"
        Me.btntest.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btntest.UseVisualStyleBackColor = True
        '
        'PRT1
        '
        Me.PRT1.UseEXDialog = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TabMain, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(784, 541)
        Me.TableLayoutPanel1.TabIndex = 50
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tlmodif, Me.ToolStripSeparator11, Me.TlSoporte, Me.ToolStripSeparator5, Me.tlsave, Me.ToolStripSeparator2, Me.tlexit})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(784, 39)
        Me.ToolStrip1.TabIndex = 393
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tlmodif
        '
        Me.tlmodif.Image = My.Resources.Resources.style_edit
        Me.tlmodif.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlmodif.Name = "tlmodif"
        Me.tlmodif.Size = New System.Drawing.Size(134, 36)
        Me.tlmodif.Text = "Modificar Valores"
        Me.tlmodif.ToolTipText = "Modificar Valores"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 39)
        '
        'TlSoporte
        '
        Me.TlSoporte.Image = My.Resources.Resources.cog_error
        Me.TlSoporte.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TlSoporte.Name = "TlSoporte"
        Me.TlSoporte.Size = New System.Drawing.Size(125, 36)
        Me.TlSoporte.Text = "Soporte Partner"
        Me.TlSoporte.ToolTipText = "Soporte del Producto"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 39)
        '
        'tlsave
        '
        Me.tlsave.Enabled = False
        Me.tlsave.Image = My.Resources.Resources.disk
        Me.tlsave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlsave.Name = "tlsave"
        Me.tlsave.Size = New System.Drawing.Size(190, 36)
        Me.tlsave.Text = "Guardar los Cambios  y Salir"
        Me.tlsave.ToolTipText = "Salir y Guardar los Cambios"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'tlexit
        '
        Me.tlexit.Image = My.Resources.Resources.door_out
        Me.tlexit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlexit.Name = "tlexit"
        Me.tlexit.Size = New System.Drawing.Size(65, 36)
        Me.tlexit.Text = "Salir"
        Me.tlexit.ToolTipText = "Salir sin Guardar los cambios"
        '
        'TabMain
        '
        Me.TabMain.Controls.Add(Me.TabPage16)
        Me.TabMain.Controls.Add(Me.TabPage24)
        Me.TabMain.Controls.Add(Me.TabPage26)
        Me.TabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabMain.Location = New System.Drawing.Point(3, 42)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.SelectedIndex = 0
        Me.TabMain.Size = New System.Drawing.Size(778, 496)
        Me.TabMain.TabIndex = 53
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.TabGlobal)
        Me.TabPage16.Location = New System.Drawing.Point(4, 22)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage16.Size = New System.Drawing.Size(770, 470)
        Me.TabPage16.TabIndex = 0
        Me.TabPage16.Text = "Configuración Global - Todos los equipos"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'TabPage24
        '
        Me.TabPage24.Controls.Add(Me.TabLocal)
        Me.TabPage24.Location = New System.Drawing.Point(4, 22)
        Me.TabPage24.Name = "TabPage24"
        Me.TabPage24.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage24.Size = New System.Drawing.Size(770, 470)
        Me.TabPage24.TabIndex = 1
        Me.TabPage24.Text = "Configuración Local - Este equipo"
        Me.TabPage24.UseVisualStyleBackColor = True
        '
        'TabLocal
        '
        Me.TabLocal.Controls.Add(Me.TabPage25)
        Me.TabLocal.Controls.Add(Me.TabPage3)
        Me.TabLocal.Controls.Add(Me.TabPage30)
        Me.TabLocal.Controls.Add(Me.TabPage20)
        Me.TabLocal.Controls.Add(Me.TabPage18)
        Me.TabLocal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabLocal.Location = New System.Drawing.Point(3, 3)
        Me.TabLocal.Name = "TabLocal"
        Me.TabLocal.SelectedIndex = 0
        Me.TabLocal.Size = New System.Drawing.Size(764, 464)
        Me.TabLocal.TabIndex = 0
        '
        'TabPage25
        '
        Me.TabPage25.Controls.Add(Me.Label316)
        Me.TabPage25.Controls.Add(Me.cmbEquipoDefault)
        Me.TabPage25.Controls.Add(Me.Label107)
        Me.TabPage25.Controls.Add(Me.LinkLabel7)
        Me.TabPage25.Controls.Add(Me.Label131)
        Me.TabPage25.Controls.Add(Me.ChkBiometricoNo)
        Me.TabPage25.Controls.Add(Me.ChkBiometroMesaReemplac)
        Me.TabPage25.Controls.Add(Me.Label265)
        Me.TabPage25.Controls.Add(Me.chkpreciof7)
        Me.TabPage25.Controls.Add(Me.chkyesf2)
        Me.TabPage25.Controls.Add(Me.chkYesF4)
        Me.TabPage25.Controls.Add(Me.Label73)
        Me.TabPage25.Controls.Add(Me.chkmnotifica)
        Me.TabPage25.Controls.Add(Me.Label51)
        Me.TabPage25.Controls.Add(Me.txtarea)
        Me.TabPage25.Controls.Add(Me.Label138)
        Me.TabPage25.Controls.Add(Me.Label54)
        Me.TabPage25.Controls.Add(Me.Label304)
        Me.TabPage25.Controls.Add(Me.Label180)
        Me.TabPage25.Controls.Add(Me.chkfacturaraqui)
        Me.TabPage25.Controls.Add(Me.chkstartday)
        Me.TabPage25.Controls.Add(Me.chknomasclave)
        Me.TabPage25.Controls.Add(Me.chkcardaccess)
        Me.TabPage25.Controls.Add(Me.ChkSelEmpresaStart)
        Me.TabPage25.Location = New System.Drawing.Point(4, 22)
        Me.TabPage25.Name = "TabPage25"
        Me.TabPage25.Size = New System.Drawing.Size(756, 438)
        Me.TabPage25.TabIndex = 9
        Me.TabPage25.Text = "Opciones"
        Me.TabPage25.UseVisualStyleBackColor = True
        '
        'Label316
        '
        Me.Label316.AutoSize = True
        Me.Label316.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label316.ForeColor = System.Drawing.Color.Gray
        Me.Label316.Location = New System.Drawing.Point(385, 240)
        Me.Label316.Name = "Label316"
        Me.Label316.Size = New System.Drawing.Size(199, 17)
        Me.Label316.TabIndex = 477
        Me.Label316.Text = "Nombre de Equipo por defecto"
        '
        'cmbEquipoDefault
        '
        Me.cmbEquipoDefault.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEquipoDefault.Enabled = False
        Me.cmbEquipoDefault.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmbEquipoDefault.FormattingEnabled = True
        Me.cmbEquipoDefault.Location = New System.Drawing.Point(400, 263)
        Me.cmbEquipoDefault.Name = "cmbEquipoDefault"
        Me.cmbEquipoDefault.Size = New System.Drawing.Size(261, 25)
        Me.cmbEquipoDefault.TabIndex = 476
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label107.ForeColor = System.Drawing.Color.Maroon
        Me.Label107.Location = New System.Drawing.Point(164, 73)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(131, 15)
        Me.Label107.TabIndex = 475
        Me.Label107.Text = "*** Limitado por el Plan"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LinkLabel7
        '
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel7.Location = New System.Drawing.Point(27, 375)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(189, 17)
        Me.LinkLabel7.TabIndex = 474
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "Restaurar valores por defecto"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label131.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label131.Location = New System.Drawing.Point(222, 377)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(369, 15)
        Me.Label131.TabIndex = 473
        Me.Label131.Text = "NOTA: Las configuraciones realizadas aqui solo afectan a este equipo"
        '
        'ChkBiometricoNo
        '
        Me.ChkBiometricoNo.AutoSize = True
        Me.ChkBiometricoNo.Enabled = False
        Me.ChkBiometricoNo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBiometricoNo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ChkBiometricoNo.Location = New System.Drawing.Point(30, 162)
        Me.ChkBiometricoNo.Name = "ChkBiometricoNo"
        Me.ChkBiometricoNo.Size = New System.Drawing.Size(308, 19)
        Me.ChkBiometricoNo.TabIndex = 409
        Me.ChkBiometricoNo.Text = "No solicitar Biometrico para funciones en este Equipo"
        Me.ChkBiometricoNo.UseVisualStyleBackColor = True
        '
        'ChkBiometroMesaReemplac
        '
        Me.ChkBiometroMesaReemplac.AutoSize = True
        Me.ChkBiometroMesaReemplac.Enabled = False
        Me.ChkBiometroMesaReemplac.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBiometroMesaReemplac.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ChkBiometroMesaReemplac.Location = New System.Drawing.Point(30, 187)
        Me.ChkBiometroMesaReemplac.Name = "ChkBiometroMesaReemplac"
        Me.ChkBiometroMesaReemplac.Size = New System.Drawing.Size(356, 19)
        Me.ChkBiometroMesaReemplac.TabIndex = 408
        Me.ChkBiometroMesaReemplac.Text = "No solicitar Biometrico para ingreso de Mesoneros este Equipo"
        Me.ChkBiometroMesaReemplac.UseVisualStyleBackColor = True
        '
        'Label265
        '
        Me.Label265.AutoSize = True
        Me.Label265.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label265.ForeColor = System.Drawing.Color.Gray
        Me.Label265.Location = New System.Drawing.Point(19, 259)
        Me.Label265.Name = "Label265"
        Me.Label265.Size = New System.Drawing.Size(128, 17)
        Me.Label265.TabIndex = 407
        Me.Label265.Text = "Opciones en ventas"
        '
        'chkpreciof7
        '
        Me.chkpreciof7.AutoSize = True
        Me.chkpreciof7.Enabled = False
        Me.chkpreciof7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkpreciof7.Location = New System.Drawing.Point(30, 323)
        Me.chkpreciof7.Name = "chkpreciof7"
        Me.chkpreciof7.Size = New System.Drawing.Size(251, 19)
        Me.chkpreciof7.TabIndex = 406
        Me.chkpreciof7.Text = "Permitir Cambiar Precios (F7) desde Ventas"
        Me.chkpreciof7.UseVisualStyleBackColor = True
        '
        'chkyesf2
        '
        Me.chkyesf2.AutoSize = True
        Me.chkyesf2.Checked = True
    End Sub

End Class
