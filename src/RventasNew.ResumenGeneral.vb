' Prints a one-page summary of document totals for the RventasNew form, drawing on a
' PrintPageEventArgs page with System.Drawing. Every figure comes from the Text of labels already
' on the form, or from the pipe-delimited string that Print_GetRepMediosPagosTotSTR returns. The
' page has five sections in a fixed order: sales, other income, a fiscal report, other concepts
' and payment methods received. Each section is placed by moving a single vertical cursor down the
' page. The FontDet property holds the current detail font, and every new font assigned to it
' disposes the previous one, so fonts can be swapped freely while drawing.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Web.Script.Serialization

Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D

Partial Public Class RventasNew
    Inherits System.Windows.Forms.Form

    ' Detail font for the summary print. Assigning a new font releases the previous one.
    Private mFontDetResumen As Font
    Private Property FontDet As Font
        Get
            Return mFontDetResumen
        End Get
        Set(value As Font)
            ' The identity check stops a re-assignment of the same instance from disposing the
            ' font that is about to be used. Setting Nothing disposes the last font without
            ' creating a new one.
            If mFontDetResumen IsNot Nothing AndAlso mFontDetResumen IsNot value Then mFontDetResumen.Dispose()
            mFontDetResumen = value
        End Set
    End Property

    ''' <summary>
    ''' Handles one PrintPage event and always finishes in a single page. The cursor y only moves
    ''' down as each block is drawn, and x switches between 20 for centred section titles, 400 for
    ''' label and value rows and 200 for the payment grid. Any label whose Text is not numeric makes
    ''' CDbl throw, which ends printing of the page.
    ''' </summary>
    Private Sub Print_ResumenTotDocs(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        Dim Font As New Font("Arial", 12, FontStyle.Bold)
        FontDet = New Font("Arial", 8, FontStyle.Bold)
        ' Starts 70 units above the top margin, so the header returned by TituloReportes sits in
        ' the top margin area.
        Dim y As Single = ev.MarginBounds.Top - 70
        Dim x As Single = 20
        Dim sf As New StringFormat
        Dim sfTitCentro As New StringFormat(StringFormatFlags.NoClip)
        Dim sfTitIzq As New StringFormat(StringFormatFlags.NoClip)

        sfTitCentro.Alignment = StringAlignment.Center
        sfTitIzq.Alignment = StringAlignment.Near
        ' With Far alignment a point-based DrawString right-aligns the text so that it ends at x.
        ' Row captions therefore end at 400 and their values end at 550, which keeps each column
        ' flush on its right edge.
        sf.Alignment = StringAlignment.Far

        'Dibuja la cabecera titulos y buscar datos administrativos de la empresa
        Dim ApPrFa As New Facturacion
        ' TituloReportes draws the company header and returns the y where it ended. Ten units are
        ' added as a gap before the report title.
        y = ApPrFa.TituloReportes(ev, CInt(y), CInt(x), 0, 0, 0, Page1, 1) + 10

        ' The title band starts at x = 20 and is 160 units wider than the margin area, so centred
        ' titles are centred across that wider band and not across the margins.
        Dim rectCentro As New Rectangle(CInt(x), CInt(y), ev.MarginBounds.Width + 160, 20)
        ev.Graphics.DrawString("Resumen de Total de Documentos", Font, Brushes.Blue, rectCentro, sfTitCentro)
        y += Font.GetHeight(ev.Graphics) + 10
        rectCentro = New Rectangle(CInt(x), CInt(y), ev.MarginBounds.Width + 160, 20)
        ev.Graphics.DrawString(lblOpcione.Text, Font, Brushes.Blue, rectCentro, sfTitCentro)

        y += Font.GetHeight(ev.Graphics) + 10

        x = 20


        ' Each assignment through FontDet disposes the font it replaces. The later GetHeight calls
        ' always measure the font that was just used to draw.
        FontDet = New Font("Arial", 12, FontStyle.Bold)
        rectCentro = New Rectangle(CInt(x), CInt(y), ev.MarginBounds.Width + 160, 20)
        ev.Graphics.DrawString("Ventas por Facturación / Notas de Entrega", FontDet, Brushes.DarkGray, rectCentro, sfTitCentro)
        y += FontDet.GetHeight(ev.Graphics) + 1

        FontDet = New Font("Arial", 6, FontStyle.Regular)
        rectCentro = New Rectangle(CInt(x), CInt(y), ev.MarginBounds.Width + 160, 20)
        ev.Graphics.DrawString("Muestra las sumatorias de documentos y sus clasificaciones", FontDet, Brushes.Red, rectCentro, sfTitCentro)
        y += FontDet.GetHeight(ev.Graphics) + 2

        ' Sales section. Tot accumulates the shown amounts, and each row from the second on also
        ' prints the running total, left-aligned at x + 180, to the right of the value column.
        x = 400
        Dim Tot As Double = 0

        ' A row is drawn, and counted in Tot, only when its amount is above zero. Zero or negative
        ' amounts are skipped without leaving a blank line.
        If CDbl(LblCampo1.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit1.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(LblCampo1.Text, FontDet, Brushes.Black, x + 150, y, sf)
            Tot += CDbl(LblCampo1.Text)
            y += FontDet.GetHeight() + 1
        End If

        If CDbl(LblCampo2.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit2.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(LblCampo2.Text, FontDet, Brushes.Black, x + 150, y, sf)
            Tot += CDbl(LblCampo2.Text)
            FontDet = New Font("Arial", 8, FontStyle.Bold)
            ' Running total after this row. For example, with LblCampo1 = 100 and LblCampo2 = 50,
            ' this prints "= " plus the currency label and 150 formatted by My_Formati with decTot
            ' decimals.
            ev.Graphics.DrawString("=  " + Lblmoneda.Text + " " + My_Formati(Tot, decTot, 1), FontDet, Brushes.Black, x + 180, y)
            y += FontDet.GetHeight() + 1
        End If

        ' This amount is drawn in red with a leading minus and subtracted from Tot. Continuing the
        ' example, a value of 20 prints "-20" and a running total of 130.
        If CDbl(LblCampo3.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit3.Text, FontDet, Brushes.Red, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString("-" + LblCampo3.Text, FontDet, Brushes.Red, x + 150, y, sf)
            Tot -= CDbl(LblCampo3.Text)
            FontDet = New Font("Arial", 8, FontStyle.Bold)
            ev.Graphics.DrawString("=  " + Lblmoneda.Text + " " + My_Formati(Tot, decTot, 1), FontDet, Brushes.Black, x + 180, y)
            y += FontDet.GetHeight() + 1
        End If
        If CDbl(LblCampo15.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit15.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(LblCampo15.Text, FontDet, Brushes.Black, x + 150, y, sf)
            Tot += CDbl(LblCampo15.Text)
            FontDet = New Font("Arial", 8, FontStyle.Bold)
            ev.Graphics.DrawString("=  " + Lblmoneda.Text + " " + My_Formati(Tot, decTot, 1), FontDet, Brushes.Black, x + 180, y)
            y += FontDet.GetHeight() + 1
        End If
        If CDbl(LblCampo17.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit17.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(LblCampo17.Text, FontDet, Brushes.Black, x + 150, y, sf)
            Tot += CDbl(LblCampo17.Text)
            FontDet = New Font("Arial", 8, FontStyle.Bold)
            ev.Graphics.DrawString("=  " + Lblmoneda.Text + " " + My_Formati(Tot, decTot, 1), FontDet, Brushes.Black, x + 180, y)
            y += FontDet.GetHeight() + 1
        End If
        If CDbl(LblCampo4.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit4.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(LblCampo4.Text, FontDet, Brushes.Black, x + 150, y, sf)
            Tot += CDbl(LblCampo4.Text)
            ev.Graphics.DrawString("=  " + Lblmoneda.Text + " " + My_Formati(Tot, decTot, 1), FontDet, Brushes.Black, x + 180, y)
            y += FontDet.GetHeight() + 1
        End If
        ' Final sales total at the same right-aligned columns as the rows. With only LblCampo1 =
        ' 100, LblCampo2 = 50 and LblCampo3 = 20 above zero, it prints 130.
        FontDet = New Font("Arial", 12, FontStyle.Bold)
        ev.Graphics.DrawString("Total  " + Lblmoneda.Text, FontDet, Brushes.Black, x, y, sf)
        FontDet = New Font("Arial", 12, FontStyle.Bold)
        ev.Graphics.DrawString(My_Formati(Tot, decTot, 1), FontDet, Brushes.Black, x + 150, y, sf)

        y += FontDet.GetHeight() + 10

        'segunda parte
        x = 20
        FontDet = New Font("Arial", 12, FontStyle.Bold)
        rectCentro = New Rectangle(CInt(x), CInt(y), ev.MarginBounds.Width + 160, 20)
        ev.Graphics.DrawString("Otros Ingresos", FontDet, Brushes.DarkGray, rectCentro, sfTitCentro)
        y += FontDet.GetHeight(ev.Graphics) + 1

        FontDet = New Font("Arial", 6, FontStyle.Regular)
        rectCentro = New Rectangle(CInt(x), CInt(y), ev.MarginBounds.Width + 160, 20)
        ev.Graphics.DrawString("Muestra los ingresos por cobros, abonos e Ingresos de saldo a favor", FontDet, Brushes.Red, rectCentro, sfTitCentro)
        y += FontDet.GetHeight(ev.Graphics) + 2

        ' Other income section. Its own total, Tot1, is kept apart from Tot so that both
        ' sub-totals and their sum can be printed. These rows print no running total.
        x = 400
        Dim Tot1 As Double = 0
        If CDbl(LblCampo5.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit5.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(LblCampo5.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1
            Tot1 += CDbl(LblCampo5.Text)

        End If
        If CDbl(LblCampo6.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit6.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(LblCampo6.Text, FontDet, Brushes.Black, x + 150, y, sf)
            Tot1 += CDbl(LblCampo6.Text)
            y += FontDet.GetHeight() + 1
        End If
        FontDet = New Font("Arial", 12, FontStyle.Bold)
        ev.Graphics.DrawString("Total  " + Lblmoneda.Text, FontDet, Brushes.Black, x, y, sf)
        FontDet = New Font("Arial", 12, FontStyle.Bold)
        ev.Graphics.DrawString(My_Formati(Tot1, decTot, 1), FontDet, Brushes.Black, x + 150, y, sf)
        y += FontDet.GetHeight() + 10

        FontDet = New Font("Arial", 12, FontStyle.Bold)
        ' Grand total of both sections. For example, Tot = 130 and Tot1 = 40 print 170.
        ev.Graphics.DrawString("Total Ventas + Otros Ingresos " + Lblmoneda.Text, FontDet, Brushes.Black, x, y, sf)
        FontDet = New Font("Arial", 12, FontStyle.Bold)
        ev.Graphics.DrawString(My_Formati(Tot1 + Tot, decTot, 1), FontDet, Brushes.Black, x + 150, y, sf)
        y += FontDet.GetHeight() + 20

        x = 20

        FontDet = New Font("Arial", 12, FontStyle.Bold)
        rectCentro = New Rectangle(CInt(x), CInt(y), ev.MarginBounds.Width + 160, 20)
        ev.Graphics.DrawString("Reporte Fiscal", FontDet, Brushes.DarkGray, rectCentro, sfTitCentro)
        y += FontDet.GetHeight(ev.Graphics) + 1

        FontDet = New Font("Arial", 6, FontStyle.Regular)
        rectCentro = New Rectangle(CInt(x), CInt(y), ev.MarginBounds.Width + 160, 20)
        ev.Graphics.DrawString("Muestra solo el total de lo facturado en el periodo (no incluye cobros, pagos ni abonos)", FontDet, Brushes.Red, rectCentro, sfTitCentro)
        y += FontDet.GetHeight(ev.Graphics) + 2

        x = 400
        ' Fiscal section. The first caption and amount are always printed, even when the amount is
        ' zero. These values are only displayed and never added to Tot or Tot1.
        FontDet = New Font("Arial", 9, FontStyle.Regular)
        ev.Graphics.DrawString(lt1.Text, FontDet, Brushes.Black, x, y, sf)
        FontDet = New Font("Arial", 9, FontStyle.Bold)
        ev.Graphics.DrawString(lte1.Text, FontDet, Brushes.Black, x + 150, y, sf)
        y += FontDet.GetHeight() + 1

        ' From here on, a single amount decides whether its row, and in most blocks the row after
        ' it, appears. The second row of such a pair is printed whatever its own amount is.
        If CDbl(lte2.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(lt2.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(lte2.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1
        End If

        If CDbl(lte3.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(lt3.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(lte3.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1

            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(lt4.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(lte4.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1
        End If

        If CDbl(lte5.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(lt5.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(lte5.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1

            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(lt6.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(lte6.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1
        End If

        If CDbl(lte7.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(lt7.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(lte7.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1

            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(lt8.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(lte8.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1
        End If

        If CDbl(lte9.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(lt9.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(lte9.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1

            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(lt10.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(lte10.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1
        End If
        If CDbl(lte12.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(lt12.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(lte12.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1

            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(lt13.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(lte13.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1
        End If
        If CDbl(lte14.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(lt14.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(lte14.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1

            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit17.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(LblCampo17.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1
        End If

        ' The fiscal total is taken as it stands from lte16 and is not computed from the rows
        ' above. It is always printed.
        FontDet = New Font("Arial", 12, FontStyle.Bold)
        ev.Graphics.DrawString(lt16.Text, FontDet, Brushes.Black, x, y, sf)
        FontDet = New Font("Arial", 12, FontStyle.Bold)
        ev.Graphics.DrawString(lte16.Text, FontDet, Brushes.Black, x + 150, y, sf)
        y += FontDet.GetHeight() + 10

        x = 20
        FontDet = New Font("Arial", 12, FontStyle.Bold)
        rectCentro = New Rectangle(CInt(x), CInt(y), ev.MarginBounds.Width + 160, 20)
        ev.Graphics.DrawString("Otros Conceptos y Valores", FontDet, Brushes.DarkGray, rectCentro, sfTitCentro)
        y += FontDet.GetHeight(ev.Graphics) + 1

        FontDet = New Font("Arial", 6, FontStyle.Regular)
        rectCentro = New Rectangle(CInt(x), CInt(y), ev.MarginBounds.Width + 160, 20)
        ev.Graphics.DrawString("Muestra los totales estadisticos de ciertas operaciones", FontDet, Brushes.Red, rectCentro, sfTitCentro)
        y += FontDet.GetHeight(ev.Graphics) + 2

        ' Other concepts section. These amounts are only listed, each one when it is above zero,
        ' and none of them enters any total.
        x = 400
        If CDbl(LblCampo8.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit8.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(LblCampo8.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1
        End If

        ' Drawn in red with a leading minus, but unlike LblCampo3 it is not subtracted from
        ' anything.
        If CDbl(LblCampo7.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit7.Text, FontDet, Brushes.Red, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString("-" + LblCampo7.Text, FontDet, Brushes.Red, x + 150, y, sf)
            y += FontDet.GetHeight() + 1
        End If
        If CDbl(LblCampo9.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit9.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(LblCampo9.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1
        End If
        If CDbl(LblCampo10.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit10.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(LblCampo10.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1
        End If
        If CDbl(LblCampo11.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit11.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(LblCampo11.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1
        End If
        If CDbl(LblCampo12.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit12.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(LblCampo12.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1
        End If
        If CDbl(LblCampo16.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit16.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(LblCampo16.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1
        End If
        If CDbl(LblCampo13.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit13.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(LblCampo13.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1
        End If
        If CDbl(LblCampo14.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit14.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(LblCampo14.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1
        End If
        ' The LblTit18/LblCampo18 row and the LblTit19/LblCampo19 row are printed together, and
        ' only LblCampo19 decides whether both appear.
        If CDbl(LblCampo19.Text) > 0 Then

            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit18.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(LblCampo18.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1

            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit19.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(LblCampo19.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1
        End If

        If CDbl(LblCampo20.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit20.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(LblCampo20.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1
        End If
        If CDbl(LblCampo21.Text) > 0 Then
            FontDet = New Font("Arial", 9, FontStyle.Regular)
            ev.Graphics.DrawString(LblTit21.Text, FontDet, Brushes.Black, x, y, sf)
            FontDet = New Font("Arial", 9, FontStyle.Bold)
            ev.Graphics.DrawString(LblCampo21.Text, FontDet, Brushes.Black, x + 150, y, sf)
            y += FontDet.GetHeight() + 1
        End If

        ' The extra gap uses the height of whichever font FontDet last held. That is the 9-point
        ' bold font if any row was drawn, or the 6-point subtitle font otherwise.
        y += FontDet.GetHeight() + 10
        x = 20
        FontDet = New Font("Arial", 12, FontStyle.Bold)
        rectCentro = New Rectangle(CInt(x), CInt(y), ev.MarginBounds.Width + 160, 20)
        ev.Graphics.DrawString("Medios de pagos Recibidos (Saldos ingresados sin descontar Vueltos / Cambios)", FontDet, Brushes.DarkGray, rectCentro, sfTitCentro)
        y += FontDet.GetHeight(ev.Graphics) + 1

        FontDet = New Font("Arial", 6, FontStyle.Regular)
        rectCentro = New Rectangle(CInt(x), CInt(y), ev.MarginBounds.Width + 160, 20)
        ev.Graphics.DrawString("Muestra los totales por los distintos medios de pagos recibidos", FontDet, Brushes.Red, rectCentro, sfTitCentro)
        y += FontDet.GetHeight(ev.Graphics) + 2
        ' Payment methods section, laid out as a grid of three cells per line with cell anchors at
        ' x = 200, 400 and 600.
        x = 200
        ' The returned string holds one entry per payment method, separated by "/D@/", and each
        ' entry holds a name and an amount separated by "|". For example, "Cash|10/D@/Card|5"
        ' gives two cells.
        Dim arCol() As String = Split(Print_GetRepMediosPagosTotSTR(Lblmoneda.Text), "/D@/")
        Dim J As Integer
        Dim icount As Integer = 0
        For J = 0 To UBound(arCol)
            ' Empty pieces, such as one left by a trailing separator, are skipped. Entries without
            ' a "|" are also skipped, so neither one uses up a grid cell.
            If arCol(J) <> "" Then
                Dim arcol1() As String = Split(arCol(J), "|")
                If UBound(arcol1) > 0 Then
                    ' After three cells, x returns to the first column and y moves down one line
                    ' of the current font plus 5.
                    If icount = 3 Then
                        icount = 0
                        x = 200
                        y += FontDet.GetHeight() + 5
                    End If

                    ' In each cell the name is right-aligned so that it ends at x, the amount
                    ' starts at x + 10, and a gray vertical line at x + 5 separates them. The line
                    ' is one font height plus one unit tall.
                    FontDet = New Font("Arial", 7, FontStyle.Regular)
                    ev.Graphics.DrawString(arcol1(0), FontDet, Brushes.Black, x, y, sf)

                    FontDet = New Font("Arial", 8, FontStyle.Bold)
                    ev.Graphics.DrawString(arcol1(1), FontDet, Brushes.Black, x + 10, y)
                    ev.Graphics.DrawLine(Pens.Gray, x + 5, y, x + 5, y + FontDet.GetHeight() + 1)

                    icount += 1
                    ' Each cell moves the anchor 200 to the right, so the fourth entry starts a
                    ' new line at x = 200.
                    x += 200

                End If
            End If
        Next

        ' Moves past the last line of the grid. The next step adds one more line height, measured
        ' against the printer Graphics.
        y += FontDet.GetHeight() + 10
        x = 20

        y += FontDet.GetHeight(ev.Graphics)

        FontDet = New Font("Arial", 7, FontStyle.Regular)
        ' The footer is placed 20 units below the bottom margin at a fixed position, independent
        ' of y. It therefore stays in the same place however much content is printed above. Using
        ' disposes its font.
        Using fontPie As New Font("Arial", 6, FontStyle.Regular)
            ev.Graphics.DrawString("Sistemas DordaBex - Restaurant  Versión 1.1.35 Soluciones Profesionales en Software Administrativo Comercial y Especializado.  Visitenos en www.dordabex.com", fontPie, Brushes.Black, x, CSng(ev.MarginBounds.Bottom + 20))
        End Using

        ' The summary is always a single page. Content that goes past the page is not carried over
        ' to another one.
        ev.HasMorePages = False

        ' Assigning Nothing through the property disposes the last detail font. The title font and
        ' the three StringFormat objects are then disposed directly.
        FontDet = Nothing
        Font.Dispose()
        sf.Dispose()
        sfTitCentro.Dispose()
        sfTitIzq.Dispose()

    End Sub


End Class
