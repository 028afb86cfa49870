Partial Class setup
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.TabPage8.Controls.Add(Me.chkpvp2)
        Me.TabPage8.Location = New System.Drawing.Point(4, 24)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(756, 436)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Opciones"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'ChKCuentasenDivisas
        '
        Me.ChKCuentasenDivisas.AutoSize = True
        Me.ChKCuentasenDivisas.Enabled = False
        Me.ChKCuentasenDivisas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ChKCuentasenDivisas.Location = New System.Drawing.Point(30, 236)
        Me.ChKCuentasenDivisas.Name = "ChKCuentasenDivisas"
        Me.ChKCuentasenDivisas.Size = New System.Drawing.Size(287, 19)
        Me.ChKCuentasenDivisas.TabIndex = 415
        Me.ChKCuentasenDivisas.Text = "Manejar cuentas por cobrar y pagar en Moneda A"
        Me.ChKCuentasenDivisas.UseVisualStyleBackColor = True
        '
        'ChKFactOtraMOneda
        '
        Me.ChKFactOtraMOneda.AutoSize = True
        Me.ChKFactOtraMOneda.Enabled = False
        Me.ChKFactOtraMOneda.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChKFactOtraMOneda.Location = New System.Drawing.Point(377, 104)
        Me.ChKFactOtraMOneda.Name = "ChKFactOtraMOneda"
        Me.ChKFactOtraMOneda.Size = New System.Drawing.Size(318, 21)
        Me.ChKFactOtraMOneda.TabIndex = 414
        Me.ChKFactOtraMOneda.Text = "Permitir Facturar en Moneda distinta a la Principal"
        Me.ChKFactOtraMOneda.UseVisualStyleBackColor = True
        '
        'chkimpuesto
        '
        Me.chkimpuesto.AutoSize = True
        Me.chkimpuesto.Enabled = False
        Me.chkimpuesto.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkimpuesto.ForeColor = System.Drawing.Color.Blue
        Me.chkimpuesto.Location = New System.Drawing.Point(30, 209)
        Me.chkimpuesto.Name = "chkimpuesto"
        Me.chkimpuesto.Size = New System.Drawing.Size(349, 21)
        Me.chkimpuesto.TabIndex = 413
        Me.chkimpuesto.Text = "No Incluir Impuestos al facturar (Hacer ventas Exentas) "
        Me.chkimpuesto.UseVisualStyleBackColor = True
        '
        'chkfijarprecioporcaja
        '
        Me.chkfijarprecioporcaja.AutoSize = True
        Me.chkfijarprecioporcaja.Enabled = False
        Me.chkfijarprecioporcaja.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfijarprecioporcaja.Location = New System.Drawing.Point(30, 184)
        Me.chkfijarprecioporcaja.Name = "chkfijarprecioporcaja"
        Me.chkfijarprecioporcaja.Size = New System.Drawing.Size(276, 21)
        Me.chkfijarprecioporcaja.TabIndex = 412
        Me.chkfijarprecioporcaja.Text = "Permitir Definir un precio fijo en un Equipo"
        Me.chkfijarprecioporcaja.UseVisualStyleBackColor = True
        '
        'chktasacambioprod
        '
        Me.chktasacambioprod.AutoSize = True
        Me.chktasacambioprod.Cursor = System.Windows.Forms.Cursors.Default
        Me.chktasacambioprod.Enabled = False
        Me.chktasacambioprod.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chktasacambioprod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chktasacambioprod.Location = New System.Drawing.Point(30, 93)
        Me.chktasacambioprod.Name = "chktasacambioprod"
        Me.chktasacambioprod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chktasacambioprod.Size = New System.Drawing.Size(249, 21)
        Me.chktasacambioprod.TabIndex = 411
        Me.chktasacambioprod.Text = "Manejar tasa de cambio del producto"
        Me.chktasacambioprod.UseVisualStyleBackColor = False
        '
        'Label220
        '
        Me.Label220.AutoSize = True
        Me.Label220.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label220.ForeColor = System.Drawing.Color.Gray
        Me.Label220.Location = New System.Drawing.Point(19, 139)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(100, 17)
        Me.Label220.TabIndex = 410
        Me.Label220.Text = "Otras opciones"
        '
        'chkaplicarbloqueocompras
        '
        Me.chkaplicarbloqueocompras.AutoSize = True
        Me.chkaplicarbloqueocompras.Enabled = False
        Me.chkaplicarbloqueocompras.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkaplicarbloqueocompras.Location = New System.Drawing.Point(30, 159)
        Me.chkaplicarbloqueocompras.Name = "chkaplicarbloqueocompras"
        Me.chkaplicarbloqueocompras.Size = New System.Drawing.Size(274, 21)
        Me.chkaplicarbloqueocompras.TabIndex = 409
        Me.chkaplicarbloqueocompras.Text = "Aplicar compras luego de finalizado el día"
        Me.chkaplicarbloqueocompras.UseVisualStyleBackColor = True
        '
        'chkcupones
        '
        Me.chkcupones.AutoSize = True
        Me.chkcupones.Enabled = False
        Me.chkcupones.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkcupones.Location = New System.Drawing.Point(377, 77)
        Me.chkcupones.Name = "chkcupones"
        Me.chkcupones.Size = New System.Drawing.Size(260, 21)
        Me.chkcupones.TabIndex = 375
        Me.chkcupones.Text = "Permitir aplicar Cupones con Descuento"
        Me.chkcupones.UseVisualStyleBackColor = True
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label146.ForeColor = System.Drawing.Color.Gray
        Me.Label146.Location = New System.Drawing.Point(361, 30)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(129, 17)
        Me.Label146.TabIndex = 373
        Me.Label146.Text = "Opciones de Ventas"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Gray
        Me.Label83.Location = New System.Drawing.Point(19, 30)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(151, 17)
        Me.Label83.TabIndex = 372
        Me.Label83.Text = "Opciones de Inventario"
        '
        'Label112
        '
        Me.Label112.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label112.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label112.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label112.ForeColor = System.Drawing.Color.White
        Me.Label112.Location = New System.Drawing.Point(0, 0)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(756, 18)
        Me.Label112.TabIndex = 316
        Me.Label112.Text = "Opciones generales"
        '
        'chkpreciossiniva
        '
        Me.chkpreciossiniva.AutoSize = True
        Me.chkpreciossiniva.Enabled = False
        Me.chkpreciossiniva.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkpreciossiniva.Location = New System.Drawing.Point(30, 50)
        Me.chkpreciossiniva.Name = "chkpreciossiniva"
        Me.chkpreciossiniva.Size = New System.Drawing.Size(226, 21)
        Me.chkpreciossiniva.TabIndex = 282
        Me.chkpreciossiniva.Text = "Precios de Venta  con  Iva incluido"
        Me.chkpreciossiniva.UseVisualStyleBackColor = True
        '
        'chkmenos
        '
        Me.chkmenos.AutoSize = True
        Me.chkmenos.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkmenos.Enabled = False
        Me.chkmenos.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkmenos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkmenos.Location = New System.Drawing.Point(30, 72)
        Me.chkmenos.Name = "chkmenos"
        Me.chkmenos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkmenos.Size = New System.Drawing.Size(260, 21)
        Me.chkmenos.TabIndex = 271
        Me.chkmenos.Text = "Permitir vender productos sin existencia"
        Me.chkmenos.UseVisualStyleBackColor = False
        '
        'chkpvp2
        '
        Me.chkpvp2.AutoSize = True
        Me.chkpvp2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkpvp2.Enabled = False
        Me.chkpvp2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkpvp2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkpvp2.Location = New System.Drawing.Point(377, 50)
        Me.chkpvp2.Name = "chkpvp2"
        Me.chkpvp2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkpvp2.Size = New System.Drawing.Size(324, 21)
        Me.chkpvp2.TabIndex = 275
        Me.chkpvp2.Text = "Definir el Precio 2  (Como Precio predeterminado) "
        Me.chkpvp2.UseVisualStyleBackColor = False
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.GroupBox1)
        Me.TabPage9.Controls.Add(Me.chkenviafinal)
        Me.TabPage9.Controls.Add(Me.chkenviainicio)
        Me.TabPage9.Controls.Add(Me.Label98)
        Me.TabPage9.Controls.Add(Me.Label110)
        Me.TabPage9.Controls.Add(Me.chkenviar)
        Me.TabPage9.Controls.Add(Me.GroupBox3)
        Me.TabPage9.Controls.Add(Me.lblinternet1)
        Me.TabPage9.Location = New System.Drawing.Point(4, 24)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(756, 436)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Internet"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label76)
        Me.GroupBox1.Controls.Add(Me.txtfrom)
        Me.GroupBox1.Controls.Add(Me.LinkLabel2)
        Me.GroupBox1.Controls.Add(Me.LinkLabel1)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Label77)
        Me.GroupBox1.Controls.Add(Me.txtrecip)
        Me.GroupBox1.Controls.Add(Me.Label81)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(334, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(368, 318)
        Me.GroupBox1.TabIndex = 322
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Configuración de Correo Electrónico"
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.DarkGray
        Me.Label76.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.White
        Me.Label76.Location = New System.Drawing.Point(19, 62)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(323, 19)
        Me.Label76.TabIndex = 365
        Me.Label76.Text = "Dirección de Correo que recibe"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtfrom
        '
        Me.txtfrom.AutoSize = True
        Me.txtfrom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtfrom.ForeColor = System.Drawing.Color.Green
        Me.txtfrom.Location = New System.Drawing.Point(16, 36)
        Me.txtfrom.Name = "txtfrom"
        Me.txtfrom.Size = New System.Drawing.Size(170, 17)
        Me.txtfrom.TabIndex = 9
        Me.txtfrom.Text = "programa@programa.com"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(25, 291)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(130, 17)
        Me.LinkLabel2.TabIndex = 7
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Almacenar Cambios"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(181, 291)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(168, 17)
        Me.LinkLabel1.TabIndex = 6
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Comprobar Configuración"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label80)
        Me.GroupBox2.Controls.Add(Me.Label79)
        Me.GroupBox2.Controls.Add(Me.Label82)
        Me.GroupBox2.Controls.Add(Me.Label74)
        Me.GroupBox2.Controls.Add(Me.chkssl)
        Me.GroupBox2.Controls.Add(Me.txtstmp)
        Me.GroupBox2.Controls.Add(Me.txthostpassword)
        Me.GroupBox2.Controls.Add(Me.txthostuser)
        Me.GroupBox2.Controls.Add(Me.txtmailport)
        Me.GroupBox2.Controls.Add(Me.Label78)
        Me.GroupBox2.Location = New System.Drawing.Point(19, 131)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(323, 157)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Avanzados"
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.DarkGray
        Me.Label80.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.White
        Me.Label80.Location = New System.Drawing.Point(165, 85)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(150, 19)
        Me.Label80.TabIndex = 369
        Me.Label80.Text = "Password del HOST"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.DarkGray
        Me.Label79.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.White
        Me.Label79.Location = New System.Drawing.Point(12, 85)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(147, 19)
        Me.Label79.TabIndex = 368
        Me.Label79.Text = "Usuario de HOST"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.DarkGray
        Me.Label82.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.White
        Me.Label82.Location = New System.Drawing.Point(12, 35)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(53, 19)
        Me.Label82.TabIndex = 367
        Me.Label82.Text = "Puerto"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.DarkGray
        Me.Label74.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.White
        Me.Label74.Location = New System.Drawing.Point(71, 35)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(244, 19)
        Me.Label74.TabIndex = 366
        Me.Label74.Text = "Servidor SMTP"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkssl
        '
        Me.chkssl.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkssl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkssl.Location = New System.Drawing.Point(12, 135)
        Me.chkssl.Name = "chkssl"
        Me.chkssl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkssl.Size = New System.Drawing.Size(234, 22)
        Me.chkssl.TabIndex = 279
        Me.chkssl.Text = "Requiere Seguridad SSL"
        Me.chkssl.UseVisualStyleBackColor = False
        '
        'txtstmp
        '
        Me.txtstmp.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtstmp.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstmp.Location = New System.Drawing.Point(71, 55)
        Me.txtstmp.MaxLength = 100
        Me.txtstmp.Name = "txtstmp"
        Me.txtstmp.Size = New System.Drawing.Size(244, 25)
        Me.txtstmp.TabIndex = 13
        Me.txtstmp.Text = "smtp.live.com"
        '
        'txthostpassword
        '
        Me.txthostpassword.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txthostpassword.Location = New System.Drawing.Point(165, 106)
        Me.txthostpassword.MaxLength = 100
        Me.txthostpassword.Name = "txthostpassword"
        Me.txthostpassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txthostpassword.Size = New System.Drawing.Size(150, 25)
        Me.txthostpassword.TabIndex = 11
        Me.txthostpassword.Text = "Admin"
        '
        'txthostuser
        '
        Me.txthostuser.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txthostuser.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txthostuser.Location = New System.Drawing.Point(12, 106)
        Me.txthostuser.MaxLength = 100
        Me.txthostuser.Name = "txthostuser"
        Me.txthostuser.Size = New System.Drawing.Size(147, 25)
        Me.txthostuser.TabIndex = 9
        Me.txthostuser.Text = "tucorreo"
        '
        'txtmailport
        '
        Me.txtmailport.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmailport.Location = New System.Drawing.Point(12, 55)
        Me.txtmailport.MaxLength = 100
        Me.txtmailport.Name = "txtmailport"
        Me.txtmailport.Size = New System.Drawing.Size(53, 25)
        Me.txtmailport.TabIndex = 7
        Me.txtmailport.Text = "587"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label78.ForeColor = System.Drawing.Color.Green
        Me.Label78.Location = New System.Drawing.Point(6, 16)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(262, 15)
        Me.Label78.TabIndex = 5
        Me.Label78.Text = "Especifique los datos de su servidor de correo."
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label77.ForeColor = System.Drawing.Color.Maroon
        Me.Label77.Location = New System.Drawing.Point(19, 110)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(257, 15)
        Me.Label77.TabIndex = 4
        Me.Label77.Text = "Si es mas de un correo separar por una coma (,)"
        '
        'txtrecip
        '
        Me.txtrecip.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtrecip.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtrecip.Location = New System.Drawing.Point(19, 82)
        Me.txtrecip.MaxLength = 100
        Me.txtrecip.Name = "txtrecip"
        Me.txtrecip.Size = New System.Drawing.Size(323, 25)
        Me.txtrecip.TabIndex = 3
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(16, 20)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(189, 17)
        Me.Label81.TabIndex = 0
        Me.Label81.Text = "Dirección del Correo que Envia"
        '
        'chkenviafinal
        '
        Me.chkenviafinal.AutoSize = True
        Me.chkenviafinal.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkenviafinal.Enabled = False
        Me.chkenviafinal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkenviafinal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkenviafinal.Location = New System.Drawing.Point(139, 72)
        Me.chkenviafinal.Name = "chkenviafinal"
        Me.chkenviafinal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkenviafinal.Size = New System.Drawing.Size(123, 21)
        Me.chkenviafinal.TabIndex = 317
        Me.chkenviafinal.Text = "Al finalizar el día"
        Me.chkenviafinal.UseVisualStyleBackColor = False
        '
        'chkenviainicio
        '
        Me.chkenviainicio.AutoSize = True
        Me.chkenviainicio.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkenviainicio.Enabled = False
        Me.chkenviainicio.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkenviainicio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkenviainicio.Location = New System.Drawing.Point(17, 72)
        Me.chkenviainicio.Name = "chkenviainicio"
        Me.chkenviainicio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkenviainicio.Size = New System.Drawing.Size(112, 21)
        Me.chkenviainicio.TabIndex = 318
        Me.chkenviainicio.Text = "Al Iniciar el día"
        Me.chkenviainicio.UseVisualStyleBackColor = False
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.Gray
        Me.Label98.Location = New System.Drawing.Point(14, 25)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(95, 17)
        Me.Label98.TabIndex = 321
        Me.Label98.Text = "Configuración"
        '
        'Label110
        '
        Me.Label110.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label110.Location = New System.Drawing.Point(14, 270)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(261, 66)
        Me.Label110.TabIndex = 320
        Me.Label110.Text = "La Configuración del envió de Correos depende del servidor de correo que está uti" & _
            "lizando, para configurar debe conocer los datos del servidor y protocolos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'chkenviar
        '
        Me.chkenviar.AutoSize = True
        Me.chkenviar.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkenviar.Enabled = False
        Me.chkenviar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkenviar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkenviar.Location = New System.Drawing.Point(17, 45)
        Me.chkenviar.Name = "chkenviar"
        Me.chkenviar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkenviar.Size = New System.Drawing.Size(192, 21)
        Me.chkenviar.TabIndex = 316
        Me.chkenviar.Text = "Enviar Información al correo"
        Me.chkenviar.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chksend10)
        Me.GroupBox3.Controls.Add(Me.chksend8)
        Me.GroupBox3.Controls.Add(Me.chksend9)
        Me.GroupBox3.Controls.Add(Me.lbldatosenviasend)
        Me.GroupBox3.Controls.Add(Me.chksend6)
        Me.GroupBox3.Controls.Add(Me.chksend5)
        Me.GroupBox3.Controls.Add(Me.chksend4)
        Me.GroupBox3.Controls.Add(Me.chksend2)
        Me.GroupBox3.Controls.Add(Me.chksend7)
        Me.GroupBox3.Controls.Add(Me.chksend3)
        Me.GroupBox3.Controls.Add(Me.chksend1)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(17, 100)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(260, 167)
        Me.GroupBox3.TabIndex = 319
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Informacón Requerida"
        '
        'chksend10
        '
        Me.chksend10.AutoSize = True
        Me.chksend10.Cursor = System.Windows.Forms.Cursors.Default
        Me.chksend10.Enabled = False
        Me.chksend10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chksend10.ForeColor = System.Drawing.Color.MediumBlue
        Me.chksend10.Location = New System.Drawing.Point(198, 120)
        Me.chksend10.Name = "chksend10"
        Me.chksend10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chksend10.Size = New System.Drawing.Size(90, 19)
        Me.chksend10.TabIndex = 326
        Me.chksend10.Text = "No Definido"
        Me.chksend10.UseVisualStyleBackColor = False
        Me.chksend10.Visible = False
        '
        'chksend8
        '
        Me.chksend8.AutoSize = True
        Me.chksend8.Cursor = System.Windows.Forms.Cursors.Default
        Me.chksend8.Enabled = False
        Me.chksend8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chksend8.ForeColor = System.Drawing.Color.MediumBlue
        Me.chksend8.Location = New System.Drawing.Point(198, 140)
        Me.chksend8.Name = "chksend8"
        Me.chksend8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chksend8.Size = New System.Drawing.Size(90, 19)
        Me.chksend8.TabIndex = 325
        Me.chksend8.Text = "No Definido"
        Me.chksend8.UseVisualStyleBackColor = False
        Me.chksend8.Visible = False
        '
        'chksend9
        '
        Me.chksend9.AutoSize = True
        Me.chksend9.Cursor = System.Windows.Forms.Cursors.Default
        Me.chksend9.Enabled = False
        Me.chksend9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chksend9.ForeColor = System.Drawing.Color.MediumBlue
        Me.chksend9.Location = New System.Drawing.Point(198, 106)
        Me.chksend9.Name = "chksend9"
        Me.chksend9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chksend9.Size = New System.Drawing.Size(90, 19)
        Me.chksend9.TabIndex = 324
        Me.chksend9.Text = "No Definido"
        Me.chksend9.UseVisualStyleBackColor = False
        Me.chksend9.Visible = False
        '
        'lbldatosenviasend
        '
        Me.lbldatosenviasend.AutoSize = True
        Me.lbldatosenviasend.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldatosenviasend.Location = New System.Drawing.Point(183, 142)
        Me.lbldatosenviasend.Name = "lbldatosenviasend"
        Me.lbldatosenviasend.Size = New System.Drawing.Size(78, 17)
        Me.lbldatosenviasend.TabIndex = 323
        Me.lbldatosenviasend.Text = "1000000000"
        Me.lbldatosenviasend.Visible = False
        '
        'chksend6
        '
        Me.chksend6.AutoSize = True
        Me.chksend6.Cursor = System.Windows.Forms.Cursors.Default
        Me.chksend6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chksend6.ForeColor = System.Drawing.Color.MediumBlue
        Me.chksend6.Location = New System.Drawing.Point(20, 120)
        Me.chksend6.Name = "chksend6"
        Me.chksend6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chksend6.Size = New System.Drawing.Size(129, 19)
        Me.chksend6.TabIndex = 322
        Me.chksend6.Text = "Cuentas por Cobrar"
        Me.chksend6.UseVisualStyleBackColor = False
        '
        'chksend5
        '
        Me.chksend5.AutoSize = True
        Me.chksend5.Cursor = System.Windows.Forms.Cursors.Default
        Me.chksend5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chksend5.ForeColor = System.Drawing.Color.MediumBlue
        Me.chksend5.Location = New System.Drawing.Point(20, 100)
        Me.chksend5.Name = "chksend5"
        Me.chksend5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chksend5.Size = New System.Drawing.Size(185, 19)
        Me.chksend5.TabIndex = 321
        Me.chksend5.Text = "Reporte de Ventas por Lugares"
        Me.chksend5.UseVisualStyleBackColor = False
        '
        'chksend4
        '
        Me.chksend4.AutoSize = True
        Me.chksend4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chksend4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chksend4.ForeColor = System.Drawing.Color.MediumBlue
        Me.chksend4.Location = New System.Drawing.Point(20, 80)
        Me.chksend4.Name = "chksend4"
        Me.chksend4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chksend4.Size = New System.Drawing.Size(177, 19)
        Me.chksend4.TabIndex = 320
        Me.chksend4.Text = "Lista de Productos Agotados"
        Me.chksend4.UseVisualStyleBackColor = False
        '
        'chksend2
        '
        Me.chksend2.AutoSize = True
        Me.chksend2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chksend2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chksend2.ForeColor = System.Drawing.Color.MediumBlue
        Me.chksend2.Location = New System.Drawing.Point(20, 40)
        Me.chksend2.Name = "chksend2"
        Me.chksend2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chksend2.Size = New System.Drawing.Size(148, 19)
        Me.chksend2.TabIndex = 319
        Me.chksend2.Text = "Reporte Administrativo"
        Me.chksend2.UseVisualStyleBackColor = False
        '
        'chksend7
        '
        Me.chksend7.AutoSize = True
        Me.chksend7.Cursor = System.Windows.Forms.Cursors.Default
        Me.chksend7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chksend7.ForeColor = System.Drawing.Color.MediumBlue
        Me.chksend7.Location = New System.Drawing.Point(20, 140)
        Me.chksend7.Name = "chksend7"
        Me.chksend7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chksend7.Size = New System.Drawing.Size(140, 19)
        Me.chksend7.TabIndex = 318
        Me.chksend7.Text = "Informe de Seguridad"
        Me.chksend7.UseVisualStyleBackColor = False
        '
        'chksend3
        '
        Me.chksend3.AutoSize = True
        Me.chksend3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chksend3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chksend3.ForeColor = System.Drawing.Color.MediumBlue
        Me.chksend3.Location = New System.Drawing.Point(20, 60)
        Me.chksend3.Name = "chksend3"
        Me.chksend3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chksend3.Size = New System.Drawing.Size(219, 19)
        Me.chksend3.TabIndex = 317
        Me.chksend3.Text = "Reporte de Ventas por departamento"
        Me.chksend3.UseVisualStyleBackColor = False
        '
        'chksend1
        '
        Me.chksend1.AutoSize = True
        Me.chksend1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chksend1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chksend1.ForeColor = System.Drawing.Color.MediumBlue
        Me.chksend1.Location = New System.Drawing.Point(20, 20)
        Me.chksend1.Name = "chksend1"
        Me.chksend1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chksend1.Size = New System.Drawing.Size(169, 19)
        Me.chksend1.TabIndex = 316
        Me.chksend1.Text = "Resumen financiero del día"
        Me.chksend1.UseVisualStyleBackColor = False
        '
        'lblinternet1
        '
        Me.lblinternet1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.lblinternet1.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblinternet1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblinternet1.ForeColor = System.Drawing.Color.White
        Me.lblinternet1.Location = New System.Drawing.Point(0, 0)
        Me.lblinternet1.Name = "lblinternet1"
        Me.lblinternet1.Size = New System.Drawing.Size(756, 20)
        Me.lblinternet1.TabIndex = 314
        Me.lblinternet1.Text = "Opciones de Informes y Correo Electrónico"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label60)
        Me.TabPage7.Controls.Add(Me.TxtApKey)
        Me.TabPage7.Controls.Add(Me.Label148)
        Me.TabPage7.Controls.Add(Me.chkCambioVuelto)
        Me.TabPage7.Controls.Add(Me.Label31)
        Me.TabPage7.Controls.Add(Me.lblnameU)
        Me.TabPage7.Controls.Add(Me.Label75)
        Me.TabPage7.Controls.Add(Me.lblmodifi)
        Me.TabPage7.Controls.Add(Me.Label70)
        Me.TabPage7.Controls.Add(Me.ChkLockventped)
        Me.TabPage7.Controls.Add(Me.ChkCaptahuellamesoneros)
        Me.TabPage7.Controls.Add(Me.chkpediracc)
        Me.TabPage7.Controls.Add(Me.ChkCaptahuella)
        Me.TabPage7.Controls.Add(Me.Label262)
        Me.TabPage7.Controls.Add(Me.chkkeyfctcredit)
        Me.TabPage7.Controls.Add(Me.chkclavecompras)
        Me.TabPage7.Controls.Add(Me.cmbcontrasenaitems)
        Me.TabPage7.Controls.Add(Me.Label218)
        Me.TabPage7.Controls.Add(Me.chkprecierre)
        Me.TabPage7.Controls.Add(Me.Label147)
        Me.TabPage7.Controls.Add(Me.chkservicios)
        Me.TabPage7.Controls.Add(Me.chkenddays)
        Me.TabPage7.Controls.Add(Me.Label65)
        Me.TabPage7.Controls.Add(Me.chkdescuentos)
        Me.TabPage7.Controls.Add(Me.chkexigemoverpto)
        Me.TabPage7.Location = New System.Drawing.Point(4, 24)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(756, 436)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Seguridad"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label60.Location = New System.Drawing.Point(32, 330)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(286, 15)
        Me.Label60.TabIndex = 396
        Me.Label60.Text = "Determina la clave de conexión de las app vinculadas"
        '
        'TxtApKey
        '
        Me.TxtApKey.Enabled = False
        Me.TxtApKey.Location = New System.Drawing.Point(35, 307)
        Me.TxtApKey.MaxLength = 100
        Me.TxtApKey.Name = "TxtApKey"
        Me.TxtApKey.Size = New System.Drawing.Size(295, 23)
        Me.TxtApKey.TabIndex = 395
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label148.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label148.Location = New System.Drawing.Point(19, 287)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(126, 17)
        Me.Label148.TabIndex = 394
        Me.Label148.Text = "Key de App remota"
        '
        'chkCambioVuelto
        '
        Me.chkCambioVuelto.AutoSize = True
        Me.chkCambioVuelto.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCambioVuelto.Enabled = False
        Me.chkCambioVuelto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkCambioVuelto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCambioVuelto.Location = New System.Drawing.Point(34, 210)
        Me.chkCambioVuelto.Name = "chkCambioVuelto"
        Me.chkCambioVuelto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCambioVuelto.Size = New System.Drawing.Size(233, 19)
        Me.chkCambioVuelto.TabIndex = 393
        Me.chkCambioVuelto.Text = "Exigir Contraseña para Cambio / Vuelto"
        Me.chkCambioVuelto.UseVisualStyleBackColor = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label31.ForeColor = System.Drawing.Color.Gray
        Me.Label31.Location = New System.Drawing.Point(402, 277)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(168, 17)
        Me.Label31.TabIndex = 392
        Me.Label31.Text = "Ultimo acceso de cambios"
        '
        'lblnameU
        '
        Me.lblnameU.AutoSize = True
        Me.lblnameU.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnameU.Location = New System.Drawing.Point(566, 328)
        Me.lblnameU.Name = "lblnameU"
        Me.lblnameU.Size = New System.Drawing.Size(58, 17)
        Me.lblnameU.TabIndex = 391
        Me.lblnameU.Text = "Ninguno"
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Gray
        Me.Label75.Location = New System.Drawing.Point(414, 325)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(150, 22)
        Me.Label75.TabIndex = 390
        Me.Label75.Text = "Usuario"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblmodifi
        '
        Me.lblmodifi.AutoSize = True
        Me.lblmodifi.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmodifi.Location = New System.Drawing.Point(566, 306)
        Me.lblmodifi.Name = "lblmodifi"
        Me.lblmodifi.Size = New System.Drawing.Size(31, 17)
        Me.lblmodifi.TabIndex = 389
        Me.lblmodifi.Text = "Hoy"
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Gray
        Me.Label70.Location = New System.Drawing.Point(410, 303)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(150, 22)
        Me.Label70.TabIndex = 388
        Me.Label70.Text = "Ultima modificación"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkLockventped
        '
        Me.ChkLockventped.Enabled = False
        Me.ChkLockventped.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkLockventped.Location = New System.Drawing.Point(35, 230)
        Me.ChkLockventped.Name = "ChkLockventped"
        Me.ChkLockventped.Size = New System.Drawing.Size(295, 35)
        Me.ChkLockventped.TabIndex = 387
        Me.ChkLockventped.Text = "Bloquear y Exigir clave si ocurriese un error al agregar los productos en un pedi" & _
            "do de venta"
        Me.ChkLockventped.UseVisualStyleBackColor = True
        '
        'ChkCaptahuellamesoneros
        '
        Me.ChkCaptahuellamesoneros.AutoSize = True
        Me.ChkCaptahuellamesoneros.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkCaptahuellamesoneros.Enabled = False
        Me.ChkCaptahuellamesoneros.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ChkCaptahuellamesoneros.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkCaptahuellamesoneros.Location = New System.Drawing.Point(418, 136)
        Me.ChkCaptahuellamesoneros.Name = "ChkCaptahuellamesoneros"
        Me.ChkCaptahuellamesoneros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkCaptahuellamesoneros.Size = New System.Drawing.Size(263, 19)
        Me.ChkCaptahuellamesoneros.TabIndex = 385
        Me.ChkCaptahuellamesoneros.Text = "Usar dispositivo capta huella para Mesoneros"
        Me.ChkCaptahuellamesoneros.UseVisualStyleBackColor = False
        '
        'chkpediracc
        '
        Me.chkpediracc.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkpediracc.Enabled = False
        Me.chkpediracc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkpediracc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkpediracc.Location = New System.Drawing.Point(35, 110)
        Me.chkpediracc.Name = "chkpediracc"
        Me.chkpediracc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkpediracc.Size = New System.Drawing.Size(277, 20)
        Me.chkpediracc.TabIndex = 384
        Me.chkpediracc.Text = "Exigir Contraseña para almacenar Pedidos"
        Me.chkpediracc.UseVisualStyleBackColor = False
        '
        'ChkCaptahuella
        '
        Me.ChkCaptahuella.AutoSize = True
        Me.ChkCaptahuella.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkCaptahuella.Enabled = False
        Me.ChkCaptahuella.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ChkCaptahuella.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkCaptahuella.Location = New System.Drawing.Point(418, 111)
        Me.ChkCaptahuella.Name = "ChkCaptahuella"
        Me.ChkCaptahuella.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkCaptahuella.Size = New System.Drawing.Size(296, 19)
        Me.ChkCaptahuella.TabIndex = 383
        Me.ChkCaptahuella.Text = "Usar dispositivo capta huella en reemplazo de clave"
        Me.ChkCaptahuella.UseVisualStyleBackColor = False
        '
        'Label262
        '
        Me.Label262.AutoSize = True
        Me.Label262.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label262.ForeColor = System.Drawing.Color.Gray
        Me.Label262.Location = New System.Drawing.Point(402, 91)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(74, 17)
        Me.Label262.TabIndex = 382
        Me.Label262.Text = "Biometrica"
        '
        'chkkeyfctcredit
        '
        Me.chkkeyfctcredit.AutoSize = True
        Me.chkkeyfctcredit.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkkeyfctcredit.Enabled = False
        Me.chkkeyfctcredit.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkkeyfctcredit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkkeyfctcredit.Location = New System.Drawing.Point(35, 170)
        Me.chkkeyfctcredit.Name = "chkkeyfctcredit"
        Me.chkkeyfctcredit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkkeyfctcredit.Size = New System.Drawing.Size(238, 19)
        Me.chkkeyfctcredit.TabIndex = 381
        Me.chkkeyfctcredit.Text = "Exigir Contraseña para facturar a Crédito"
        Me.chkkeyfctcredit.UseVisualStyleBackColor = False
        '
        'chkclavecompras
        '
        Me.chkclavecompras.AutoSize = True
        Me.chkclavecompras.Enabled = False
        Me.chkclavecompras.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkclavecompras.Location = New System.Drawing.Point(35, 190)
        Me.chkclavecompras.Name = "chkclavecompras"
        Me.chkclavecompras.Size = New System.Drawing.Size(232, 19)
        Me.chkclavecompras.TabIndex = 380
        Me.chkclavecompras.Text = "Exigir Contraseña para aplicar Compras"
        Me.chkclavecompras.UseVisualStyleBackColor = True
        '
        'cmbcontrasenaitems
        '
        Me.cmbcontrasenaitems.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbcontrasenaitems.Enabled = False
        Me.cmbcontrasenaitems.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmbcontrasenaitems.FormattingEnabled = True
        Me.cmbcontrasenaitems.Location = New System.Drawing.Point(418, 54)
        Me.cmbcontrasenaitems.Name = "cmbcontrasenaitems"
        Me.cmbcontrasenaitems.Size = New System.Drawing.Size(295, 23)
        Me.cmbcontrasenaitems.TabIndex = 379
        '
        'Label218
        '
        Me.Label218.AutoSize = True
        Me.Label218.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label218.ForeColor = System.Drawing.Color.Gray
        Me.Label218.Location = New System.Drawing.Point(402, 30)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(233, 17)
        Me.Label218.TabIndex = 378
        Me.Label218.Text = "Devoluciones de Items desde Ventas"
        '
        'chkprecierre
        '
        Me.chkprecierre.AutoSize = True
        Me.chkprecierre.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkprecierre.Enabled = False
        Me.chkprecierre.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkprecierre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkprecierre.Location = New System.Drawing.Point(35, 150)
        Me.chkprecierre.Name = "chkprecierre"
        Me.chkprecierre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkprecierre.Size = New System.Drawing.Size(279, 19)
        Me.chkprecierre.TabIndex = 377
        Me.chkprecierre.Text = "Exigir Contraseña para Re-Imprimir Pre-Facturas"
        Me.chkprecierre.UseVisualStyleBackColor = False
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label147.ForeColor = System.Drawing.Color.Gray
        Me.Label147.Location = New System.Drawing.Point(19, 30)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(156, 17)
        Me.Label147.TabIndex = 373
        Me.Label147.Text = "Operadores y Seguridad"
        '
        'chkservicios
        '
        Me.chkservicios.AutoSize = True
        Me.chkservicios.Enabled = False
        Me.chkservicios.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkservicios.Location = New System.Drawing.Point(35, 90)
        Me.chkservicios.Name = "chkservicios"
        Me.chkservicios.Size = New System.Drawing.Size(287, 19)
        Me.chkservicios.TabIndex = 342
        Me.chkservicios.Text = "Desactivar la Función de Producto Extra en Ventas"
        Me.chkservicios.UseVisualStyleBackColor = True
        '
        'chkenddays
        '
        Me.chkenddays.AutoSize = True
        Me.chkenddays.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkenddays.Enabled = False
        Me.chkenddays.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkenddays.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkenddays.Location = New System.Drawing.Point(35, 70)
        Me.chkenddays.Name = "chkenddays"
        Me.chkenddays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkenddays.Size = New System.Drawing.Size(220, 19)
        Me.chkenddays.TabIndex = 334
        Me.chkenddays.Text = "Exigir Contraseña para Finalizar el día"
        Me.chkenddays.UseVisualStyleBackColor = False
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label65.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label65.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label65.ForeColor = System.Drawing.Color.White
        Me.Label65.Location = New System.Drawing.Point(3, 3)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(750, 20)
        Me.Label65.TabIndex = 333
        Me.Label65.Text = "Parametros de Seguridad"
        '
        'chkdescuentos
        '
        Me.chkdescuentos.AutoSize = True
        Me.chkdescuentos.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkdescuentos.Enabled = False
        Me.chkdescuentos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkdescuentos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkdescuentos.Location = New System.Drawing.Point(35, 50)
        Me.chkdescuentos.Name = "chkdescuentos"
        Me.chkdescuentos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkdescuentos.Size = New System.Drawing.Size(246, 19)
        Me.chkdescuentos.TabIndex = 323
        Me.chkdescuentos.Text = "Exigir Contraseña para realizar descuentos"
        Me.chkdescuentos.UseVisualStyleBackColor = False
        '
        'chkexigemoverpto
        '
        Me.chkexigemoverpto.AutoSize = True
        Me.chkexigemoverpto.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkexigemoverpto.Enabled = False
        Me.chkexigemoverpto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkexigemoverpto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkexigemoverpto.Location = New System.Drawing.Point(35, 130)
        Me.chkexigemoverpto.Name = "chkexigemoverpto"
        Me.chkexigemoverpto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkexigemoverpto.Size = New System.Drawing.Size(333, 19)
        Me.chkexigemoverpto.TabIndex = 345
        Me.chkexigemoverpto.Text = "Exigir Contraseña para Cambiar o Fusionar  mesas o barras"
        Me.chkexigemoverpto.UseVisualStyleBackColor = False
        '
        'TabPage15
        '
        Me.TabPage15.AutoScroll = True
        Me.TabPage15.Controls.Add(Me.GroupBox13)
        Me.TabPage15.Controls.Add(Me.GroupBox11)
        Me.TabPage15.Controls.Add(Me.GroupBox10)
        Me.TabPage15.Controls.Add(Me.GroupBox9)
        Me.TabPage15.Controls.Add(Me.GroupBox7)
        Me.TabPage15.Controls.Add(Me.GroupBox5)
        Me.TabPage15.Controls.Add(Me.GroupBox4)
        Me.TabPage15.Controls.Add(Me.Label168)
        Me.TabPage15.Location = New System.Drawing.Point(4, 24)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage15.Size = New System.Drawing.Size(756, 436)
        Me.TabPage15.TabIndex = 12
        Me.TabPage15.Text = "Módulos"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label308)
        Me.GroupBox13.Controls.Add(Me.ChkSmsCheck)
        Me.GroupBox13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(7, 315)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(345, 85)
        Me.GroupBox13.TabIndex = 375
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Notficaciones por SMS"
        '
        'Label308
        '
        Me.Label308.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label308.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label308.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label308.Location = New System.Drawing.Point(3, 48)
        Me.Label308.Name = "Label308"
        Me.Label308.Size = New System.Drawing.Size(339, 34)
        Me.Label308.TabIndex = 348
        Me.Label308.Text = "Habilita funciones para el envio masivo de SMS (Estas opciones requieren de un se" & _
            "rvicio de SMS contratado)"
        '
        'ChkSmsCheck
        '
        Me.ChkSmsCheck.AutoSize = True
        Me.ChkSmsCheck.Enabled = False
        Me.ChkSmsCheck.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.ChkSmsCheck.Location = New System.Drawing.Point(8, 24)
        Me.ChkSmsCheck.Name = "ChkSmsCheck"
        Me.ChkSmsCheck.Size = New System.Drawing.Size(174, 21)
        Me.ChkSmsCheck.TabIndex = 333
        Me.ChkSmsCheck.Text = "Habilitar Servicio de SMS"
        Me.ChkSmsCheck.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label33)
        Me.GroupBox11.Controls.Add(Me.chktiendavirtual)
        Me.GroupBox11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(9, 224)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(345, 85)
        Me.GroupBox11.TabIndex = 374
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Tienda Virtual Web"
        '
        'Label33
        '
        Me.Label33.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(3, 48)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(339, 34)
        Me.Label33.TabIndex = 348
        Me.Label33.Text = "Habilita las funciones para compartir información contra un servicio de hosting"
        '
        'chktiendavirtual
        '
        Me.chktiendavirtual.AutoSize = True
        Me.chktiendavirtual.Enabled = False
        Me.chktiendavirtual.Location = New System.Drawing.Point(16, 27)
        Me.chktiendavirtual.Name = "chktiendavirtual"
        Me.chktiendavirtual.Size = New System.Drawing.Size(173, 21)
        Me.chktiendavirtual.TabIndex = 339
        Me.chktiendavirtual.Text = "Habilitar Tienda Virtual"
        Me.chktiendavirtual.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label57)
        Me.GroupBox10.Controls.Add(Me.chkparkingctrl)
        Me.GroupBox10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(9, 138)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(345, 85)
        Me.GroupBox10.TabIndex = 373
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Parking Control"
        '
        'Label57
        '
        Me.Label57.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label57.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label57.Location = New System.Drawing.Point(3, 48)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(339, 34)
        Me.Label57.TabIndex = 348
        Me.Label57.Text = "Habilita funciones para el control de estacionamiento"
        '
        'chkparkingctrl
        '
        Me.chkparkingctrl.AutoSize = True
        Me.chkparkingctrl.Enabled = False
        Me.chkparkingctrl.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.chkparkingctrl.Location = New System.Drawing.Point(8, 24)
        Me.chkparkingctrl.Name = "chkparkingctrl"
        Me.chkparkingctrl.Size = New System.Drawing.Size(170, 21)
        Me.chkparkingctrl.TabIndex = 333
        Me.chkparkingctrl.Text = "Habilitar Parking Control"
        Me.chkparkingctrl.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label58)
        Me.GroupBox9.Controls.Add(Me.chklicores)
        Me.GroupBox9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(357, 224)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(345, 85)
        Me.GroupBox9.TabIndex = 372
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Licores"
        '
        'Label58
        '
        Me.Label58.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label58.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label58.Location = New System.Drawing.Point(3, 48)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(339, 34)
        Me.Label58.TabIndex = 348
        Me.Label58.Text = "Habilita las caracteristicas para soporte de licores."
        '
        'chklicores
        '
        Me.chklicores.AutoSize = True
        Me.chklicores.Enabled = False
        Me.chklicores.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.chklicores.Location = New System.Drawing.Point(16, 24)
        Me.chklicores.Name = "chklicores"
        Me.chklicores.Size = New System.Drawing.Size(189, 21)
        Me.chklicores.TabIndex = 336
        Me.chklicores.Text = "Habilitar módulo de Licores"
        Me.chklicores.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label166)
        Me.GroupBox7.Controls.Add(Me.chkvpos)
        Me.GroupBox7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(357, 138)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(345, 85)
        Me.GroupBox7.TabIndex = 371
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Merchant Server"
        '
        'Label166
        '
        Me.Label166.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label166.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label166.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label166.Location = New System.Drawing.Point(3, 60)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(339, 22)
        Me.Label166.TabIndex = 348
        Me.Label166.Text = "Habilita la integración de Merchant Sever y sus funciones"
        '
        'chkvpos
        '
        Me.chkvpos.AutoSize = True
        Me.chkvpos.Enabled = False
        Me.chkvpos.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.chkvpos.Location = New System.Drawing.Point(16, 27)
        Me.chkvpos.Name = "chkvpos"
        Me.chkvpos.Size = New System.Drawing.Size(321, 21)
        Me.chkvpos.TabIndex = 326
        Me.chkvpos.Text = "Permitir Integración con Servicios Merchant Server"
        Me.chkvpos.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cmbfiliales)
        Me.GroupBox5.Controls.Add(Me.Label216)
        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(358, 24)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(347, 108)
        Me.GroupBox5.TabIndex = 369
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Empresas Filiales"
        '
        'cmbfiliales
        '
        Me.cmbfiliales.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbfiliales.Enabled = False
        Me.cmbfiliales.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmbfiliales.FormattingEnabled = True
        Me.cmbfiliales.Location = New System.Drawing.Point(15, 24)
        Me.cmbfiliales.Name = "cmbfiliales"
        Me.cmbfiliales.Size = New System.Drawing.Size(322, 23)
        Me.cmbfiliales.TabIndex = 361
        '
        'Label216
        '
        Me.Label216.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label216.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label216.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label216.Location = New System.Drawing.Point(3, 50)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(341, 55)
        Me.Label216.TabIndex = 348
        Me.Label216.Text = "Activa el Modulo de Empresas filiales, permitiendo replicación para duplicar camb" & _
            "ios locales en las filiales vinculadas, y la no replicación solo para consultas " & _
            "sin duplicar cambios"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CmbSucursales)
        Me.GroupBox4.Controls.Add(Me.Label217)
        Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(7, 24)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(345, 108)
        Me.GroupBox4.TabIndex = 367
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Sucursales"
        '
        'CmbSucursales
        '
        Me.CmbSucursales.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSucursales.Enabled = False
        Me.CmbSucursales.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CmbSucursales.FormattingEnabled = True
        Me.CmbSucursales.Location = New System.Drawing.Point(16, 24)
        Me.CmbSucursales.Name = "CmbSucursales"
        Me.CmbSucursales.Size = New System.Drawing.Size(315, 23)
        Me.CmbSucursales.TabIndex = 361
        '
        'Label217
        '
        Me.Label217.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label217.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label217.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label217.Location = New System.Drawing.Point(3, 50)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(339, 55)
        Me.Label217.TabIndex = 348
    End Sub
End Class
