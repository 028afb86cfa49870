' Prints summaries of the totals already shown on this form, either on full pages or as a narrow
' ticket. ImprimirAqui builds a PrintDocument and attaches one PrintPage handler chosen by the
' code i. It then either prints after a print dialog or opens a preview. The handlers do no
' querying of their own: they read the labels LblCampo*, lte* and Lblmoneda. They draw each line
' top to bottom, moving a running y position Il. ImprimirAlla instead passes a column layout and a
' totals row to OpcionPrint.MadeReportPrinted.
Imports System.Drawing.Printing
Imports System.Drawing.Color
Imports System.Windows.Forms.DialogResult
Imports MySql.Data.MySqlClient
Imports System.DateTime
Imports System.Drawing.Font
Imports System.Math
Partial Class RventasNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' i picks the page handler: 2 uses Print_ResumenTotDocs, 3 uses Print_ResumenTipoTotal and 4
    ''' uses Print_ResumenTipoTotalM. Any other value builds the objects, prints nothing and
    ''' disposes the dialogs. When iNorma is True the print dialog is shown and printing happens
    ''' only on OK; when False no dialog appears and the preview opens instead.
    ''' </summary>
    Public Sub ImprimirAqui(ByVal i As Short, ByVal iNorma As Boolean)

        Dim PgSettings As New System.Drawing.Printing.PageSettings
        Dim PrintPreviewDialog1 As New System.Windows.Forms.PrintPreviewDialog
        Dim PrintDialog As New PrintDialog
        Dim PrintDoc As New System.Drawing.Printing.PrintDocument
        ' Uses the newer Windows print dialog layout; without it the dialog can fail to open on
        ' some 64-bit systems.
        PrintDialog.UseEXDialog = True

        Try

            ' Page1 is reset before every run; Print_ResumenTipoTotal passes it to the report
            ' title routine.
            Page1 = 1

            ' The document must hold PgSettings before Landscape is changed below, because that
            ' change is made through DefaultPageSettings.
            PrintDoc.DefaultPageSettings = PgSettings
            PrintDialog.Document = PrintDoc

            If i = 2 Then

                PrintDoc.DefaultPageSettings.Landscape = False


                If iNorma Then

                    Dim result As DialogResult = PrintDialog.ShowDialog

                    If result = Windows.Forms.DialogResult.OK Then

                        ' The handler is attached only after OK, so a cancelled dialog leaves the
                        ' document with no PrintPage handler.
                        AddHandler PrintDoc.PrintPage, AddressOf Me.Print_ResumenTotDocs
                        ' StandardPrintController sends pages straight to the printer without the
                        ' progress window that the default controller shows.
                        PrintDoc.PrintController = New System.Drawing.Printing.StandardPrintController

                        PrintDoc.Print()

                    End If

                Else

                    AddHandler PrintDoc.PrintPage, AddressOf Me.Print_ResumenTotDocs

                    ' The preview dialog raises PrintPage itself to render the pages, and the user
                    ' can still print from its toolbar.
                    PrintPreviewDialog1.Document = PrintDoc
                    PrintPreviewDialog1.ShowDialog()

                End If
            ElseIf i = 3 Then

                PrintDoc.DefaultPageSettings.Landscape = False


                If iNorma Then

                    Dim result As DialogResult = PrintDialog.ShowDialog

                    If result = Windows.Forms.DialogResult.OK Then

                        AddHandler PrintDoc.PrintPage, AddressOf Me.Print_ResumenTipoTotal
                        PrintDoc.PrintController = New System.Drawing.Printing.StandardPrintController

                        PrintDoc.Print()

                    End If

                Else

                    AddHandler PrintDoc.PrintPage, AddressOf Me.Print_ResumenTipoTotal

                    PrintPreviewDialog1.Document = PrintDoc
                    PrintPreviewDialog1.ShowDialog()

                End If

            ElseIf i = 4 Then

                PrintDoc.DefaultPageSettings.Landscape = False


                If iNorma Then

                    Dim result As DialogResult = PrintDialog.ShowDialog

                    If result = Windows.Forms.DialogResult.OK Then

                        AddHandler PrintDoc.PrintPage, AddressOf Me.Print_ResumenTipoTotalM
                        PrintDoc.PrintController = New System.Drawing.Printing.StandardPrintController

                        PrintDoc.Print()

                    End If

                Else

                    AddHandler PrintDoc.PrintPage, AddressOf Me.Print_ResumenTipoTotalM

                    PrintPreviewDialog1.Document = PrintDoc
                    PrintPreviewDialog1.ShowDialog()

                End If

            End If

        Catch Exc As Exception
            ' Errors from the dialogs or from Print() are shown as a message box rather than
            ' passed to the caller. This includes a CDbl failure inside a handler during direct
            ' printing.
            MessageBox.Show(Exc.Message)
        Finally
            ' The dialogs are released on every path, including cancel and error.
            PrintPreviewDialog1.Dispose()
            PrintDialog.Dispose()
        End Try


    End Sub
    ''' <summary>
    ''' Full-page layout in three blocks: cash totals, credit totals and general counts. Each line
    ''' pairs a label with its value. The label is drawn right-aligned so it ends at x = 300, and
    ''' the value starts at x = 320. Sums are recomputed from the label texts with CDbl, so those
    ''' labels must hold numbers the current culture can parse. Empty or non-numeric text makes CDbl
    ''' throw.
    ''' </summary>
    Private Sub Print_ResumenTipoTotal(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        Dim fon_tit As New Font("Arial", 12, FontStyle.Bold)
        Dim fon As New Font("Arial", 8, FontStyle.Bold)
        Dim Il As Single
        ' Starts 70 units above the top margin so the header uses part of the margin. With the
        ' default one-inch margins (100), Il begins at 30.
        Il = ev.MarginBounds.Top - 70
        Dim xIni As Single
        xIni = 20
        Dim strFormat As New StringFormat()
        Dim format_center As New StringFormat(StringFormatFlags.NoClip)
        Dim format_left As New StringFormat(StringFormatFlags.NoClip)
        format_center.Alignment = StringAlignment.Center
        format_left.Alignment = StringAlignment.Near
        ' With a Far alignment and the point overload of DrawString, the text ends at the given x
        ' instead of starting there. This is how the labels line up on their right edge.
        strFormat.Alignment = StringAlignment.Far

        Dim oFact As New Facturacion

        ' The title routine draws the report header and returns the y position used next; 10 more
        ' units leave a gap under it.
        Il = oFact.TituloReportes(ev, Il, xIni, 0, 0, 0, Page1, 1) + 10
        ' The box runs from x = 20 with width MarginBounds.Width + 160. On a letter page with
        ' one-inch margins that is 650 + 160 = 810, so centred text sits at 20 + 405 = 425, the
        ' middle of the 850-wide page.
        Dim company As Rectangle = New Rectangle(CInt(xIni), CInt(Il), CInt(ev.MarginBounds.Width + 160), 20)

        ev.Graphics.DrawString("Resumen de Tipos y Totales de Documentos", fon_tit, Brushes.Blue, company, format_center)
        Il += fon_tit.GetHeight(ev.Graphics) + 10

        company = New Rectangle(CInt(xIni), CInt(Il), CInt(ev.MarginBounds.Width + 160), 20)

        ' The second centred line repeats the option caption shown on the form.
        ev.Graphics.DrawString(lblOpcione.Text, fon_tit, Brushes.Blue, company, format_center)
        Il += fon_tit.GetHeight(ev.Graphics) + 10


        fon = New Font("Arial", 12, FontStyle.Regular)

        xIni = 20

        company = New Rectangle(CInt(xIni), CInt(Il), CInt(ev.MarginBounds.Width + 160), 20)
        ev.Graphics.DrawString("DOCUMENTOS DE CONTADO", fon, Brushes.Red, company, format_left)
        Il += fon.GetHeight(ev.Graphics) + 2

        ' 300 is the shared right edge of every label in this block; values are drawn 20 units to
        ' its right.
        xIni = 300

        fon = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawString("TOTAL CONTADO documentos fiscales", fon, Brushes.Black, xIni, Il, strFormat)
        fon = New Font("Arial", 10, FontStyle.Bold)
        ev.Graphics.DrawString(Lblmoneda.Text & " " & LblCampo9.Text, fon, Brushes.Black, xIni + 20, Il)
        Il += fon.GetHeight(ev.Graphics)

        fon = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawString("TOTAL CONTADO Notas de Entrega", fon, Brushes.Black, xIni, Il, strFormat)
        fon = New Font("Arial", 10, FontStyle.Bold)
        ev.Graphics.DrawString(Lblmoneda.Text & " " & LblCampo11.Text, fon, Brushes.Black, xIni + 20, Il)
        Il += fon.GetHeight(ev.Graphics) + 4

        fon = New Font("Arial", 12, FontStyle.Bold)
        ev.Graphics.DrawString("SUMA TOTAL CONTADO", fon, Brushes.Black, xIni, Il, strFormat)
        ' The cash sum is rebuilt from the two label texts, not read from a total label. For
        ' example, 1500.5 and 200 give 1700.5, which My_Formati then formats with decTot.
        ev.Graphics.DrawString(Lblmoneda.Text & " " & My_Formati(CDbl(LblCampo9.Text) + CDbl(LblCampo11.Text), decTot, 1), fon, Brushes.Black, xIni + 20, Il)

        ' Two line heights separate one block from the next.
        Il += fon.GetHeight(ev.Graphics) * 2

        fon = New Font("Arial", 12, FontStyle.Regular)

        xIni = 20

        company = New Rectangle(CInt(xIni), CInt(Il), CInt(ev.MarginBounds.Width + 160), 20)
        ev.Graphics.DrawString("DOCUMENTOS A CREDITO", fon, Brushes.Red, company, format_left)
        Il += fon.GetHeight(ev.Graphics) + 2

        xIni = 300

        fon = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawString("TOTAL CREDITO documentos fiscales", fon, Brushes.Black, xIni, Il, strFormat)
        fon = New Font("Arial", 10, FontStyle.Bold)
        ev.Graphics.DrawString(Lblmoneda.Text & " " & LblCampo10.Text, fon, Brushes.Black, xIni + 20, Il)
        Il += fon.GetHeight(ev.Graphics)

        fon = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawString("TOTAL CREDITO Notas de Entrega", fon, Brushes.Black, xIni, Il, strFormat)
        fon = New Font("Arial", 10, FontStyle.Bold)
        ev.Graphics.DrawString(Lblmoneda.Text & " " & LblCampo12.Text, fon, Brushes.Black, xIni + 20, Il)
        Il += fon.GetHeight(ev.Graphics) + 4

        fon = New Font("Arial", 12, FontStyle.Bold)
        ev.Graphics.DrawString("SUMA TOTAL CREDITO", fon, Brushes.Black, xIni, Il, strFormat)
        ' The credit sum adds LblCampo10 and LblCampo12. ImprimirAlla puts the same sum in its
        ' totals row.
        ev.Graphics.DrawString(Lblmoneda.Text & " " & My_Formati(CDbl(LblCampo10.Text) + CDbl(LblCampo12.Text), decTot, 1), fon, Brushes.Black, xIni + 20, Il)

        Il += fon.GetHeight(ev.Graphics) * 2

        fon = New Font("Arial", 12, FontStyle.Regular)

        xIni = 20

        company = New Rectangle(CInt(xIni), CInt(Il), CInt(ev.MarginBounds.Width + 160), 20)
        ev.Graphics.DrawString("DATOS GENERALES", fon, Brushes.Red, company, format_left)
        Il += fon.GetHeight(ev.Graphics) + 2

        xIni = 300

        fon = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawString("Cantidad de Documentos fiscales", fon, Brushes.Black, xIni, Il, strFormat)
        fon = New Font("Arial", 10, FontStyle.Bold)
        ' Counts come from lte1.Text and from the Tag values of LblCampo4, LblCampo5 and
        ' LblCampo7. The Text of those three labels holds the matching amounts printed further
        ' down.
        ev.Graphics.DrawString(lte1.Text, fon, Brushes.Black, xIni + 20, Il)
        Il += fon.GetHeight(ev.Graphics)

        fon = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawString("Cantidad de Notas de entrega", fon, Brushes.Black, xIni, Il, strFormat)
        fon = New Font("Arial", 10, FontStyle.Bold)
        ev.Graphics.DrawString(LblCampo4.Tag, fon, Brushes.Black, xIni + 20, Il)
        Il += fon.GetHeight(ev.Graphics)
        fon = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawString("Cantidad de Ingresos por Cobros", fon, Brushes.Black, xIni, Il, strFormat)
        fon = New Font("Arial", 10, FontStyle.Bold)
        ev.Graphics.DrawString(LblCampo5.Tag, fon, Brushes.Black, xIni + 20, Il)
        Il += fon.GetHeight(ev.Graphics)
        fon = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawString("Cantidad de Salidas por Documentos", fon, Brushes.Black, xIni, Il, strFormat)
        fon = New Font("Arial", 10, FontStyle.Bold)
        ev.Graphics.DrawString(LblCampo7.Tag, fon, Brushes.Black, xIni + 20, Il)
        Il += fon.GetHeight(ev.Graphics)
        ' Val reads only the leading numeric part and gives 0 for empty or non-numeric text. In
        ' that case the IGTF line is skipped and Il does not advance, so the rows below move up.
        If Val(lte14.Text) > 0 Then
            fon = New Font("Arial", 10, FontStyle.Regular)
            ev.Graphics.DrawString("Cantidad de Documentos con IGTF", fon, Brushes.Black, xIni, Il, strFormat)
            fon = New Font("Arial", 10, FontStyle.Bold)
            ev.Graphics.DrawString(lte14.Text, fon, Brushes.Black, xIni + 20, Il)
            Il += fon.GetHeight(ev.Graphics)
        End If
        fon = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawString("TOTAL documentos fiscales", fon, Brushes.Black, xIni, Il, strFormat)
        fon = New Font("Arial", 10, FontStyle.Bold)
        ev.Graphics.DrawString(Lblmoneda.Text & " " & lte16.Text, fon, Brushes.Black, xIni + 20, Il)
        Il += fon.GetHeight(ev.Graphics)


        ' The last group of amounts uses a 9-point font.
        fon = New Font("Arial", 9, FontStyle.Regular)
        ev.Graphics.DrawString("TOTAL Notas de Entrega", fon, Brushes.Black, xIni, Il, strFormat)
        fon = New Font("Arial", 9, FontStyle.Bold)
        ev.Graphics.DrawString(Lblmoneda.Text & " " & LblCampo4.Text, fon, Brushes.Black, xIni + 20, Il)
        Il += fon.GetHeight(ev.Graphics)
        fon = New Font("Arial", 9, FontStyle.Regular)
        ev.Graphics.DrawString("TOTAL INGRESOS por cobros", fon, Brushes.Black, xIni, Il, strFormat)
        fon = New Font("Arial", 9, FontStyle.Bold)
        ev.Graphics.DrawString(Lblmoneda.Text & " " & LblCampo5.Text, fon, Brushes.Black, xIni + 20, Il)
        Il += fon.GetHeight(ev.Graphics)
        fon = New Font("Arial", 9, FontStyle.Regular)
        ev.Graphics.DrawString("TOTAL SALIDAS por documentos", fon, Brushes.Black, xIni, Il, strFormat)
        fon = New Font("Arial", 9, FontStyle.Bold)
        ev.Graphics.DrawString(Lblmoneda.Text & " " & LblCampo7.Text, fon, Brushes.Black, xIni + 20, Il)
        Il += fon.GetHeight(ev.Graphics)
        ' Uses the same test as the IGTF count above, so the count and the amount appear or
        ' disappear together.
        If Val(lte14.Text) > 0 Then
            fon = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString("TOTAL IGTF percibido", fon, Brushes.Black, xIni, Il, strFormat)
            fon = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(Lblmoneda.Text & " " & LblCampo17.Text, fon, Brushes.Black, xIni + 20, Il)
            Il += fon.GetHeight(ev.Graphics)
        End If

        Il += fon.GetHeight(ev.Graphics)
        fon = New Font("Arial", 7, FontStyle.Regular)
        ' The footer is placed at MarginBounds.Bottom + 20 whatever Il has reached. With default
        ' margins on a letter page that is y = 1020.
        ev.Graphics.DrawString("Sistemas DordaBex - Restaurant  Versión 1.1.35 Soluciones Profesionales en Software Administrativo Comercial y Especializado.  Visitenos en www.dordabex.example", New Font("Arial", 6, FontStyle.Regular), Brushes.Black, xIni, ev.MarginBounds.Bottom + 20)

        ' Only one page is produced; anything drawn past the page edge is lost rather than carried
        ' to a next page.
        ev.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Ticket layout for a narrow roll. Everything is drawn left-aligned from Wl = 0 inside a
    ''' 190-unit column, and each label and its value take separate lines. The sums, the IGTF
    ''' condition and the footer follow Print_ResumenTipoTotal.
    ''' </summary>
    Private Sub Print_ResumenTipoTotalM(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        Dim fuente As String = "Arial"
        Dim fon As New Font(fuente, 8, FontStyle.Bold)
        Dim strFormat As New StringFormat()
        Dim format_center As New StringFormat(StringFormatFlags.NoClip)
        Dim format_left As New StringFormat(StringFormatFlags.NoClip)
        format_center.Alignment = StringAlignment.Center
        format_left.Alignment = StringAlignment.Near
        strFormat.Alignment = StringAlignment.Far

        Dim Il As Single = ev.MarginBounds.Top - 70
        Dim Wl As Single = 0
        Dim tam As Integer = 30
        Dim tam_co As Integer = 190
        tam_co = 190
        tam = 30

        Dim oFact As New Facturacion

        ' The ticket title routine receives the start x, tam and the column width, and returns the
        ' y position for the first line below it.
        Il = oFact.TituloReportesTicket_Best(ev, Il, Wl, tam, tam_co, 1) + 10

        fon = New Font("Arial", 10, FontStyle.Bold)
        ' The box is two lines tall so a title wider than 190 units can wrap onto a second line.
        Dim company As Rectangle = New Rectangle(CInt(Wl), CInt(Il), CInt(tam_co), CInt(fon.GetHeight(ev.Graphics) * 2))

        ev.Graphics.DrawString("Resumen de Tipos y Totales en Documentos", fon, Brushes.Blue, company, format_center)
        Il += fon.GetHeight(ev.Graphics) * 2

        ' The caption box allows three wrapped lines. Il advances two lines here and one more on
        ' the next statement, which clears all three.
        company = New Rectangle(CInt(Wl), CInt(Il), CInt(tam_co), CInt(fon.GetHeight(ev.Graphics) * 3))

        ev.Graphics.DrawString(lblOpcione.Text, fon, Brushes.Blue, company, format_center)
        Il += fon.GetHeight(ev.Graphics) * 2

        Il += fon.GetHeight(ev.Graphics)

        fon = New Font("Arial", 10, FontStyle.Bold)

        company = New Rectangle(CInt(Wl), CInt(Il), CInt(tam_co), CInt(fon.GetHeight(ev.Graphics)))
        ev.Graphics.DrawString("DOCUMENTOS CONTADO", fon, Brushes.Red, company, format_left)
        Il += fon.GetHeight(ev.Graphics) + 2

        fon = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawString("TOTAL Documentos fiscales", fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        ev.Graphics.DrawString(Lblmoneda.Text & " " & LblCampo9.Text, fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        ev.Graphics.DrawString("TOTAL Notas de Entrega", fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        ev.Graphics.DrawString(Lblmoneda.Text & " " & LblCampo11.Text, fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics) + 4

        fon = New Font("Arial", 10, FontStyle.Bold)
        ev.Graphics.DrawString("SUMA TOTAL CONTADO", fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        ' Same cash sum as the full-page report, printed on its own line under the label.
        ev.Graphics.DrawString(Lblmoneda.Text & " " & My_Formati(CDbl(LblCampo9.Text) + CDbl(LblCampo11.Text), decTot, 1), fon, Brushes.Black, Wl, Il)

        Il += fon.GetHeight(ev.Graphics) * 2

        company = New Rectangle(CInt(Wl), CInt(Il), CInt(ev.MarginBounds.Width + 160), 20)
        ev.Graphics.DrawString("DOCUMENTOS CREDITO", fon, Brushes.Red, company, format_left)

        Il += fon.GetHeight(ev.Graphics) + 2

        fon = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawString("TOTAL documentos fiscales", fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        ev.Graphics.DrawString(Lblmoneda.Text & " " & LblCampo10.Text, fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        ev.Graphics.DrawString("TOTAL Notas de Entrega", fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        ev.Graphics.DrawString(Lblmoneda.Text & " " & LblCampo12.Text, fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics) + 4

        fon = New Font("Arial", 10, FontStyle.Bold)
        ev.Graphics.DrawString("SUMA TOTAL CREDITO", fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        ev.Graphics.DrawString(Lblmoneda.Text & " " & My_Formati(CDbl(LblCampo10.Text) + CDbl(LblCampo12.Text), decTot, 1), fon, Brushes.Black, Wl, Il)

        Il += fon.GetHeight(ev.Graphics) * 2

        company = New Rectangle(CInt(Wl), CInt(Il), CInt(ev.MarginBounds.Width + 160), 20)

        ev.Graphics.DrawString("DATOS GENERALES", fon, Brushes.Red, company, format_left)

        Il += fon.GetHeight(ev.Graphics) + 2
        fon = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawString("Cantidad de Documentos fiscales", fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        ev.Graphics.DrawString(lte1.Text, fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)

        fon = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawString("Cantidad de Notas de entrega", fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        ev.Graphics.DrawString(LblCampo4.Tag, fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        fon = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawString("Cantidad de Ingresos por Cobros", fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        ev.Graphics.DrawString(LblCampo5.Tag, fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        fon = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawString("Cantidad de Salidas por Documentos", fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        ev.Graphics.DrawString(LblCampo7.Tag, fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        ' IGTF lines appear only when Val(lte14.Text) is above zero, as in the full-page report.
        If Val(lte14.Text) > 0 Then
            fon = New Font("Arial", 10, FontStyle.Regular)
            ev.Graphics.DrawString("Cantidad de Documentos con IGTF", fon, Brushes.Black, Wl, Il)
            Il += fon.GetHeight(ev.Graphics)
            ev.Graphics.DrawString(lte14.Text, fon, Brushes.Black, Wl, Il)
            Il += fon.GetHeight(ev.Graphics)
        End If
        fon = New Font("Arial", 10, FontStyle.Regular)
        ev.Graphics.DrawString("TOTAL documentos fiscales", fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        ev.Graphics.DrawString(Lblmoneda.Text & " " & lte16.Text, fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)

        fon = New Font("Arial", 9, FontStyle.Regular)
        ev.Graphics.DrawString("TOTAL Notas de Entrega", fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        ev.Graphics.DrawString(Lblmoneda.Text & " " & LblCampo4.Text, fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        fon = New Font("Arial", 9, FontStyle.Regular)
        ev.Graphics.DrawString("TOTAL INGRESOS por cobros", fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        ev.Graphics.DrawString(Lblmoneda.Text & " " & LblCampo5.Text, fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        fon = New Font("Arial", 9, FontStyle.Regular)
        ev.Graphics.DrawString("TOTAL SALIDAS por documentos", fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        ev.Graphics.DrawString(Lblmoneda.Text & " " & LblCampo7.Text, fon, Brushes.Black, Wl, Il)
        Il += fon.GetHeight(ev.Graphics)
        ' Matches the IGTF test above, so the count and the amount are shown or hidden together.
        If Val(lte14.Text) > 0 Then
            fon = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString("TOTAL IGTF percibido", fon, Brushes.Black, Wl, Il)
            Il += fon.GetHeight(ev.Graphics)
            ev.Graphics.DrawString(Lblmoneda.Text & " " & LblCampo17.Text, fon, Brushes.Black, Wl, Il)
            Il += fon.GetHeight(ev.Graphics)
        End If
        Il += fon.GetHeight(ev.Graphics)
        fon = New Font("Arial", 7, FontStyle.Regular)
        ' The footer is anchored to the bottom margin at x = Wl, not to the current Il.
        ev.Graphics.DrawString("Sistemas DordaBex - Restaurant  Versión 1.1.35 Soluciones Profesionales en Software Administrativo Comercial y Especializado.  Visitenos en www.dordabex.example", New Font("Arial", 6, FontStyle.Regular), Brushes.Black, Wl, ev.MarginBounds.Bottom + 20)

        ' The ticket is always a single page.
        ev.HasMorePages = False

    End Sub
    ''' <summary>
    ''' Only i = 0 does anything; other values return without printing. The column arrays each hold
    ''' 14 entries and line up by position. Suma_Col marks positions 8 to 12 with 1. TituCol
    ''' supplies the text at each position for the totals row, with "Totales" at position 1.
    ''' </summary>
    Public Sub ImprimirAlla(ByVal i As Short, ByVal iNorma As Boolean)

        Dim AnchoCol() As Integer
        Dim NumeCOL() As Integer
        Dim AlinCOL() As Integer
        Dim TituCol() As String
        Dim Suma_Col() As Integer

        Dim saveFile As Boolean = False
        Dim y As New OpcionPrint
        If i = 0 Then
            NumeCOL = {0, 1, 2, 3, 4, 5, 6, 7, 8, 19, 16, 20, 30, 10}
            AnchoCol = {60, 30, 60, 60, 60, 150, 60, 60, 100, 90, 90, 90, 90, 50}
            AlinCOL = {0, 60, 30, 60, 60, 60, 150, 60, 60, 100, 90, 90, 90, 90}
            Suma_Col = {0, 0, 0, 0, 0, 0, 0, 0, 1, 1, 1, 1, 1, 0}

            ' These sums are evaluated before the call and outside any Try, so a non-numeric label
            ' text makes CDbl throw to the caller. Position 9 repeats the credit sum LblCampo10 +
            ' LblCampo12, and position 11 adds LblCampo5 and LblCampo6.
            TituCol = {"", "Totales", "", "", "", "", "", "", LblCampo24.Text, My_Formati(CDbl(LblCampo10.Text) + CDbl(LblCampo12.Text), decTot, 1), LblCampo15.Text, My_Formati(CDbl(LblCampo5.Text) + CDbl(LblCampo6.Text), decTot, 1), "", ""}

            ' The title and subtitle are uppercased here. For example, a criterion label "Fecha"
            ' with criterion text "hoy" becomes "FECHA (HOY)". iNorma is passed through unchanged,
            ' and saveFile stays False.
            y.MadeReportPrinted(iNorma, Db1, Db1.RowCount - 1, lblOpcione.Text.ToUpper, lblCriterio.Text.ToUpper & " (" & TxtCriterio.Text.ToUpper & ")", 6, 7, saveFile, NumeCOL, AnchoCol, AlinCOL, Suma_Col, TituCol, {70, 60, 30, 60, 60, 60, 150, 60, 90, 90, 90, 90, 90, 70}, 0, True)
        End If
    End Sub

End Class
