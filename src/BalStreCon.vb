<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BalStreCon
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Holds the form's toolbar buttons, drop-down buttons, menu items, separators, a combo box and
    ''' labels as Friend WithEvents fields, plus two private working fields and one object created
    ''' with the form. Because these fields are WithEvents, any method of this class that names one
    ''' of them in a Handles clause is wired to its events. Assigning a new control to such a field
    ''' moves those handlers to the new control. Friend access lets other code in the same assembly
    ''' reach these controls directly. Partial merges these members with any other BalStreCon
    ''' declaration into one form class.
    ''' </summary>
    Friend WithEvents ListadoSimpeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadoDePLUDetalladosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ComboBox reports SelectedIndex as -1 while nothing is selected, so code that reads this
    ''' selection must allow for that case.
    ''' </summary>
    Friend WithEvents cmbdecimal As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tlkillbalanzas As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tleditbal As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tlnewbalanza As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlcancelsave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlsave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ListadoConTodosLosProductosEnUNIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadoConTodosLosProductosEnKGYUNIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UltimaPlantillaDeProductosEnviadosABalanzasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripDropDownButton shows its DropDownItems when clicked instead of running a single
    ''' action. Declaring menu items as their own WithEvents fields, as below, lets each choice have
    ''' its own handler.
    ''' </summary>
    Friend WithEvents tlmonsel As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tlmonea As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlmoneb As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlmonec As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblmoneda As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LblProfile As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents PerfilDeDatos1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerfilDeDatos2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerfilDeDatos3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TodosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PorDepartamentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PorSubDepartamentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TodosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PorDepartamentoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProSubDepartamentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlprintplanilla As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents X16224ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes Slrow and NtipoPlant Private, so only this class can reach them.
    ''' Slrow starts at 0 and NtipoPlant at False until code assigns them, so a read before any
    ''' assignment sees those defaults.
    ''' </summary>
    Dim Slrow As Integer
    Dim NtipoPlant As Boolean

    ''' <summary>
    ''' The field initializer creates this object when the form is constructed, before any
    ''' constructor body runs. Each BalStreCon instance therefore gets its own Balanzas_all, and Nf
    ''' holds an object from the start rather than Nothing.
    ''' </summary>
    Private Nf As New Balanzas_all
End Class
