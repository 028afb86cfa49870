Partial Class setup
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'pbfondo
        '
        Me.pbfondo.Enabled = False
        Me.pbfondo.Location = New System.Drawing.Point(214, 68)
        Me.pbfondo.Name = "pbfondo"
        Me.pbfondo.Size = New System.Drawing.Size(202, 138)
        Me.pbfondo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbfondo.TabIndex = 431
        Me.pbfondo.TabStop = False
        '
        'pboxlogo
        '
        Me.pboxlogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pboxlogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pboxlogo.Enabled = False
        Me.pboxlogo.Location = New System.Drawing.Point(37, 68)
        Me.pboxlogo.Name = "pboxlogo"
        Me.pboxlogo.Size = New System.Drawing.Size(126, 112)
        Me.pboxlogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pboxlogo.TabIndex = 427
        Me.pboxlogo.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.Transparent
        Me.TabPage5.Controls.Add(Me.btnforzed)
        Me.TabPage5.Controls.Add(Me.lblTitSec7)
        Me.TabPage5.Controls.Add(Me.TxtSecuencia7)
        Me.TabPage5.Controls.Add(Me.lblTitSec6)
        Me.TabPage5.Controls.Add(Me.TxtSecuencia6)
        Me.TabPage5.Controls.Add(Me.lblTitSec5)
        Me.TabPage5.Controls.Add(Me.TxtSecuencia5)
        Me.TabPage5.Controls.Add(Me.lblTitSec4)
        Me.TabPage5.Controls.Add(Me.TxtSecuencia4)
        Me.TabPage5.Controls.Add(Me.lblTitSec3)
        Me.TabPage5.Controls.Add(Me.TxtSecuencia3)
        Me.TabPage5.Controls.Add(Me.lblTitSec2)
        Me.TabPage5.Controls.Add(Me.TxtSecuencia2)
        Me.TabPage5.Controls.Add(Me.lblTitSec1)
        Me.TabPage5.Controls.Add(Me.TxtSecuencia1)
        Me.TabPage5.Controls.Add(Me.Label56)
        Me.TabPage5.Controls.Add(Me.txttiquetepos)
        Me.TabPage5.Controls.Add(Me.Label18)
        Me.TabPage5.Controls.Add(Me.Label44)
        Me.TabPage5.Controls.Add(Me.txtrecepcionmercancia)
        Me.TabPage5.Controls.Add(Me.txtempty2)
        Me.TabPage5.Controls.Add(Me.Label46)
        Me.TabPage5.Controls.Add(Me.txtempty1)
        Me.TabPage5.Controls.Add(Me.Label8)
        Me.TabPage5.Controls.Add(Me.Label9)
        Me.TabPage5.Controls.Add(Me.Label10)
        Me.TabPage5.Controls.Add(Me.Label11)
        Me.TabPage5.Controls.Add(Me.Label12)
        Me.TabPage5.Controls.Add(Me.Label13)
        Me.TabPage5.Controls.Add(Me.Label14)
        Me.TabPage5.Controls.Add(Me.Label16)
        Me.TabPage5.Controls.Add(Me.Label175)
        Me.TabPage5.Controls.Add(Me.Label183)
        Me.TabPage5.Controls.Add(Me.Label184)
        Me.TabPage5.Controls.Add(Me.Label185)
        Me.TabPage5.Controls.Add(Me.Label187)
        Me.TabPage5.Controls.Add(Me.Label188)
        Me.TabPage5.Controls.Add(Me.Label189)
        Me.TabPage5.Controls.Add(Me.Label190)
        Me.TabPage5.Controls.Add(Me.btncancel)
        Me.TabPage5.Controls.Add(Me.butsavec)
        Me.TabPage5.Controls.Add(Me.Label115)
        Me.TabPage5.Controls.Add(Me.TextBox3)
        Me.TabPage5.Controls.Add(Me.txtventafn)
        Me.TabPage5.Controls.Add(Me.txtpedidos)
        Me.TabPage5.Controls.Add(Me.txtboletas)
        Me.TabPage5.Controls.Add(Me.Label85)
        Me.TabPage5.Controls.Add(Me.txtcomandas)
        Me.TabPage5.Controls.Add(Me.txtordencompra)
        Me.TabPage5.Controls.Add(Me.txtajustafn)
        Me.TabPage5.Controls.Add(Me.txttrasfn)
        Me.TabPage5.Controls.Add(Me.txtpresIfn)
        Me.TabPage5.Controls.Add(Me.txtpresfn)
        Me.TabPage5.Controls.Add(Me.txtrecibointerno)
        Me.TabPage5.Controls.Add(Me.txtnumcompras)
        Me.TabPage5.Controls.Add(Me.TxtNotadeentrega)
        Me.TabPage5.Controls.Add(Me.txtdebfn)
        Me.TabPage5.Controls.Add(Me.txtnotafn)
        Me.TabPage5.Controls.Add(Me.txtfacn)
        Me.TabPage5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TabPage5.ForeColor = System.Drawing.Color.Black
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(756, 436)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Correlativos"
        '
        'btnforzed
        '
        Me.btnforzed.Location = New System.Drawing.Point(494, 366)
        Me.btnforzed.Name = "btnforzed"
        Me.btnforzed.Size = New System.Drawing.Size(222, 30)
        Me.btnforzed.TabIndex = 401
        Me.btnforzed.Text = "Modificar Correlativos Por Ajuste"
        Me.btnforzed.UseVisualStyleBackColor = True
        Me.btnforzed.Visible = False
        '
        'lblTitSec7
        '
        Me.lblTitSec7.BackColor = System.Drawing.Color.Transparent
        Me.lblTitSec7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTitSec7.ForeColor = System.Drawing.Color.Black
        Me.lblTitSec7.Location = New System.Drawing.Point(491, 186)
        Me.lblTitSec7.Name = "lblTitSec7"
        Me.lblTitSec7.Size = New System.Drawing.Size(116, 25)
        Me.lblTitSec7.TabIndex = 400
        Me.lblTitSec7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtSecuencia7
        '
        Me.TxtSecuencia7.Enabled = False
        Me.TxtSecuencia7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSecuencia7.Location = New System.Drawing.Point(613, 186)
        Me.TxtSecuencia7.Name = "TxtSecuencia7"
        Me.TxtSecuencia7.Size = New System.Drawing.Size(98, 25)
        Me.TxtSecuencia7.TabIndex = 399
        Me.TxtSecuencia7.Text = "0"
        Me.TxtSecuencia7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTitSec6
        '
        Me.lblTitSec6.BackColor = System.Drawing.Color.Transparent
        Me.lblTitSec6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTitSec6.ForeColor = System.Drawing.Color.Black
        Me.lblTitSec6.Location = New System.Drawing.Point(491, 160)
        Me.lblTitSec6.Name = "lblTitSec6"
        Me.lblTitSec6.Size = New System.Drawing.Size(116, 25)
        Me.lblTitSec6.TabIndex = 398
        Me.lblTitSec6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtSecuencia6
        '
        Me.TxtSecuencia6.Enabled = False
        Me.TxtSecuencia6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSecuencia6.Location = New System.Drawing.Point(613, 160)
        Me.TxtSecuencia6.Name = "TxtSecuencia6"
        Me.TxtSecuencia6.Size = New System.Drawing.Size(98, 25)
        Me.TxtSecuencia6.TabIndex = 397
        Me.TxtSecuencia6.Text = "0"
        Me.TxtSecuencia6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTitSec5
        '
        Me.lblTitSec5.BackColor = System.Drawing.Color.Transparent
        Me.lblTitSec5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTitSec5.ForeColor = System.Drawing.Color.Black
        Me.lblTitSec5.Location = New System.Drawing.Point(491, 134)
        Me.lblTitSec5.Name = "lblTitSec5"
        Me.lblTitSec5.Size = New System.Drawing.Size(116, 25)
        Me.lblTitSec5.TabIndex = 396
        Me.lblTitSec5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtSecuencia5
        '
        Me.TxtSecuencia5.Enabled = False
        Me.TxtSecuencia5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSecuencia5.Location = New System.Drawing.Point(613, 134)
        Me.TxtSecuencia5.Name = "TxtSecuencia5"
        Me.TxtSecuencia5.Size = New System.Drawing.Size(98, 25)
        Me.TxtSecuencia5.TabIndex = 395
        Me.TxtSecuencia5.Text = "0"
        Me.TxtSecuencia5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTitSec4
        '
        Me.lblTitSec4.BackColor = System.Drawing.Color.Transparent
        Me.lblTitSec4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTitSec4.ForeColor = System.Drawing.Color.Black
        Me.lblTitSec4.Location = New System.Drawing.Point(491, 108)
        Me.lblTitSec4.Name = "lblTitSec4"
        Me.lblTitSec4.Size = New System.Drawing.Size(116, 25)
        Me.lblTitSec4.TabIndex = 394
        Me.lblTitSec4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtSecuencia4
        '
        Me.TxtSecuencia4.Enabled = False
        Me.TxtSecuencia4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSecuencia4.Location = New System.Drawing.Point(613, 108)
        Me.TxtSecuencia4.Name = "TxtSecuencia4"
        Me.TxtSecuencia4.Size = New System.Drawing.Size(98, 25)
        Me.TxtSecuencia4.TabIndex = 393
        Me.TxtSecuencia4.Text = "0"
        Me.TxtSecuencia4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTitSec3
        '
        Me.lblTitSec3.BackColor = System.Drawing.Color.Transparent
        Me.lblTitSec3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTitSec3.ForeColor = System.Drawing.Color.Black
        Me.lblTitSec3.Location = New System.Drawing.Point(491, 82)
        Me.lblTitSec3.Name = "lblTitSec3"
        Me.lblTitSec3.Size = New System.Drawing.Size(116, 25)
        Me.lblTitSec3.TabIndex = 392
        Me.lblTitSec3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtSecuencia3
        '
        Me.TxtSecuencia3.Enabled = False
        Me.TxtSecuencia3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSecuencia3.Location = New System.Drawing.Point(613, 82)
        Me.TxtSecuencia3.Name = "TxtSecuencia3"
        Me.TxtSecuencia3.Size = New System.Drawing.Size(98, 25)
        Me.TxtSecuencia3.TabIndex = 391
        Me.TxtSecuencia3.Text = "0"
        Me.TxtSecuencia3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTitSec2
        '
        Me.lblTitSec2.BackColor = System.Drawing.Color.Transparent
        Me.lblTitSec2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTitSec2.ForeColor = System.Drawing.Color.Black
        Me.lblTitSec2.Location = New System.Drawing.Point(491, 56)
        Me.lblTitSec2.Name = "lblTitSec2"
        Me.lblTitSec2.Size = New System.Drawing.Size(116, 25)
        Me.lblTitSec2.TabIndex = 390
        Me.lblTitSec2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtSecuencia2
        '
        Me.TxtSecuencia2.Enabled = False
        Me.TxtSecuencia2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSecuencia2.Location = New System.Drawing.Point(613, 56)
        Me.TxtSecuencia2.Name = "TxtSecuencia2"
        Me.TxtSecuencia2.Size = New System.Drawing.Size(98, 25)
        Me.TxtSecuencia2.TabIndex = 389
        Me.TxtSecuencia2.Text = "0"
        Me.TxtSecuencia2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTitSec1
        '
        Me.lblTitSec1.BackColor = System.Drawing.Color.Transparent
        Me.lblTitSec1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTitSec1.ForeColor = System.Drawing.Color.Black
        Me.lblTitSec1.Location = New System.Drawing.Point(491, 30)
        Me.lblTitSec1.Name = "lblTitSec1"
        Me.lblTitSec1.Size = New System.Drawing.Size(116, 25)
        Me.lblTitSec1.TabIndex = 388
        Me.lblTitSec1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtSecuencia1
        '
        Me.TxtSecuencia1.Enabled = False
        Me.TxtSecuencia1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSecuencia1.Location = New System.Drawing.Point(613, 30)
        Me.TxtSecuencia1.Name = "TxtSecuencia1"
        Me.TxtSecuencia1.Size = New System.Drawing.Size(98, 25)
        Me.TxtSecuencia1.TabIndex = 387
        Me.TxtSecuencia1.Text = "0"
        Me.TxtSecuencia1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Location = New System.Drawing.Point(245, 30)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(136, 25)
        Me.Label56.TabIndex = 386
        Me.Label56.Text = "Ticket POS Merchant"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txttiquetepos
        '
        Me.txttiquetepos.Enabled = False
        Me.txttiquetepos.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttiquetepos.Location = New System.Drawing.Point(387, 29)
        Me.txttiquetepos.Name = "txttiquetepos"
        Me.txttiquetepos.Size = New System.Drawing.Size(98, 25)
        Me.txttiquetepos.TabIndex = 385
        Me.txttiquetepos.Text = "0"
        Me.txttiquetepos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(19, 263)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(116, 25)
        Me.Label18.TabIndex = 384
        Me.Label18.Text = "No Definido"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(265, 263)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(116, 25)
        Me.Label44.TabIndex = 383
        Me.Label44.Text = "No Definido"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtrecepcionmercancia
        '
        Me.txtrecepcionmercancia.Enabled = False
        Me.txtrecepcionmercancia.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtrecepcionmercancia.Location = New System.Drawing.Point(387, 263)
        Me.txtrecepcionmercancia.Name = "txtrecepcionmercancia"
        Me.txtrecepcionmercancia.Size = New System.Drawing.Size(98, 25)
        Me.txtrecepcionmercancia.TabIndex = 382
        Me.txtrecepcionmercancia.Text = "0"
        Me.txtrecepcionmercancia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtempty2
        '
        Me.txtempty2.Enabled = False
        Me.txtempty2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtempty2.Location = New System.Drawing.Point(141, 263)
        Me.txtempty2.Name = "txtempty2"
        Me.txtempty2.Size = New System.Drawing.Size(98, 25)
        Me.txtempty2.TabIndex = 381
        Me.txtempty2.Text = "0"
        Me.txtempty2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(265, 237)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(116, 25)
        Me.Label46.TabIndex = 380
        Me.Label46.Text = "No Definido"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtempty1
        '
        Me.txtempty1.Enabled = False
        Me.txtempty1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtempty1.Location = New System.Drawing.Point(387, 237)
        Me.txtempty1.Name = "txtempty1"
        Me.txtempty1.Size = New System.Drawing.Size(98, 25)
        Me.txtempty1.TabIndex = 379
        Me.txtempty1.Text = "0"
        Me.txtempty1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(265, 211)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(116, 25)
        Me.Label8.TabIndex = 378
        Me.Label8.Text = "Control Interno"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(265, 185)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(116, 25)
        Me.Label9.TabIndex = 377
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(265, 159)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(116, 25)
        Me.Label10.TabIndex = 376
        Me.Label10.Text = "Pre-Facturas"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(265, 133)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(116, 25)
        Me.Label11.TabIndex = 375
        Me.Label11.Text = "Orden de Compra"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(265, 107)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(116, 25)
        Me.Label12.TabIndex = 374
        Me.Label12.Text = "Ajustes y Consumos"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(265, 81)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(116, 25)
        Me.Label13.TabIndex = 373
        Me.Label13.Text = "Traslado control"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(265, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(116, 25)
        Me.Label14.TabIndex = 372
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(19, 133)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(116, 25)
        Me.Label16.TabIndex = 371
        Me.Label16.Text = "Comandas"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label175
        '
        Me.Label175.BackColor = System.Drawing.Color.Transparent
        Me.Label175.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label175.ForeColor = System.Drawing.Color.Black
        Me.Label175.Location = New System.Drawing.Point(19, 237)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(116, 25)
        Me.Label175.TabIndex = 370
        Me.Label175.Text = "Pedidos"
        Me.Label175.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label183
        '
        Me.Label183.BackColor = System.Drawing.Color.Transparent
        Me.Label183.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label183.ForeColor = System.Drawing.Color.Black
        Me.Label183.Location = New System.Drawing.Point(19, 211)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(116, 25)
        Me.Label183.TabIndex = 369
        Me.Label183.Text = "Presupuestos"
        Me.Label183.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label184
        '
        Me.Label184.BackColor = System.Drawing.Color.Transparent
        Me.Label184.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label184.ForeColor = System.Drawing.Color.Black
        Me.Label184.Location = New System.Drawing.Point(19, 185)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(116, 25)
        Me.Label184.TabIndex = 368
        Me.Label184.Text = "Recibos"
        Me.Label184.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label185
        '
        Me.Label185.BackColor = System.Drawing.Color.Transparent
        Me.Label185.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label185.ForeColor = System.Drawing.Color.Black
        Me.Label185.Location = New System.Drawing.Point(19, 159)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(116, 25)
        Me.Label185.TabIndex = 367
        Me.Label185.Text = "Control de Compras"
        Me.Label185.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label187
        '
        Me.Label187.BackColor = System.Drawing.Color.Transparent
        Me.Label187.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label187.ForeColor = System.Drawing.Color.Black
        Me.Label187.Location = New System.Drawing.Point(19, 107)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(116, 25)
        Me.Label187.TabIndex = 365
        Me.Label187.Text = "Orden de entrega"
        Me.Label187.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label188
        '
        Me.Label188.BackColor = System.Drawing.Color.Transparent
        Me.Label188.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label188.ForeColor = System.Drawing.Color.Black
        Me.Label188.Location = New System.Drawing.Point(19, 81)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(116, 25)
        Me.Label188.TabIndex = 364
        Me.Label188.Text = "Nota de Debito"
        Me.Label188.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label189
        '
        Me.Label189.BackColor = System.Drawing.Color.Transparent
        Me.Label189.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label189.ForeColor = System.Drawing.Color.Black
        Me.Label189.Location = New System.Drawing.Point(19, 55)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(116, 25)
        Me.Label189.TabIndex = 363
        Me.Label189.Text = "Nota de Credito"
        Me.Label189.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label190
        '
        Me.Label190.BackColor = System.Drawing.Color.Transparent
        Me.Label190.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label190.ForeColor = System.Drawing.Color.Black
        Me.Label190.Location = New System.Drawing.Point(19, 29)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(116, 25)
        Me.Label190.TabIndex = 362
        Me.Label190.Text = "Factura"
        Me.Label190.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btncancel
        '
        Me.btncancel.AutoSize = True
        Me.btncancel.Enabled = False
        Me.btncancel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncancel.Location = New System.Drawing.Point(586, 267)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(117, 17)
        Me.btncancel.TabIndex = 361
        Me.btncancel.TabStop = True
        Me.btncancel.Text = "Cancelar Cambios"
        '
        'butsavec
        '
        Me.butsavec.AutoSize = True
        Me.butsavec.Enabled = False
        Me.butsavec.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butsavec.Location = New System.Drawing.Point(586, 237)
        Me.butsavec.Name = "butsavec"
        Me.butsavec.Size = New System.Drawing.Size(130, 17)
        Me.butsavec.TabIndex = 360
        Me.butsavec.TabStop = True
        Me.butsavec.Text = "Almacenar Cambios"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.ForeColor = System.Drawing.Color.Gray
        Me.Label115.Location = New System.Drawing.Point(19, 316)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(470, 34)
        Me.Label115.TabIndex = 359
        Me.Label115.Text = "Para modificar estos numeros debe pulsar en el Botón: *Soporte* y luego " & Global.Microsoft.VisualBasic.ChrW(173) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "seleccione la Opción:" &
    " *Modificar Números Correlativos*"
        '
        'TextBox3
        '
        Me.TextBox3.Enabled = False
        Me.TextBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.TextBox3.Location = New System.Drawing.Point(387, 185)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(98, 25)
        Me.TextBox3.TabIndex = 357
        Me.TextBox3.Text = "0"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtventafn
        '
        Me.txtventafn.Enabled = False
        Me.txtventafn.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtventafn.Location = New System.Drawing.Point(387, 55)
        Me.txtventafn.Name = "txtventafn"
        Me.txtventafn.Size = New System.Drawing.Size(98, 25)
        Me.txtventafn.TabIndex = 355
        Me.txtventafn.Text = "0"
        Me.txtventafn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtpedidos
        '
        Me.txtpedidos.Enabled = False
        Me.txtpedidos.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtpedidos.Location = New System.Drawing.Point(141, 237)
        Me.txtpedidos.Name = "txtpedidos"
        Me.txtpedidos.Size = New System.Drawing.Size(98, 25)
        Me.txtpedidos.TabIndex = 353
        Me.txtpedidos.Text = "0"
        Me.txtpedidos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtboletas
        '
        Me.txtboletas.Enabled = False
        Me.txtboletas.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtboletas.Location = New System.Drawing.Point(141, 185)
        Me.txtboletas.Name = "txtboletas"
        Me.txtboletas.Size = New System.Drawing.Size(98, 25)
        Me.txtboletas.TabIndex = 351
        Me.txtboletas.Text = "0"
        Me.txtboletas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label85.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label85.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label85.ForeColor = System.Drawing.Color.White
        Me.Label85.Location = New System.Drawing.Point(3, 3)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(750, 18)
        Me.Label85.TabIndex = 350
        Me.Label85.Text = "Correlativos"
        '
        'txtcomandas
        '
        Me.txtcomandas.Enabled = False
        Me.txtcomandas.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtcomandas.Location = New System.Drawing.Point(141, 133)
        Me.txtcomandas.Name = "txtcomandas"
        Me.txtcomandas.Size = New System.Drawing.Size(98, 25)
        Me.txtcomandas.TabIndex = 256
        Me.txtcomandas.Text = "0"
        Me.txtcomandas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtordencompra
        '
        Me.txtordencompra.Enabled = False
        Me.txtordencompra.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtordencompra.Location = New System.Drawing.Point(387, 133)
        Me.txtordencompra.Name = "txtordencompra"
        Me.txtordencompra.Size = New System.Drawing.Size(98, 25)
        Me.txtordencompra.TabIndex = 252
        Me.txtordencompra.Text = "0"
        Me.txtordencompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtajustafn
        '
        Me.txtajustafn.Enabled = False
        Me.txtajustafn.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtajustafn.Location = New System.Drawing.Point(387, 107)
        Me.txtajustafn.Name = "txtajustafn"
        Me.txtajustafn.Size = New System.Drawing.Size(98, 25)
        Me.txtajustafn.TabIndex = 250
        Me.txtajustafn.Text = "0"
        Me.txtajustafn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txttrasfn
        '
        Me.txttrasfn.Enabled = False
        Me.txttrasfn.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txttrasfn.Location = New System.Drawing.Point(387, 81)
        Me.txttrasfn.Name = "txttrasfn"
        Me.txttrasfn.Size = New System.Drawing.Size(98, 25)
        Me.txttrasfn.TabIndex = 248
        Me.txttrasfn.Text = "0"
        Me.txttrasfn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtpresIfn
        '
        Me.txtpresIfn.Enabled = False
        Me.txtpresIfn.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtpresIfn.Location = New System.Drawing.Point(387, 159)
        Me.txtpresIfn.Name = "txtpresIfn"
        Me.txtpresIfn.Size = New System.Drawing.Size(98, 25)
        Me.txtpresIfn.TabIndex = 246
        Me.txtpresIfn.Text = "0"
        Me.txtpresIfn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtpresfn
        '
        Me.txtpresfn.Enabled = False
        Me.txtpresfn.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtpresfn.Location = New System.Drawing.Point(141, 211)
        Me.txtpresfn.Name = "txtpresfn"
        Me.txtpresfn.Size = New System.Drawing.Size(98, 25)
        Me.txtpresfn.TabIndex = 240
        Me.txtpresfn.Text = "0"
        Me.txtpresfn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtrecibointerno
        '
        Me.txtrecibointerno.Enabled = False
        Me.txtrecibointerno.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtrecibointerno.Location = New System.Drawing.Point(387, 211)
        Me.txtrecibointerno.Name = "txtrecibointerno"
        Me.txtrecibointerno.Size = New System.Drawing.Size(98, 25)
        Me.txtrecibointerno.TabIndex = 238
        Me.txtrecibointerno.Text = "0"
        Me.txtrecibointerno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtnumcompras
        '
        Me.txtnumcompras.Enabled = False
        Me.txtnumcompras.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtnumcompras.Location = New System.Drawing.Point(141, 159)
        Me.txtnumcompras.Name = "txtnumcompras"
        Me.txtnumcompras.Size = New System.Drawing.Size(98, 25)
        Me.txtnumcompras.TabIndex = 236
        Me.txtnumcompras.Text = "0"
        Me.txtnumcompras.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNotadeentrega
        '
        Me.TxtNotadeentrega.Enabled = False
        Me.TxtNotadeentrega.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.TxtNotadeentrega.Location = New System.Drawing.Point(141, 107)
        Me.TxtNotadeentrega.Name = "TxtNotadeentrega"
        Me.TxtNotadeentrega.Size = New System.Drawing.Size(98, 25)
        Me.TxtNotadeentrega.TabIndex = 232
        Me.TxtNotadeentrega.Text = "0"
        Me.TxtNotadeentrega.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtdebfn
        '
        Me.txtdebfn.Enabled = False
        Me.txtdebfn.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtdebfn.Location = New System.Drawing.Point(141, 81)
        Me.txtdebfn.Name = "txtdebfn"
        Me.txtdebfn.Size = New System.Drawing.Size(98, 25)
        Me.txtdebfn.TabIndex = 230
        Me.txtdebfn.Text = "0"
        Me.txtdebfn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtnotafn
        '
        Me.txtnotafn.Enabled = False
        Me.txtnotafn.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtnotafn.Location = New System.Drawing.Point(141, 55)
        Me.txtnotafn.Name = "txtnotafn"
        Me.txtnotafn.Size = New System.Drawing.Size(98, 25)
        Me.txtnotafn.TabIndex = 228
        Me.txtnotafn.Text = "0"
        Me.txtnotafn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtfacn
        '
        Me.txtfacn.Enabled = False
        Me.txtfacn.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtfacn.Location = New System.Drawing.Point(141, 29)
        Me.txtfacn.Name = "txtfacn"
        Me.txtfacn.Size = New System.Drawing.Size(98, 25)
        Me.txtfacn.TabIndex = 226
        Me.txtfacn.Text = "0"
        Me.txtfacn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabPageTax
        '
        Me.TabPageTax.Controls.Add(Me.Label305)
        Me.TabPageTax.Controls.Add(Me.TxtUnidadTributaria)
        Me.TabPageTax.Controls.Add(Me.lblmonedab)
        Me.TabPageTax.Controls.Add(Me.lblmonedaa)
        Me.TabPageTax.Controls.Add(Me.Label49)
        Me.TabPageTax.Controls.Add(Me.btnmoneychangue)
        Me.TabPageTax.Controls.Add(Me.Label213)
        Me.TabPageTax.Controls.Add(Me.Label121)
        Me.TabPageTax.Controls.Add(Me.Label130)
        Me.TabPageTax.Controls.Add(Me.Label215)
        Me.TabPageTax.Controls.Add(Me.cmbmoneda)
        Me.TabPageTax.Controls.Add(Me.Label20)
        Me.TabPageTax.Controls.Add(Me.Nutotales)
        Me.TabPageTax.Controls.Add(Me.Label50)
        Me.TabPageTax.Controls.Add(Me.lblidcontribuye)
        Me.TabPageTax.Controls.Add(Me.Label41)
        Me.TabPageTax.Controls.Add(Me.Label61)
        Me.TabPageTax.Controls.Add(Me.Label62)
        Me.TabPageTax.Controls.Add(Me.Label116)
        Me.TabPageTax.Controls.Add(Me.Label37)
        Me.TabPageTax.Controls.Add(Me.Label43)
        Me.TabPageTax.Controls.Add(Me.Label111)
        Me.TabPageTax.Controls.Add(Me.Label123)
        Me.TabPageTax.Controls.Add(Me.Label127)
        Me.TabPageTax.Controls.Add(Me.lbltaxname)
        Me.TabPageTax.Controls.Add(Me.lblmonesimbol1)
        Me.TabPageTax.Controls.Add(Me.lblelifisc)
        Me.TabPageTax.Controls.Add(Me.lblidcountry)
        Me.TabPageTax.Controls.Add(Me.Label182)
        Me.TabPageTax.Controls.Add(Me.lblformatoseimp)
        Me.TabPageTax.Controls.Add(Me.Label117)
        Me.TabPageTax.Controls.Add(Me.rbt2)
        Me.TabPageTax.Controls.Add(Me.Label120)
        Me.TabPageTax.Controls.Add(Me.rbt1)
        Me.TabPageTax.Controls.Add(Me.chkSiPvpOtra)
        Me.TabPageTax.Controls.Add(Me.Label47)
        Me.TabPageTax.Controls.Add(Me.Label63)
        Me.TabPageTax.Controls.Add(Me.txtmireten)
        Me.TabPageTax.Controls.Add(Me.Label118)
        Me.TabPageTax.Controls.Add(Me.cmbcountry)
        Me.TabPageTax.Controls.Add(Me.txtiva3)
        Me.TabPageTax.Controls.Add(Me.txtiva2)
        Me.TabPageTax.Controls.Add(Me.txtiva1)
        Me.TabPageTax.Controls.Add(Me.cmbuseriva)
        Me.TabPageTax.Location = New System.Drawing.Point(4, 24)
        Me.TabPageTax.Name = "TabPageTax"
        Me.TabPageTax.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageTax.Size = New System.Drawing.Size(756, 436)
        Me.TabPageTax.TabIndex = 5
        Me.TabPageTax.Text = "Formatos"
        Me.TabPageTax.UseVisualStyleBackColor = True
        '
        'Label305
        '
        Me.Label305.BackColor = System.Drawing.Color.DarkGray
        Me.Label305.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label305.ForeColor = System.Drawing.Color.White
        Me.Label305.Location = New System.Drawing.Point(349, 130)
        Me.Label305.Name = "Label305"
        Me.Label305.Size = New System.Drawing.Size(112, 19)
        Me.Label305.TabIndex = 440
        Me.Label305.Text = "Unidad tributaría"
        Me.Label305.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtUnidadTributaria
        '
        Me.TxtUnidadTributaria.Enabled = False
        Me.TxtUnidadTributaria.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUnidadTributaria.Location = New System.Drawing.Point(349, 150)
        Me.TxtUnidadTributaria.MaxLength = 8
        Me.TxtUnidadTributaria.Name = "TxtUnidadTributaria"
        Me.TxtUnidadTributaria.Size = New System.Drawing.Size(112, 25)
        Me.TxtUnidadTributaria.TabIndex = 439
        '
        'lblmonedab
        '
        Me.lblmonedab.BackColor = System.Drawing.Color.DimGray
        Me.lblmonedab.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmonedab.ForeColor = System.Drawing.Color.White
        Me.lblmonedab.Location = New System.Drawing.Point(199, 274)
        Me.lblmonedab.Name = "lblmonedab"
        Me.lblmonedab.Size = New System.Drawing.Size(163, 22)
        Me.lblmonedab.TabIndex = 438
        Me.lblmonedab.Text = "0"
        Me.lblmonedab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblmonedaa
        '
        Me.lblmonedaa.BackColor = System.Drawing.Color.DimGray
        Me.lblmonedaa.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmonedaa.ForeColor = System.Drawing.Color.White
        Me.lblmonedaa.Location = New System.Drawing.Point(199, 227)
        Me.lblmonedaa.Name = "lblmonedaa"
        Me.lblmonedaa.Size = New System.Drawing.Size(163, 22)
        Me.lblmonedaa.TabIndex = 437
        Me.lblmonedaa.Text = "0"
        Me.lblmonedaa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.DarkGray
        Me.Label49.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.White
        Me.Label49.Location = New System.Drawing.Point(199, 254)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(163, 19)
        Me.Label49.TabIndex = 436
        Me.Label49.Text = "Moneda B Pre-Definida"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnmoneychangue
        '
        Me.btnmoneychangue.Enabled = False
        Me.btnmoneychangue.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnmoneychangue.Location = New System.Drawing.Point(362, 206)
        Me.btnmoneychangue.Name = "btnmoneychangue"
        Me.btnmoneychangue.Size = New System.Drawing.Size(40, 91)
        Me.btnmoneychangue.TabIndex = 435
        Me.btnmoneychangue.Text = "..."
        Me.btnmoneychangue.UseVisualStyleBackColor = True
        '
        'Label213
        '
        Me.Label213.BackColor = System.Drawing.Color.DarkGray
        Me.Label213.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label213.ForeColor = System.Drawing.Color.White
        Me.Label213.Location = New System.Drawing.Point(199, 207)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(163, 19)
        Me.Label213.TabIndex = 434
        Me.Label213.Text = "Moneda A Pre-Definida"
        Me.Label213.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label121
        '
        Me.Label121.BackColor = System.Drawing.Color.DarkGray
        Me.Label121.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.ForeColor = System.Drawing.Color.White
        Me.Label121.Location = New System.Drawing.Point(28, 207)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(165, 19)
        Me.Label121.TabIndex = 433
        Me.Label121.Text = "Moneda Principal del PaÃ" & Global.Microsoft.VisualBasic.ChrW(173) & "s"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label130
        '
        Me.Label130.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Italic)
        Me.Label130.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label130.Location = New System.Drawing.Point(25, 255)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(168, 43)
        Me.Label130.TabIndex = 432
        Me.Label130.Text = "Las Monedas A y B deben tener un valor de cambio con relación a la Moneda princip" &
    "al."
        '
        'Label215
        '
        Me.Label215.AutoSize = True
        Me.Label215.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label215.ForeColor = System.Drawing.Color.Gray
        Me.Label215.Location = New System.Drawing.Point(19, 187)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(137, 17)
        Me.Label215.TabIndex = 431
        Me.Label215.Text = "Formatos y Monedas"
        '
        'cmbmoneda
        '
        Me.cmbmoneda.Enabled = False
        Me.cmbmoneda.FormattingEnabled = True
        Me.cmbmoneda.Location = New System.Drawing.Point(28, 228)
        Me.cmbmoneda.MaxLength = 5
        Me.cmbmoneda.Name = "cmbmoneda"
        Me.cmbmoneda.Size = New System.Drawing.Size(165, 23)
        Me.cmbmoneda.TabIndex = 430
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.DarkGray
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(492, 130)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(144, 19)
        Me.Label20.TabIndex = 410
        Me.Label20.Text = "En Renglón y Totales"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Nutotales
        '
        Me.Nutotales.Enabled = False
        Me.Nutotales.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nutotales.Location = New System.Drawing.Point(492, 150)
        Me.Nutotales.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Nutotales.Name = "Nutotales"
        Me.Nutotales.Size = New System.Drawing.Size(144, 25)
        Me.Nutotales.TabIndex = 408
        Me.Nutotales.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.DarkGray
        Me.Label50.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.White
        Me.Label50.Location = New System.Drawing.Point(349, 84)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(42, 19)
        Me.Label50.TabIndex = 402
        Me.Label50.Text = "ID"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblidcontribuye
        '
        Me.lblidcontribuye.BackColor = System.Drawing.Color.DimGray
        Me.lblidcontribuye.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidcontribuye.ForeColor = System.Drawing.Color.White
        Me.lblidcontribuye.Location = New System.Drawing.Point(349, 103)
        Me.lblidcontribuye.Name = "lblidcontribuye"
        Me.lblidcontribuye.Size = New System.Drawing.Size(42, 22)
        Me.lblidcontribuye.TabIndex = 401
        Me.lblidcontribuye.Text = "0"
        Me.lblidcontribuye.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.DarkGray
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(234, 130)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(100, 19)
        Me.Label41.TabIndex = 399
        Me.Label41.Text = "Tasa Iva 1s"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.DarkGray
        Me.Label61.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.White
        Me.Label61.Location = New System.Drawing.Point(128, 130)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(100, 19)
        Me.Label61.TabIndex = 398
        Me.Label61.Text = "Tasa Iva 1s"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.DarkGray
        Me.Label62.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.White
        Me.Label62.Location = New System.Drawing.Point(22, 130)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(100, 19)
        Me.Label62.TabIndex = 397
        Me.Label62.Text = "Tasa Iva 1s"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.ForeColor = System.Drawing.Color.Gray
        Me.Label116.Location = New System.Drawing.Point(492, 108)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(149, 17)
        Me.Label116.TabIndex = 396
        Me.Label116.Text = "Cantidad de Decimales"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.DarkGray
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(614, 30)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(101, 19)
        Me.Label37.TabIndex = 393
        Me.Label37.Text = "Impuesto"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.DarkGray
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Location = New System.Drawing.Point(521, 30)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(87, 19)
        Me.Label43.TabIndex = 392
        Me.Label43.Text = "Moneda"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label111
        '
        Me.Label111.BackColor = System.Drawing.Color.DarkGray
        Me.Label111.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.ForeColor = System.Drawing.Color.White
        Me.Label111.Location = New System.Drawing.Point(443, 30)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(72, 19)
        Me.Label111.TabIndex = 391
        Me.Label111.Text = "ID Fiscal"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label123
        '
        Me.Label123.BackColor = System.Drawing.Color.DarkGray
        Me.Label123.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.ForeColor = System.Drawing.Color.White
        Me.Label123.Location = New System.Drawing.Point(349, 30)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(89, 19)
        Me.Label123.TabIndex = 390
        Me.Label123.Text = "Cóigo País"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label127
        '
        Me.Label127.BackColor = System.Drawing.Color.DarkGray
        Me.Label127.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label127.ForeColor = System.Drawing.Color.White
        Me.Label127.Location = New System.Drawing.Point(28, 52)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(43, 25)
        Me.Label127.TabIndex = 389
        Me.Label127.Text = "País"
        Me.Label127.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltaxname
        '
        Me.lbltaxname.BackColor = System.Drawing.Color.DimGray
        Me.lbltaxname.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltaxname.ForeColor = System.Drawing.Color.White
        Me.lbltaxname.Location = New System.Drawing.Point(614, 49)
        Me.lbltaxname.Name = "lbltaxname"
        Me.lbltaxname.Size = New System.Drawing.Size(101, 22)
        Me.lbltaxname.TabIndex = 388
        Me.lbltaxname.Text = "000000000"
        Me.lbltaxname.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblmonesimbol1
        '
        Me.lblmonesimbol1.BackColor = System.Drawing.Color.DimGray
        Me.lblmonesimbol1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmonesimbol1.ForeColor = System.Drawing.Color.White
        Me.lblmonesimbol1.Location = New System.Drawing.Point(521, 49)
        Me.lblmonesimbol1.Name = "lblmonesimbol1"
        Me.lblmonesimbol1.Size = New System.Drawing.Size(87, 22)
        Me.lblmonesimbol1.TabIndex = 387
        Me.lblmonesimbol1.Text = "000000000"
        Me.lblmonesimbol1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblelifisc
        '
        Me.lblelifisc.BackColor = System.Drawing.Color.DimGray
        Me.lblelifisc.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblelifisc.ForeColor = System.Drawing.Color.White
        Me.lblelifisc.Location = New System.Drawing.Point(443, 49)
        Me.lblelifisc.Name = "lblelifisc"
        Me.lblelifisc.Size = New System.Drawing.Size(72, 22)
        Me.lblelifisc.TabIndex = 386
        Me.lblelifisc.Text = "000000000"
        Me.lblelifisc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblidcountry
        '
        Me.lblidcountry.BackColor = System.Drawing.Color.DimGray
        Me.lblidcountry.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidcountry.ForeColor = System.Drawing.Color.White
        Me.lblidcountry.Location = New System.Drawing.Point(349, 49)
        Me.lblidcountry.Name = "lblidcountry"
        Me.lblidcountry.Size = New System.Drawing.Size(89, 22)
        Me.lblidcountry.TabIndex = 385
        Me.lblidcountry.Text = "0"
        Me.lblidcountry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label182.ForeColor = System.Drawing.Color.Gray
        Me.Label182.Location = New System.Drawing.Point(19, 30)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(246, 17)
        Me.Label182.TabIndex = 384
        Me.Label182.Text = "Configuración de Región  (Rif, ID, NIT)"
        '
        'lblformatoseimp
        '
        Me.lblformatoseimp.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.lblformatoseimp.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblformatoseimp.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblformatoseimp.ForeColor = System.Drawing.Color.White
        Me.lblformatoseimp.Location = New System.Drawing.Point(3, 3)
        Me.lblformatoseimp.Name = "lblformatoseimp"
        Me.lblformatoseimp.Size = New System.Drawing.Size(750, 20)
        Me.lblformatoseimp.TabIndex = 383
        Me.lblformatoseimp.Text = "Contribuyentes, Impuestos, Monedas"
        '
        'Label117
        '
        Me.Label117.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Label117.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label117.Location = New System.Drawing.Point(489, 284)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(231, 39)
        Me.Label117.TabIndex = 382
        Me.Label117.Text = "El formato de fecha se hereda de la configuración regional del equipo"
        '
        'rbt2
        '
        Me.rbt2.AutoSize = True
        Me.rbt2.Enabled = False
        Me.rbt2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbt2.Location = New System.Drawing.Point(609, 260)
        Me.rbt2.Name = "rbt2"
        Me.rbt2.Size = New System.Drawing.Size(98, 21)
        Me.rbt2.TabIndex = 381
        Me.rbt2.Text = "mm/dd/yyyy"
        Me.rbt2.UseVisualStyleBackColor = True
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label120.Location = New System.Drawing.Point(492, 240)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(118, 17)
        Me.Label120.TabIndex = 380
        Me.Label120.Text = "Formato de Fecha"
        '
        'rbt1
        '
        Me.rbt1.AutoSize = True
        Me.rbt1.Checked = True
        Me.rbt1.Enabled = False
        Me.rbt1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbt1.Location = New System.Drawing.Point(495, 260)
        Me.rbt1.Name = "rbt1"
        Me.rbt1.Size = New System.Drawing.Size(98, 21)
        Me.rbt1.TabIndex = 379
        Me.rbt1.TabStop = True
        Me.rbt1.Text = "dd/mm/yyyy"
        Me.rbt1.UseVisualStyleBackColor = True
        '
        'chkSiPvpOtra
        '
        Me.chkSiPvpOtra.AutoSize = True
        Me.chkSiPvpOtra.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSiPvpOtra.ForeColor = System.Drawing.Color.Black
        Me.chkSiPvpOtra.Location = New System.Drawing.Point(22, 302)
        Me.chkSiPvpOtra.Name = "chkSiPvpOtra"
        Me.chkSiPvpOtra.Size = New System.Drawing.Size(249, 21)
        Me.chkSiPvpOtra.TabIndex = 374
        Me.chkSiPvpOtra.Text = "Permitir los precios en otra moneda"
        Me.chkSiPvpOtra.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(571, 210)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(23, 17)
        Me.Label47.TabIndex = 360
        Me.Label47.Text = " %"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(492, 187)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(118, 17)
        Me.Label63.TabIndex = 359
        Me.Label63.Text = "Retenerme en IVA"
        '
        'txtmireten
        '
        Me.txtmireten.Enabled = False
        Me.txtmireten.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmireten.Location = New System.Drawing.Point(495, 207)
        Me.txtmireten.MaxLength = 5
        Me.txtmireten.Name = "txtmireten"
        Me.txtmireten.Size = New System.Drawing.Size(70, 25)
        Me.txtmireten.TabIndex = 358
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label118.Location = New System.Drawing.Point(19, 80)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(234, 17)
        Me.Label118.TabIndex = 325
        Me.Label118.Text = "Tipo de Contribuyente de Impuestos"
        '
        'cmbcountry
        '
        Me.cmbcountry.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbcountry.Enabled = False
        Me.cmbcountry.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbcountry.FormattingEnabled = True
        Me.cmbcountry.Location = New System.Drawing.Point(74, 52)
        Me.cmbcountry.MaxLength = 10
        Me.cmbcountry.Name = "cmbcountry"
        Me.cmbcountry.Size = New System.Drawing.Size(269, 25)
        Me.cmbcountry.TabIndex = 305
        '
        'txtiva3
        '
        Me.txtiva3.Enabled = False
        Me.txtiva3.Location = New System.Drawing.Point(234, 152)
        Me.txtiva3.MaxLength = 8
        Me.txtiva3.Name = "txtiva3"
        Me.txtiva3.Size = New System.Drawing.Size(100, 23)
        Me.txtiva3.TabIndex = 298
        '
        'txtiva2
        '
        Me.txtiva2.Enabled = False
        Me.txtiva2.Location = New System.Drawing.Point(128, 152)
        Me.txtiva2.MaxLength = 8
        Me.txtiva2.Name = "txtiva2"
        Me.txtiva2.Size = New System.Drawing.Size(100, 23)
        Me.txtiva2.TabIndex = 296
        '
        'txtiva1
        '
        Me.txtiva1.Enabled = False
        Me.txtiva1.Location = New System.Drawing.Point(22, 152)
        Me.txtiva1.MaxLength = 8
        Me.txtiva1.Name = "txtiva1"
        Me.txtiva1.Size = New System.Drawing.Size(100, 23)
        Me.txtiva1.TabIndex = 2
        '
        'cmbuseriva
        '
        Me.cmbuseriva.Enabled = False
        Me.cmbuseriva.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbuseriva.FormattingEnabled = True
        Me.cmbuseriva.Location = New System.Drawing.Point(31, 100)
        Me.cmbuseriva.Name = "cmbuseriva"
        Me.cmbuseriva.Size = New System.Drawing.Size(312, 25)
        Me.cmbuseriva.TabIndex = 1
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.ChKCuentasenDivisas)
        Me.TabPage8.Controls.Add(Me.ChKFactOtraMOneda)
        Me.TabPage8.Controls.Add(Me.chkimpuesto)
        Me.TabPage8.Controls.Add(Me.chkfijarprecioporcaja)
        Me.TabPage8.Controls.Add(Me.chktasacambioprod)
        Me.TabPage8.Controls.Add(Me.Label220)
        Me.TabPage8.Controls.Add(Me.chkaplicarbloqueocompras)
        Me.TabPage8.Controls.Add(Me.chkcupones)
        Me.TabPage8.Controls.Add(Me.Label146)
        Me.TabPage8.Controls.Add(Me.Label83)
        Me.TabPage8.Controls.Add(Me.Label112)
        Me.TabPage8.Controls.Add(Me.chkpreciossiniva)
        Me.TabPage8.Controls.Add(Me.chkmenos)
    End Sub

End Class
