' Shows a supplier's payment history and drives the rest of the supplier form. ListaHistorica runs
' two queries through the shared MyCommand, MyAdapter, MyData and CoN objects: purchases first,
' then expenses, each joined to its entry in deudasupplierlist. Each row is converted between the
' Mone and Monex1 currencies, added to dbhistoricpay, summed into totals and coloured when
' overdue. The rest of the form handles Enter-key navigation between the data fields, filters
' digits in numeric fields, gates edit and delete through Seguro, and hands the chosen grid row to
' another form according to lblaccion. The row index slrow is written by the grid's click and key
' handlers and read by Laccion1.
Imports MySql.Data.MySqlClient
Partial Public Class proveedor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds dbhistoricpay for supplier idproveedo over the fecha1 to fecha2 range, then writes
    ''' the row count and the debt and paid totals to Label25, Label30 and Label27. buscar picks the
    ''' pending filter. The result starts as False, and the method exits with it when the connection
    ''' cannot be opened.
    ''' </summary>
    Private Function ListaHistorica(ByVal idproveedo As Integer, ByVal buscar As String, ByVal fecha1 As String, ByVal fecha2 As String) As Boolean
        ListaHistorica = False
        ' When the connection fails, the method exits before the grid is touched, so the previous
        ' columns, rows and labels stay on screen.
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Exit Function
        MyData = New DataTable
        MyCommand.Connection = CoN
        ' Columns are cleared and re-added on every call so repeated calls do not pile up
        ' duplicates. Both Rows.Add calls below pass their values in exactly this order from 0 to
        ' 14, so moving a column means changing all three places.
        dbhistoricpay.Columns.Clear()
        dbhistoricpay.Columns.Add(0, "Fecha")
        dbhistoricpay.Columns.Add(1, "Referencia")
        dbhistoricpay.Columns.Add(2, "Nro. Documento")
        dbhistoricpay.Columns.Add(3, "Nro. Control")
        dbhistoricpay.Columns.Add(4, "F. Vencimiento")
        ' Columns 5, 7 and 9 hold amounts in Mone and columns 6, 8 and 10 hold the same amounts in
        ' Monex1. Each header carries the currency name, so the headers follow whichever
        ' currencies are current.
        dbhistoricpay.Columns.Add(5, "Total " + Mone.ToString)
        dbhistoricpay.Columns.Add(6, "Total " + Monex1.ToString)
        dbhistoricpay.Columns.Add(7, "Pagado " + Mone.ToString)
        dbhistoricpay.Columns.Add(8, "Pagado " + Monex1.ToString)
        dbhistoricpay.Columns.Add(9, "Por Pagar " + Mone.ToString)
        dbhistoricpay.Columns.Add(10, "Por Pagar " + Monex1.ToString)
        dbhistoricpay.Columns.Add(11, "Moneda Doc.")
        dbhistoricpay.Columns.Add(12, "Tasa Cambio" + Mone.ToString)
        dbhistoricpay.Columns.Add(13, "Origen")
        dbhistoricpay.Columns.Add(14, "Lyo Code")

        dbhistoricpay.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dbhistoricpay.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dbhistoricpay.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dbhistoricpay.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dbhistoricpay.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dbhistoricpay.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dbhistoricpay.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Column 14 carries the lyo value of each row but is never shown to the user.
        dbhistoricpay.Columns(14).Visible = False
        Dim concodi As String = ""
        ' Comparing values rounded to two decimals keeps sub-cent remainders from counting as
        ' debt. For example, a debt of 100.004 and a payment of 100.00 both round to 100.00, so
        ' the row is not pending. The paid filter depends on LblInforma.Text, and when neither
        ' text matches, no status filter is added.
        If buscar = "Documentos Pendientes" Then concodi = " and round(b.ltotaldeuda,2)>round(b.ltotalpagado,2)" Else If LblInforma.Text = "Documentos Pagados" Then concodi = " and round(b.ltotaldeuda,2)<=round(b.ltotalpagado,2)"
        ' The dates go in as parameters, while the supplier id is concatenated into the SQL.
        ' Because it is an Integer, its ToString yields only digits and an optional sign.
        Dim concodi1 As String = " and buy_fecha BETWEEN @fecha1 and @fecha2"
        ' MyCommand is shared, so stale parameters are cleared first. The two date parameters
        ' added here are also used by the expense query and are only cleared after its Fill.
        MyCommand.Parameters.Clear()
        MyCommand.Parameters.AddWithValue("@fecha1", FechaFormatedYMD(fecha1))
        MyCommand.Parameters.AddWithValue("@fecha2", FechaFormatedYMD(fecha2))
        ' These are running totals over both queries together. ltdeudacambio sums debt and
        ' ltdeudapagado sums payments, each in the currency chosen by CuentasEnDivisasShort.
        Dim ltdeudacambio, ltdeudapagado, ltdeudacambioxdia As Double
        ltdeudacambio = 0
        ltdeudapagado = 0
        ltdeudacambioxdia = 0
        ' The inner join means a purchase appears only if it has a debt entry of type 1
        ' referencing its buy_codigo. Only rows with Buy_conforma=1 are included, and they come
        ' newest first.
        MyCommand.CommandText = "select a.buy_fecha,a.buy_codigo,a.buy_numerof,a.buy_ncontrol,a.buy_fechavence,
