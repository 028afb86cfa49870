Partial Class setup
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Me.pnloptnouse.Controls.Add(Me.chl42)
        Me.pnloptnouse.Controls.Add(Me.chl41)
        Me.pnloptnouse.Controls.Add(Me.chl40)
        Me.pnloptnouse.Controls.Add(Me.chl39)
        Me.pnloptnouse.Controls.Add(Me.chl38)
        Me.pnloptnouse.Controls.Add(Me.chl37)
        Me.pnloptnouse.Controls.Add(Me.chl36)
        Me.pnloptnouse.Controls.Add(Me.chl35)
        Me.pnloptnouse.Controls.Add(Me.chl34)
        Me.pnloptnouse.Controls.Add(Me.chl33)
        Me.pnloptnouse.Controls.Add(Me.chl32)
        Me.pnloptnouse.Controls.Add(Me.chl31)
        Me.pnloptnouse.Controls.Add(Me.chl30)
        Me.pnloptnouse.Controls.Add(Me.chl29)
        Me.pnloptnouse.Controls.Add(Me.chl28)
        Me.pnloptnouse.Controls.Add(Me.chl27)
        Me.pnloptnouse.Controls.Add(Me.chl26)
        Me.pnloptnouse.Controls.Add(Me.chl25)
        Me.pnloptnouse.Controls.Add(Me.chl24)
        Me.pnloptnouse.Controls.Add(Me.chl23)
        Me.pnloptnouse.Controls.Add(Me.chl22)
        Me.pnloptnouse.Controls.Add(Me.chl21)
        Me.pnloptnouse.Controls.Add(Me.chl20)
        Me.pnloptnouse.Controls.Add(Me.chl19)
        Me.pnloptnouse.Controls.Add(Me.chl49)
        Me.pnloptnouse.Controls.Add(Me.chl48)
        Me.pnloptnouse.Controls.Add(Me.Label227)
        Me.pnloptnouse.Controls.Add(Me.chl50)
        Me.pnloptnouse.Controls.Add(Me.chl47)
        Me.pnloptnouse.Controls.Add(Me.Label228)
        Me.pnloptnouse.Controls.Add(Me.chl18)
        Me.pnloptnouse.Controls.Add(Me.chl17)
        Me.pnloptnouse.Controls.Add(Me.Label229)
        Me.pnloptnouse.Controls.Add(Me.chl16)
        Me.pnloptnouse.Controls.Add(Me.chl15)
        Me.pnloptnouse.Controls.Add(Me.Label230)
        Me.pnloptnouse.Controls.Add(Me.chl14)
        Me.pnloptnouse.Controls.Add(Me.chl13)
        Me.pnloptnouse.Controls.Add(Me.chl12)
        Me.pnloptnouse.Controls.Add(Me.Label231)
        Me.pnloptnouse.Controls.Add(Me.chl11)
        Me.pnloptnouse.Controls.Add(Me.chl7)
        Me.pnloptnouse.Controls.Add(Me.chl10)
        Me.pnloptnouse.Controls.Add(Me.chl9)
        Me.pnloptnouse.Controls.Add(Me.chl8)
        Me.pnloptnouse.Controls.Add(Me.chl6)
        Me.pnloptnouse.Controls.Add(Me.chl5)
        Me.pnloptnouse.Controls.Add(Me.Label232)
        Me.pnloptnouse.Controls.Add(Me.chl4)
        Me.pnloptnouse.Controls.Add(Me.chl3)
        Me.pnloptnouse.Controls.Add(Me.chl2)
        Me.pnloptnouse.Controls.Add(Me.chl1)
        Me.pnloptnouse.Controls.Add(Me.Label233)
        Me.pnloptnouse.Enabled = False
        Me.pnloptnouse.Location = New System.Drawing.Point(6, 28)
        Me.pnloptnouse.Name = "pnloptnouse"
        Me.pnloptnouse.Size = New System.Drawing.Size(726, 322)
        Me.pnloptnouse.TabIndex = 334
        '
        'Chl63e
        '
        Me.Chl63e.AutoSize = True
        Me.Chl63e.Checked = True
        Me.Chl63e.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chl63e.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chl63e.Location = New System.Drawing.Point(29, 624)
        Me.Chl63e.Name = "Chl63e"
        Me.Chl63e.Size = New System.Drawing.Size(82, 19)
        Me.Chl63e.TabIndex = 402
        Me.Chl63e.Text = "Auto Pago"
        Me.Chl63e.UseVisualStyleBackColor = True
        '
        'Chl51e
        '
        Me.Chl51e.AutoSize = True
        Me.Chl51e.Checked = True
        Me.Chl51e.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chl51e.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chl51e.Location = New System.Drawing.Point(519, 500)
        Me.Chl51e.Name = "Chl51e"
        Me.Chl51e.Size = New System.Drawing.Size(126, 19)
        Me.Chl51e.TabIndex = 401
        Me.Chl51e.Text = "Reporte de Egresos"
        Me.Chl51e.UseVisualStyleBackColor = True
        '
        'chl50e
        '
        Me.chl50e.AutoSize = True
        Me.chl50e.Checked = True
        Me.chl50e.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl50e.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl50e.Location = New System.Drawing.Point(268, 500)
        Me.chl50e.Name = "chl50e"
        Me.chl50e.Size = New System.Drawing.Size(125, 19)
        Me.chl50e.TabIndex = 400
        Me.chl50e.Text = "Reporte Financiero"
        Me.chl50e.UseVisualStyleBackColor = True
        '
        'Label221
        '
        Me.Label221.BackColor = System.Drawing.Color.Gray
        Me.Label221.Location = New System.Drawing.Point(14, 520)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(680, 2)
        Me.Label221.TabIndex = 396
        '
        'Label222
        '
        Me.Label222.BackColor = System.Drawing.Color.Gray
        Me.Label222.Location = New System.Drawing.Point(14, 457)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(680, 2)
        Me.Label222.TabIndex = 395
        '
        'Label223
        '
        Me.Label223.BackColor = System.Drawing.Color.Gray
        Me.Label223.Location = New System.Drawing.Point(14, 233)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(680, 2)
        Me.Label223.TabIndex = 394
        '
        'Label224
        '
        Me.Label224.BackColor = System.Drawing.Color.Gray
        Me.Label224.Location = New System.Drawing.Point(14, 191)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(680, 2)
        Me.Label224.TabIndex = 393
        '
        'Label225
        '
        Me.Label225.BackColor = System.Drawing.Color.Gray
        Me.Label225.Location = New System.Drawing.Point(14, 149)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(680, 2)
        Me.Label225.TabIndex = 392
        '
        'Label226
        '
        Me.Label226.BackColor = System.Drawing.Color.Gray
        Me.Label226.Location = New System.Drawing.Point(12, 64)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(680, 2)
        Me.Label226.TabIndex = 391
        '
        'chl62
        '
        Me.chl62.AutoSize = True
        Me.chl62.Checked = True
        Me.chl62.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl62.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl62.Location = New System.Drawing.Point(518, 604)
        Me.chl62.Name = "chl62"
        Me.chl62.Size = New System.Drawing.Size(134, 19)
        Me.chl62.TabIndex = 389
        Me.chl62.Text = "Funciones Merchant"
        Me.chl62.UseVisualStyleBackColor = True
        '
        'chl61
        '
        Me.chl61.AutoSize = True
        Me.chl61.Checked = True
        Me.chl61.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl61.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl61.Location = New System.Drawing.Point(268, 604)
        Me.chl61.Name = "chl61"
        Me.chl61.Size = New System.Drawing.Size(134, 19)
        Me.chl61.TabIndex = 388
        Me.chl61.Text = "Otras integraciones"
        Me.chl61.UseVisualStyleBackColor = True
        '
        'chl59
        '
        Me.chl59.AutoSize = True
        Me.chl59.Checked = True
        Me.chl59.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl59.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl59.Location = New System.Drawing.Point(518, 584)
        Me.chl59.Name = "chl59"
        Me.chl59.Size = New System.Drawing.Size(147, 19)
        Me.chl59.TabIndex = 387
        Me.chl59.Text = "Cupones de descuento"
        Me.chl59.UseVisualStyleBackColor = True
        '
        'chl58
        '
        Me.chl58.AutoSize = True
        Me.chl58.Checked = True
        Me.chl58.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl58.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl58.Location = New System.Drawing.Point(268, 584)
        Me.chl58.Name = "chl58"
        Me.chl58.Size = New System.Drawing.Size(148, 19)
        Me.chl58.TabIndex = 386
        Me.chl58.Text = "Publicidad por pantalla"
        Me.chl58.UseVisualStyleBackColor = True
        '
        'chl60
        '
        Me.chl60.AutoSize = True
        Me.chl60.Checked = True
        Me.chl60.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl60.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl60.Location = New System.Drawing.Point(29, 604)
        Me.chl60.Name = "chl60"
        Me.chl60.Size = New System.Drawing.Size(171, 19)
        Me.chl60.TabIndex = 385
        Me.chl60.Text = "Pantalla de comandas y or.."
        Me.chl60.UseVisualStyleBackColor = True
        '
        'chl57
        '
        Me.chl57.AutoSize = True
        Me.chl57.Checked = True
        Me.chl57.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl57.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl57.Location = New System.Drawing.Point(29, 584)
        Me.chl57.Name = "chl57"
        Me.chl57.Size = New System.Drawing.Size(148, 19)
        Me.chl57.TabIndex = 384
        Me.chl57.Text = "Notificaciones y alertas"
        Me.chl57.UseVisualStyleBackColor = True
        '
        'chl56
        '
        Me.chl56.AutoSize = True
        Me.chl56.Checked = True
        Me.chl56.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl56.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl56.Location = New System.Drawing.Point(518, 564)
        Me.chl56.Name = "chl56"
        Me.chl56.Size = New System.Drawing.Size(131, 19)
        Me.chl56.TabIndex = 383
        Me.chl56.Text = "Colocar recodatorio"
        Me.chl56.UseVisualStyleBackColor = True
        '
        'chl55
        '
        Me.chl55.AutoSize = True
        Me.chl55.Checked = True
        Me.chl55.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl55.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl55.Location = New System.Drawing.Point(268, 564)
        Me.chl55.Name = "chl55"
        Me.chl55.Size = New System.Drawing.Size(183, 19)
        Me.chl55.TabIndex = 382
        Me.chl55.Text = "Etiquetas de Código de barras"
        Me.chl55.UseVisualStyleBackColor = True
        '
        'chl53
        '
        Me.chl53.AutoSize = True
        Me.chl53.Checked = True
        Me.chl53.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl53.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl53.Location = New System.Drawing.Point(518, 544)
        Me.chl53.Name = "chl53"
        Me.chl53.Size = New System.Drawing.Size(142, 19)
        Me.chl53.TabIndex = 381
        Me.chl53.Text = "Consulta de precios ..."
        Me.chl53.UseVisualStyleBackColor = True
        '
        'chl52
        '
        Me.chl52.AutoSize = True
        Me.chl52.Checked = True
        Me.chl52.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl52.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl52.Location = New System.Drawing.Point(268, 544)
        Me.chl52.Name = "chl52"
        Me.chl52.Size = New System.Drawing.Size(117, 19)
        Me.chl52.TabIndex = 380
        Me.chl52.Text = "Bancos y cuentas"
        Me.chl52.UseVisualStyleBackColor = True
        '
        'chl54
        '
        Me.chl54.AutoSize = True
        Me.chl54.Checked = True
        Me.chl54.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl54.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl54.Location = New System.Drawing.Point(29, 564)
        Me.chl54.Name = "chl54"
        Me.chl54.Size = New System.Drawing.Size(95, 19)
        Me.chl54.TabIndex = 379
        Me.chl54.Text = "Enviar correo"
        Me.chl54.UseVisualStyleBackColor = True
        '
        'chl51
        '
        Me.chl51.AutoSize = True
        Me.chl51.Checked = True
        Me.chl51.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl51.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl51.Location = New System.Drawing.Point(29, 544)
        Me.chl51.Name = "chl51"
        Me.chl51.Size = New System.Drawing.Size(89, 19)
        Me.chl51.TabIndex = 378
        Me.chl51.Text = "Calculadora"
        Me.chl51.UseVisualStyleBackColor = True
        '
        'chl46
        '
        Me.chl46.AutoSize = True
        Me.chl46.Checked = True
        Me.chl46.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl46.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl46.Location = New System.Drawing.Point(518, 437)
        Me.chl46.Name = "chl46"
        Me.chl46.Size = New System.Drawing.Size(147, 19)
        Me.chl46.TabIndex = 377
        Me.chl46.Text = "Enviar datos a balanzas"
        Me.chl46.UseVisualStyleBackColor = True
        '
        'chl45
        '
        Me.chl45.AutoSize = True
        Me.chl45.Checked = True
        Me.chl45.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl45.Enabled = False
        Me.chl45.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl45.Location = New System.Drawing.Point(268, 437)
        Me.chl45.Name = "chl45"
        Me.chl45.Size = New System.Drawing.Size(98, 19)
        Me.chl45.TabIndex = 376
        Me.chl45.Text = "Tienda virtual"
        Me.chl45.UseVisualStyleBackColor = True
        '
        'chl44
        '
        Me.chl44.AutoSize = True
        Me.chl44.Checked = True
        Me.chl44.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl44.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl44.Location = New System.Drawing.Point(29, 437)
        Me.chl44.Name = "chl44"
        Me.chl44.Size = New System.Drawing.Size(146, 19)
        Me.chl44.TabIndex = 375
        Me.chl44.Text = "Definir Tasa de cambio"
        Me.chl44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chl44.UseVisualStyleBackColor = True
        '
        'chl43
        '
        Me.chl43.AutoSize = True
        Me.chl43.Checked = True
        Me.chl43.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl43.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl43.Location = New System.Drawing.Point(518, 417)
        Me.chl43.Name = "chl43"
        Me.chl43.Size = New System.Drawing.Size(156, 19)
        Me.chl43.TabIndex = 374
        Me.chl43.Text = "Importar base de datos..."
        Me.chl43.UseVisualStyleBackColor = True
        '
        'chl42
        '
        Me.chl42.AutoSize = True
        Me.chl42.Checked = True
        Me.chl42.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl42.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl42.Location = New System.Drawing.Point(268, 417)
        Me.chl42.Name = "chl42"
        Me.chl42.Size = New System.Drawing.Size(164, 19)
        Me.chl42.TabIndex = 373
        Me.chl42.Text = "Funciones avanzadas bas.."
        Me.chl42.UseVisualStyleBackColor = True
        '
        'chl41
        '
        Me.chl41.AutoSize = True
        Me.chl41.Checked = True
        Me.chl41.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl41.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl41.Location = New System.Drawing.Point(29, 417)
        Me.chl41.Name = "chl41"
        Me.chl41.Size = New System.Drawing.Size(121, 19)
        Me.chl41.TabIndex = 372
        Me.chl41.Text = "Datos del Servidor"
        Me.chl41.UseVisualStyleBackColor = True
        '
        'chl40
        '
        Me.chl40.AutoSize = True
        Me.chl40.Checked = True
        Me.chl40.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl40.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl40.Location = New System.Drawing.Point(518, 397)
        Me.chl40.Name = "chl40"
        Me.chl40.Size = New System.Drawing.Size(129, 19)
        Me.chl40.TabIndex = 371
        Me.chl40.Text = "Copia de Seguridad"
        Me.chl40.UseVisualStyleBackColor = True
        '
        'chl39
        '
        Me.chl39.AutoSize = True
        Me.chl39.Checked = True
        Me.chl39.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl39.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl39.Location = New System.Drawing.Point(268, 397)
        Me.chl39.Name = "chl39"
        Me.chl39.Size = New System.Drawing.Size(81, 19)
        Me.chl39.TabIndex = 370
        Me.chl39.Text = "Sucursales"
        Me.chl39.UseVisualStyleBackColor = True
        '
        'chl38
        '
        Me.chl38.AutoSize = True
        Me.chl38.Checked = True
        Me.chl38.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl38.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl38.Location = New System.Drawing.Point(29, 397)
        Me.chl38.Name = "chl38"
        Me.chl38.Size = New System.Drawing.Size(145, 19)
        Me.chl38.TabIndex = 369
        Me.chl38.Text = "Selección de empresas"
        Me.chl38.UseVisualStyleBackColor = True
        '
        'chl37
        '
        Me.chl37.AutoSize = True
        Me.chl37.Checked = True
        Me.chl37.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl37.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl37.Location = New System.Drawing.Point(518, 377)
        Me.chl37.Name = "chl37"
        Me.chl37.Size = New System.Drawing.Size(71, 19)
        Me.chl37.TabIndex = 368
        Me.chl37.Text = "Usuarios"
        Me.chl37.UseVisualStyleBackColor = True
        '
        'chl36
        '
        Me.chl36.AutoSize = True
        Me.chl36.Checked = True
        Me.chl36.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl36.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl36.Location = New System.Drawing.Point(268, 377)
        Me.chl36.Name = "chl36"
        Me.chl36.Size = New System.Drawing.Size(58, 19)
        Me.chl36.TabIndex = 367
        Me.chl36.Text = "Libros"
        Me.chl36.UseVisualStyleBackColor = True
        '
        'chl35
        '
        Me.chl35.AutoSize = True
        Me.chl35.Checked = True
        Me.chl35.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl35.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl35.Location = New System.Drawing.Point(29, 377)
        Me.chl35.Name = "chl35"
        Me.chl35.Size = New System.Drawing.Size(95, 19)
        Me.chl35.TabIndex = 366
        Me.chl35.Text = "Retenciones"
        Me.chl35.UseVisualStyleBackColor = True
        '
        'chl34
        '
        Me.chl34.AutoSize = True
        Me.chl34.Checked = True
        Me.chl34.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl34.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl34.Location = New System.Drawing.Point(518, 357)
        Me.chl34.Name = "chl34"
        Me.chl34.Size = New System.Drawing.Size(84, 19)
        Me.chl34.TabIndex = 365
        Me.chl34.Text = "Empleados"
        Me.chl34.UseVisualStyleBackColor = True
        '
        'chl33
        '
        Me.chl33.AutoSize = True
        Me.chl33.Checked = True
        Me.chl33.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl33.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl33.Location = New System.Drawing.Point(268, 357)
        Me.chl33.Name = "chl33"
        Me.chl33.Size = New System.Drawing.Size(84, 19)
        Me.chl33.TabIndex = 364
        Me.chl33.Text = "Mesoneros"
        Me.chl33.UseVisualStyleBackColor = True
        '
        'chl32
        '
        Me.chl32.AutoSize = True
        Me.chl32.Checked = True
        Me.chl32.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl32.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl32.Location = New System.Drawing.Point(29, 357)
        Me.chl32.Name = "chl32"
        Me.chl32.Size = New System.Drawing.Size(91, 19)
        Me.chl32.TabIndex = 363
        Me.chl32.Text = "Proveedores"
        Me.chl32.UseVisualStyleBackColor = True
        '
        'chl31
        '
        Me.chl31.AutoSize = True
        Me.chl31.Checked = True
        Me.chl31.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl31.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl31.Location = New System.Drawing.Point(518, 337)
        Me.chl31.Name = "chl31"
        Me.chl31.Size = New System.Drawing.Size(130, 19)
        Me.chl31.TabIndex = 362
        Me.chl31.Text = "Equipo y mobiliario"
        Me.chl31.UseVisualStyleBackColor = True
        '
        'chl30
        '
        Me.chl30.AutoSize = True
        Me.chl30.Checked = True
        Me.chl30.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl30.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl30.Location = New System.Drawing.Point(268, 337)
        Me.chl30.Name = "chl30"
        Me.chl30.Size = New System.Drawing.Size(130, 19)
        Me.chl30.TabIndex = 361
        Me.chl30.Text = "Ordenes de Servicio"
        Me.chl30.UseVisualStyleBackColor = True
        '
        'chl29
        '
        Me.chl29.AutoSize = True
        Me.chl29.Checked = True
        Me.chl29.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl29.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl29.Location = New System.Drawing.Point(29, 337)
        Me.chl29.Name = "chl29"
        Me.chl29.Size = New System.Drawing.Size(181, 19)
        Me.chl29.TabIndex = 360
        Me.chl29.Text = "Compra de Gastos y Servicios"
        Me.chl29.UseVisualStyleBackColor = True
        '
        'chl28
        '
        Me.chl28.AutoSize = True
        Me.chl28.Checked = True
        Me.chl28.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl28.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl28.Location = New System.Drawing.Point(518, 317)
        Me.chl28.Name = "chl28"
        Me.chl28.Size = New System.Drawing.Size(143, 19)
        Me.chl28.TabIndex = 359
        Me.chl28.Text = "Inventario de servicios"
        Me.chl28.UseVisualStyleBackColor = True
        '
        'chl27
        '
        Me.chl27.AutoSize = True
        Me.chl27.Checked = True
        Me.chl27.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl27.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl27.Location = New System.Drawing.Point(268, 317)
        Me.chl27.Name = "chl27"
        Me.chl27.Size = New System.Drawing.Size(153, 19)
        Me.chl27.TabIndex = 358
        Me.chl27.Text = "Procesos de producción"
        Me.chl27.UseVisualStyleBackColor = True
        '
        'chl26
        '
        Me.chl26.AutoSize = True
        Me.chl26.Checked = True
        Me.chl26.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl26.Location = New System.Drawing.Point(29, 317)
        Me.chl26.Name = "chl26"
        Me.chl26.Size = New System.Drawing.Size(130, 19)
        Me.chl26.TabIndex = 357
        Me.chl26.Text = "Trasladar productos"
        Me.chl26.UseVisualStyleBackColor = True
        '
        'chl25
        '
        Me.chl25.AutoSize = True
        Me.chl25.Checked = True
        Me.chl25.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl25.Location = New System.Drawing.Point(518, 297)
        Me.chl25.Name = "chl25"
        Me.chl25.Size = New System.Drawing.Size(120, 19)
        Me.chl25.TabIndex = 356
        Me.chl25.Text = "Ajustar productos"
        Me.chl25.UseVisualStyleBackColor = True
        '
        'chl24
        '
        Me.chl24.AutoSize = True
        Me.chl24.Checked = True
        Me.chl24.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl24.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl24.Location = New System.Drawing.Point(268, 297)
        Me.chl24.Name = "chl24"
        Me.chl24.Size = New System.Drawing.Size(155, 19)
        Me.chl24.TabIndex = 355
        Me.chl24.Text = "Recepción de mercancia"
        Me.chl24.UseVisualStyleBackColor = True
        '
        'chl23
        '
        Me.chl23.AutoSize = True
        Me.chl23.Checked = True
        Me.chl23.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl23.Location = New System.Drawing.Point(29, 297)
        Me.chl23.Name = "chl23"
        Me.chl23.Size = New System.Drawing.Size(119, 19)
        Me.chl23.TabIndex = 354
        Me.chl23.Text = "Orden de compra"
        Me.chl23.UseVisualStyleBackColor = True
        '
        'chl22
        '
        Me.chl22.AutoSize = True
        Me.chl22.Checked = True
        Me.chl22.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl22.Location = New System.Drawing.Point(518, 277)
        Me.chl22.Name = "chl22"
        Me.chl22.Size = New System.Drawing.Size(74, 19)
        Me.chl22.TabIndex = 353
        Me.chl22.Text = "Compras"
        Me.chl22.UseVisualStyleBackColor = True
        '
        'chl21
        '
        Me.chl21.AutoSize = True
        Me.chl21.Checked = True
        Me.chl21.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl21.Location = New System.Drawing.Point(268, 277)
        Me.chl21.Name = "chl21"
        Me.chl21.Size = New System.Drawing.Size(152, 19)
        Me.chl21.TabIndex = 352
        Me.chl21.Text = "Inventario de productos"
        Me.chl21.UseVisualStyleBackColor = True
        '
        'chl20
        '
        Me.chl20.AutoSize = True
        Me.chl20.Checked = True
        Me.chl20.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl20.Location = New System.Drawing.Point(29, 277)
        Me.chl20.Name = "chl20"
        Me.chl20.Size = New System.Drawing.Size(157, 19)
        Me.chl20.TabIndex = 351
        Me.chl20.Text = "Departamentos y Marcas"
        Me.chl20.UseVisualStyleBackColor = True
        '
        'chl19
        '
        Me.chl19.AutoSize = True
        Me.chl19.Checked = True
        Me.chl19.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl19.Location = New System.Drawing.Point(518, 257)
        Me.chl19.Name = "chl19"
        Me.chl19.Size = New System.Drawing.Size(144, 19)
        Me.chl19.TabIndex = 350
        Me.chl19.Text = "Productos y Servicios"
        Me.chl19.UseVisualStyleBackColor = True
        '
        'chl49
        '
        Me.chl49.AutoSize = True
        Me.chl49.Checked = True
        Me.chl49.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl49.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl49.Location = New System.Drawing.Point(518, 480)
        Me.chl49.Name = "chl49"
        Me.chl49.Size = New System.Drawing.Size(156, 19)
        Me.chl49.TabIndex = 349
        Me.chl49.Text = "Reportes administrativos"
        Me.chl49.UseVisualStyleBackColor = True
        '
        'chl48
        '
        Me.chl48.AutoSize = True
        Me.chl48.Checked = True
        Me.chl48.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl48.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl48.Location = New System.Drawing.Point(268, 480)
        Me.chl48.Name = "chl48"
        Me.chl48.Size = New System.Drawing.Size(128, 19)
        Me.chl48.TabIndex = 348
        Me.chl48.Text = "Reportes Históricos"
        Me.chl48.UseVisualStyleBackColor = True
        '
        'Label227
        '
        Me.Label227.AutoSize = True
        Me.Label227.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label227.ForeColor = System.Drawing.Color.Gray
        Me.Label227.Location = New System.Drawing.Point(9, 524)
        Me.Label227.Name = "Label227"
        Me.Label227.Size = New System.Drawing.Size(83, 17)
        Me.Label227.TabIndex = 347
        Me.Label227.Text = "Miscelaneos"
        '
        'chl50
        '
        Me.chl50.AutoSize = True
        Me.chl50.Checked = True
        Me.chl50.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl50.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl50.Location = New System.Drawing.Point(29, 500)
        Me.chl50.Name = "chl50"
        Me.chl50.Size = New System.Drawing.Size(135, 19)
        Me.chl50.TabIndex = 346
        Me.chl50.Text = "Reporte consolidado"
        Me.chl50.UseVisualStyleBackColor = True
        '
        'chl47
        '
        Me.chl47.AutoSize = True
        Me.chl47.Checked = True
        Me.chl47.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl47.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl47.Location = New System.Drawing.Point(29, 480)
        Me.chl47.Name = "chl47"
        Me.chl47.Size = New System.Drawing.Size(154, 19)
        Me.chl47.TabIndex = 345
        Me.chl47.Text = "Reporte de Documentos"
        Me.chl47.UseVisualStyleBackColor = True
        '
        'Label228
        '
        Me.Label228.AutoSize = True
        Me.Label228.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label228.ForeColor = System.Drawing.Color.Gray
        Me.Label228.Location = New System.Drawing.Point(9, 460)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(62, 17)
        Me.Label228.TabIndex = 344
        Me.Label228.Text = "Reportes"
        '
        'chl18
        '
        Me.chl18.AutoSize = True
        Me.chl18.Checked = True
        Me.chl18.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl18.Location = New System.Drawing.Point(268, 257)
        Me.chl18.Name = "chl18"
        Me.chl18.Size = New System.Drawing.Size(155, 19)
        Me.chl18.TabIndex = 343
        Me.chl18.Text = "Consola de Impresoras .."
        Me.chl18.UseVisualStyleBackColor = True
        '
        'chl17
        '
        Me.chl17.AutoSize = True
        Me.chl17.Checked = True
        Me.chl17.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl17.Location = New System.Drawing.Point(29, 257)
        Me.chl17.Name = "chl17"
        Me.chl17.Size = New System.Drawing.Size(68, 19)
        Me.chl17.TabIndex = 342
        Me.chl17.Text = "Clientes"
        Me.chl17.UseVisualStyleBackColor = True
        '
        'Label229
        '
        Me.Label229.AutoSize = True
        Me.Label229.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label229.ForeColor = System.Drawing.Color.Gray
        Me.Label229.Location = New System.Drawing.Point(9, 237)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(74, 17)
        Me.Label229.TabIndex = 341
        Me.Label229.Text = "Avanzados"
        '
        'chl16
        '
        Me.chl16.AutoSize = True
        Me.chl16.Checked = True
        Me.chl16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl16.Location = New System.Drawing.Point(268, 213)
        Me.chl16.Name = "chl16"
        Me.chl16.Size = New System.Drawing.Size(97, 19)
        Me.chl16.TabIndex = 340
        Me.chl16.Text = "Proveedores"
        Me.chl16.UseVisualStyleBackColor = True
        '
        'chl15
        '
        Me.chl15.AutoSize = True
        Me.chl15.Checked = True
        Me.chl15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl15.Location = New System.Drawing.Point(29, 213)
        Me.chl15.Name = "chl15"
        Me.chl15.Size = New System.Drawing.Size(70, 19)
        Me.chl15.TabIndex = 339
        Me.chl15.Text = "Clientes"
        Me.chl15.UseVisualStyleBackColor = True
        '
        'Label230
        '
        Me.Label230.AutoSize = True
        Me.Label230.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label230.ForeColor = System.Drawing.Color.Gray
        Me.Label230.Location = New System.Drawing.Point(9, 193)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(57, 17)
        Me.Label230.TabIndex = 338
        Me.Label230.Text = "Cuentas"
        '
        'chl14
        '
        Me.chl14.AutoSize = True
        Me.chl14.Checked = True
        Me.chl14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl14.Location = New System.Drawing.Point(518, 171)
        Me.chl14.Name = "chl14"
        Me.chl14.Size = New System.Drawing.Size(68, 19)
        Me.chl14.TabIndex = 337
        Me.chl14.Text = "Clientes"
        Me.chl14.UseVisualStyleBackColor = True
        '
        'chl13
        '
        Me.chl13.AutoSize = True
        Me.chl13.Checked = True
        Me.chl13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl13.Location = New System.Drawing.Point(268, 171)
        Me.chl13.Name = "chl13"
        Me.chl13.Size = New System.Drawing.Size(72, 19)
        Me.chl13.TabIndex = 336
        Me.chl13.Text = "Servicios"
        Me.chl13.UseVisualStyleBackColor = True
        '
        'chl12
        '
        Me.chl12.AutoSize = True
        Me.chl12.Checked = True
        Me.chl12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl12.Location = New System.Drawing.Point(29, 171)
        Me.chl12.Name = "chl12"
        Me.chl12.Size = New System.Drawing.Size(80, 19)
        Me.chl12.TabIndex = 335
        Me.chl12.Text = "Productos"
        Me.chl12.UseVisualStyleBackColor = True
        '
        'Label231
        '
        Me.Label231.AutoSize = True
        Me.Label231.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label231.ForeColor = System.Drawing.Color.Gray
        Me.Label231.Location = New System.Drawing.Point(9, 151)
        Me.Label231.Name = "Label231"
        Me.Label231.Size = New System.Drawing.Size(68, 17)
        Me.Label231.TabIndex = 334
        Me.Label231.Text = "Busqueda"
        '
        'chl11
        '
        Me.chl11.AutoSize = True
        Me.chl11.Checked = True
        Me.chl11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl11.Location = New System.Drawing.Point(29, 129)
        Me.chl11.Name = "chl11"
        Me.chl11.Size = New System.Drawing.Size(97, 19)
        Me.chl11.TabIndex = 333
        Me.chl11.Text = "Devoluciones" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chl11.UseVisualStyleBackColor = True
        '
        'chl7
        '
        Me.chl7.AutoSize = True
        Me.chl7.Checked = True
        Me.chl7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl7.Enabled = False
        Me.chl7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl7.Location = New System.Drawing.Point(518, 89)
        Me.chl7.Name = "chl7"
        Me.chl7.Size = New System.Drawing.Size(126, 19)
        Me.chl7.TabIndex = 332
        Me.chl7.Text = "Tarjetas de cuentas"
        Me.chl7.UseVisualStyleBackColor = True
        '
        'chl10
        '
        Me.chl10.AutoSize = True
        Me.chl10.Checked = True
        Me.chl10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl10.Location = New System.Drawing.Point(518, 109)
        Me.chl10.Name = "chl10"
        Me.chl10.Size = New System.Drawing.Size(173, 19)
        Me.chl10.TabIndex = 331
        Me.chl10.Text = "Presupuestos y cotizaciones"
        Me.chl10.UseVisualStyleBackColor = True
        '
        'chl9
        '
        Me.chl9.AutoSize = True
        Me.chl9.Checked = True
        Me.chl9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl9.Location = New System.Drawing.Point(268, 109)
        Me.chl9.Name = "chl9"
        Me.chl9.Size = New System.Drawing.Size(159, 19)
        Me.chl9.TabIndex = 330
        Me.chl9.Text = "Documentos por facturar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chl9.UseVisualStyleBackColor = True
        '
        'chl8
        '
        Me.chl8.AutoSize = True
        Me.chl8.Checked = True
        Me.chl8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl8.Location = New System.Drawing.Point(29, 109)
        Me.chl8.Name = "chl8"
        Me.chl8.Size = New System.Drawing.Size(109, 19)
        Me.chl8.TabIndex = 329
        Me.chl8.Text = "Parking Control"
        Me.chl8.UseVisualStyleBackColor = True
        '
        'chl6
        '
        Me.chl6.AutoSize = True
        Me.chl6.Checked = True
        Me.chl6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl6.Location = New System.Drawing.Point(268, 89)
        Me.chl6.Name = "chl6"
        Me.chl6.Size = New System.Drawing.Size(146, 19)
        Me.chl6.TabIndex = 328
        Me.chl6.Text = "Mesas,Barras, deliverys"
        Me.chl6.UseVisualStyleBackColor = True
        '
        'chl5
        '
        Me.chl5.AutoSize = True
        Me.chl5.Checked = True
        Me.chl5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl5.Location = New System.Drawing.Point(29, 89)
        Me.chl5.Name = "chl5"
        Me.chl5.Size = New System.Drawing.Size(104, 19)
        Me.chl5.TabIndex = 327
        Me.chl5.Text = "Ventas Rapidas"
        Me.chl5.UseVisualStyleBackColor = True
        '
        'Label232
        '
        Me.Label232.AutoSize = True
        Me.Label232.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label232.ForeColor = System.Drawing.Color.Gray
        Me.Label232.Location = New System.Drawing.Point(9, 69)
        Me.Label232.Name = "Label232"
        Me.Label232.Size = New System.Drawing.Size(49, 17)
        Me.Label232.TabIndex = 326
        Me.Label232.Text = "Ventas"
        '
        'chl4
        '
        Me.chl4.AutoSize = True
        Me.chl4.Checked = True
        Me.chl4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl4.Location = New System.Drawing.Point(29, 44)
        Me.chl4.Name = "chl4"
        Me.chl4.Size = New System.Drawing.Size(139, 19)
        Me.chl4.TabIndex = 325
        Me.chl4.Text = "Abrir Cajon de dinero"
        Me.chl4.UseVisualStyleBackColor = True
        '
        'chl3
        '
        Me.chl3.AutoSize = True
        Me.chl3.Checked = True
        Me.chl3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl3.Location = New System.Drawing.Point(518, 24)
        Me.chl3.Name = "chl3"
        Me.chl3.Size = New System.Drawing.Size(82, 19)
        Me.chl3.TabIndex = 324
        Me.chl3.Text = "Caja Chica"
        Me.chl3.UseVisualStyleBackColor = True
        '
        'chl2
        '
        Me.chl2.AutoSize = True
        Me.chl2.Checked = True
        Me.chl2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl2.Location = New System.Drawing.Point(268, 24)
        Me.chl2.Name = "chl2"
        Me.chl2.Size = New System.Drawing.Size(154, 19)
        Me.chl2.TabIndex = 323
        Me.chl2.Text = "Estaciones y Operadores"
        Me.chl2.UseVisualStyleBackColor = True
        '
        'chl1
        '
        Me.chl1.AutoSize = True
        Me.chl1.Checked = True
        Me.chl1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chl1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chl1.Location = New System.Drawing.Point(29, 24)
        Me.chl1.Name = "chl1"
        Me.chl1.Size = New System.Drawing.Size(131, 19)
        Me.chl1.TabIndex = 322
        Me.chl1.Text = "Iniciar - Finalizar día"
        Me.chl1.UseVisualStyleBackColor = True
        '
        'Label233
        '
        Me.Label233.AutoSize = True
        Me.Label233.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label233.ForeColor = System.Drawing.Color.Gray
        Me.Label233.Location = New System.Drawing.Point(9, 4)
        Me.Label233.Name = "Label233"
        Me.Label233.Size = New System.Drawing.Size(27, 17)
        Me.Label233.TabIndex = 321
        Me.Label233.Text = "día"
        '
        'Label234
        '
        Me.Label234.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label234.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label234.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label234.ForeColor = System.Drawing.Color.White
        Me.Label234.Location = New System.Drawing.Point(3, 3)
        Me.Label234.Name = "Label234"
        Me.Label234.Size = New System.Drawing.Size(750, 20)
        Me.Label234.TabIndex = 314
        Me.Label234.Text = "Opciones de Configuración a acceso a menu principales"
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.mtime1)
        Me.TabPage18.Controls.Add(Me.Label126)
        Me.TabPage18.Controls.Add(Me.Label128)
        Me.TabPage18.Controls.Add(Me.Label295)
        Me.TabPage18.Controls.Add(Me.Label296)
        Me.TabPage18.Controls.Add(Me.Label297)
        Me.TabPage18.Controls.Add(Me.Label298)
        Me.TabPage18.Controls.Add(Me.ChkRecomendarBackup)
        Me.TabPage18.Controls.Add(Me.chkMakeBackup)
        Me.TabPage18.Location = New System.Drawing.Point(4, 22)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage18.Size = New System.Drawing.Size(756, 438)
        Me.TabPage18.TabIndex = 15
        Me.TabPage18.Text = "Respaldos Automáticos"
        Me.TabPage18.UseVisualStyleBackColor = True
        '
        'mtime1
        '
        Me.mtime1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mtime1.Location = New System.Drawing.Point(186, 116)
        Me.mtime1.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.mtime1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.mtime1.Name = "mtime1"
        Me.mtime1.Size = New System.Drawing.Size(51, 25)
        Me.mtime1.TabIndex = 377
        Me.mtime1.Value = New Decimal(New Integer() {17, 0, 0, 0})
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label126.ForeColor = System.Drawing.Color.Silver
        Me.Label126.Location = New System.Drawing.Point(243, 118)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(163, 17)
        Me.Label126.TabIndex = 376
        Me.Label126.Text = "formato de 24 horas 1-24"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label128.ForeColor = System.Drawing.Color.Silver
        Me.Label128.Location = New System.Drawing.Point(63, 118)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(117, 17)
        Me.Label128.TabIndex = 375
        Me.Label128.Text = "Hora de Respaldo"
        '
        'Label295
        '
        Me.Label295.AutoSize = True
        Me.Label295.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label295.ForeColor = System.Drawing.Color.Silver
        Me.Label295.Location = New System.Drawing.Point(63, 84)
        Me.Label295.Name = "Label295"
        Me.Label295.Size = New System.Drawing.Size(179, 17)
        Me.Label295.TabIndex = 373
        Me.Label295.Text = "Diarias en la Ruta ../SafeDB"
        '
        'Label296
        '
        Me.Label296.AutoSize = True
        Me.Label296.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label296.ForeColor = System.Drawing.Color.Gray
        Me.Label296.Location = New System.Drawing.Point(19, 30)
        Me.Label296.Name = "Label296"
        Me.Label296.Size = New System.Drawing.Size(203, 17)
        Me.Label296.TabIndex = 372
        Me.Label296.Text = "Respaldo de Datos automaticos"
        '
        'Label297
        '
        Me.Label297.AutoSize = True
        Me.Label297.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label297.ForeColor = System.Drawing.Color.Gray
        Me.Label297.Location = New System.Drawing.Point(19, 153)
        Me.Label297.Name = "Label297"
        Me.Label297.Size = New System.Drawing.Size(193, 17)
        Me.Label297.TabIndex = 371
        Me.Label297.Text = "Respaldo de Datos Completos"
        '
        'Label298
        '
        Me.Label298.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label298.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label298.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label298.ForeColor = System.Drawing.Color.White
        Me.Label298.Location = New System.Drawing.Point(3, 3)
        Me.Label298.Name = "Label298"
        Me.Label298.Size = New System.Drawing.Size(750, 20)
        Me.Label298.TabIndex = 370
        Me.Label298.Text = "Opciones de Respaldos automáticos"
        '
        'ChkRecomendarBackup
        '
        Me.ChkRecomendarBackup.AutoSize = True
        Me.ChkRecomendarBackup.Enabled = False
        Me.ChkRecomendarBackup.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkRecomendarBackup.Location = New System.Drawing.Point(44, 184)
        Me.ChkRecomendarBackup.Name = "ChkRecomendarBackup"
        Me.ChkRecomendarBackup.Size = New System.Drawing.Size(295, 21)
        Me.ChkRecomendarBackup.TabIndex = 369
        Me.ChkRecomendarBackup.Text = "Recomerdar Respaldo al iniciar un nuevo mes"
        Me.ChkRecomendarBackup.UseVisualStyleBackColor = True
        '
        'chkMakeBackup
        '
        Me.chkMakeBackup.AutoSize = True
        Me.chkMakeBackup.Enabled = False
        Me.chkMakeBackup.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMakeBackup.Location = New System.Drawing.Point(44, 60)
        Me.chkMakeBackup.Name = "chkMakeBackup"
        Me.chkMakeBackup.Size = New System.Drawing.Size(297, 21)
        Me.chkMakeBackup.TabIndex = 368
        Me.chkMakeBackup.Text = "Realizar respaldos automáticos todos los días"
        Me.chkMakeBackup.UseVisualStyleBackColor = True
        '
        'TabPage26
        '
        Me.TabPage26.Controls.Add(Me.PnlPartners)
        Me.TabPage26.Location = New System.Drawing.Point(4, 22)
        Me.TabPage26.Name = "TabPage26"
        Me.TabPage26.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage26.Size = New System.Drawing.Size(770, 470)
        Me.TabPage26.TabIndex = 3
        Me.TabPage26.Text = "Soporte"
        Me.TabPage26.UseVisualStyleBackColor = True
        '
        'PnlPartners
        '
        Me.PnlPartners.Controls.Add(Me.gpAutoSoporte)
        Me.PnlPartners.Controls.Add(Me.Gpp2)
        Me.PnlPartners.Controls.Add(Me.Gpp1)
        Me.PnlPartners.Controls.Add(Me.Label103)
        Me.PnlPartners.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlPartners.Location = New System.Drawing.Point(3, 3)
        Me.PnlPartners.Name = "PnlPartners"
        Me.PnlPartners.Size = New System.Drawing.Size(764, 464)
        Me.PnlPartners.TabIndex = 0
        '
        'gpAutoSoporte
        '
        Me.gpAutoSoporte.Controls.Add(Me.Label26)
        Me.gpAutoSoporte.Controls.Add(Me.cmdFixDate)
        Me.gpAutoSoporte.Enabled = False
        Me.gpAutoSoporte.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
