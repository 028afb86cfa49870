' Builds three HTML alert fragments (overdue customer receivables, the day's security log, and
' sales by place) as strings for web or mail alerts. Each function asks aloma to run a query,
' which leaves its rows in Lreports.Dbh, then reads that grid cell by cell into an HTML table.
' Lreports is closed and disposed only after the whole table has been read. An empty string means
' the query failed or found no rows, so callers can skip that alert.
Imports MySql.Data.MySqlClient
Imports System
Imports System.Text
Imports System.Drawing
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html


Partial Public Class Espreports

''' <summary>
''' Returns a heading, a count line and one table row per overdue customer document, or "" when
''' there is nothing to show.
''' </summary>
Public Function RepWeb_ctasPorCobrar() As String


        ' The query must fill Lreports.Dbh before any RowCount check; a False result ends the
        ' report with no HTML.
        If aloma.Rep_ClientesCtasPorCobrar_List(1) = False Then Return ""
        ' Zero rows also yields "", so an empty report is never sent.
        If Lreports.Dbh.RowCount = 0 Then Return ""


        Dim Cadena As Text.StringBuilder = New Text.StringBuilder
        Cadena.Length = 0

        Cadena.Append("<h2 style=""color:#039"">Documentos Vencidos por Cobrar a Clientes</h2>")
        ' The count comes from the grid, so it always matches the number of table rows appended
        ' below.
        Cadena.Append("<h5 style=""color:#900"">Existen " & Lreports.Dbh.RowCount & " Documentos con fecha vencimiento inferior a la fecha de hoy")



        Dim i As Integer = 0


        ' Currency labels come from Mone and Monex1, so the amount headers follow the configured
        ' currencies.
        Cadena.Append("<table width=auto border='1'><tr><th class='ftit4' scope='col'>#</th>" _
                & "<th bgcolor='#CCCCCC' class='ftit4' scope='col'>Vencimiento</th><th bgcolor='#CCCCCC' class='ftit4' scope='col'>Emisión</th><th scope='col' class='ftit4'>Cliente</th><th scope='col' align='right' class='ftit4'>Total " & Mone.ToString & "</th><th scope='col' align='right' class='ftit4'>Total en " & Monex1.ToString & "</th><th scope='col' align='right' class='ftit4'>Tasa de Cambio " & Mone.ToString & "</th><th scope='col' class='ftit4'>Nro. Documento</th><th scope='col' class='ftit4'>Status</th></tr>")

        Dim R As String = ""

        ' Rows are numbered from 1 in the first cell (i + 1), while grid access stays zero-based.
        For i = 0 To Lreports.Dbh.Rows.Count - 1


            ' The grid columns are read out of order: 0, 1, 2, 3, 5, 6, then 4 and 7, so the
            ' document number (column 4) appears after the exchange rate, matching the header
            ' order.
            Cadena.Append("<tr>" & _
                   "<td class='ftit5'>" & (i + 1) & "</td>" & _
                   "<td class='ftit5'>" & Lreports.Dbh.Item(0, i).Value & "</td>" & _
                   "<td class='ftit5'>" & Lreports.Dbh.Item(1, i).Value & "</td>" & _
                   "<td class='ftit5'>" & Lreports.Dbh.Item(2, i).Value & "</td>" & _
                   "<td align='right' class='ftit5'>" & Lreports.Dbh.Item(3, i).Value & "</td>" & _
                   "<td align='right' class='ftit5'>" & Lreports.Dbh.Item(5, i).Value & "</td>" & _
                   "<td align='right' class='ftit5'>" & Lreports.Dbh.Item(6, i).Value & "</td>" & _
                   "<td class='ftit5'>" & Lreports.Dbh.Item(4, i).Value & "</td>" & _
                   "<td class='ftit5'>" & Lreports.Dbh.Item(7, i).Value & "</td>")

            Cadena.Append("</tr>")


        Next

        Cadena.Append("</table>")

        ' Close and Dispose come after the loop because the loop still reads Lreports.Dbh.
        Lreports.Close()

        Lreports.Dispose()


        Return Cadena.ToString
    End Function
    ''' <summary>
    ''' Lists today's security events from the grid as a five-column table under a heading dated
    ''' from main.LblFecaja.
    ''' </summary>
    Public Function RepWeb_security() As String

        Dim Hoy As Date = Today.Date()

        ' The first argument is the month padded to two digits followed by the four-digit year
        ' (MMyyyy). The second is the full day as dd/MM/yyyy. Both come from the same Hoy value,
        ' so they always refer to the same day.
        If aloma.Inf_Seguridad(Format(Hoy.Month, "00") & Hoy.Year, Format(Hoy.Day, "00") + "/" + Format(Hoy.Month, "00") + "/" & Hoy.Year, "") = False Then Return ""
        If Lreports.Dbh.RowCount = 0 Then Return ""


        Dim Cadena As Text.StringBuilder = New Text.StringBuilder
        Cadena.Length = 0

        ' The heading date is taken from the main form label, not from Hoy.
        Cadena.Append("<h2 style=""color:#039"">Informe de Seguridad del día " & main.LblFecaja.Text & "</h2>")
        Cadena.Append("<h5 style=""color:#900"">Notificaciones de seguridad del sistema</h5>")


        Dim i As Integer = 0


        Cadena.Append("<table width=auto border='1'><tr><th class='ftit4' scope='col'>#</th>" _
                & "<th bgcolor='#CCCCCC' class='ftit4' scope='col'>Fecha</th><th bgcolor='#CCCCCC' class='ftit4' scope='col'>Hora</th><th scope='col' class='ftit4'>Usuario</th><th scope='col' class='ftit4'>Equipo</th><th scope='col' class='ftit4'>Descripci&oacute;n</th></tr>")

        For i = 0 To Lreports.Dbh.Rows.Count - 1

            ' Grid columns 0 to 4 map in order to date, time, user, machine and description.
            Cadena.Append("<tr>" _
                   & "<td class='ftit5'>" & (i + 1) & "</td> " _
                   & "<td class='ftit5'>" & Lreports.Dbh.Item(0, i).Value & "</td>" _
                   & "<td class='ftit5'>" & Lreports.Dbh.Item(1, i).Value & "</td>" _
                   & "<td class='ftit5'>" & Lreports.Dbh.Item(2, i).Value & "</td>" _
                   & "</td><td class='ftit5'>" & Lreports.Dbh.Item(3, i).Value & "</td>" _
                   & "</td><td class='ftit5'>" & Lreports.Dbh.Item(4, i).Value & "</td>")

            Cadena.Append("</tr>")


        Next

        Cadena.Append("</table>")

        Lreports.Close()

        Lreports.Dispose()


        Return Cadena.ToString
    End Function

    ''' <summary>
    ''' Builds a sales-by-place table with bases, exempt, gross, discount, surcharge, tax and grand
    ''' totals for a single day.
    ''' </summary>
    Public Function RepWeb_MesBarDel() As String

        ' The same label text is passed as both range bounds, so the query covers only that one
        ' day.
        If aloma.Rep_PorLugares(main.LblFecaja.Text, main.LblFecaja.Text) = False Then Return ""
        If Lreports.Dbh.RowCount = 0 Then Return ""


        Dim Cadena As Text.StringBuilder = New Text.StringBuilder
        Cadena.Length = 0

        Cadena.Append("<h2 style=""color:#039"">Reporte de Ventas por Lugares/Puestos</h2>")
        Cadena.Append("<h5 style=""color:#900"">Contabilizados " & Lreports.Dbh.RowCount & " Lugares")

        Dim i As Integer = 0

        ' IVApais names the tax in two headers, and Mone supplies the currency in every amount
        ' header.
        Cadena.Append("<table width=auto border='1'><tr><th class='ftit4' scope='col'>#</th>" _
                & "<th bgcolor='#CCCCCC' class='ftit4' scope='col'>Puesto/Lugar</th><th scope='col' align='right' class='ftit4'>Total Bases Imp. " & Mone.ToString & "</th><th scope='col' align='right' class='ftit4'>Total Exento " & Mone.ToString & "</th><th scope='col' align='right' class='ftit4'>Total Bruto S/" & IVApais.ToString & " " & Mone.ToString & "</th><th scope='col' align='right' class='ftit4'>Total Dctos. " & Mone.ToString & "</th><th scope='col' align='right' class='ftit4'>Total Recargos " & Mone.ToString & "</th><th scope='col' align='right' class='ftit4'>" & "Total " & IVApais.ToString & " " & Mone.ToString & "</th><th scope='col' align='right' class='ftit4'>Total General " & Mone.ToString & "</th></tr>")

        Dim Resal As String = ""
        For i = 0 To Lreports.Dbh.Rows.Count - 1


            ' Columns 0 to 7 are copied in order: the place, then seven amounts, each
            ' right-aligned.
            Cadena.Append("<tr>" & _
                   "<td class='ftit5'>" & (i + 1) & "</td> " & _
                   "<td class='ftit5'>" & Lreports.Dbh.Item(0, i).Value & "</td>" & _
                   "<td align='right' class='ftit5'>" & Lreports.Dbh.Item(1, i).Value & "</td>" & _
                   "<td align='right' class='ftit5'>" & Lreports.Dbh.Item(2, i).Value & "</td>" & _
                   "<td align='right' class='ftit5'>" & Lreports.Dbh.Item(3, i).Value & "</td>" & _
                   "<td align='right' class='ftit5'>" & Lreports.Dbh.Item(4, i).Value & "</td>" & _
                   "<td align='right' class='ftit5'>" & Lreports.Dbh.Item(5, i).Value & "</td>" & _
                   "<td align='right' class='ftit5'>" & Lreports.Dbh.Item(6, i).Value & "</td>" & _
                   "<td align='right' class='ftit5'>" & Lreports.Dbh.Item(7, i).Value & "</td>" & _
                   "</tr>")


        Next
        Cadena.Append("</table>")

        ' The data source is released only after every row has been copied.
        Lreports.Close()

        Lreports.Dispose()

        Return Cadena.ToString
    End Function

End Class
