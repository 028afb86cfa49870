' Declares part of the designer-generated main form, with a toolbar button wired for events and
' two private fields.
Imports System.Drawing.Drawing2D
Imports Restaurant.globales
Imports Restaurant.funciones
Imports Restaurant.modfacturar
Imports Restaurant.modoperaciones
Imports Restaurant.puntodeventa
Imports Restaurant.formBuscarinvitado
Imports ZXing
Imports ZXing.Aztec.Internal
Imports System.Xml.XPath
Imports DFiscalCOM
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.IO.Ports
Imports VmaxComVe
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class main
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class attach to the button's events.
    ''' </summary>
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton

    Private Detallelugar As Integer
    ''' <summary>
    ''' Dim at class level means private; starts False.
    ''' </summary>
    Dim YahiceElBackUp As Boolean
End Class
