''' <summary>
''' Payment to suppliers. Opened from proveedor with PrepararEntorno (3 = pay the documents listed,
''' 2 = show the payments already made) or from the main menu, where the supplier is picked with
''' proveedor's picker (lblaccion 14 writes lblIdProvee) and its unpaid documents are listed.
''' Each payment adds to the document's ltotalpagado and is recorded in pagosproveedores.
''' </summary>
Public Class PagoProveedores
    Inherits Form

    ''' <summary>
    ''' Hidden holder of the supplier id; when the picker writes it, lblIdProvee_TextChanged lists
    ''' that supplier's unpaid documents.
    ''' </summary>
    Friend WithEvents lblIdProvee As Label
    Friend WithEvents lblProveedor As Label
    Friend WithEvents btnBuscarProv, btnPagar, btnCerrar As Button
    Friend WithEvents dbdocs As DataGridView
    Friend WithEvents cmbForma As ComboBox
    Friend WithEvents txtReferencia As TextBox
    Friend WithEvents dtFecha As DateTimePicker
    Friend WithEvents lblTotal As Label
    ''' <summary>
    ''' The chosen text of cmbForma is stored as is in ppforma of each payment.
    ''' </summary>
    Private ReadOnly Formas As String() = {"Efectivo", "Transferencia", "Cheque", "Tarjeta de Débito", "Tarjeta de Crédito"}

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Text = "Pago a Proveedores"
        Name = "PagoProveedores"
        ClientSize = New Size(900, 470)
        lblIdProvee = New Label With {.Text = "0", .Visible = False}
        lblProveedor = New Label With {.Location = New Point(12, 15), .AutoSize = True, .Font = New Font("Arial", 10, FontStyle.Bold)}
        btnBuscarProv = New Button With {.Text = "Buscar Proveedor", .Location = New Point(740, 10), .Size = New Size(145, 25)}
        dbdocs = New DataGridView With {.Location = New Point(12, 45), .Size = New Size(876, 330), .AllowUserToAddRows = False,
                                        .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom}
        lblTotal = New Label With {.Location = New Point(600, 385), .Size = New Size(288, 20), .TextAlign = ContentAlignment.MiddleRight, .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
        cmbForma = New ComboBox With {.Location = New Point(130, 385), .Width = 180, .DropDownStyle = ComboBoxStyle.DropDownList, .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left}
        cmbForma.Items.AddRange(Formas)
        cmbForma.SelectedIndex = 0
        txtReferencia = New TextBox With {.Location = New Point(130, 413), .Width = 180, .MaxLength = 50, .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left}
        dtFecha = New DateTimePicker With {.Location = New Point(400, 385), .Width = 130, .Format = DateTimePickerFormat.Short, .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left}
        btnPagar = New Button With {.Text = "Pagar", .Location = New Point(700, 430), .Size = New Size(90, 28), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
        btnCerrar = New Button With {.Text = "Cerrar", .Location = New Point(798, 430), .Size = New Size(90, 28), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
        Controls.AddRange({lblIdProvee, lblProveedor, btnBuscarProv, dbdocs, lblTotal, cmbForma, txtReferencia, dtFecha, btnPagar, btnCerrar,
                           New Label With {.Text = "Forma de pago", .Location = New Point(12, 388), .AutoSize = True, .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left},
                           New Label With {.Text = "Referencia", .Location = New Point(12, 416), .AutoSize = True, .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left},
                           New Label With {.Text = "Fecha", .Location = New Point(340, 388), .AutoSize = True, .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left}})
        CancelButton = btnCerrar
    End Sub

    ''' <summary>
    ''' opcion 3: lista holds "lidtipodeuda~lidreferencia|..." of the documents to pay. opcion 2:
    ''' the payments of the supplier, only those of document idDoc of kind tipo (1 purchase, 2
    ''' expense) when idDoc is above 0; fecha is the cash-register date the screen starts on.
    ''' </summary>
    Public Sub PrepararEntorno(opcion As Byte, idProv As Integer, idDoc As Integer, tipo As Byte, n As Integer, lista As String)
        ' Hiding the search button before writing lblIdProvee makes lblIdProvee_TextChanged skip
        ' its own listing of all unpaid documents.
        btnBuscarProv.Visible = False
        lblIdProvee.Text = idProv
        MostrarProveedor(idProv)
        If opcion = 3 Then
            Dim filtro As New List(Of String)
            ' Val turns each part into a number, so only numbers reach the SQL text; a pair
            ' without exactly one "~" is dropped. "1~45|2~7" gives (lidtipodeuda=1 AND
            ' lidreferencia=45) OR (lidtipodeuda=2 AND lidreferencia=7).
            For Each par As String In lista.Split("|"c)
                Dim p As String() = par.Split("~"c)
                If p.Length = 2 Then filtro.Add("(lidtipodeuda=" & Val(p(0)) & " AND lidreferencia=" & Val(p(1)) & ")")
            Next
            ' With no valid pair the filter is FALSE, so an empty list shows no documents instead
            ' of every unpaid one.
            If filtro.Count = 0 Then filtro.Add("FALSE")
            ListarDocumentos(idProv, " AND (" & String.Join(" OR ", filtro) & ")")
        Else
            ' In this mode lista carries the date; text that is not a date leaves the picker on
            ' its current value.
            If IsDate(lista) Then dtFecha.Value = CDate(lista)
            ListarPagos(idProv, idDoc, tipo)
        End If
    End Sub

    Private Sub MostrarProveedor(idProv As Integer)
        ' A supplier id with no row shows the placeholder text instead of a name.
        Dim t As DataTable = ConsultarProv("SELECT snombre, srif FROM proveedores WHERE sproid=@p0", idProv)
        lblProveedor.Text = If(t.Rows.Count = 0, "Proveedor no seleccionado", t.Rows(0)("snombre").ToString & "  (" & t.Rows(0)("srif").ToString & ")")
    End Sub

    ' Unpaid documents of the supplier (the extra filter keeps those chosen by the caller); the
    ' last column, "A Pagar", starts with each balance and can be edited.
    Private Sub ListarDocumentos(idProv As Integer, filtro As String)
        ' Both amounts are rounded to 2 decimals, so a remainder under a cent counts as paid:
        ' total 100.004 and paid 100.00 both give 100.00 and the document is left out.
        Dim t As DataTable = ConsultarProv("SELECT lyo, lidtipodeuda, lidreferencia, ldocnumber, lfecha, lfechavence, lmonedeuda, ltotaldeuda, ltotalpagado " &
                                           "FROM deudasupplierlist WHERE lidcliente=@p0 AND ROUND(ltotalpagado,2) < ROUND(ltotaldeuda,2)" & filtro & " ORDER BY lfechavence", idProv)
        ' The same grid serves both lists, so its columns are rebuilt each time.
        dbdocs.Columns.Clear()
        ' ListarPagos leaves the grid read-only; it must be editable again for the "A Pagar"
        ' column.
        dbdocs.ReadOnly = False
        ' btnPagar reads the hidden lyo from index 0, the document number from 3 and the amount to
        ' pay from 10.
        For Each c As String In {"lyo", "Origen", "Referencia", "Documento", "Emisión", "Vence", "Moneda", "Total", "Pagado", "Saldo", "A Pagar"}
            dbdocs.Columns.Add(c, c)
        Next
        dbdocs.Columns(0).Visible = False
        For i As Integer = 7 To 10
            dbdocs.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        For Each r As DataRow In t.Rows
            Dim saldo As Double = CDbl(r("ltotaldeuda")) - CDbl(r("ltotalpagado"))
            ' "A Pagar" starts at the full balance, so paying without editing settles each listed
            ' document.
            dbdocs.Rows.Add(r("lyo"), If(Val(r("lidtipodeuda").ToString) = 1, "Compra", "Gasto"), r("lidreferencia"), r("ldocnumber"),
                            FechaFormatedCustomFromYMD(r("lfecha").ToString), FechaFormatedCustomFromYMD(r("lfechavence").ToString),
                            DevMonedaSTR(Val(r("lmonedeuda").ToString)), My_Formati(CDbl(r("ltotaldeuda")), decTot, 1),
                            My_Formati(CDbl(r("ltotalpagado")), decTot, 1), My_Formati(saldo, decTot, 1), My_Formati(saldo, decTot))
        Next
        ' Set after the rows are added; only column 10 stays editable.
        For i As Integer = 0 To 9
            dbdocs.Columns(i).ReadOnly = True
        Next
        btnPagar.Visible = True
        ' These controls are disabled by ListarPagos and are enabled again here.
        cmbForma.Enabled = True : txtReferencia.Enabled = True : dtFecha.Enabled = True
        SumarAPagar()
    End Sub

    ' Payments already made, newest first.
    Private Sub ListarPagos(idProv As Integer, idDoc As Integer, tipo As Byte)
        ' The LEFT JOIN keeps payments whose document row is missing; their Documento cell stays
        ' empty.
        Dim sql As String = "SELECT p.ppfecha, p.ppidtipodeuda, p.ppidreferencia, d.ldocnumber, p.ppforma, p.ppreferencia, p.ppmoneda, p.ppmonto, p.ppoperador " &
                            "FROM pagosproveedores p LEFT JOIN deudasupplierlist d ON d.lyo=p.pplyo WHERE p.ppidprov=@p0"
        ' The document filter is added only for idDoc above 0; otherwise every payment of the
        ' supplier is listed.
        If idDoc > 0 Then sql &= " AND p.ppidreferencia=@p1 AND p.ppidtipodeuda=@p2"
        ' Payments made on the same date are ordered by ppid, newest first.
        Dim t As DataTable = ConsultarProv(sql & " ORDER BY p.ppfecha DESC, p.ppid DESC", idProv, idDoc, tipo)
        dbdocs.Columns.Clear()
        For Each c As String In {"Fecha", "Origen", "Referencia", "Documento", "Forma de Pago", "Ref. Pago", "Moneda", "Monto", "Operador"}
            dbdocs.Columns.Add(c, c)
        Next
        dbdocs.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        For Each r As DataRow In t.Rows
            dbdocs.Rows.Add(FechaFormatedCustomFromYMD(r("ppfecha").ToString), If(Val(r("ppidtipodeuda").ToString) = 1, "Compra", "Gasto"),
                            r("ppidreferencia"), r("ldocnumber"), r("ppforma"), r("ppreferencia"), DevMonedaSTR(Val(r("ppmoneda").ToString)),
                            My_Formati(CDbl(r("ppmonto")), decTot, 1), r("ppoperador"))
        Next
        dbdocs.ReadOnly = True
        ' Hiding btnPagar also makes dbdocs_CellEndEdit skip SumarAPagar, since this list has no
        ' column 10.
        btnPagar.Visible = False
        cmbForma.Enabled = False : txtReferencia.Enabled = False : dtFecha.Enabled = False
        lblTotal.Text = "Pagos: " & t.Rows.Count
    End Sub

    ''' <summary>
    ''' Pays monto (in the document's currency) on document lyo: refused (False) when monto is not
    ''' above 0 or exceeds the unpaid balance. Adds it to ltotalpagado and records the payment;
    ''' soloVerificar only checks the amount.
    ''' </summary>
    Public Function PagarDocumento(lyo As Integer, monto As Double, fecha As Date, forma As String, referencia As String, Optional soloVerificar As Boolean = False) As Boolean
        ' The balance is computed in SQL from the stored totals; lidcliente is the supplier
        ' written into the payment.
        Dim t As DataTable = ConsultarProv("SELECT lidcliente, lidtipodeuda, lidreferencia, lmonedeuda, ltotaldeuda-ltotalpagado AS saldo FROM deudasupplierlist WHERE lyo=@p0", lyo)
        ' Both sides are rounded to 2 decimals: a monto of 50.004 against a balance of 50.00 gives
        ' 50.00 each and is accepted. An unknown lyo is refused as well.
        If t.Rows.Count = 0 OrElse monto <= 0 OrElse Math.Round(monto, 2) > Math.Round(CDbl(t.Rows(0)("saldo")), 2) Then Return False
        ' A check-only call returns before anything is written.
        If soloVerificar Then Return True
        ' The amount is added in SQL to the stored total; when no row is updated, no payment is
        ' recorded.
        If EjecutarProv("UPDATE deudasupplierlist SET ltotalpagado=ltotalpagado+@p0 WHERE lyo=@p1", monto, lyo) <= 0 Then Return False
        Dim r As DataRow = t.Rows(0)
        ' The date goes as yyyy-MM-dd text, with the operator and station of the current shift.
        Return EjecutarProv("INSERT INTO pagosproveedores (ppfecha, ppidprov, pplyo, ppidtipodeuda, ppidreferencia, ppmonto, ppmoneda, ppforma, ppreferencia, ppoperador, ppestacion) " &
                            "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10)", fecha.ToString("yyyy-MM-dd"), r("lidcliente"), lyo,
                            r("lidtipodeuda"), r("lidreferencia"), monto, r("lmonedeuda"), forma, referencia, OperadorDiariodeTurno, EstacionDiarioTurno) > 0
    End Function

    Private Sub SumarAPagar()
        Dim n As Integer = 0
        For Each r As DataGridViewRow In dbdocs.Rows
            ' A row counts only when its amount, read with Val, is above 0.
            If Val(Reemplazardecimales(If(r.Cells(10).Value, "").ToString)) > 0 Then n += 1
        Next
        lblTotal.Text = "Documentos a pagar: " & n & " de " & dbdocs.Rows.Count
    End Sub

    Private Sub dbdocs_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dbdocs.CellEndEdit
        If btnPagar.Visible Then SumarAPagar()
    End Sub

    ' Pays every listed document with an amount to pay, then closes. All the amounts are checked
    ' first: a refused amount pays nothing and leaves the screen open on the same documents.
    Private Sub btnPagar_Click(sender As Object, e As EventArgs) Handles btnPagar.Click
        ' An empty grid does nothing.
        If dbdocs.Rows.Count = 0 Then Exit Sub
        If Not VerificarOperadoresEnTurno() Then Exit Sub
        ' Commits the cell still being edited, so its amount is read below.
        dbdocs.EndEdit()
        ' The first pass only checks every amount; the second pass writes the payments.
        For Each soloVerificar As Boolean In {True, False}
            For Each r As DataGridViewRow In dbdocs.Rows
                Dim txt As String = Reemplazardecimales(If(r.Cells(10).Value, "").ToString)
                ' Text that is not numeric, and zero, skips the row; a negative amount is refused
                ' by PagarDocumento.
                If Not IsNumeric(txt) OrElse CDbl(txt) = 0 Then Continue For
                If Not PagarDocumento(CInt(r.Cells(0).Value), CDbl(txt), dtFecha.Value, cmbForma.Text, txtReferencia.Text, soloVerificar) Then
                    MsgBox("¡El monto a pagar del documento " & r.Cells(3).Value.ToString & " no es válido o supera su saldo!", MsgBoxStyle.Exclamation, "Pago a Proveedores")
                    Exit Sub
                End If
            Next
        Next
        ' Lets a caller that opened the screen as a dialog know that payments were made.
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnBuscarProv_Click(sender As Object, e As EventArgs) Handles btnBuscarProv.Click
        ' Action 14 makes proveedor's picker write the chosen id into lblIdProvee; sharing
        ' MdiParent opens it in the same MDI window.
        proveedor.lblaccion.Text = 14
        proveedor.MdiParent = MdiParent
        proveedor.Show()
    End Sub

    ' proveedor's picker writes the id here: its unpaid documents are listed.
    Private Sub lblIdProvee_TextChanged(sender As Object, e As EventArgs) Handles lblIdProvee.TextChanged
        ' Skipped when opened through PrepararEntorno (search button hidden) or when no supplier
        ' id was given.
        If Not btnBuscarProv.Visible OrElse Val(lblIdProvee.Text) = 0 Then Exit Sub
        MostrarProveedor(Val(lblIdProvee.Text))
        ' An empty filter lists all unpaid documents of the supplier.
        ListarDocumentos(Val(lblIdProvee.Text), "")
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        Close()
    End Sub
End Class
