<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pantalla
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pantalla))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.bt5 = New System.Windows.Forms.Button()
        Me.bt1 = New System.Windows.Forms.Button()
        Me.btp1 = New System.Windows.Forms.Button()
        Me.bt3 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.db1 = New System.Windows.Forms.DataGridView()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.bt2 = New System.Windows.Forms.Button()
        Me.bt4 = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.db1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(514, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ArchivoToolStripMenuItem
        '
        Me.ArchivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalirToolStripMenuItem, Me.ToolStripSeparator1})
        Me.ArchivoToolStripMenuItem.Name = "ArchivoToolStripMenuItem"
        Me.ArchivoToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.ArchivoToolStripMenuItem.Text = "&Archivo"
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.SalirToolStripMenuItem.Text = "&Salir"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(112, 6)
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 122.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 24)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 69.5538!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(514, 404)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'bt5
        '
        Me.bt5.Image = My.Resources.Resources.door_out
        Me.bt5.Location = New System.Drawing.Point(3, 333)
        Me.bt5.Name = "bt5"
        Me.bt5.Size = New System.Drawing.Size(110, 60)
        Me.bt5.TabIndex = 3
        Me.bt5.Text = "Salir F8"
        Me.bt5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt5.UseVisualStyleBackColor = True
        '
        'bt1
        '
        Me.bt1.Image = CType(resources.GetObject("bt1.Image"), System.Drawing.Image)
        Me.bt1.Location = New System.Drawing.Point(3, 70)
        Me.bt1.Name = "bt1"
        Me.bt1.Size = New System.Drawing.Size(110, 60)
        Me.bt1.TabIndex = 0
        Me.bt1.Text = "Nueva Plantilla"
        Me.bt1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt1.UseVisualStyleBackColor = True
        '
        'btp1
        '
        Me.btp1.Image = CType(resources.GetObject("btp1.Image"), System.Drawing.Image)
        Me.btp1.Location = New System.Drawing.Point(3, 4)
        Me.btp1.Name = "btp1"
        Me.btp1.Size = New System.Drawing.Size(110, 60)
        Me.btp1.TabIndex = 1
        Me.btp1.Text = "Publicar Items"
        Me.btp1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btp1.UseVisualStyleBackColor = True
        '
        'bt3
        '
        Me.bt3.Image = My.Resources.Resources.cross
        Me.bt3.Location = New System.Drawing.Point(3, 202)
        Me.bt3.Name = "bt3"
        Me.bt3.Size = New System.Drawing.Size(110, 60)
        Me.bt3.TabIndex = 2
        Me.bt3.Text = "Eliminar Item"
        Me.bt3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt3.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.db1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(386, 398)
        Me.Panel1.TabIndex = 4
        '
        'db1
        '
        Me.db1.AllowUserToAddRows = False
        Me.db1.AllowUserToDeleteRows = False
        Me.db1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.db1.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.db1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.db1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column6, Me.Column3, Me.Column1, Me.Column2, Me.Column4, Me.Column5})
        Me.db1.Location = New System.Drawing.Point(0, 115)
        Me.db1.MultiSelect = False
        Me.db1.Name = "db1"
        Me.db1.ReadOnly = True
        Me.db1.RowHeadersWidth = 10
        Me.db1.Size = New System.Drawing.Size(383, 226)
        Me.db1.TabIndex = 2
        '
        'Column6
        '
        Me.Column6.HeaderText = "Fecha"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 70
        '
        'Column3
        '
        Me.Column3.HeaderText = "Hora"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 70
        '
        'Column1
        '
        Me.Column1.HeaderText = "Pr."
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 35
        '
        'Column2
        '
        Me.Column2.HeaderText = "Mensaje"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 250
        '
        'Column4
        '
        Me.Column4.HeaderText = "Varios"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 50
        '
        'Column5
        '
        Me.Column5.HeaderText = "CF"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(380, 105)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Opciones"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.bt4)
        Me.Panel2.Controls.Add(Me.bt2)
        Me.Panel2.Controls.Add(Me.btp1)
        Me.Panel2.Controls.Add(Me.bt3)
        Me.Panel2.Controls.Add(Me.bt5)
        Me.Panel2.Controls.Add(Me.bt1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(395, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(116, 398)
        Me.Panel2.TabIndex = 5
        '
        'bt2
        '
        Me.bt2.Image = CType(resources.GetObject("bt2.Image"), System.Drawing.Image)
        Me.bt2.Location = New System.Drawing.Point(3, 136)
        Me.bt2.Name = "bt2"
        Me.bt2.Size = New System.Drawing.Size(110, 60)
        Me.bt2.TabIndex = 4
        Me.bt2.Text = "Agregar Item"
        Me.bt2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt2.UseVisualStyleBackColor = True
        '
        'bt4
        '
        Me.bt4.Enabled = False
        Me.bt4.Image = CType(resources.GetObject("bt4.Image"), System.Drawing.Image)
        Me.bt4.Location = New System.Drawing.Point(3, 268)
        Me.bt4.Name = "bt4"
        Me.bt4.Size = New System.Drawing.Size(110, 60)
        Me.bt4.TabIndex = 5
        Me.bt4.Text = "Almacenar Plantilla"
        Me.bt4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt4.UseVisualStyleBackColor = True
        '
        'pantalla
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 428)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "pantalla"
        Me.Text = "Menú Activo"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.db1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ArchivoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents bt5 As System.Windows.Forms.Button
    Friend WithEvents bt1 As System.Windows.Forms.Button
    Friend WithEvents btp1 As System.Windows.Forms.Button
    Friend WithEvents bt3 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents db1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents bt4 As System.Windows.Forms.Button
    Friend WithEvents bt2 As System.Windows.Forms.Button
End Class
