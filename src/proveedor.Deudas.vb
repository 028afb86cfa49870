' Loads one supplier's debt documents from the MySQL view deudasupplierlist into the DbFact grid,
' converts each amount into the display currency, totals them, and prints a supplier statement.
' Buscar_deudas rebuilds the grid, fills it row by row, and then calls SumaDeudas to fill the
' total labels and highlight overdue rows. When a checkbox cell is released by key or mouse,
' Accione flips its value and SeleccionarDocs recounts the checked rows, which decides whether the
' pay and view buttons are enabled. For printing, ImprimirRsimple resets the shared counters
' page1, ItemsImpresos and maximoTotal before the job starts. Reporte_Propio then advances those
' counters page by page until every grid row has been drawn.
Imports MySql.Data.MySqlClient
Imports System.Web.HttpUtility
Imports System.Security.Cryptography
Imports System.Drawing.Color
Imports System.Drawing.Printing
Imports Restaurant.Facturacion
Imports System.Math
Partial Public Class proveedor
    Inherits Form

    ''' <summary>
    ''' Rebuilds the grid from scratch on every call, which discards earlier columns, rows and
    ''' checks. A CobradosNoCobrados of 1 lists paid documents; any other value lists unpaid ones.
    ''' An IdCliente below 1 leaves only the empty headers.
    ''' </summary>
    Private Sub Buscar_deudas(ByVal IdCliente As Integer, ByVal CobradosNoCobrados As Byte)

        ' The checkbox column must stay at index 0, because Accione, SeleccionarDocs and the key
        ' and mouse handlers read and write the check state through index 0.
        Dim ctltodosDocs As New DataGridViewCheckBoxColumn()
        ctltodosDocs.Name = "0"
        ctltodosDocs.HeaderText = "Aplicar"
        DbFact.Columns.Clear()
        DbFact.Columns.Add(ctltodosDocs)

        ' Moneda labels the amount headers and is later compared with Mone to decide whether each
        ' row's amounts need a second currency conversion.
        Dim Moneda As String = DevMonedaSTR(CuentasEnDivisasShort)
        ' The numeric first argument only becomes the column name. Other code finds columns by
        ' position, so this add order fixes indexes that are used elsewhere: 13 holds the overdue
        ' flag that SumaDeudas reads, and 18 holds the origin that the printout reads.
        DbFact.Columns.Add(1, "ID Cliente")
        DbFact.Columns.Add(2, "N. Doc.")
        DbFact.Columns.Add(3, "F.Emite")
        DbFact.Columns.Add(4, "F.Vence")
        DbFact.Columns.Add(5, "Tipo")

        DbFact.Columns.Add(6, "Total " & Moneda)
        DbFact.Columns.Add(7, "A favor " & Moneda)
        DbFact.Columns.Add(8, "Pagado " & Moneda)
        DbFact.Columns.Add(9, "Actual " & Moneda)

        DbFact.Columns.Add(10, "ID Caja")
        DbFact.Columns.Add(11, "Pedido Nro.")
        DbFact.Columns.Add(12, "ID Vendedor")
        DbFact.Columns.Add(13, "Caducidad")
        DbFact.Columns.Add(14, "Detalle")
        DbFact.Columns.Add(15, "key")
        DbFact.Columns.Add(16, "Tasa Cambio A " & Mone.ToString)
        DbFact.Columns.Add(17, "Moneda Doc")
        DbFact.Columns.Add(18, "Origen Doc")

        DbFact.Columns(3).DefaultCellStyle.Format = "dd/MM/yyyy"
        DbFact.Columns(4).DefaultCellStyle.Format = "dd/MM/yyyy"

        ' When EF_fechas returns True for this fixed sample date, both date columns switch to
        ' month-first display. The printout also picks up this format through FormattedValue.
        If EF_fechas("28/01/2013") = True Then
            DbFact.Columns(3).DefaultCellStyle.Format = "MM/dd/yyyy"
            DbFact.Columns(4).DefaultCellStyle.Format = "MM/dd/yyyy"
        End If

        DbFact.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DbFact.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DbFact.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DbFact.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DbFact.Columns(16).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' The hidden columns still hold data. Column 7 is always 0, and columns 15 to 18 hold the
        ' key, the stored rate, the document currency and the origin id.
        DbFact.Columns(7).Visible = False
        DbFact.Columns(1).Visible = False
        DbFact.Columns(15).Visible = False
        DbFact.Columns(16).Visible = False
        DbFact.Columns(17).Visible = False
        DbFact.Columns(18).Visible = False

        DbFact.Columns(0).Width = 70
        DbFact.Columns(1).Width = 70

        If IdCliente < 1 Then
            Exit Sub
        End If

        ' If the connection fails, the method exits without any message, leaving only the headers.
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Exit Sub

        MyData = New DataTable
        MyCommand.Connection = CoN

        ' Unpaid rows are found by comparing values rounded to two decimals, so a document settled
        ' except for a floating residue drops off the list. The paid filter compares the raw
        ' values instead.
        Dim Conmon As Object = "ROUND(ltotalpagado,2) < ROUND(ltotaldeuda,2) "
        lblTitulDoc.Text = "Documentos por Pagar"

        If CobradosNoCobrados = 1 Then
            Conmon = "ltotalpagado >= ltotaldeuda "
            lblTitulDoc.Text = "Documentos Pagados"
        End If
        ' Conmon ends with a space, so "and" joins the two conditions correctly. IdCliente is an
        ' Integer, so it is written into the query as plain digits.
        MyCommand.CommandText = "select * from deudasupplierlist where " & Conmon & "and lidcliente=" & IdCliente

        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            ' The rows are cleared only after Fill succeeds. If Fill throws, the Catch still runs
            ' SumaDeudas over the empty grid.
            DbFact.Rows.Clear()
            If MyData.Rows.Count > 0 Then

                For i = 0 To MyData.Rows.Count - 1
                    Dim lcaduca As String = MyData.Rows(i)("lfechavence").ToString

                    Dim Fechaex As String = "A Tiempo"
                    ' The cash-date label text is compared against the due date after implicit
                    ' conversion. A due date that cannot be parsed throws and jumps to the Catch,
                    ' keeping the rows added so far.
                    If main.LblFecaja.Text > CDate(lcaduca) Then
                        Fechaex = "Vencida"
                    End If

                    ' The database text is converted implicitly to Double. A non-numeric value
                    ' throws and ends the loop in the Catch.
                    Dim Mtv As Double = MyData.Rows(i)("ltotaldeuda").ToString
                    Dim Mtvp As Double = MyData.Rows(i)("ltotalpagado").ToString
                    Dim Mmvd As Byte = Val(MyData.Rows(i)("lmonedeuda").ToString)
                    Dim LtasaV As Double = MyData.Rows(i)("ltasacambio").ToString
                    ' ValorCambio starts as the collection rate of the document's own currency,
                    ' which is found by turning lmonedeuda back into its currency name.
                    Dim ValorCambio As Double = DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(Mmvd))

                    ' Both amounts first go through PriceInDifMoneyUPS with the document
                    ' currency's rate. When the display currency differs from Mone, a second step
                    ' below applies PriceInDifMoneyDownS.
                    Mtv = PriceInDifMoneyUPS(Mtv, ValorCambio)
                    Mtvp = PriceInDifMoneyUPS(Mtvp, ValorCambio)

                    If Not Moneda = Mone.ToString Then
                        ' Documents with currency code 0 use the rate stored on the row,
                        ' ltasacambio. Any other currency uses the current collection rate of the
                        ' display currency.
                        If Mmvd = 0 Then
                            ValorCambio = LtasaV
                        Else
                            ValorCambio = DevMonedaValorcambioDeCobroDBL(Moneda)
                        End If

                        Mtv = PriceInDifMoneyDownS(Mtv, ValorCambio)
                        Mtvp = PriceInDifMoneyDownS(Mtvp, ValorCambio)
                    End If
                    ' Mponda is the remaining balance. On the paid list it can be zero or
                    ' negative, because that filter keeps rows where paid is at least the debt.
                    Dim Mponda As Double = Mtv - Mtvp

                    Dim TipoDoc As Byte = Val(MyData.Rows(i)("ltipodoc").ToString)
                    Dim SGVo As String = ""

                    ' Type 1 documents show total, paid and balance with a leading minus.
                    ' SumaDeudas then subtracts them, so a type 1 document of 50 lowers the total
                    ' by 50, as long as My_Formati returns text that IsNumeric accepts.
                    If TipoDoc = 1 Then
                        SGVo = "-"
                    End If
                    Dim IDtipodeDeuda As Integer = Val(MyData.Rows(i)("lidtipodeuda").ToString)
                    ' The values must follow the column order built above. The checkbox starts
                    ' False, column 7 gets 0, column 16 gets the formatted stored rate, and column
                    ' 18 gets lidtipodeuda, which the printout reads as the origin.
                    DbFact.Rows.Add(False, Val(MyData.Rows(i)("lidcliente").ToString), MyData.Rows(i)("ldocnumber").ToString, ModMain.FechaFormatedCustomFromYMD(MyData.Rows(i)("lfecha").ToString), FechaFormatedCustomFromYMD(MyData.Rows(i)("lfechavence").ToString), DevTipoDocsOficialSTR(TipoDoc), SGVo & My_Formati(Mtv, decTot, 1), 0, SGVo & My_Formati(Mtvp, decTot, 1), SGVo & My_Formati(Mponda, decTot, 1), MyData.Rows(i)("lidcaja").ToString, Val(MyData.Rows(i)("lpedidodoc").ToString), MyData.Rows(i)("lidreferencia").ToString, Fechaex, MyData.Rows(i)("lobservaciones").ToString, MyData.Rows(i)("lyo").ToString, My_Formati(LtasaV, decTot, 1), ModMain.DevMonedaSTR(Mmvd), IDtipodeDeuda)
                Next
                ' The connection is closed on both the empty and the filled path. The Catch closes
                ' it on failure.
                CN_Close(CoN)
            Else
                CN_Close(CoN)
            End If
            ' SumaDeudas also resets the selected count and disables the pay and view buttons,
            ' which matches the grid having just been rebuilt with every row unchecked.
            SumaDeudas()
            DbFact.ClearSelection()
        Catch ex As Exception
            ' On any error, the rows added before the failure stay in the grid and are totaled. No
            ' message is shown.
            SumaDeudas()
            CN_Close(CoN)
        End Try

    End Sub


    ''' <summary>
    ''' Recomputes the totals from the grid's displayed text, not from the database, so any sign
    ''' prefix and formatting applied by Buscar_deudas carry through. It also paints every row
    ''' marked overdue.
    ''' </summary>
    Sub SumaDeudas()
        lbldocstotal.Text = 0
        lblpagadoinf.Text = 0
        lblsaldoinf.Text = 0

        ' Slot 0 collects the document totals and slot 1 collects the paid amounts.
        Dim ctapt(2) As Double

        For i = 0 To DbFact.RowCount - 1
            ' Cells whose text is not numeric are skipped instead of stopping the sum.
            If IsNumeric(DbFact.Item(6, i).Value) Then
                ctapt(0) += DbFact.Item(6, i).Value
            End If

            If IsNumeric(DbFact.Item(8, i).Value) Then
                ctapt(1) += DbFact.Item(8, i).Value
            End If

            ' Compares against the exact text that Buscar_deudas wrote into column 13, so that
            ' wording has to stay the same in both places.
            If DbFact.Item(13, i).Value = "Vencida" Then
                ColorearUnaLinea(DbFact, i, Color.LightPink)
            End If

        Next

        lbldocstotal.Text = My_Formati(ctapt(0), decTot, 1)
        lblpagadoinf.Text = My_Formati(ctapt(1), decTot, 1)
        ' The balance is total minus paid. For example, totals of 300 and 120 display a balance of
        ' 180.
        lblsaldoinf.Text = My_Formati(ctapt(0) - ctapt(1), decTot, 1)

        ' The clone labels show the same totals in a second currency using the rate shown in
        ' LblTasaCambioDeuda. If that text is not numeric, the conversion throws and the clone
        ' labels keep their previous text.
        Try
            Dim monto1 As Double = ctapt(0)
            Dim monto2 As Double = ctapt(1)
            Dim siglas As String = Mone.ToString
            Dim TasaCambio As Double = LblTasaCambioDeuda.Text
            ' A positive CuentasEnDivisasShort converts with PriceInDifMoneyUPS and labels the
            ' result with Mone. Otherwise PriceInDifMoneyDownS is used and the label is Monex1.
            If CuentasEnDivisasShort > 0 Then
                monto1 = PriceInDifMoneyUPS(monto1, TasaCambio)
                monto2 = PriceInDifMoneyUPS(monto2, TasaCambio)
                siglas = Mone.ToString
            Else
                monto1 = PriceInDifMoneyDownS(monto1, TasaCambio)
                monto2 = PriceInDifMoneyDownS(monto2, TasaCambio)
                siglas = Monex1.ToString
            End If
            lbldocstotalClon.Text = siglas & " " & My_Formati(monto1, decTot, 1)
            lblpagadoinfClon.Text = siglas & " " & My_Formati(monto2, decTot, 1)
            lblsaldoinfClon.Text = siglas & " " & My_Formati(monto1 - monto2, decTot, 1)
        Catch ex As Exception

        End Try

        ' lblDeuda copies the balance, and Reporte_Propio prints it as the supplier's total debt.
        lblDeuda.Text = lblsaldoinf.Text
        ' The selection count and both buttons are reset, since a new total implies no rows are
        ' checked yet.
        lblsele.Text = 0
        tlpagar.Enabled = False

        TlSeeDocumentos.Enabled = False
    End Sub

    ''' <summary>
    ''' Counts the checked rows, updates lblsele, and returns the count. Pay is enabled for one or
    ''' more checked rows, but view only for exactly one; with two checked, pay is on and view is
    ''' off.
    ''' </summary>
    Private Function SeleccionarDocs() As Integer
        Dim ndocssele As Integer = 0
        lblsele.Text = 0

        For i = 0 To DbFact.Rows.Count - 1
            ' The checkbox value is used directly as a Boolean. Rows loaded by Buscar_deudas
            ' always start with False.
            If DbFact.Item(0, i).Value Then
                ndocssele += 1
            End If
        Next
        lblsele.Text = ndocssele

        TlSeeDocumentos.Enabled = False

        tlpagar.Enabled = False
        If Val(lblsele.Text) > 0 Then
            tlpagar.Enabled = True

            If ndocssele = 1 Then
                TlSeeDocumentos.Enabled = True
            End If
        End If
        Return ndocssele
    End Function

    ''' <summary>
    ''' Toggles the check only when the current cell is in column 0. A key release elsewhere in the
    ''' grid just records the current row.
    ''' </summary>
    Private Sub dbfact_KeyUp(sender As Object, e As KeyEventArgs) Handles DbFact.KeyUp
        If DbFact.Rows.Count = 0 Then Exit Sub

        ' slrow1 is a shared field that keeps the row last touched by the key or the mouse.
        slrow1 = DbFact.CurrentRow.Index

        If DbFact.CurrentCell.ColumnIndex = 0 Then
            Accione(slrow1)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the key handler, so a mouse release on the checkbox column goes through the same
    ''' toggle-and-recount path.
    ''' </summary>
    Private Sub dbfact_MouseUp(sender As Object, e As MouseEventArgs) Handles DbFact.MouseUp
        If DbFact.Rows.Count = 0 Then Exit Sub

        slrow1 = DbFact.CurrentRow.Index

        If DbFact.CurrentCell.ColumnIndex = 0 Then
            Accione(slrow1)
        End If
    End Sub

    ''' <summary>
    ''' Flips the stored check value of row lop and then recounts, so lblsele and the buttons always
    ''' follow the latest toggle.
    ''' </summary>
    Sub Accione(lop As Integer)
        If DbFact.Item(0, lop).Value Then
            DbFact.Item(0, lop).Value = False
        Else
            DbFact.Item(0, lop).Value = True
        End If
        SeleccionarDocs()
    End Sub

    Private Sub ListadoDeProveedoresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListadoDeProveedoresToolStripMenuItem.Click
        If db1.Rows.Count = 0 Then
            Exit Sub
        End If
        ' The supplier list is printed only when db1 has rows.
        imprimirtodos(0, True)
    End Sub

    ''' <summary>
    ''' A value of 0 prints db1 in landscape through Reportesimple, and 1 prints DbFact in portrait
    ''' through Reporte_Propio. Any other value prints nothing. The counters reset here are what the
    ''' page handlers continue from.
    ''' </summary>
    Private Sub ImprimirRsimple(ByVal i As Short)

        Dim printdialog1 As New PrintDialog
        Dim page2 As New PageSettings
        Dim MyPrinDocR As New PrintDocument
        printdialog1.UseEXDialog = True
        page1 = 1
        If i = 0 Then
            Try
                ItemsImpresos = 0
                ' maximoTotal is the last row index, not the row count. A page handler stops once
                ' ItemsImpresos passes it.
                maximoTotal = db1.Rows.Count - 1
                MyPrinDocR.DefaultPageSettings = page2
                printdialog1.Document = MyPrinDocR
                Dim result As DialogResult = printdialog1.ShowDialog()
                ' Orientation is set after the dialog closes, so it replaces whatever the dialog
                ' chose.
                MyPrinDocR.DefaultPageSettings.Landscape = True
                If result = DialogResult.OK Then
                    ' A new PrintDocument is created on every call, so this handler is attached
                    ' only for this one job.
                    AddHandler MyPrinDocR.PrintPage, AddressOf Reportesimple
                    MyPrinDocR.PrintController = New StandardPrintController() '// evita que aparezca el cuadro de dialogo de imprimiendo...
                    MyPrinDocR.Print()
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        ElseIf i = 1 Then

            Try
                ItemsImpresos = 0
                ' The same counters are pointed at DbFact, the grid Reporte_Propio reads its rows
                ' from.
                maximoTotal = DbFact.Rows.Count - 1
                MyPrinDocR.DefaultPageSettings = page2
                printdialog1.Document = MyPrinDocR
                Dim result As DialogResult = printdialog1.ShowDialog()
                MyPrinDocR.DefaultPageSettings.Landscape = False

                If result = DialogResult.OK Then
                    AddHandler MyPrinDocR.PrintPage, AddressOf Reporte_Propio
                    MyPrinDocR.PrintController = New StandardPrintController() '// evita que aparezca el cuadro de dialogo de imprimiendo...
                    MyPrinDocR.Print()
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Runs once per printed page. Each page redraws the title, the supplier block and the column
    ''' headers, then continues the rows from ItemsImpresos.
    ''' </summary>
    Private Sub Reporte_Propio(ByVal sender As Object, ByVal ev As PrintPageEventArgs)

        Dim h_empresa As New Font("Arial", 12, FontStyle.Bold)
        Dim h_empresa8 As New Font("Arial", 8, FontStyle.Bold)
        Dim posY As Single, posX As Single

        ' Drawing starts 70 units above and to the left of the printer margins.
        posY = ev.MarginBounds.Top - 70
        posX = ev.MarginBounds.Left - 70

        Dim MyFormatS As New StringFormat
        Dim MyFormatS2 As New StringFormat(StringFormatFlags.NoClip)

        MyFormatS2.Alignment = StringAlignment.Center
        MyFormatS.Alignment = StringAlignment.Far

        Dim mydeet As New Facturacion

        ' TituloReportes draws the report title and returns the Y position where the next block
        ' starts.
        posY = mydeet.TituloReportes(ev, posY, posX, 0, 0, 0, 1, 1)
        ' The band is 160 units wider than the margins so the centered heading lines up with the
        ' wider table below.
        Dim rectHead As New Rectangle(posX, posY, ev.MarginBounds.Width + 160, 20)
        ev.Graphics.DrawString("Datos del Proveedor", h_empresa, Brushes.Blue, rectHead, MyFormatS2)
        posY += h_empresa.GetHeight(ev.Graphics) + 10

        '------------------- DATOS DEL  PROVEEDOR -------------------------------------------
        ev.Graphics.DrawLine(Pens.Gray, posX + 155, posY, posX + 155, posY + 110)

        ' Captions are right-aligned to end at offset 150, values start at 160, and the grey line
        ' at 155 separates them. The second column uses 500, 510 and 505 in the same way.
        h_empresa8 = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString("Nombre del Proveedor", h_empresa8, Brushes.Black, posX + 150, posY, MyFormatS)
        h_empresa8 = New Font("Arial", 10, FontStyle.Bold)
        ev.Graphics.DrawString(txtproveedor.Text.ToUpper, h_empresa8, Brushes.Black, posX + 160, posY)
        posY += h_empresa8.GetHeight(ev.Graphics) + 5

        h_empresa8 = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString(IDpais.ToString & " de Proveedor", h_empresa8, Brushes.Black, posX + 150, posY, MyFormatS)
        h_empresa8 = New Font("Arial", 10, FontStyle.Bold)
        ev.Graphics.DrawString(txtrif.Text.ToUpper, h_empresa8, Brushes.Black, posX + 160, posY)

        ev.Graphics.DrawLine(Pens.Gray, posX + 505, posY, posX + 505, posY + 30)

        h_empresa8 = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString("ID", h_empresa8, Brushes.Black, posX + 500, posY, MyFormatS)
        h_empresa8 = New Font("Arial", 10, FontStyle.Bold)
        ev.Graphics.DrawString(lblIdProveedor.Text.ToUpper, h_empresa8, Brushes.Black, posX + 510, posY)
        posY += h_empresa8.GetHeight(ev.Graphics) + 5

        h_empresa8 = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString("Correo Electrónico", h_empresa8, Brushes.Black, posX + 150, posY, MyFormatS)
        h_empresa8 = New Font("Arial", 9, FontStyle.Bold)
        ev.Graphics.DrawString(txtcorreo.Text, h_empresa8, Brushes.Black, posX + 160, posY)

        h_empresa8 = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString("Teléfono", h_empresa8, Brushes.Black, posX + 500, posY, MyFormatS)
        h_empresa8 = New Font("Arial", 9, FontStyle.Bold)
        ev.Graphics.DrawString(txttel.Text, h_empresa8, Brushes.Black, posX + 510, posY)
        posY += h_empresa8.GetHeight(ev.Graphics) + 5

        h_empresa8 = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString("Dirección", h_empresa8, Brushes.Black, posX + 150, posY, MyFormatS)
        h_empresa8 = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString(txtdir.Text, h_empresa8, Brushes.Black, posX + 160, posY)
        posY += h_empresa8.GetHeight(ev.Graphics) + 5

        h_empresa8 = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString("Vendedor", h_empresa8, Brushes.Black, posX + 150, posY, MyFormatS)
        h_empresa8 = New Font("Arial", 9, FontStyle.Bold)
        ev.Graphics.DrawString(txtvendedor.Text, h_empresa8, Brushes.Black, posX + 160, posY)

        ev.Graphics.DrawLine(Pens.Gray, posX + 505, posY, posX + 505, posY + 50)

        h_empresa8 = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString("Pagina Web", h_empresa8, Brushes.Black, posX + 500, posY, MyFormatS)
        h_empresa8 = New Font("Arial", 9, FontStyle.Bold)
        ev.Graphics.DrawString(txtweb.Text, h_empresa8, Brushes.Black, posX + 510, posY)
        posY += h_empresa8.GetHeight(ev.Graphics) + 5

        h_empresa8 = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString("Importante", h_empresa8, Brushes.Black, posX + 150, posY, MyFormatS)
        h_empresa8 = New Font("Arial", 9, FontStyle.Bold)
        ev.Graphics.DrawString(txtimport.Text, h_empresa8, Brushes.Black, posX + 160, posY)

        h_empresa8 = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString("Otros", h_empresa8, Brushes.Black, posX + 500, posY, MyFormatS)
        h_empresa8 = New Font("Arial", 9, FontStyle.Bold)
        ev.Graphics.DrawString(txtotros.Text, h_empresa8, Brushes.Black, posX + 510, posY)
        posY += h_empresa8.GetHeight(ev.Graphics) + 5

        h_empresa8 = New Font("Arial", 9, FontStyle.Regular)
        ' lblDeuda holds the balance computed by SumaDeudas, so the printed debt matches the grid
        ' shown on screen.
        ev.Graphics.DrawString("Total Deuda " & Mone.ToString, h_empresa8, Brushes.Black, posX + 150, posY, MyFormatS)
        h_empresa8 = New Font("Arial", 10, FontStyle.Bold)
        ev.Graphics.DrawString(lblDeuda.Text.ToUpper, h_empresa8, Brushes.Black, posX + 160, posY)

        h_empresa8 = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString("Saldo a Favor " & Mone.ToString, h_empresa8, Brushes.Black, posX + 500, posY, MyFormatS)
        h_empresa8 = New Font("Arial", 10, FontStyle.Bold)
        ev.Graphics.DrawString(lblafavor.Text, h_empresa8, Brushes.Black, posX + 510, posY)
        posY += h_empresa8.GetHeight(ev.Graphics) + 5

        ev.Graphics.DrawLine(Pens.Gray, posX, posY, ev.MarginBounds.Width + 160, posY)

        h_empresa8 = New Font("Arial", 8, FontStyle.Regular)
        posY += h_empresa8.GetHeight(ev.Graphics)

        Dim rectSubHead As New Rectangle(posX, posY, ev.MarginBounds.Width + 160, 20)
        ev.Graphics.DrawString("Detalles de Documentos", h_empresa, Brushes.Blue, rectSubHead, MyFormatS2)
        posY += h_empresa.GetHeight(ev.Graphics) + 20

        h_empresa8 = New Font("Arial", 7, FontStyle.Bold)
        ev.Graphics.DrawString("Fecha", New Font("Arial", 7, FontStyle.Bold), Brushes.Black, posX, posY)
        ev.Graphics.DrawString("Referencia", New Font("Arial", 7, FontStyle.Bold), Brushes.Black, posX + 70, posY)
        ev.Graphics.DrawString("Documento", New Font("Arial", 7, FontStyle.Bold), Brushes.Black, posX + 170, posY)
        ev.Graphics.DrawString("Tipo", New Font("Arial", 7, FontStyle.Bold), Brushes.Black, posX + 270, posY)
        ev.Graphics.DrawString("Vencimiento", New Font("Arial", 7, FontStyle.Bold), Brushes.Black, posX + 370, posY)
        ' The amount headers are right-aligned at the same X positions as the row values below, so
        ' headers and figures line up.
        ev.Graphics.DrawString(DbFact.Columns(6).HeaderText, New Font("Arial", 7, FontStyle.Bold), Brushes.Black, ev.MarginBounds.Width - 80, posY, MyFormatS)
        ev.Graphics.DrawString(DbFact.Columns(8).HeaderText, New Font("Arial", 7, FontStyle.Bold), Brushes.Black, ev.MarginBounds.Width, posY, MyFormatS)
        ev.Graphics.DrawString("Por Pagar " & DevMonedaSTR(CuentasEnDivisasShort), New Font("Arial", 7, FontStyle.Bold), Brushes.Black, ev.MarginBounds.Width + 80, posY, MyFormatS)
        ev.Graphics.DrawString("Origen ", New Font("Arial", 7, FontStyle.Bold), Brushes.Black, ev.MarginBounds.Width + 140, posY, MyFormatS)

        ' Moves down past the header row so the first data row does not overlap it.
        posY += h_empresa8.GetHeight(ev.Graphics) + 2

        h_empresa8 = New Font("Arial", 7, FontStyle.Regular)
        ' The loop body always runs at least once per page. Rows continue until the next Y reaches
        ' the bottom margin or the last index is printed.
        Do
            ' Each header above gets its DbFact column: emitted (3), reference (12), document (2),
            ' type (5), due (4), total (6), paid (8), balance (9) and origin (18: 1 purchase).
            ev.Graphics.DrawString(Microsoft.VisualBasic.Left(DbFact.Item(3, ItemsImpresos).FormattedValue, 20), h_empresa8, Brushes.Black, posX, posY)
            ev.Graphics.DrawString(Microsoft.VisualBasic.Left(DbFact.Item(12, ItemsImpresos).Value, 20), h_empresa8, Brushes.Black, posX + 70, posY)
            ' The reference and document texts are cut to 20 characters so they do not run into
            ' the next column.
            ev.Graphics.DrawString(Microsoft.VisualBasic.Left(DbFact.Item(2, ItemsImpresos).Value, 20), h_empresa8, Brushes.Black, posX + 170, posY)
            ev.Graphics.DrawString(DbFact.Item(5, ItemsImpresos).Value, h_empresa8, Brushes.Black, posX + 270, posY)
            ev.Graphics.DrawString(DbFact.Item(4, ItemsImpresos).FormattedValue, h_empresa8, Brushes.Black, posX + 370, posY)

            ev.Graphics.DrawString(DbFact.Item(6, ItemsImpresos).Value, h_empresa8, Brushes.Black, ev.MarginBounds.Width - 80, posY, MyFormatS)
            ev.Graphics.DrawString(DbFact.Item(8, ItemsImpresos).Value, h_empresa8, Brushes.Black, ev.MarginBounds.Width, posY, MyFormatS)
            ev.Graphics.DrawString(DbFact.Item(9, ItemsImpresos).Value, h_empresa8, Brushes.Black, ev.MarginBounds.Width + 80, posY, MyFormatS)
            ev.Graphics.DrawString(If(Val(DbFact.Item(18, ItemsImpresos).Value) = 1, "Compra", "Gasto"), h_empresa8, Brushes.Black, ev.MarginBounds.Width + 140, posY, MyFormatS)

            ItemsImpresos += 1
            posY += h_empresa8.GetHeight(ev.Graphics)

        Loop While posY < ev.MarginBounds.Bottom And ItemsImpresos <= maximoTotal


        ' After the last row, ItemsImpresos is reset to 0 so a later print job starts at the first
        ' row again.
        If ItemsImpresos > maximoTotal Then
            posY += h_empresa8.GetHeight(ev.Graphics)
            ev.Graphics.DrawString("Sistemas DordaBex - Restaurant  Versión 1.1.35 Soluciones Profesionales en Software Administrativo Comercial y Especializado.  Visitenos en www.dordabex.example", New Font("Arial", 6, FontStyle.Regular), Brushes.Black, posX, ev.MarginBounds.Bottom + 20)

            ItemsImpresos = 0
            ev.HasMorePages = False
        Else
            posY += h_empresa8.GetHeight(ev.Graphics)
            ev.Graphics.DrawString("Continua en la siguiente pagina ... ", h_empresa8, Brushes.Black, posX, posY)
            posY += h_empresa8.GetHeight(ev.Graphics)
            ev.Graphics.DrawString("Sistemas DordaBex - Restaurant  Versión 1.1.35 Soluciones Profesionales en Software Administrativo Comercial y Especializado.  Visitenos en www.dordabex.example", New Font("Arial", 6, FontStyle.Regular), Brushes.Black, posX, ev.MarginBounds.Bottom + 20)
            page1 += 1
            ev.HasMorePages = True
        End If
    End Sub

End Class
