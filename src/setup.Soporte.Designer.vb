Partial Class setup
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(setup))
        Me.gpAutoSoporte.Location = New System.Drawing.Point(9, 36)
        Me.gpAutoSoporte.Name = "gpAutoSoporte"
        Me.gpAutoSoporte.Size = New System.Drawing.Size(238, 371)
        Me.gpAutoSoporte.TabIndex = 324
        Me.gpAutoSoporte.TabStop = False
        Me.gpAutoSoporte.Text = "Auto Soporte"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(13, 21)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(222, 33)
        Me.Label26.TabIndex = 319
        Me.Label26.Text = "Finalice el día por error antes de tiempo, necesito deshacer este cambio"
        '
        'cmdFixDate
        '
        Me.cmdFixDate.Location = New System.Drawing.Point(16, 57)
        Me.cmdFixDate.Name = "cmdFixDate"
        Me.cmdFixDate.Size = New System.Drawing.Size(198, 30)
        Me.cmdFixDate.TabIndex = 318
        Me.cmdFixDate.Text = "Restaurar día finalizado"
        Me.cmdFixDate.UseVisualStyleBackColor = True
        '
        'Gpp2
        '
        Me.Gpp2.Controls.Add(Me.BtnNewEmpresa)
        Me.Gpp2.Controls.Add(Me.BtnImplementaFct)
        Me.Gpp2.Controls.Add(Me.btnKillTickeBalanza)
        Me.Gpp2.Controls.Add(Me.BtnEditTax)
        Me.Gpp2.Controls.Add(Me.BtnFechafix)
        Me.Gpp2.Controls.Add(Me.BtnCorrlativoFix)
        Me.Gpp2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gpp2.Location = New System.Drawing.Point(497, 36)
        Me.Gpp2.Name = "Gpp2"
        Me.Gpp2.Size = New System.Drawing.Size(238, 371)
        Me.Gpp2.TabIndex = 321
        Me.Gpp2.TabStop = False
        Me.Gpp2.Text = "Funciones de Uso"
        Me.Gpp2.Visible = False
        '
        'BtnNewEmpresa
        '
        Me.BtnNewEmpresa.Location = New System.Drawing.Point(16, 240)
        Me.BtnNewEmpresa.Name = "BtnNewEmpresa"
        Me.BtnNewEmpresa.Size = New System.Drawing.Size(198, 30)
        Me.BtnNewEmpresa.TabIndex = 323
        Me.BtnNewEmpresa.Text = "Crear Nueva Empresa"
        Me.BtnNewEmpresa.UseVisualStyleBackColor = True
        '
        'BtnImplementaFct
        '
        Me.BtnImplementaFct.Location = New System.Drawing.Point(16, 132)
        Me.BtnImplementaFct.Name = "BtnImplementaFct"
        Me.BtnImplementaFct.Size = New System.Drawing.Size(198, 30)
        Me.BtnImplementaFct.TabIndex = 322
        Me.BtnImplementaFct.Text = "Implementar Facturación"
        Me.BtnImplementaFct.UseVisualStyleBackColor = True
        '
        'btnKillTickeBalanza
        '
        Me.btnKillTickeBalanza.Location = New System.Drawing.Point(16, 302)
        Me.btnKillTickeBalanza.Name = "btnKillTickeBalanza"
        Me.btnKillTickeBalanza.Size = New System.Drawing.Size(198, 50)
        Me.btnKillTickeBalanza.TabIndex = 320
        Me.btnKillTickeBalanza.Text = "Eliminar Base de Datos de Tickets desglosados"
        Me.btnKillTickeBalanza.UseVisualStyleBackColor = True
        '
        'BtnEditTax
        '
        Me.BtnEditTax.Location = New System.Drawing.Point(16, 96)
        Me.BtnEditTax.Name = "BtnEditTax"
        Me.BtnEditTax.Size = New System.Drawing.Size(198, 30)
        Me.BtnEditTax.TabIndex = 319
        Me.BtnEditTax.Text = "Modificar Impuestos"
        Me.BtnEditTax.UseVisualStyleBackColor = True
        '
        'BtnFechafix
        '
        Me.BtnFechafix.Location = New System.Drawing.Point(16, 24)
        Me.BtnFechafix.Name = "BtnFechafix"
        Me.BtnFechafix.Size = New System.Drawing.Size(198, 30)
        Me.BtnFechafix.TabIndex = 318
        Me.BtnFechafix.Text = "Corregir Fecha del Programa"
        Me.BtnFechafix.UseVisualStyleBackColor = True
        '
        'BtnCorrlativoFix
        '
        Me.BtnCorrlativoFix.Location = New System.Drawing.Point(16, 60)
        Me.BtnCorrlativoFix.Name = "BtnCorrlativoFix"
        Me.BtnCorrlativoFix.Size = New System.Drawing.Size(198, 30)
        Me.BtnCorrlativoFix.TabIndex = 317
        Me.BtnCorrlativoFix.Text = "Modificar Correlativos"
        Me.BtnCorrlativoFix.UseVisualStyleBackColor = True
        '
        'Gpp1
        '
        Me.Gpp1.Controls.Add(Me.cmdStrasarTodoDB)
        Me.Gpp1.Controls.Add(Me.btnAtrasar10)
        Me.Gpp1.Controls.Add(Me.btnKillAct)
        Me.Gpp1.Controls.Add(Me.btnImplemenCtrlCobro)
        Me.Gpp1.Controls.Add(Me.btnAtrasar1)
        Me.Gpp1.Controls.Add(Me.BtnResetKets)
        Me.Gpp1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gpp1.Location = New System.Drawing.Point(253, 36)
        Me.Gpp1.Name = "Gpp1"
        Me.Gpp1.Size = New System.Drawing.Size(238, 371)
        Me.Gpp1.TabIndex = 320
        Me.Gpp1.TabStop = False
        Me.Gpp1.Text = "Funciones de Seguridad"
        Me.Gpp1.Visible = False
        '
        'cmdStrasarTodoDB
        '
        Me.cmdStrasarTodoDB.Location = New System.Drawing.Point(16, 204)
        Me.cmdStrasarTodoDB.Name = "cmdStrasarTodoDB"
        Me.cmdStrasarTodoDB.Size = New System.Drawing.Size(198, 66)
        Me.cmdStrasarTodoDB.TabIndex = 322
        Me.cmdStrasarTodoDB.Text = "Atrasar todos los niveles a la versión de Base de Datos"
        Me.cmdStrasarTodoDB.UseVisualStyleBackColor = True
        '
        'btnAtrasar10
        '
        Me.btnAtrasar10.Location = New System.Drawing.Point(16, 132)
        Me.btnAtrasar10.Name = "btnAtrasar10"
        Me.btnAtrasar10.Size = New System.Drawing.Size(198, 66)
        Me.btnAtrasar10.TabIndex = 320
        Me.btnAtrasar10.Text = "Atrasar 10 niveles a la versión de Base de Datos"
        Me.btnAtrasar10.UseVisualStyleBackColor = True
        '
        'btnKillAct
        '
        Me.btnKillAct.Location = New System.Drawing.Point(16, 322)
        Me.btnKillAct.Name = "btnKillAct"
        Me.btnKillAct.Size = New System.Drawing.Size(198, 30)
        Me.btnKillAct.TabIndex = 319
        Me.btnKillAct.Text = "Eliminar todas las activaciones"
        Me.btnKillAct.UseVisualStyleBackColor = True
        '
        'btnImplemenCtrlCobro
        '
        Me.btnImplemenCtrlCobro.Location = New System.Drawing.Point(16, 276)
        Me.btnImplemenCtrlCobro.Name = "btnImplemenCtrlCobro"
        Me.btnImplemenCtrlCobro.Size = New System.Drawing.Size(198, 30)
        Me.btnImplemenCtrlCobro.TabIndex = 318
        Me.btnImplemenCtrlCobro.Text = "Implementar Control de Cobro"
        Me.btnImplemenCtrlCobro.UseVisualStyleBackColor = True
        '
        'btnAtrasar1
        '
        Me.btnAtrasar1.Location = New System.Drawing.Point(16, 60)
        Me.btnAtrasar1.Name = "btnAtrasar1"
        Me.btnAtrasar1.Size = New System.Drawing.Size(198, 66)
        Me.btnAtrasar1.TabIndex = 317
        Me.btnAtrasar1.Text = "Atrasar 1 nivel a la versión de Base de Datos"
        Me.btnAtrasar1.UseVisualStyleBackColor = True
        '
        'BtnResetKets
        '
        Me.BtnResetKets.Location = New System.Drawing.Point(16, 24)
        Me.BtnResetKets.Name = "BtnResetKets"
        Me.BtnResetKets.Size = New System.Drawing.Size(198, 30)
        Me.BtnResetKets.TabIndex = 316
        Me.BtnResetKets.Text = "Resetear todas las Claves"
        Me.BtnResetKets.UseVisualStyleBackColor = True
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label103.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label103.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label103.ForeColor = System.Drawing.Color.White
        Me.Label103.Location = New System.Drawing.Point(0, 0)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(764, 28)
        Me.Label103.TabIndex = 314
        Me.Label103.Text = "Opciones de Soporte global para el producto"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 541)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(800, 580)
        Me.MinimumSize = New System.Drawing.Size(800, 580)
        Me.Name = "setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setup - Configuración"
        Me.TabGlobal.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.nuservicios, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudescuento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.nuQuickSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudelivery, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nubarras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.numesas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.gmesas.ResumeLayout(False)
        Me.gmesas.PerformLayout()
        CType(Me.nualtolineamesas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nucolmesas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gtablaleft.ResumeLayout(False)
        Me.gtablaleft.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numaxlinetable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nulinetable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nucoltable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gtablasup.ResumeLayout(False)
        Me.gtablasup.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuanchoespacio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numaxlinetableb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nulinetableb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nucoltableb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage27.ResumeLayout(False)
        Me.TabPage27.PerformLayout()
        CType(Me.Pbsello, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbfondo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pboxlogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPageTax.ResumeLayout(False)
        Me.TabPageTax.PerformLayout()
        CType(Me.Nutotales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.TabPage19.ResumeLayout(False)
        Me.TabPage19.PerformLayout()
        CType(Me.nsobregiro1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.g11.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        CType(Me.nucopiremote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        CType(Me.nutraslado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage17.ResumeLayout(False)
        Me.TabPage17.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabMain.ResumeLayout(False)
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage24.ResumeLayout(False)
        Me.TabLocal.ResumeLayout(False)
        Me.TabPage25.ResumeLayout(False)
        Me.TabPage25.PerformLayout()
        Me.TabPage30.ResumeLayout(False)
        Me.TabControl5.ResumeLayout(False)
        Me.TabPage21.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.G4.ResumeLayout(False)
        Me.G4.PerformLayout()
        Me.Ghuella.ResumeLayout(False)
        Me.Ghuella.PerformLayout()
        Me.GrpVPPlainText.ResumeLayout(False)
        Me.GrpVPPlainText.PerformLayout()
        Me.G1.ResumeLayout(False)
        Me.G1.PerformLayout()
        Me.G3.ResumeLayout(False)
        Me.G3.PerformLayout()
        Me.TabPage22.ResumeLayout(False)
        Me.g10.ResumeLayout(False)
        Me.g10.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NuAutoBalanzaC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nhasta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cHasta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ndesde, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cdesde, System.ComponentModel.ISupportInitialize).EndInit()
        Me.G2.ResumeLayout(False)
        Me.G2.PerformLayout()
        Me.TabPage23.ResumeLayout(False)
        Me.Gticket.ResumeLayout(False)
        Me.Gticket.PerformLayout()
        CType(Me.NuAutodesgloseB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gtiketQR.ResumeLayout(False)
        Me.gtiketQR.PerformLayout()
        CType(Me.nhasta1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chasta1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ndesde1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cdesde1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage20.ResumeLayout(False)
        Me.pnloptnouse.ResumeLayout(False)
        Me.pnloptnouse.PerformLayout()
        Me.TabPage18.ResumeLayout(False)
        Me.TabPage18.PerformLayout()
        CType(Me.mtime1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage26.ResumeLayout(False)
        Me.PnlPartners.ResumeLayout(False)
        Me.gpAutoSoporte.ResumeLayout(False)
        Me.Gpp2.ResumeLayout(False)
        Me.Gpp1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
