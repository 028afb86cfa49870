' Declares the fields of a Windows Forms form: menu items and separators, plus a few integer, flag
' and Prod_listados fields that hold form state. The menu items are declared WithEvents so that
' Handles clauses in the class can attach to their events.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RventasNew
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new item to one moves its Handles-bound
    ''' handlers from the old item to the new one.
    ''' </summary>
    Friend WithEvents InformeDeVentasACreditoPorCobrarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InformeDeCobrosPorVentasACreditoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InformeDeAbonosPorApartadosToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents InformeDeEgresosSalidasToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ReporteDeDocumentosConIGTFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MnuSeeRepdocall0 As ToolStripMenuItem
    Friend WithEvents ReporteDeUtilidadOGananciaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents TodoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DepartamentosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SubDepartamentosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents EncontrarProductosEnDocumentosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Mnuseeproductos As ToolStripMenuItem
    Friend WithEvents MnuReportePropinas As ToolStripMenuItem
    Friend WithEvents MnuServiciosMesoneros As ToolStripMenuItem
    Friend WithEvents PorDatosEnDirecciónToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReporteDetalladoDeTodosLosMediosDePagoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents SeleccionarUnRegistroDeManeraAleatoriaEstiloSorteoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PorVentasSuperiorAlMontoDeterminadoToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' At class level, Dim makes these Private. Both names are typed Integer, and both start at 0.
    ''' </summary>
    Dim Slrow1, Slrow2 As Integer
    Dim Page1 As Integer
    Dim Fctdicsindec As Integer
    Dim Amores As Prod_listados
    ''' <summary>
    ''' Short holds values from -32768 to 32767.
    ''' </summary>
    Private Dondeestoy As Short
    ''' <summary>
    ''' Starts as False until code in the class sets it.
    ''' </summary>
    Private ContenidofueCambiado As Boolean
    ''' <summary>
    ''' ReadOnly means this can be assigned only in its declaration or in a constructor, unlike
    ''' Amores, which any member can reassign.
    ''' </summary>
    Private ReadOnly Esther As Prod_listados
End Class