b.lyo,b.ltasacambio,b.lmonedeuda,b.ltotaldeuda,b.ltotalpagado from lista_compras as a INNER JOIN deudasupplierlist as b ON a.buy_codigo=b.lidreferencia and b.lidtipodeuda=1 where a.buy_idprov=" + idproveedo.ToString + concodi1 + concodi + " and a.Buy_conforma=1 order by a.buy_fecha Desc"
        MyAdapter.SelectCommand = MyCommand
        Try
            Dim elyo, RegisterCount As Integer
            Dim smone As String
            Dim ltasacambio, ltotdeud, totdeud, ltotpaga, totpaga, pordeudaxmone, tasacambioactual As Double
            ' The grid rows are cleared only after a successful Fill, so a failing purchase query
            ' leaves the previous rows in place and goes straight to Catch.
            MyAdapter.Fill(MyData)
            dbhistoricpay.Rows.Clear()
            If MyData.Rows.Count > 0 Then
                For RegisterCount = 0 To MyData.Rows.Count - 1 Step 1
                    ' Val returns 0 for a missing or non-numeric lyo instead of throwing.
                    elyo = Val(MyData.Rows(RegisterCount).Item("lyo").ToString)
                    ' The stored rate is converted from text by implicit conversion. A zero or
                    ' negative rate falls back to the current rate in LblTasaCambioDeuda, and the
                    ' result only feeds display column 12.
                    ltasacambio = MyData.Rows(RegisterCount).Item("ltasacambio").ToString
                    If ltasacambio <= 0 Then ltasacambio = LblTasaCambioDeuda.Text
                    Dim lmoneV As Byte = Val(MyData.Rows(RegisterCount).Item("lmonedeuda").ToString)
                    smone = DevMonedaSTR(lmoneV)
                    ltotdeud = CDbl(MyData.Rows(RegisterCount).Item("ltotaldeuda").ToString)
                    ltotpaga = CDbl(MyData.Rows(RegisterCount).Item("ltotalpagado").ToString)
                    ' A negative paid amount is clamped to zero, so the pending amount never
                    ' exceeds the debt. For example, debt 100 and paid -5 become paid 0 and
                    ' pending 100.
                    If ltotpaga < 0 Then ltotpaga = 0R
                    totdeud = 0
                    totpaga = 0
                    ' Conversions use current rates: the document's currency up to Mone, then
                    ' LblTasaCambioDeuda (Monex1) down. The stored rate is only displayed, in
                    ' column 12.
                    tasacambioactual = LblTasaCambioDeuda.Text
                    ' The pending amount is taken in the document's stored currency before any
                    ' conversion. In the foreign branch it is then raised to Mone along with the
                    ' totals.
                    pordeudaxmone = ltotdeud - ltotpaga
                    Dim pordeudaxmoneToconsult As Double = 0
                    ' A currency code of 0 means the stored amounts already belong in the
                    ' first-currency columns, and only the second-currency figures are derived.
                    ' Any other code first raises the stored amounts to Mone with that currency's
                    ' rate, and the second-currency figures are derived from those results.
                    If lmoneV = 0 Then
                        ' The stored amounts stay unchanged in the first-currency columns, and
                        ' only the Monex1 figures are computed from them.
                        totdeud = PriceInDifMoneyDownS(ltotdeud, tasacambioactual)
                        totpaga = PriceInDifMoneyDownS(ltotpaga, tasacambioactual)
                        pordeudaxmoneToconsult = PriceInDifMoneyDownS(pordeudaxmone, tasacambioactual)
                    Else
                        ' A foreign document is raised to Mone with its own currency's rate.
                        Dim tasaDoc As Double = DevMonedaValorcambioDeCobroDBL(smone)
                        ' These lines overwrite the stored amounts with their Mone equivalents.
                        ' From here on, ltotdeud, ltotpaga and pordeudaxmone are what fill columns
                        ' 5, 7 and 9, and what the totals use when CuentasEnDivisasShort is 0.
                        ltotdeud = PriceInDifMoneyUPS(ltotdeud, tasaDoc)
                        ltotpaga = PriceInDifMoneyUPS(ltotpaga, tasaDoc)
                        pordeudaxmone = PriceInDifMoneyUPS(pordeudaxmone, tasaDoc)
                        ' The Monex1 figures are derived from the amounts already raised to Mone,
                        ' not from the stored values.
                        totdeud = PriceInDifMoneyDownS(ltotdeud, tasacambioactual)
                        totpaga = PriceInDifMoneyDownS(ltotpaga, tasacambioactual)
                        pordeudaxmoneToconsult = PriceInDifMoneyDownS(pordeudaxmone, tasacambioactual)
                    End If
                    ' Dates are reformatted from year-month-day text for display. The literal
                    ' "Compra" fills the Origen column, which separates these rows from the
                    ' expense rows tagged "Gasto".
                    dbhistoricpay.Rows.Add(FechaFormatedCustomFromYMD(MyData.Rows(RegisterCount).Item("buy_fecha").ToString),
                                           MyData.Rows(RegisterCount).Item("buy_codigo").ToString,
                                           MyData.Rows(RegisterCount).Item("buy_numerof").ToString,
                                           MyData.Rows(RegisterCount).Item("buy_ncontrol").ToString,
                                           FechaFormatedCustomFromYMD(MyData.Rows(RegisterCount).Item("buy_fechavence").ToString),
                                           My_Formati(ltotdeud, decTot, 1), My_Formati(totdeud, decTot, 1),
                                           My_Formati(ltotpaga, decTot, 1), My_Formati(totpaga, decTot, 1),
                                           My_Formati(pordeudaxmone, decTot, 1), My_Formati(pordeudaxmoneToconsult, decTot, 1),
                                           smone, My_Formati(ltasacambio, decTot, 1), "Compra", elyo)

                    ' CuentasEnDivisasShort decides the currency of the totals: 0 adds the Mone
                    ' amounts and any other value adds the Monex1 amounts. Both queries must
                    ' follow the same rule so the totals are not mixed.
                    If CuentasEnDivisasShort = 0 Then
                        ltdeudacambio = ltdeudacambio + ltotdeud
                        ltdeudapagado = ltdeudapagado + ltotpaga
                    Else
                        ltdeudacambio = ltdeudacambio + totdeud
                        ltdeudapagado = ltdeudapagado + totpaga
                    End If

                    ' A row is overdue when the date in main.LblFecaja is later than its due date
                    ' and an amount is still pending. RowCount - 1 is used because the row just
                    ' added is always the last one. The test uses the unrounded pending amount,
                    ' unlike the SQL filter.
                    If CDate(main.LblFecaja.Text) > CDate(MyData.Rows(RegisterCount).Item("buy_fechavence").ToString) And pordeudaxmone > 0 Then
                        ColorearUnaLinea(dbhistoricpay, dbhistoricpay.RowCount - 1, Color.LightPink)
                    End If
                Next RegisterCount
            End If

            ' Only the rows are cleared, so the table keeps the purchase columns. Fill then adds
            ' the expense columns beside them, and lookups by column name still resolve.
            MyData.Rows.Clear()
            concodi = ""
            ' The status filter is rebuilt with the same rules as the purchase query.
            If buscar = "Documentos Pendientes" Then concodi = " and round(b.ltotaldeuda,2)>round(b.ltotalpagado,2)" Else If LblInforma.Text = "Documentos Pagados" Then concodi = " and round(b.ltotaldeuda,2)<=round(b.ltotalpagado,2)"
            concodi1 = " and gfecha BETWEEN @fecha1 and @fecha2"
            ' Expenses join to debt entries of type 2 through gref. This query has no confirmation
            ' filter, and it reuses the @fecha1 and @fecha2 parameters still attached to
            ' MyCommand.
            MyCommand.CommandText = "select a.gfecha,a.gref,a.gnumerof,a.gncontrol,a.gfechavence,
