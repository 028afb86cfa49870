' Declares the controls that make up one Windows Forms window: a main menu strip with its items, a
' tab control with two pages, a data grid, labelled text boxes, several tool strips with buttons,
' labels and drop-downs, a context menu and two date pickers, followed by a set of integer working
' fields. The class is Partial, so these fields join any other declarations of the same class into
' one type. The DesignerGenerated attribute marks the code as maintained by the Windows Forms
' designer, and its editor rewrites it when the form layout changes. The fields hold only
' references. Creating, placing and connecting the controls is not done in this part.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class proveedor
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is declared WithEvents, so methods of the class can attach to its events
    ''' with Handles clauses. Assigning a new instance to the field moves those handlers to the new
    ''' control automatically. Friend gives any code in the same assembly direct access to the
    ''' control.
    ''' </summary>
    Friend WithEvents mnuprovee As System.Windows.Forms.MenuStrip
    Friend WithEvents ArchivoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The tab control is declared next to exactly two page fields, TabPage1 and TabPage2.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' db1 is the only DataGridView on the form. Because it is WithEvents, grid events such as cell
    ''' clicks can be handled by name.
    ''' </summary>
    Friend WithEvents db1 As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtvendedor As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtweb As System.Windows.Forms.TextBox
    Friend WithEvents txtotros As System.Windows.Forms.TextBox
    Friend WithEvents txtcorreo As System.Windows.Forms.TextBox
    Friend WithEvents txttel As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtdir As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtobserva As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtrif As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtproveedor As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtimport As System.Windows.Forms.TextBox
    Friend WithEvents txtbanco1 As System.Windows.Forms.TextBox
    Friend WithEvents txtncuenta1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents NuevoProveedorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarDatosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliminarProveedorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblaccion As System.Windows.Forms.Label
    ''' <summary>
    ''' tc1 is a ContextMenuStrip, which is a popup menu rather than a menu bar. It appears on
    ''' right-click only after it is assigned to a control's ContextMenuStrip property.
    ''' </summary>
    Friend WithEvents tc1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PagarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadoDeProveedoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProveedorActualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblproveed As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ExportarListadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' ToolStrip1 is one of three tool strips declared here, along with ToolStrip4 and ToolStrip5.
    ''' Buttons, separators and labels are declared as separate fields, so the strip each one sits
    ''' on is not fixed by these declarations.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TlActualizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripDropDownButton3 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripLabel fields such as lblWhat, LblInforma, ltas and LblTasaCambioDeuda display text
    ''' inside a tool strip. They are not standalone Label controls, so they have no Location of
    ''' their own.
    ''' </summary>
    Friend WithEvents lblWhat As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TlConsultReten As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TlPrintReten As System.Windows.Forms.ToolStripButton
    Friend WithEvents TlExportReten As System.Windows.Forms.ToolStripButton
    Friend WithEvents LblInforma As System.Windows.Forms.ToolStripLabel
    Friend WithEvents RetencionesMunicipalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ltas As System.Windows.Forms.ToolStripLabel
    Friend WithEvents LblTasaCambioDeuda As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TlSeeDocumentos As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlBeforPays As System.Windows.Forms.ToolStripButton
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolStrip5 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TlBuscar As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' date1 and date2 are independent pickers. Neither limits the other's value, so any code that
    ''' reads them as a pair must handle date1 being later than date2.
    ''' </summary>
    Friend WithEvents date1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents date2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    ''' <summary>
    ''' tlwhere is a drop-down button, so clicking it opens a list of menu items instead of raising
    ''' a single command.
    ''' </summary>
    Friend WithEvents tlwhere As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuHoyHistDoc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMesHistDoc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RangoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TLPagosAnte2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TlDetalles2 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' A class-level Dim in a class declares Private fields. The single trailing As Integer types
    ''' every name in the list, so all eleven are Integer. Each instance of the form starts with all
    ''' of them at 0.
    ''' </summary>
    Dim ItemsImpresos, maximoTotal, page1, Pcrea, slrow, slrow1, slrow2, selinicio, selfin, seldonde, selmax As Integer
End Class
