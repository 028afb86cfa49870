Imports System.Drawing.Printing
''' <summary>
''' Prints chosen columns of a grid as a paged report: company header (Facturacion), title,
''' subtitle, column headers, the rows and a closing totals line.
''' </summary>
Public Class OpcionPrint
    Private grid As DataGridView
    Private titulo, subtitulo As String
    Private tamLetra, tamTitulo As Integer
    Private columnas(), anchos(), saltos(), alinea() As Integer
    Private totales() As String
    Private fila, ultimaFila, pagina As Integer

    ''' <summary>
    ''' iNorma True shows the printer dialog and prints, False opens a preview. For each printed
    ''' column i: columnas(i) is the grid column, saltos(i) the step from the previous column's X,
    ''' alinea(i) 0 left / 1 right / 2 centre, totales(i) its text in the totals line; its width is
    ''' anchos(i) when printing and anchosVista(i) in the preview. aArchivo prints to a file; rows
    ''' primeraFila..ultimaFila are printed.
    ''' </summary>
    Public Sub MadeReportPrinted(iNorma As Boolean, grid As DataGridView, ultimaFila As Integer, titulo As String, subtitulo As String,
                                 tamLetra As Integer, tamTitulo As Integer, aArchivo As Boolean, columnas() As Integer, anchos() As Integer,
                                 saltos() As Integer, alinea() As Integer, totales() As String, anchosVista() As Integer, primeraFila As Integer,
                                 horizontal As Boolean)
        Me.grid = grid : Me.ultimaFila = ultimaFila : Me.titulo = titulo : Me.subtitulo = subtitulo
        Me.tamLetra = tamLetra : Me.tamTitulo = tamTitulo : Me.columnas = columnas : Me.saltos = saltos
        Me.alinea = alinea : Me.totales = totales : Me.anchos = If(iNorma, anchos, anchosVista)
        fila = primeraFila : pagina = 1
        Dim doc As New PrintDocument
        doc.DefaultPageSettings.Landscape = horizontal
        doc.PrinterSettings.PrintToFile = aArchivo
        AddHandler doc.PrintPage, AddressOf Pagina_Imprimir
        Try
            If iNorma Then
                Dim dlg As New PrintDialog With {.Document = doc, .UseEXDialog = True}
                If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
                doc.PrintController = New StandardPrintController
                doc.Print()
            Else
                Dim vista As New PrintPreviewDialog With {.Document = doc}
                vista.ShowDialog()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ' One page: header, titles and column headers, then rows until the bottom margin.
    Private Sub Pagina_Imprimir(sender As Object, ev As PrintPageEventArgs)
        Dim g As Graphics = ev.Graphics
        Dim x0 As Single = ev.MarginBounds.Left - 70
        Dim y As Single = New Facturacion().TituloReportes(ev, ev.MarginBounds.Top - 70, x0, 0, 0, 0, pagina, 1)
        Dim fTit As New Font("Arial", tamTitulo + 4, FontStyle.Bold)
        Dim centro As New StringFormat With {.Alignment = StringAlignment.Center}
        Dim anchoTot As Single = ev.MarginBounds.Width + 160
        g.DrawString(titulo, fTit, Brushes.Blue, x0 + anchoTot / 2, y, centro)
        y += fTit.GetHeight(g)
        If subtitulo <> "" Then
            g.DrawString(subtitulo, New Font("Arial", tamTitulo), Brushes.Black, x0 + anchoTot / 2, y, centro)
            y += fTit.GetHeight(g)
        End If
        y += 5
        Dim fCab As New Font("Arial", tamTitulo, FontStyle.Bold), fFila As New Font("Arial", tamLetra)
        Dim cab(columnas.Length - 1) As String
        For i As Integer = 0 To columnas.Length - 1
            cab(i) = grid.Columns(columnas(i)).HeaderText
        Next
        y = Linea(g, cab, fCab, x0, y)
        g.DrawLine(Pens.Gray, x0, y, x0 + anchoTot, y)
        Do While fila <= ultimaFila AndAlso y < ev.MarginBounds.Bottom
            Dim vals(columnas.Length - 1) As String
            For i As Integer = 0 To columnas.Length - 1
                vals(i) = Celda(fila, i)
            Next
            y = Linea(g, vals, fFila, x0, y)
            fila += 1
        Loop
        If fila <= ultimaFila Then
            g.DrawString("Continúa en la siguiente página ...", fFila, Brushes.Black, x0, y)
            pagina += 1
            ev.HasMorePages = True
        Else
            g.DrawLine(Pens.Gray, x0, y, x0 + anchoTot, y)
            Linea(g, totales, fCab, x0, y + 2)
            ev.HasMorePages = False
        End If
    End Sub

    ' Printed text of row fila's cell in printed column i, as the grid shows it (its column's format).
    Friend Function Celda(fila As Integer, i As Integer) As String
        Return If(grid.Item(columnas(i), fila).FormattedValue, "").ToString
    End Function

    ' Draws one line of cells at the column positions; returns the Y of the next line. Text goes at a point
    ' (left, right or middle of the cell), as Mono's printing draws nothing into a layout rectangle.
    Private Function Linea(g As Graphics, textos() As String, f As Font, x0 As Single, y As Single) As Single
        Dim x As Single = x0
        Dim alto As Single = f.GetHeight(g)
        For i As Integer = 0 To columnas.Length - 1
            x += saltos(i)
            Dim sf As New StringFormat With {.Alignment = {StringAlignment.Near, StringAlignment.Far, StringAlignment.Center}(alinea(i))}
            g.DrawString(textos(i), f, Brushes.Black, x + anchos(i) * {0, 1, 0.5F}(alinea(i)), y, sf)
        Next
        Return y + alto
    End Function
End Class