b.lyo,b.ltasacambio,b.lmonedeuda,b.ltotaldeuda,b.ltotalpagado from lista_gastos as a INNER JOIN deudasupplierlist as b ON a.gref=b.lidreferencia and b.lidtipodeuda=2 where a.gidprov=" + idproveedo.ToString + concodi1 + concodi + " order by a.gfecha Desc"
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            ' No later query needs the date parameters, so they are cleared right after the second
            ' Fill.
            MyCommand.Parameters.Clear()
            If MyData.Rows.Count > 0 Then
                ' This loop repeats the purchase conversion rules with its own locals. Expense
                ' rows are appended after all purchase rows, so the grid lists purchases newest
                ' first and then expenses newest first, not one merged date order.
                For RegisterCount = 0 To MyData.Rows.Count - 1 Step 1
                    Dim elyo1 As Integer = Val(MyData.Rows(RegisterCount).Item("lyo").ToString)
                    Dim ltasacambio1 As Double
                    ltasacambio1 = MyData.Rows(RegisterCount).Item("ltasacambio").ToString
                    If ltasacambio1 <= 0 Then ltasacambio1 = LblTasaCambioDeuda.Text
                    Dim lmoneV As Byte = Val(MyData.Rows(RegisterCount).Item("lmonedeuda").ToString)
                    Dim smone1 As String = DevMonedaSTR(lmoneV)
                    Dim ltotdeud1, totdeud1, ltotpaga1, totpaga1 As Double
                    ltotdeud1 = CDbl(MyData.Rows(RegisterCount).Item("ltotaldeuda").ToString)
                    ltotpaga1 = CDbl(MyData.Rows(RegisterCount).Item("ltotalpagado").ToString)
                    If ltotpaga1 < 0 Then ltotpaga1 = 0R
                    totdeud1 = 0
                    totpaga1 = 0
                    tasacambioactual = LblTasaCambioDeuda.Text
                    pordeudaxmone = ltotdeud1 - ltotpaga1
                    Dim pordeudaxmoneToconsult As Double = 0
                    If lmoneV = 0 Then
                        totdeud1 = PriceInDifMoneyDownS(ltotdeud1, tasacambioactual)
                        totpaga1 = PriceInDifMoneyDownS(ltotpaga1, tasacambioactual)
                        pordeudaxmoneToconsult = PriceInDifMoneyDownS(pordeudaxmone, tasacambioactual)
                    Else
                        Dim tasaDoc As Double = DevMonedaValorcambioDeCobroDBL(smone1)
                        ltotdeud1 = PriceInDifMoneyUPS(ltotdeud1, tasaDoc)
                        ltotpaga1 = PriceInDifMoneyUPS(ltotpaga1, tasaDoc)
                        pordeudaxmone = PriceInDifMoneyUPS(pordeudaxmone, tasaDoc)
                        totdeud1 = PriceInDifMoneyDownS(ltotdeud1, tasacambioactual)
                        totpaga1 = PriceInDifMoneyDownS(ltotpaga1, tasacambioactual)
                        pordeudaxmoneToconsult = PriceInDifMoneyDownS(pordeudaxmone, tasacambioactual)
                    End If


                    ' The expense row uses the same column order as the purchase row, with "Gasto"
                    ' as its Origen.
                    dbhistoricpay.Rows.Add(FechaFormatedCustomFromYMD(MyData.Rows(RegisterCount).Item("gfecha").ToString),
                                           MyData.Rows(RegisterCount).Item("gref").ToString,
                                           MyData.Rows(RegisterCount).Item("gnumerof").ToString,
                                           MyData.Rows(RegisterCount).Item("gncontrol").ToString,
                                           FechaFormatedCustomFromYMD(MyData.Rows(RegisterCount).Item("gfechavence").ToString),
                                           My_Formati(ltotdeud1, decTot, 1), My_Formati(totdeud1, decTot, 1),
                                           My_Formati(ltotpaga1, decTot, 1), My_Formati(totpaga1, decTot, 1),
                                           My_Formati(pordeudaxmone, decTot, 1), My_Formati(pordeudaxmoneToconsult, decTot, 1),
                                           smone1, My_Formati(ltasacambio1, decTot, 1), "Gasto", elyo1)

                    ' The same currency rule as the purchase loop adds expense amounts to the
                    ' shared totals.
                    If CuentasEnDivisasShort = 0 Then
                        ltdeudacambio = ltdeudacambio + ltotdeud1
                        ltdeudapagado = ltdeudapagado + ltotpaga1
                    Else
                        ltdeudacambio = ltdeudacambio + totdeud1
                        ltdeudapagado = ltdeudapagado + totpaga1
                    End If
                    If CDate(main.LblFecaja.Text) > CDate(MyData.Rows(RegisterCount).Item("gfechavence").ToString) And pordeudaxmone > 0 Then
                        ColorearUnaLinea(dbhistoricpay, dbhistoricpay.RowCount - 1, Color.LightPink)
                    End If
                Next RegisterCount
            End If

            ' The connection closes only after both queries have run. The row count therefore
            ' covers purchases and expenses together.
            CN_Close(CoN)
            Label25.Text = CStr(dbhistoricpay.RowCount)
            Label30.Text = My_Formati(ltdeudacambio, decTot, 1)
            Label27.Text = My_Formati(ltdeudapagado, decTot, 1)
        Catch EX As Exception
            MyCommand.Parameters.Clear()
            CN_Close(CoN)
        End Try
    End Function

    ''' <summary>
    ''' Although named after another box, this handler is wired to txtproveedor, and Enter moves
    ''' focus to txtinternalcode.
    ''' </summary>
    Private Sub Txtdescribe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtproveedor.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtinternalcode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only digits, Backspace and Enter pass through. Setting KeyChar to Chr(0) swallows any other
    ''' typed character, but text entered by other means is not filtered here.
    ''' </summary>
    Private Sub Txtinternalcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtinternalcode.KeyPress
        Select Case e.KeyChar
            Case ChrW(48) To ChrW(57)
            Case ChrW(8)
            Case ChrW(13)
            Case Else
                e.KeyChar = Chr(0)
        End Select
        ' Keys.Enter has the value 13, so this is the same Enter check as the other handlers.
        If e.KeyChar = ChrW(Keys.Enter) Then
            txtdir.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves along the data fields in this chain: txtrif, txtproveedor, txtinternalcode,
    ''' txtdir, txtcorreo, txttel, txtobserva, txtotros, txtvendedor, txtweb and finally
    ''' txtmaxaretener.
    ''' </summary>
    Private Sub Txtrif_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtrif.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtproveedor.Focus()
        End If
    End Sub

    Private Sub Txtdir_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtdir.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtcorreo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Editing starts only when no save is pending and a supplier is loaded. HRespA is reset before
    ''' Seguro(62) and checked afterward, so the controls unlock only when it comes back True.
    ''' </summary>
    Private Sub EditarDatosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditarDatosToolStripMenuItem.Click
        If TlSave.Enabled = True Then Exit Sub
        If lblIdProveedor.Text = "" Then Exit Sub
        HRespA = False
        Seguro(62, "Editar datos de proveedor " + txtproveedor.Text)
        If HRespA = True Then
            Pcrea = 1
            TlSave.Enabled = True
            TlCancel.Enabled = True
            ' The previous internal code is kept in Tag before the fields unlock, but only when it
            ' is positive.
            If Val(txtinternalcode.Text) > 0 Then txtinternalcode.Tag = Val(txtinternalcode.Text)
            BloqCtrl(False)
            txtrif.Focus()
        End If
    End Sub

    Private Sub EliminarProveedorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminarProveedorToolStripMenuItem.Click
        If TlSave.Enabled = True Then Exit Sub
        If lblIdProveedor.Text = "" Then Exit Sub
        ' The label texts are compared with 0 through implicit numeric conversion. Any positive
        ' debt or any of the three credit balances blocks deletion.
        If lblDeuda.Text > 0 Or lblafavor.Text > 0 Or lblafavor1.Text > 0 Or lblafavor2.Text > 0 Then
            MsgBox("¡No Puede Eliminar un Proveedor con Deuda o Saldo a Favor!", MsgBoxStyle.Exclamation, "Inconsistencia de Datos")
        Else
            Dim op As Integer = MsgBox("¿Desea eliminar al proveedor?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Proveedores")
            If op = MsgBoxResult.No Then Exit Sub
            HRespA = False
            ' Deletion needs both the Yes answer and HRespA set to True after Seguro(8). The id is
            ' escaped before it goes into the SQL text.
            Seguro(8, "")
            If HRespA = True Then
                If CrearVarios("delete from proveedores where sproid='" + MySqlHelper.EscapeString(lblIdProveedor.Text) + "';", 0) = True Then
                    MsgBox("¡Eliminado Satisfactoriamente!", MsgBoxStyle.Information, "Proveedores")
                    ListaProveedoresR(TextBox1.Text)
                End If
                ' The detail controls are cleared once the Seguro check passes, even when
                ' CrearVarios reports failure.
                CtrlClear(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' slrow holds the selected row index for Laccion1. The cell click, click and key up handlers
    ''' all refresh it, so arrow-key moves are tracked too.
    ''' </summary>
    Private Sub db1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles db1.CellClick
        If db1.RowCount = 0 Then Exit Sub
        slrow = db1.CurrentRow.Index
    End Sub

    Private Sub db1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles db1.Click
        If db1.Rows.Count = 0 Then Exit Sub
        slrow = db1.CurrentRow.Index
    End Sub

    ''' <summary>
    ''' Double-clicking a row or pressing Enter on it (next handler) triggers the same action for
    ''' the row in slrow.
    ''' </summary>
    Private Sub db1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles db1.DoubleClick
        If db1.Rows.Count = 0 Then Exit Sub
        Laccion1()
    End Sub

    Private Sub db1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles db1.KeyPress
        If e.KeyChar = ChrW(13) Then
            If db1.Rows.Count = 0 Then Exit Sub
            Laccion1()
        End If

    End Sub

    Private Sub db1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles db1.KeyUp
        If db1.Rows.Count = 0 Then Exit Sub
        slrow = db1.CurrentRow.Index
    End Sub

    ''' <summary>
    ''' Acts on the db1 row at slrow. When lblaccion is 0, FindProvee loads the supplier and the
    ''' form switches to tab 1 if it is found. For any other value, grid cells are copied into
    ''' another form by fixed column index, so these indexes must match db1's layout.
    ''' </summary>
    Private Sub Laccion1()
        ' The label text is compared with numbers through implicit conversion, so a non-numeric
        ' lblaccion throws here.
        If lblaccion.Text = 0 Then
            If FindProvee(db1.Item(0, slrow).Value, 0) Then TabControl1.SelectTab(1)
        Else
            If lblaccion.Text = 1 Then 'compras proveedor
                compraspro.txtrifprov.Text = db1.Item(2, slrow).Value
                compraspro.BuscarProveedor(db1.Item(0, slrow).Value, 0)
            Else If lblaccion.Text = 2 Then
                invent.txtprovee.Text = db1.Item(1, slrow).Value
                invent.txtidprovee.Text = db1.Item(0, slrow).Value
            Else If lblaccion.Text = 3 Then
                FrmProveedor.TxtRifProveedor.Text = db1.Item(2, slrow).Value
                FrmProveedor.LblProveedorName.Text = db1.Item(1, slrow).Value
                FrmProveedor.LblIdProveedor.Text = db1.Item(0, slrow).Value
                FrmProveedor.FindProductosFromdistribuidor(Val(db1.Item(0, slrow).Value))
            Else If lblaccion.Text = 4 Then
                Gastos.txtrifprov.Text = db1.Item(2, slrow).Value
                Gastos.BuscarProveedor(db1.Item(0, slrow).Value, 0)
            Else If lblaccion.Text = 5 Then
                ' Accmore gets the id in its label and a combined "id-name" string through
                ' Linkdeacciones.
                Accmore.lbliddepart.Text = Val(db1.Item(0, slrow).Value)
                Accmore.Linkdeacciones(db1.Item(0, slrow).Value & "-" & db1.Item(1, slrow).Value)
            Else If lblaccion.Text = 6 Then 'orden de compra
                OrdenC.txtprov.Text = db1.Item(1, slrow).Value
                OrdenC.txtrifprov.Text = db1.Item(2, slrow).Value
                OrdenC.txttelef.Text = db1.Item(3, slrow).Value
                OrdenC.txtidprov.Text = db1.Item(0, slrow).Value
                OrdenC.txtdir.Text = db1.Item(4, slrow).Value
                OrdenC.txtmail.Text = db1.Item(6, slrow).Value
            Else If lblaccion.Text = 7 Then 'muebles
                muebles.txtprovee.Text = db1.Item(1, slrow).Value
                muebles.txtidprov.Text = db1.Item(0, slrow).Value
            ElseIf lblaccion.Text = 8 Then
                Cuenta.LblCriterioFinal.Text = db1.Item(1, slrow).Value
                Cuenta.LblCriterioFinal.Tag = Val(db1.Item(0, slrow).Value)
            ElseIf lblaccion.Text = 9 Then
                OrderServices.txtprov.Text = db1.Item(1, slrow).Value
                OrderServices.txtrifprov.Text = db1.Item(2, slrow).Value
                OrderServices.txttelef.Text = db1.Item(3, slrow).Value
                OrderServices.txtidprov.Text = db1.Item(0, slrow).Value
                OrderServices.txtdir.Text = db1.Item(4, slrow).Value
                OrderServices.txtmail.Text = db1.Item(6, slrow).Value
                ' The contact field gets the same column 1 value as txtprov, and txtreferencia1 is
                ' emptied.
                OrderServices.txtpersoncont.Text = db1.Item(1, slrow).Value
                OrderServices.txtreferencia1.Text = ""
            ElseIf lblaccion.Text = 10 Then
                RecepcInven.txtprov.Text = db1.Item(1, slrow).Value
                RecepcInven.txtrifprov.Text = db1.Item(2, slrow).Value
                RecepcInven.txtidprov.Text = db1.Item(0, slrow).Value
            ElseIf lblaccion.Text = 11 Then
                RetencionesIVA.txtrif.Text = db1.Item(2, slrow).Value
                RetencionesIVA.BuscarProv(db1.Item(2, slrow).Value)
            ElseIf lblaccion.Text = 12 Then
                RetencionesISLR.txtrif.Text = db1.Item(2, slrow).Value
                RetencionesISLR.BuscarProv(db1.Item(2, slrow).Value)
            ElseIf lblaccion.Text = 13 Then
                RetMcpalEmite.txtrif.Text = db1.Item(2, slrow).Value
                RetMcpalEmite.BuscarProv(db1.Item(2, slrow).Value)
            ElseIf lblaccion.Text = 14 Then
                PagoProveedores.lblIdProvee.Text = db1.Item(0, slrow).Value
            End If
            ' The picker is closed and disposed after every nonzero lblaccion, including values
            ' matched by no branch, which close it without copying anything.
            Me.Close()
            Me.Dispose()
        End If
    End Sub

    Private Sub Txttel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txttel.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtobserva.Focus()
        End If
    End Sub
    Private Sub Txtcorreo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtcorreo.KeyPress
        If e.KeyChar = ChrW(13) Then
            txttel.Focus()
        End If
    End Sub
    Private Sub Txtobserva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtobserva.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtotros.Focus()
        End If
    End Sub
    Private Sub Txtotros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtotros.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtvendedor.Focus()
        End If
    End Sub
    Private Sub Txtvendedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtvendedor.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtweb.Focus()
        End If
    End Sub
    Private Sub Txtweb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtweb.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtmaxaretener.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter moves along the bank fields: txtimport, txtbanco1, txtncuenta1, txtbanco2, txtcuenta2.
    ''' Enter in txtcuenta2 sends focus back to txtbanco2.
    ''' </summary>
    Private Sub Txtimport_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtimport.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtbanco1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The account number boxes use the same digit, Backspace and Enter filter as txtinternalcode.
    ''' </summary>
    Private Sub Txtncuenta1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtncuenta1.KeyPress
        Select Case e.KeyChar
            Case ChrW(48) To ChrW(57)
            Case ChrW(8)
            Case ChrW(13)
            Case Else
                e.KeyChar = Chr(0)
        End Select
        If e.KeyChar = ChrW(13) Then
            txtbanco2.Focus()
        End If
    End Sub
    Private Sub Txtcuenta2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtcuenta2.KeyPress
        Select Case e.KeyChar
            Case ChrW(48) To ChrW(57)
            Case ChrW(8)
            Case ChrW(13)
            Case Else
                e.KeyChar = Chr(0)
        End Select
        If e.KeyChar = ChrW(13) Then
            txtbanco2.Focus()
        End If
    End Sub
    Private Sub Txtbanco1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtbanco1.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtncuenta1.Focus()
        End If
    End Sub
    Private Sub Txtbanco2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtbanco2.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtcuenta2.Focus()
        End If
    End Sub
End Class
