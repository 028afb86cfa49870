' Declares the designer-managed part of a Windows Forms window: its labels, text boxes, check box,
' panel and menu items, each in a Friend WithEvents field so event handlers in the class can bind
' to them with Handles clauses. The designer attribute marks the class as generated code.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Pagos
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents LblpropinaMain As System.Windows.Forms.Label
    Friend WithEvents chkcalcularigt As System.Windows.Forms.CheckBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents LblPordonde As System.Windows.Forms.Label
    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents txtrifcaja As System.Windows.Forms.TextBox
    Friend WithEvents LblIdCl As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents LblIdMembresia As System.Windows.Forms.Label
    Friend WithEvents OpcionesDeBusquedaDeClienteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PorRIFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PorMembresíaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LblPedidoNro As System.Windows.Forms.Label
    Friend WithEvents LblUltimoPago As System.Windows.Forms.Label
    Friend WithEvents LblPropinaB As System.Windows.Forms.Label
    Friend WithEvents LblPropinaA As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    ''' <summary>
    ''' Dim at class level makes this field private to the form, and as a Byte it starts at 0 and
    ''' can only hold values from 0 to 255.
    ''' </summary>
    Dim SienlaceVpos As Byte
End Class
