Imports System.IO
''' <summary>
''' A sale document (FCT, NCD, NDB, NTE) as loaded by MostrarMyDocumento: header, item lines and total.
''' ExportarFacturita writes it to its own file.
''' </summary>
Public Class Emisiones
    Inherits Form

    Private ReadOnly lbldoc As New Label With {.Dock = DockStyle.Top, .Height = 60}
    Private ReadOnly Lineas As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .ReadOnly = True}
    Private ReadOnly lbltotal As New Label With {.Dock = DockStyle.Bottom, .Height = 24, .TextAlign = ContentAlignment.MiddleRight}
    Private Numero As String = ""

    Public Sub New()
        Text = "Documento"
        ClientSize = New Size(760, 420)
        StartPosition = FormStartPosition.CenterScreen
        For Each c As String In {"Cantidad", "Código", "Descripción", "Precio", "% Dcto", IVApais.ToString & " %", "Total"}
            Lineas.Columns.Add(c, c)
        Next
        Controls.AddRange({Lineas, lbldoc, lbltotal})
    End Sub

    ''' <summary>Shows document numero of ventas row v and its lines; False when it has no lines.</summary>
    Friend Function Cargar(v As DataRow, renglones As DataTable) As Boolean
        Numero = v("fnumero").ToString
        Text = v("ftipo") & " " & Numero
        lbldoc.Text = v("ftipo") & " N. " & Numero & "   Pedido " & v("fpedid") & "   Fecha " & CDate(v("fdate")).ToShortDateString & " " & v("fhora") & vbCrLf &
            v("fclienten") & "   " & IDpais.ToString & " " & v("fclienterif") & "   " & v("fcondicion")
        Lineas.Rows.Clear()
        For Each r As DataRow In renglones.Rows
            Dim neto As Double = r("dv_qty") * r("dv_priceunit") * (1 - r("dv_dctos") / 100)
            Lineas.Rows.Add(FormatearTotalesenCantidades(r("dv_qty")), r("dv_code"), r("dv_details"), My_Formati(r("dv_priceunit"), decTot, 1), My_Formati(r("dv_dctos"), 2, 1), My_Formati(r("dv_taxvalue"), 2, 1), My_Formati(neto, decTot, 1))
        Next
        lbltotal.Text = "Total " & Mone.ToString & ": " & My_Formati(v("ftotal"), decTot, 1)
        Return renglones.Rows.Count > 0
    End Function

    ''' <summary>Writes the loaded document to carpeta & tipo_numero.txt (tab separated: header, lines, total).</summary>
    Public Function ExportarFacturita(carpeta As String, tipo As String) As Boolean
        Try
            Using sw As New StreamWriter(carpeta & tipo & "_" & Numero & ".txt", False, System.Text.Encoding.UTF8)
                sw.WriteLine(lbldoc.Text.Replace("   ", vbTab))
                sw.WriteLine(String.Join(vbTab, Lineas.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText)))
                For Each f As DataGridViewRow In Lineas.Rows
                    sw.WriteLine(String.Join(vbTab, f.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value))))
                Next
                sw.WriteLine(lbltotal.Text)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class

Public Module MostrarDocumentos
    ''' <summary>Loads sale document (pedido, numero, tipo, fecha) with its lines into Emisiones; False when
    ''' it is not found. The last two arguments are the callers' display options and change nothing here.</summary>
    Public Function MostrarMyDocumento(pedido As Integer, numero As String, tipo As String, fecha As Date, editar As Boolean, modo As Integer) As Boolean
        Dim v As DataTable = ReportsAll.LeerTabla("select * from ventas where fpedid=@p0 and fnumero=@p1 and ftipo=@p2 and fdate=@p3", pedido, numero, tipo, fecha.Date)
        If v Is Nothing OrElse v.Rows.Count = 0 Then Return False
        Dim lineas As DataTable = ReportsAll.LeerTabla("select * from docventas where dv_idpedido=@p0 and dv_freenow=@p1 and dv_dateseals=@p2 order by dv_id", pedido, DevTipoDocumentoSoloPagosByte(tipo), fecha.Date)
        Return lineas IsNot Nothing AndAlso Emisiones.Cargar(v.Rows(0), lineas)
    End Function

    ''' <summary>Loads receipt (pedido, numero, tipo) with its payment lines into EmiteRecibos; False when not found.</summary>
    Public Function MostrarReciboHistorico(pedido As Integer, numero As String, tipo As String, modo As Integer) As Boolean
        Dim v As DataTable = ReportsAll.LeerTabla("select * from ventas where fpedid=@p0 and fnumero=@p1 and ftipo=@p2", pedido, numero, tipo)
        If v Is Nothing OrElse v.Rows.Count = 0 Then Return False
        Dim pagos As DataTable = ReportsAll.LeerTabla("select * from ispagos where sidped=@p0 and stipodoc=@p1 order by sid", pedido, DevTipoDocumentoSoloPagosByte(tipo))
        If pagos Is Nothing Then Return False
        EmiteRecibos.Cargar(v.Rows(0), pagos)
        Return True
    End Function
End Module
