Partial Class main
    Inherits System.Windows.Forms.Form

    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnucaja As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuabrir As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnucerrar As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuline21 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuinfo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuline31 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuopenbox As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuline33 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnusalir As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuventas As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuvender As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnucotiza As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuline6 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnudevolverventa As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnubuscarT As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnubuscaproductos As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuavanced As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnufiscal As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnucomisiones As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuline As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuparametros As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuline4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuutilidades As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnusavedcopy As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnureportes As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnudetalles As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnumisce As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnucheqdep As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnusendcorreo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuayuda As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBuscarHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuactivarSofware As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuctas As ToolStripMenuItem
    Public WithEvents mnuclientesctas As ToolStripMenuItem
End Class
