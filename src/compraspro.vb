''' <summary>
''' Purchases: records a purchase document of a supplier (header and amount payable, no lines)
''' in lista_compras and as a payable document (lidtipodeuda 1) in deudasupplierlist. Opened with
''' Tag = buy_codigo it shows that purchase instead.
''' </summary>
Public Class compraspro
    Inherits DocumentoProveedor

    ''' <summary>
    ''' The base constructor prefixes every column name with "buy_", so "codigo" becomes
    ''' "buy_codigo". tipoDeuda 1 turns on the purchase-only parts: the buy_conforma column, the
    ''' proveedores update on save and picker action 1.
    ''' </summary>
    Public Sub New()
        MyBase.New("compraspro", "Compras de Productos", 1, "lista_compras", "buy_", {"codigo", "fecha", "numerof", "ncontrol", "fechavence", "idprov"})
    End Sub
End Class

''' <summary>
''' Shared screen of compraspro and Gastos: the supplier (picked with proveedor's picker, which
''' writes txtrifprov and calls BuscarProveedor), number, control number, dates, currency and
''' total. Saving writes the header row and its payable document in one statement.
''' </summary>
Public MustInherit Class DocumentoProveedor
    Inherits Form

    Friend WithEvents txtrifprov, txtnumerof, txtncontrol, txttotal, txtobserva As TextBox
    Friend WithEvents lblprov, lblidprov, lblestado As Label
    Friend WithEvents dtfecha, dtvence As DateTimePicker
    Friend WithEvents cmbmoneda As ComboBox
    Friend WithEvents btnProv, btnGuardar, btnCerrar As Button
    ''' <summary>
    ''' cols is read by position everywhere: 0 code, 1 date, 2 number, 3 control, 4 due date, 5
    ''' supplier. Reordering the derived class's array breaks both loading and saving.
    ''' </summary>
    Private ReadOnly tipoDeuda As Integer, tabla As String, cols As String()
    ''' <summary>
    ''' diasCredito stays 0 until a supplier is loaded, so until then the due date follows the
    ''' document date exactly.
    ''' </summary>
    Private diasCredito As Integer

    ''' <summary>tipoDeuda 1 purchase / 2 expense (also the picker's lblaccion: 1 / 4); cols are
    ''' the table's code, date, number, control, due date and supplier columns without prefijo.</summary>
    Protected Sub New(nombre As String, titulo As String, tipoDeuda As Integer, tabla As String, prefijo As String, cols As String())
        Me.tipoDeuda = tipoDeuda : Me.tabla = tabla
        Me.cols = cols.Select(Function(c) prefijo & c).ToArray
        Name = nombre : Text = titulo
        ClientSize = New Size(560, 330)
        ' lblidprov holds the supplier id as text. "0" means no supplier, and GuardarDocumento
        ' refuses to save while it is 0.
        txtrifprov = New TextBox With {.ReadOnly = True} : lblprov = New Label With {.AutoSize = True} : lblidprov = New Label With {.Text = "0", .Visible = False}
        btnProv = New Button With {.Text = "...", .Size = New Size(30, 22)}
        txtnumerof = New TextBox With {.MaxLength = 30} : txtncontrol = New TextBox With {.MaxLength = 30}
        dtfecha = New DateTimePicker With {.Format = DateTimePickerFormat.Short} : dtvence = New DateTimePicker With {.Format = DateTimePickerFormat.Short}
        cmbmoneda = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        txttotal = New TextBox With {.TextAlign = HorizontalAlignment.Right} : txtobserva = New TextBox With {.MaxLength = 250}
        ' cap(i) labels ctl(i). Both arrays must keep nine entries in the same order.
        Dim cap = {IDpais.ToString & " Proveedor", "Proveedor", "Nro. Documento", "Nro. Control", "Fecha", "Vencimiento", "Moneda", "Total", "Observaciones"}
        Dim ctl As Control() = {txtrifprov, lblprov, txtnumerof, txtncontrol, dtfecha, dtvence, cmbmoneda, txttotal, txtobserva}
        For i As Integer = 0 To ctl.Length - 1
            Controls.Add(New Label With {.Text = cap(i), .Location = New Point(12, 15 + i * 28), .AutoSize = True})
            ' Row i puts its label at y 15+28i and its control at y 12+28i, so Total (i=7) sits at
            ' y 208. The RIF box alone is 200 wide (ending at x 340), which leaves room for
            ' btnProv at x 345.
            ctl(i).SetBounds(140, 12 + i * 28, If(i = 0, 200, 400), 22)
            Controls.Add(ctl(i))
        Next
        btnProv.Location = New Point(345, 11)
        lblestado = New Label With {.Location = New Point(12, 270), .AutoSize = True, .ForeColor = Color.DarkBlue}
        btnGuardar = New Button With {.Text = "Guardar", .Location = New Point(360, 290), .Size = New Size(90, 28)}
        btnCerrar = New Button With {.Text = "Cerrar", .Location = New Point(458, 290), .Size = New Size(90, 28)}
        Controls.AddRange({btnProv, lblidprov, lblestado, btnGuardar, btnCerrar})
        ' The combo's index is what is stored as lmonedeuda and read back into SelectedIndex, so
        ' items 0..2 must stay in DevMonedaSTR order.
        For i As Integer = 0 To 2
            cmbmoneda.Items.Add(DevMonedaSTR(i))
        Next
        cmbmoneda.SelectedIndex = 0
    End Sub

    ''' <summary>Loads the supplier: opcion 0 by sproid, otherwise by RIF without hyphens.</summary>
    Public Sub BuscarProveedor(id As String, opcion As Short)
        ' Hyphens are removed from id in both modes. With opcion other than 0 they are also
        ' removed from srif, so "J-12-3" matches a stored "J123".
        Dim t As DataTable = ConsultarProv("SELECT sproid, snombre, srif, sdaycredit FROM proveedores WHERE " &
                                           If(opcion = 0, "sproid=@p0", "replace(srif,'-','')=@p0"), Replace(id, "-", ""))
        ' When no row is found, the previously loaded supplier and its fields stay unchanged.
        If t.Rows.Count = 0 Then Exit Sub
        lblidprov.Text = t.Rows(0)("sproid").ToString
        lblprov.Text = t.Rows(0)("snombre").ToString
        txtrifprov.Text = t.Rows(0)("srif").ToString
        ' Val turns an empty or non-numeric sdaycredit into 0. The due date is then recomputed
        ' from the current document date.
        diasCredito = Val(t.Rows(0)("sdaycredit").ToString)
        dtvence.Value = dtfecha.Value.AddDays(diasCredito)
    End Sub

    Private Sub DocumentoProveedor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' An unset or non-numeric Tag gives 0, so the form opens blank for a new entry.
        If Val(Tag) > 0 Then MostrarDocumento(Val(Tag))
    End Sub

    ' Read-only view of document codigo with what is paid of it.
    Private Sub MostrarDocumento(codigo As Integer)
        ' The LEFT JOIN keeps the header even when it has no payable row. Matching on lidtipodeuda
        ' stops a purchase and an expense that share a code from crossing.
        Dim t As DataTable = ConsultarProv("SELECT a.*, b.ltotaldeuda, b.ltotalpagado, b.lmonedeuda, b.lobservaciones FROM " & tabla &
                                           " a LEFT JOIN deudasupplierlist b ON b.lidreferencia=a." & cols(0) & " AND b.lidtipodeuda=" & tipoDeuda &
                                           " WHERE a." & cols(0) & "=@p0", codigo)
        If t.Rows.Count = 0 Then
            lblestado.Text = "Documento " & codigo & " no encontrado"
            Exit Sub
        End If
        Dim r As DataRow = t.Rows(0)
        ' Order matters here. BuscarProveedor and setting dtfecha (which fires the ValueChanged
        ' handler while btnGuardar is still enabled) both recompute dtvence, and only then is the
        ' stored due date written over it.
        BuscarProveedor(r(cols(5)).ToString, 0)
        txtnumerof.Text = r(cols(2)).ToString : txtncontrol.Text = r(cols(3)).ToString
        If Not IsDBNull(r(cols(1))) Then dtfecha.Value = CDate(r(cols(1)))
        If Not IsDBNull(r(cols(4))) Then dtvence.Value = CDate(r(cols(4)))
        txtobserva.Text = r("lobservaciones").ToString
        ' Without a payable row ltotaldeuda is NULL, so currency, total and the status line are
        ' left untouched.
        If Not IsDBNull(r("ltotaldeuda")) Then
            cmbmoneda.SelectedIndex = Val(r("lmonedeuda").ToString)
            txttotal.Text = My_Formati(CDbl(r("ltotaldeuda")), decTot, 1)
            ' Por pagar is total minus paid. For example, a total of 100 with 40 paid shows 60.
            lblestado.Text = "Referencia " & codigo & " - Pagado " & My_Formati(CDbl(r("ltotalpagado")), decTot, 1) & " - Por pagar " &
                             My_Formati(CDbl(r("ltotaldeuda")) - CDbl(r("ltotalpagado")), decTot, 1) & " " & cmbmoneda.Text
        End If
        ' Every control except btnCerrar and labels is disabled, which makes the view read-only.
        ' Because btnGuardar is disabled, the date handler also stops recomputing the due date.
        For Each c As Control In Controls
            c.Enabled = c Is btnCerrar OrElse TypeOf c Is Label
        Next
    End Sub

    Private Sub dtfecha_ValueChanged(sender As Object, e As EventArgs) Handles dtfecha.ValueChanged
        ' The due date is recomputed only while editing, never in the read-only view.
        If btnGuardar.Enabled Then dtvence.Value = dtfecha.Value.AddDays(diasCredito)
    End Sub

    Private Sub btnProv_Click(sender As Object, e As EventArgs) Handles btnProv.Click
        ' The picker receives action 1 for purchases and 4 for expenses.
        proveedor.lblaccion.Text = If(tipoDeuda = 1, 1, 4)
        proveedor.MdiParent = MdiParent
        proveedor.Show()
    End Sub

    ''' <summary>
    ''' Saves the document: header row and payable document (rate of the document's currency,
    ''' or of Monex1 for Mone documents). Refused without supplier, number or a total above 0.
    ''' </summary>
    Public Function GuardarDocumento() As Boolean
        Dim total As String = Reemplazardecimales(txttotal.Text)
        ' A total of "0", a blank total or text that is not a number is refused before any
        ' database call.
        If Val(lblidprov.Text) = 0 OrElse Trim(txtnumerof.Text) = "" OrElse Not IsNumeric(total) OrElse CDbl(total) <= 0 Then Return False
        Dim fecha As String = dtfecha.Value.ToString("yyyy-MM-dd"), vence As String = dtvence.Value.ToString("yyyy-MM-dd")
        Dim extra As String = If(tipoDeuda = 1, ", buy_conforma", ""), extraV As String = If(tipoDeuda = 1, ", 1", "")
        ' @p0–@p4 are date, number, control, due date and supplier, matching cols(1)–cols(5).
        ' LAST_INSERT_ID() links the payable to the header inserted just before it, so the two
        ' inserts must stay in this order within one statement. The new payable starts with 0 paid
        ' and ltipodoc 0.
        Dim sql As String = "INSERT INTO " & tabla & " (" & String.Join(",", cols.Skip(1)) & extra & ") VALUES (@p0, @p1, @p2, @p3, @p4" & extraV & "); " &
                            "INSERT INTO deudasupplierlist (lidcliente, ldocnumber, lfecha, lfechavence, ltipodoc, ltotaldeuda, ltotalpagado, lmonedeuda, ltasacambio, lidcaja, lidreferencia, lobservaciones, lidtipodeuda) " &
                            "VALUES (@p4, @p1, @p0, @p3, 0, @p5, 0, @p6, @p7, @p8, LAST_INSERT_ID(), @p9, @p10);"
        ' Purchases also write the document date as the supplier's slasdateped.
        If tipoDeuda = 1 Then sql &= " UPDATE proveedores SET slasdateped=@p0 WHERE sproid=@p4;"
        Dim moneda As Integer = cmbmoneda.SelectedIndex
        ' Currency 0 takes the rate of DevMonedaSTR(1), and any other currency takes its own rate.
        ' YoSoy is stored as lidcaja. The result is True when the database call reports more than
        ' 0 rows.
        Return EjecutarProv(sql, fecha, Trim(txtnumerof.Text), Trim(txtncontrol.Text), vence, Val(lblidprov.Text), CDbl(total), moneda,
                            DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(If(moneda = 0, 1, moneda))), YoSoy, txtobserva.Text, tipoDeuda) > 0
    End Function

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        ' False from either the checks or the database call shows the same message and leaves the
        ' form open for correction.
        If GuardarDocumento() Then
            MsgBox("¡Documento registrado satisfactoriamente!", MsgBoxStyle.Information, Text)
            Close()
        Else
            MsgBox("¡Faltan el proveedor, el número de documento o un total mayor que cero!", MsgBoxStyle.Exclamation, Text)
        End If
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        Close()
    End Sub
End Class
