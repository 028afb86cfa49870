' Builds HTML report fragments by asking other report objects to load their data and then copying
' values from their grids and labels into tables. Each public function follows the same pattern:
' run a loading step, return an empty string when that step fails or leaves no rows, and otherwise
' append headed tables to a StringBuilder row by row. The daily cash date comes from
' main.LblFecaja.Text and the currency caption from Mone, so both must be set before any of these
' functions is called. RepWeb_MovimientosDiarios drives RventasNew and the department and stock
' reports use Lreports; where those forms are closed and disposed, this happens only after every
' value has been read from them.
Partial Public Class Espreports

#Region "Reportes Webserver"
    ''' <summary>
    ''' Produces the daily financial report for the date in main.LblFecaja.Text. It has up to four
    ''' sections: every money movement, totals per payment medium, and, when the sales report loads
    ''' rows, general totals and fiscal totals. Returns an empty string when
    ''' Rfinanciero.DbTotalMedios has no rows after loading, even if Rfinanciero.Dbcaja has rows.
    ''' </summary>
    Public Function RepWeb_MovimientosDiarios() As String
        Dim texto As New System.Text.StringBuilder
        Dim i As Integer

        ' Passes the cash date as both the start and the end of the range, so Rfinanciero's grids
        ' cover a single day.
        Rfinanciero.SetDatosIniciales("", "", main.LblFecaja.Text, main.LblFecaja.Text, "Reporte Financiero", 0, 0, 0, False, True)

        ' Only the totals grid is checked, and an empty one ends the report before any HTML is
        ' written.
        If Rfinanciero.DbTotalMedios.RowCount = 0 Then
            Return ""
        End If

        texto.Length = 0

        texto.Append("<h2 style=""color:#039"">Reporte financiero Todos los movimientos</h2>")
        texto.Append("<h5 style=""color:#900"">Todos los movimientos de dinero</h5>")
        texto.Append("<table width=auto border='1'>")
        ' The caption of the converted-total column is built from Mone at run time, so it matches
        ' the currency used in the later sections.
        texto.Append("<tr><th bgcolor='#D0DFDF'  scope='col'>#</th><th bgcolor='#D0DFDF' align='left' scope='col'>Descripción de Medio</th><th bgcolor='#D0DFDF' align='left' scope='col'>Moneda</th><th bgcolor='#D0DFDF' align='right' scope='col'>Total Medio</th><th bgcolor='#D0DFDF' align='right' scope='col'>Total " & Mone.ToString & "</th><th bgcolor='#D0DFDF' align='left' scope='col'>Referencia</th><th bgcolor='#D0DFDF' align='left' scope='col'>Extras</th></tr>")
        ' One row per Dbcaja row, numbered from 1. Cells are read by fixed column index (1, 2, 3,
        ' 9, 20), so reordering Dbcaja's columns changes which values appear under each header.
        For i = 0 To Rfinanciero.Dbcaja.Rows.Count - 1
            ' The string literal spans several source lines, so its line breaks and indentation
            ' become part of the emitted HTML, where browsers treat them as whitespace between
            ' cells.
            texto.Append("<tr><td>" & (i + 1) & "</td>
            <td align='left'>" & Rfinanciero.Dbcaja.Item(1, i).Value & "</td>
              <td align='left'>" & Rfinanciero.Dbcaja.Item(2, i).Value & "</td>
          <td align='right'>" & Rfinanciero.Dbcaja.Item(3, i).Value & "</td>
            <td align='right'>" & Rfinanciero.Dbcaja.Item(9, i).Value & "</td>
            <td align='left'>" & Rfinanciero.Dbcaja.Item(20, i).Value & "</td>
            </tr>")
        Next
        texto.Append("</table>")

        texto.Append("<h2 style=""color:#039"">Reporte financiero - Total de Medios</h2>")
        texto.Append("<h5 style=""color:#900"">Suma de todos los medios de Pago y Cobro</h5>")

        texto.Append(vbNewLine)
        texto.Append("<table width=auto border='1'>")
        texto.Append("<tr><th bgcolor='#D0DFDF'  scope='col'>#</th><th bgcolor='#D0DFDF' align='left' scope='col'>Descripción de Medio</th><th bgcolor='#D0DFDF' align='right' scope='col'>Total Medio</th><th bgcolor='#D0DFDF' align='right' scope='col'>Total " & Mone.ToString & "</th></tr>")
        ' The second table lists DbTotalMedios rows, reading columns 1 to 3 by index, with
        ' numbering restarting at 1.
        For i = 0 To Rfinanciero.DbTotalMedios.Rows.Count - 1
            texto.Append("<tr><td>" & (i + 1) & "</td>
            <td align='left'>" & Rfinanciero.DbTotalMedios.Item(1, i).Value & "</td>
          <td align='right'>" & Rfinanciero.DbTotalMedios.Item(2, i).Value & "</td>
            <td align='right'>" & Rfinanciero.DbTotalMedios.Item(3, i).Value & "</td>
            </tr>")
        Next
        texto.Append("</table>")
        texto.Append(vbNewLine)

        With RventasNew
            RventasNew.Date1.Enabled = True
            RventasNew.Date2.Enabled = True
            ' The date pickers are enabled before InicioReporte, and the selector, criterion and
            ' dates are assigned after it, so those assigned values are in place when
            ' CargarRepDocs runs.
            RventasNew.InicioReporte()
            RventasNew.CmbMoving.Enabled = False
            RventasNew.CmbMoving.Text = "POR RANGO"
            RventasNew.lblCriterio.Text = "Todos"
            ' CDate parses the label text using the current culture, and both pickers get the same
            ' day.
            RventasNew.Date1.Value = CDate(main.LblFecaja.Text)
            RventasNew.Date2.Value = CDate(main.LblFecaja.Text)

            If RventasNew.CargarRepDocs("Todos", "", main.LblFecaja.Text, main.LblFecaja.Text, RventasNew.CmbMoving.Text, RventasNew.lblCriterio.Text, "", "", "", True, False, Mone.ToString, 0) Then
                ' Both totals sections are written only when Db1 has rows. Their values are read
                ' from the form's caption and amount labels, not from Db1 itself.
                If RventasNew.Db1.Rows.Count > 0 Then
                    texto.Append("<h2 style=""color:#039"">Totales Generales</h2>")
                    texto.Append("<h5 style=""color:#900"">Discriminación de sumas de forma general</h5>")
                    texto.Append("<table width=auto border='1'>")
                    ' The vbNewLine between header cells renders as whitespace and does not change
                    ' the layout.
                    texto.Append("<tr>" + vbNewLine + "<th bgcolor='#D0DFDF' align='right' scope='col'>Conceptos</th>" + vbNewLine + "<th bgcolor='#D0DFDF' align='right' scope='col'>Monto Valor</th></tr>")
                    ' Each general-total row puts a title label followed by the currency label
                    ' beside its amount label. There are 24 such pairs, LblTit1/LblCampo1 through
                    ' LblTit24/LblCampo24, written in fixed order.
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit1.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo1.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit2.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo2.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit3.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo3.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit4.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo4.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit5.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo5.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit6.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo6.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit7.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo7.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit8.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo8.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit9.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo9.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit10.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo10.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit11.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo11.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit12.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo12.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit13.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo13.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit14.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo14.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit15.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo15.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit16.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo16.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit17.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo17.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit18.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo18.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit19.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo19.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit20.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo20.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit21.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo21.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit22.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo22.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit23.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo23.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.LblTit24.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.LblCampo24.Text & "</td></tr>")
                    texto.Append("</table>")
                    texto.Append(vbNewLine)
                    ' The fiscal section repeats the two-column layout for a second set of labels.
                    texto.Append("<h2 style=""color:#039"">Totales fiscales</h2>")
                    texto.Append("<h5 style=""color:#900"">Discriminación de totales fiscales afectados</h5>")
                    texto.Append("<table width=auto border='1'>")
                    texto.Append("<tr>" + vbNewLine + "<th bgcolor='#D0DFDF' align='right' scope='col'>Conceptos</th>" + vbNewLine + "<th bgcolor='#D0DFDF' align='right' scope='col'>Monto Valor</th></tr>")
                    ' There are sixteen fiscal rows, each placing an lt caption plus the currency
                    ' label beside the matching lte value.
                    texto.Append("<tr><td align='right'>" & RventasNew.lt1.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.lte1.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.lt2.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.lte2.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.lt3.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.lte3.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.lt4.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.lte4.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.lt5.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.lte5.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.lt6.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.lte6.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.lt7.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.lte7.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.lt8.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.lte8.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.lt9.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.lte9.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.lt10.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.lte10.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.lt11.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.lte11.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.lt12.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.lte12.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.lt13.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.lte13.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.lt14.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.lte14.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.lt15.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.lte15.Text & "</td></tr>")
                    texto.Append("<tr><td align='right'>" & RventasNew.lt16.Text & " " & RventasNew.Lblmoneda.Text & "</td><td align='right'>" & RventasNew.lte16.Text & "</td></tr>")
                    texto.Append("</table>")
                    ' Close and Dispose come after both tables have been copied, because every
                    ' value above is read from the live form's labels.
                    RventasNew.Close()
                    RventasNew.Dispose()
                End If

            End If
        End With
        ' The result always holds the movements and totals-per-medium tables; the two totals
        ' sections appear only when the sales report loaded rows.
        Return texto.ToString
    End Function

    ''' <summary>
    ''' Returns an empty string, because the builder is converted without anything appended.
    ''' </summary>
    Public Function RepWeb_MovimientosDiariosOLD() As String
        Dim texto As New System.Text.StringBuilder

        Return texto.ToString
    End Function

    ''' <summary>
    ''' Builds the administrative report from BalanceEmpresa: one row per db1 row with a description
    ''' and two amounts, then a Total General row. Returns an empty string when db1 is empty after
    ''' preparartodo.
    ''' </summary>
    Public Function RepWeb_Administrativo() As String
        Dim texto As New System.Text.StringBuilder

        ' Runs before db1 and the lbla and lblb total labels are read below.
        BalanceEmpresa.preparartodo()

        If BalanceEmpresa.db1.RowCount = 0 Then
            Return ""
        End If

        texto.Length = 0

        texto.Append("<h2 style=""color:#039"">Reporte Administrativo</h2>")
        texto.Append("<h5 style=""color:#900"">Detalle de las transacciones relevantes.</h5>")
        texto.Append("<table width=auto border='1'>")
        texto.Append("<tr><th bgcolor='#D0D5FD'  scope='col'>#</th><th bgcolor='#D0D5FD' align='right' scope='col'>Descripci&oacute;n</th><th bgcolor='D0D5FD' align='right' scope='col'>Monto Valor A</th><th bgcolor='D0D5FD' align='right' scope='col'>Monto Valor B</th></tr>")
        Dim i As Integer = 0
        ' Copies columns 0 to 2 by index, numbering rows from 1.
        For i = 0 To BalanceEmpresa.db1.RowCount - 1
            texto.Append("<tr><td>" & (i + 1) & "</td> <td align='right'>" & BalanceEmpresa.db1.Item(0, i).Value & "</td><td align='right'>" & BalanceEmpresa.db1.Item(1, i).Value & "</td><td align='right'>" & BalanceEmpresa.db1.Item(2, i).Value & "</td></tr>")
        Next

        ' The totals are not summed here. They show whatever text BalanceEmpresa's lbla and lblb
        ' labels hold, under the A and B amount columns.
        texto.Append("<tr><td>&nbsp;</td> <td align='right'><strong>Total General " & Mone.ToString & "</strong></td><td align='right'><strong>" & BalanceEmpresa.lbla.Text & "</strong></td><td align='right'><strong>" & BalanceEmpresa.lblb.Text & "</strong></td></tr>")
        texto.Append("</table>")
        ' The footnote tells readers that amounts in currencies other than Mone are counted inside
        ' the Mone total.
        texto.Append("<h6>(**) En la suma aparecen las monedas distintas a (" & Mone.ToString & ") sumadas como parte del monto en " & Mone.ToString & "</h6>")

        Return texto.ToString
    End Function

    ''' <summary>
    ''' Builds the day's department sales report. Two loading steps must both succeed in order:
    ''' ReportePorDepartDiario, then aloma.Inf_DepMarProv_diario, each called with tipo "Itempo" and
    ''' 0. If either returns False, or Lreports.Dbh ends up empty, the result is an empty string.
    ''' </summary>
    Public Function RepWeb_MovimientosDepart() As String
        Dim texto As New System.Text.StringBuilder
        Dim tipo As String
        Dim i As Integer

        tipo = "Itempo"

        ' The nesting makes aloma.Inf_DepMarProv_diario run only after ReportePorDepartDiario
        ' returns True, and a failure in either step exits without HTML.
        If ReportePorDepartDiario(tipo, 0) Then
            If Not aloma.Inf_DepMarProv_diario(tipo, 0) Then
                Return ""
            End If
        Else
            Return ""
        End If

        If Lreports.Dbh.RowCount = 0 Then
            Return ""
        End If

        texto.Length = 0

        texto.Append("<h2 style=""color:#039"">Reporte de Ventas por Departamentos</h2>")
        texto.Append("<h5 style=""color:#900"">Listado resumido de Ventas por departamentos.</h5>")
        texto.Append("<table width=auto border='1'>")
        ' The gross-total caption includes IVApais, and both money columns carry the Mone caption.
        texto.Append("<tr><th bgcolor='#D0D5FD'  scope='col'>#</th><th bgcolor='#D0D5FD' scope='col'>ID</th><th bgcolor='#D0D5FD' align='right' scope='col'>Descripci&oacute;n</th><th bgcolor='#D0D5FD' align='right' scope='col'>Cantidades</th><th bgcolor='#D0D5FD' align='right' scope='col'>Total Bruto (S/" & IVApais.ToString & ") " & Mone.ToString & "</th><th bgcolor='#D0D5FD' align='right' scope='col'>Costo Salidas " & Mone.ToString & "</th></tr>")
        ' Copies Dbh columns 0 through 4 by index, one table row per grid row, numbered from 1.
        For i = 0 To Lreports.Dbh.RowCount - 1
            texto.Append("<tr><td>" & (i + 1) & "</td><td align='right'>" & Lreports.Dbh.Item(0, i).Value & "</td><td align='right'>" & Lreports.Dbh.Item(1, i).Value & "</td><td align='right'>" & Lreports.Dbh.Item(2, i).Value & "</td>" & _
          "<td align='right'>" & Lreports.Dbh.Item(3, i).Value & "</td><td align='right'>" & Lreports.Dbh.Item(4, i).Value & "</td></tr>")
        Next

        ' The totals row takes quantities and the two money totals from lblp1, lblp2 and lblp3. It
        ' places them under the last three columns after two blank cells.
        texto.Append("<tr><td>&nbsp;</td><td>&nbsp;</td><td align='right'><strong>Totales " & Mone.ToString & "</strong></td><td align='right'>" & Lreports.lblp1.Text & "</td><td align='right'>" & Lreports.lblp2.Text & "</td><td align='right'>" & Lreports.lblp3.Text & "</td></tr>")
        texto.Append("</table>")
        texto.Append("<h6>(**) Los totales de ventas por departamentos no incluyen los montos vendidos por servicios CTRL+S, ya que estos no pertenecen a ningún departamento</h6>")
        ' Lreports is closed and disposed only after its grid and total labels have all been read.
        Lreports.Close()
        Lreports.Dispose()
        Return texto.ToString
    End Function

    ''' <summary>
    ''' Lists products whose stock is used up, after aloma.Rep_Product_VenceAgota_list(0) fills
    ''' Lreports.Dbh. Returns an empty string if that call returns False or leaves no rows.
    ''' </summary>
    Public Function RepWeb_ProdAgotados() As String
        If Not aloma.Rep_Product_VenceAgota_list(0) Then
            Return ""
        End If

        If Lreports.Dbh.RowCount = 0 Then
            Return ""
        End If

        Dim texto As New System.Text.StringBuilder
        Dim i As Integer
        texto.Length = 0
        texto.Append("<h2 style=""color:#039"">Productos Agotados</h2>")
        ' The heading embeds the row count; for example, 3 rows produce "Existen 3 Productos que
        ' alcanzaron la existencia agotada!".
        texto.Append("<h5 style=""color:#900"">Existen " & Lreports.Dbh.RowCount & " Productos que alcanzaron la existencia agotada!</h5>")
        i = 0
        texto.Append("<table width=auto border='1'><tr><th class='ftit4' scope='col'>#</th><th bgcolor='#CCCCCC' class='ftit4' scope='col'>Código</th><th bgcolor='#CCCCCC' class='ftit4' scope='col'>Descripcón y Departamento</th><th scope='col' align='right' class='ftit4'>Existencia Actual</th><th scope='col' align='right' class='ftit4'>Existencia Minima</th></tr>")
        For i = 0 To Lreports.Dbh.Rows.Count - 1
            ' Description and department, from columns 1 and 2, share one cell joined by " - ".
            ' Current and minimum stock come from columns 3 and 4 and are right-aligned.
            texto.Append("<tr><td class='ftit5'>" & (i + 1) & "</td> <td class='ftit5'>" & Lreports.Dbh.Item(0, i).Value & "</td>" & _
                         "<td class='ftit5'>" & Lreports.Dbh.Item(1, i).Value & " - " & Lreports.Dbh.Item(2, i).Value & "</td><td align='right' class='ftit5'>" & Lreports.Dbh.Item(3, i).Value & "</td><td align='right' class='ftit5'>" & Lreports.Dbh.Item(4, i).Value & "</td>")
            texto.Append("</tr>")
        Next
        texto.Append("</table>")
        ' The form is released after the loop, once every Dbh row has been copied into the table.
        Lreports.Close()
        Lreports.Dispose()
        Return texto.ToString
    End Function

#End Region

End Class
