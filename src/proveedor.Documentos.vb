' Event handlers and helpers for the provider form's history, retention and document grids.
' ColumnasHsoric rebuilds dbhistoric for one of three layouts; the print and export buttons then
' act on whatever rows it holds. A row click or key release on dbhistoricpay stores the row index
' in slrow2 and enables the detail and payment buttons. Those buttons read that row to open the
' purchase or expense module, or the provider payment dialog. The DbFact handlers instead rely on
' lblsele holding the count of checked rows and on slrow1 or slrow naming the chosen row, while
' the retention date pickers are driven by a preset combo and the cash date shown on main.
Imports System.ComponentModel, System.Text, ZXing, Restaurant.ModMain
Partial Public Class proveedor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears dbhistoric and adds columns named by their index as text ("0", "1", ...), so cells
    ''' can be addressed by position or by that name. Ntipe 0 and 1 each give 22 columns and Ntipe 2
    ''' gives 12. Any other value leaves the grid with no columns and no rows.
    ''' </summary>
    Public Sub ColumnasHsoric(ByVal Ntipe As Byte)
        dbhistoric.Columns.Clear()
        dbhistoric.Rows.Clear()
        If Ntipe = 0 Then
            ' In layout 0 the document date column shows as day/month/year. The lines below
            ' right-align the amount columns: the total with tax, the exempt total, the taxable
            ' base, the tax and the withheld tax.
            dbhistoric.Columns.Clear() : dbhistoric.Rows.Clear() : dbhistoric.Columns.Add(0 & "", "Recibo") : dbhistoric.Columns.Add(1 & "", "Periodo Imposición") : dbhistoric.Columns.Add(2 & "", "Fecha documento") : dbhistoric.Columns.Add(3 & "", "Tipo de Operacion") : dbhistoric.Columns.Add(4 & "", "Tipo de Documento") : dbhistoric.Columns.Add(5 & "", "Rif") : dbhistoric.Columns.Add(6 & "", "Numero de Documento") : dbhistoric.Columns.Add(7 & "", "Numero de control") : dbhistoric.Columns.Add(8 & "", "N. Factura afectada") : dbhistoric.Columns.Add(9 & "", "Total compra + Iva") : dbhistoric.Columns.Add(10 & "", "Total compra exenta") : dbhistoric.Columns.Add(11 & "", "Base imponible") : dbhistoric.Columns.Add(12 & "", "% Alicuota") : dbhistoric.Columns.Add(13 & "", "Impuesto IVA") : dbhistoric.Columns.Add(14 & "", "% Retención") : dbhistoric.Columns.Add(15 & "", "IVA Retenido") : dbhistoric.Columns.Add(16 & "", "Rif Agente") : dbhistoric.Columns.Add(17 & "", "N. expediente Import.") : dbhistoric.Columns.Add(18 & "", "Fecha de retención") : dbhistoric.Columns.Add(19 & "", "Vinculo") : dbhistoric.Columns.Add(20 & "", "Empresa") : dbhistoric.Columns.Add(21 & "", "Nro Ref") : dbhistoric.Columns(2).DefaultCellStyle.Format = "dd/MM/yyyy"
            dbhistoric.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dbhistoric.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dbhistoric.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dbhistoric.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dbhistoric.Columns(15).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        ElseIf Ntipe = 1 Then
            ' Layout 1 has its date at index 3 and its amounts at 8 and 10, so the next line
            ' formats those indexes rather than layout 0's.
            dbhistoric.Columns.Add(0 & "", "Periodo") : dbhistoric.Columns.Add(1 & "", "Rif") : dbhistoric.Columns.Add(2 & "", "Sujeto") : dbhistoric.Columns.Add(3 & "", "Fecha documento") : dbhistoric.Columns.Add(4 & "", "Numero de Documento") : dbhistoric.Columns.Add(5 & "", "Numero de control") : dbhistoric.Columns.Add(6 & "", "Codigo") : dbhistoric.Columns.Add(7 & "", "Concepto") : dbhistoric.Columns.Add(8 & "", "Monto Operación") : dbhistoric.Columns.Add(9 & "", "% Retención") : dbhistoric.Columns.Add(10 & "", "Total Retenido") : dbhistoric.Columns.Add(11 & "", "Rif Agente") : dbhistoric.Columns.Add(12 & "", "Esite") : dbhistoric.Columns.Add(13 & "", "Valor1") : dbhistoric.Columns.Add(14 & "", "Valor1") : dbhistoric.Columns.Add(15 & "", "Fecha Ret") : dbhistoric.Columns.Add(16 & "", "Numero") : dbhistoric.Columns.Add(17 & "", "Otros") : dbhistoric.Columns.Add(18 & "", "No Sujeto") : dbhistoric.Columns.Add(19 & "", "Abonado") : dbhistoric.Columns.Add(20 & "", "T. Suma") : dbhistoric.Columns.Add(21 & "", "Nro. Ref")
            dbhistoric.Columns(3).DefaultCellStyle.Format = "dd/MM/yyyy" : dbhistoric.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight : dbhistoric.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        ElseIf Ntipe = 2 Then
            ' Layout 2 holds withholding rows in 12 columns: index 3 is the document date, and 9
            ' to 11 hold the amounts that the next line right-aligns.
            dbhistoric.Columns.Add(0 & "", "Nro. Retención") : dbhistoric.Columns.Add(1 & "", "Rif") : dbhistoric.Columns.Add(2 & "", "Sujeto") : dbhistoric.Columns.Add(3 & "", "Fecha documento") : dbhistoric.Columns.Add(4 & "", "Numero de Documento") : dbhistoric.Columns.Add(5 & "", "Numero de control") : dbhistoric.Columns.Add(6 & "", "Concepto de Retención") : dbhistoric.Columns.Add(7 & "", "Fecha de Retención") : dbhistoric.Columns.Add(8 & "", "% Retención") : dbhistoric.Columns.Add(9 & "", "Total Retenido") : dbhistoric.Columns.Add(10 & "", "Total Documento") : dbhistoric.Columns.Add(11 & "", "Monto Base de Retención")
            dbhistoric.Columns(3).DefaultCellStyle.Format = "dd/MM/yyyy" : dbhistoric.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight : dbhistoric.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight : dbhistoric.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        End If
    End Sub
    Private Sub TlPrintReten_Click(sender As Object, e As EventArgs) Handles TlPrintReten.Click
        ' Printing is skipped for an empty grid; otherwise imprimirtodos receives the fixed
        ' arguments 4 and True.
        If dbhistoric.RowCount = 0 Then Exit Sub
        imprimirtodos(4, True)

    End Sub
    Private Sub TlExportReten_Click(sender As Object, e As EventArgs) Handles TlExportReten.Click
        If dbhistoric.RowCount = 0 Then Exit Sub
        Dim Savef As New SaveFileDialog
        Savef.Title = "Exportar Listado de Retenciones de " & lblWhat.Text
        ' The filter offers .csv or .txt, and the export call below passes a tab as the separator
        ' for either choice.
        Savef.Filter = "Archivo de Excel (*.csv) |*.csv| Archivo de texto delimitado por tabulaciones (*.txt) |*.txt"
        Try
            ' Any error from the dialog or the export is shown to the user.
            If Savef.ShowDialog() = Windows.Forms.DialogResult.OK Then ExportarReporteS(dbhistoric, "Listado de Retenciones de " & lblWhat.Text, Savef.FileName, "", vbTab, False)
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "Error al exportar")
        End Try
    End Sub
    Private Sub TlBuscar_Click(sender As Object, e As EventArgs) Handles TlBuscar.Click
        ' Searching is refused while TlSave is enabled, the same guard used by the detail,
        ' document and adjustment buttons.
        If TlSave.Enabled Then Exit Sub
        ' The row-dependent buttons are disabled before the list reloads. Only AccioneHIst
        ' re-enables them once the user picks a row, so an slrow2 left from an earlier list is not
        ' acted on through them.
        TlDetalles2.Enabled = False : TLPagosAnte2.Enabled = False
        If LblInforma.Text = "Sin Selección" Or LblInforma.Text = "" Then
            MsgBox("¡No ha seleccionado ninguna Opción válida!", MsgBoxStyle.Exclamation + vbOKOnly, "Sin Selección") : Exit Sub
        End If
        ' Val turns a blank or non-numeric provider label into 0, which is still passed on. The
        ' two date pickers bound the period.
        ListaHistorica(CInt(Val(lblIdProveedor.Text)), LblInforma.Text, date1.Value, date2.Value)
    End Sub
    Private Sub TlDetalles2_Click(sender As Object, e As EventArgs) Handles TlDetalles2.Click
        If TlSave.Enabled Then Exit Sub
        If dbhistoricpay.RowCount = 0 Then Exit Sub
        Dim IdCompras As Integer
        ' slrow2 must already point at a row of the current list; only the key and mouse handlers
        ' below set it.
        IdCompras = CInt(Val(dbhistoricpay.Item(1, slrow2).Value))
        ' Column 13 holds the origin: exactly "Compra" opens purchases, and any other text opens
        ' expenses. The id reaches the opened form through its Tag, and a module that is already
        ' open is left untouched rather than retargeted.
        If dbhistoricpay.Item(13, slrow2).Value = "Compra" Then
            If FormIsOpenYet("compraspro") Then
                MsgBox("¡El Módulo de Compras ya está abierto!", vbExclamation + vbOKOnly, "Módulo abierto") : Exit Sub
            End If
            compraspro.Tag = (IdCompras)
            compraspro.MdiParent = main
            compraspro.Show()
        Else
            If FormIsOpenYet("gastos") Then
                MsgBox("¡El Módulo de Gastos ya está abierto!", vbExclamation + vbOKOnly, "Módulo abierto") : Exit Sub
            End If
            Gastos.Tag = IdCompras
            Gastos.MdiParent = main
            Gastos.Show()
        End If
    End Sub
    Private Sub dbhistoricpay_KeyUp(sender As Object, e As KeyEventArgs) Handles dbhistoricpay.KeyUp
        If dbhistoricpay.Rows.Count = 0 Then Exit Sub
        ' CurrentRow is read after the key is released, so arrow-key navigation updates slrow2
        ' just as clicks do.
        slrow2 = dbhistoricpay.CurrentRow.Index : AccioneHIst(slrow2)
    End Sub
    Private Sub dbhistoricpay_MouseUp(sender As Object, e As MouseEventArgs) Handles dbhistoricpay.MouseUp
        If dbhistoricpay.Rows.Count = 0 Then Exit Sub
        slrow2 = dbhistoricpay.CurrentRow.Index : AccioneHIst(slrow2)
    End Sub
    ''' <summary>
    ''' lop is not read; the buttons are enabled whenever the grid has rows.
    ''' </summary>
    Sub AccioneHIst(ByVal lop As Integer)
        If dbhistoricpay.RowCount = 0 Then Exit Sub
        TlDetalles2.Enabled = True : TLPagosAnte2.Enabled = True
    End Sub
    Private Sub TLPagosAnte2_Click(sender As Object, e As EventArgs) Handles TLPagosAnte2.Click
        If Val(lblIdProveedor.Text) = 0 Then Exit Sub
        Dim IdDeuda As Integer, DeudaPA As Byte, DeudaPAData As Byte, MontoDeuda As Double
        ' Column 1 is the debt id and column 7 its amount, and a zero in either stops here. CDbl
        ' raises an exception if column 7 holds non-numeric text, since there is no Try here.
        IdDeuda = CInt(Val(dbhistoricpay.Item(1, slrow2).Value)) : If IdDeuda = 0 Then Exit Sub
        ' DeudaPA is 1 for a row whose column 13 is "Compra" and 2 otherwise; an expense row, for
        ' example, gives 2.
        DeudaPA = 2 : If dbhistoricpay.Item(13, slrow2).Value = "Compra" Then DeudaPA = 1
        MontoDeuda = CDbl(dbhistoricpay.Item(7, slrow2).Value) : If MontoDeuda = 0 Then Exit Sub
        DeudaPAData = 2
        If FormIsOpenYet("PagoProveedores") Then
            MsgBox("El Módulo de pago a proveedores se encuentra abierto desde otra función", vbExclamation + vbOKOnly, "Módulo abierto desde otra función") : Exit Sub
        End If
        ' PrepararEntorno must run before ShowDialog, receiving the selected debt id and type
        ' along with main's cash date text. ShowDialog then blocks until the payment form closes.
        PagoProveedores.PrepararEntorno(DeudaPAData, CInt(Val(lblIdProveedor.Text)), IdDeuda, DeudaPA, 0, main.LblFecaja.Text)
        PagoProveedores.ShowDialog()
    End Sub


    Private Sub RbReten1_CheckedChanged(sender As Object, e As EventArgs) Handles RbReten1.CheckedChanged
        ' In preset mode the pickers are locked and filled from the combo, which is reset to HOY.
        DateRet1.Enabled = False : DateRet2.Enabled = False : cmbmovingReten.Enabled = True : TlConsultReten.Enabled = True : cmbmovingReten.Text = "HOY"
    End Sub
    Private Sub RbReten2_CheckedChanged(sender As Object, e As EventArgs) Handles RbReten2.CheckedChanged
        ' Range mode unlocks both pickers and sets the combo to POR RANGO.
        DateRet1.Enabled = True : DateRet2.Enabled = True : cmbmovingReten.Enabled = False : TlConsultReten.Enabled = True : cmbmovingReten.Text = "POR RANGO"
    End Sub
    Private Sub cmbmovingReten_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbmovingReten.KeyPress
        ' Every key other than Enter has its KeyChar overwritten, so the combo text changes only
        ' when an item is picked from the list.
        Select Case e.KeyChar
            Case Chr(13)
                Exit Sub
        End Select
        e.KeyChar = ""
    End Sub
    Private Sub TlSeeDocumentos_Click(sender As Object, e As EventArgs) Handles TlSeeDocumentos.Click
        If TlSave.Enabled Then Exit Sub
        If DbFact.RowCount = 0 Then Exit Sub
        ' Exactly one checked row is required, and the row at slrow1 must have its column 0
        ' checkbox set. Zero selected rows shows a message, while more than one, or an unchecked
        ' row, exits without one.
        If Val(lblsele.Text) = 0 Then
            MsgBox("¡No se ha seleccionado ningun Registro!", vbExclamation + vbOKOnly, "Sin selección activa") : Exit Sub
        ElseIf Val(lblsele.Text) > 1 Then
            Exit Sub
        ElseIf Not CBool(DbFact.Item(0, slrow1).Value) Then
            Exit Sub
        End If
        If Val(lblsele.Text) <> 1 Then Exit Sub
        Dim nDocument As String = DbFact.Item(2, slrow1).Value, IdDocuemtn As Integer = CInt(Val(DbFact.Item(12, slrow1).Value))
        ' Column 12 holds the document id and column 18 the kind: 1 opens purchases and any other
        ' value opens expenses.
        If Val(DbFact.Item(18, slrow1).Value) = 1 Then
            If FormIsOpenYet("compraspro") Then
                MsgBox("¡El Módulo de Compras ya está abierto!", vbExclamation + vbOKOnly, "Módulo abierto") : Exit Sub
            End If
            compraspro.Tag = (IdDocuemtn)
            compraspro.MdiParent = main
            compraspro.Show()
        Else
            If FormIsOpenYet("gastos") Then
                MsgBox("¡El Módulo de Gastos ya está abierto!", vbExclamation + vbOKOnly, "Módulo abierto") : Exit Sub
            End If
            Gastos.Tag = IdDocuemtn
            Gastos.MdiParent = main
            Gastos.Show()
        End If
    End Sub

    Private Sub tlBeforPays_Click(sender As Object, e As EventArgs) Handles tlBeforPays.Click
        If Val(lblIdProveedor.Text) = 0 Then Exit Sub
        If FormIsOpenYet("PagoProveedores") Then
            MsgBox("El Módulo de pago a proveedores se encuentra abierto desde otra función", vbExclamation + vbOKOnly, "Módulo abierto desde otra función") : Exit Sub
        End If
        Dim NPAs As Byte = 0, DeudaPAData As Byte = 2

        ' A zero debt id and a zero type are passed here. TLPagosAnte2, by contrast, passes the
        ' selected row's id with type 1 or 2.
        PagoProveedores.PrepararEntorno(DeudaPAData, CInt(Val(lblIdProveedor.Text)), 0, NPAs, 0, main.LblFecaja.Text)
        PagoProveedores.ShowDialog()


    End Sub

    Private Sub cmbmovingReten_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbmovingReten.SelectedIndexChanged
        ' Both pickers are locked first, and only the manual choices re-enable them below. An
        ' unrecognised text therefore leaves both locked with their old dates.
        DateRet1.Enabled = False : DateRet2.Enabled = False
        If cmbmovingReten.Text = "" Or cmbmovingReten.Text = "HOY" Then
            cmbmovingReten.Text = "HOY"
            ' Every date comes from main.LblFecaja, which CDate must be able to parse. A blank
            ' combo is treated as HOY.
            DateRet1.Text = main.LblFecaja.Text : DateRet2.Text = DateRet1.Text
        ElseIf cmbmovingReten.Text = "AYER" Then
            ' DateAdd steps back one calendar day, crossing month and year ends, and both pickers
            ' get that same date.
            DateRet1.Text = DateAdd(DateInterval.Day, -1, CDate(main.LblFecaja.Text)).ToString
            DateRet2.Text = DateRet1.Text
        ElseIf cmbmovingReten.Text = "EL DIA" Then
            ' DateRet2 takes DateRet1's current value before DateRet1 is unlocked, so a day picked
            ' afterwards is not copied to DateRet2 here.
            DateRet2.Text = DateRet1.Text
            DateRet1.Enabled = True : DateRet1.Focus()
        ElseIf cmbmovingReten.Text = "MES ACTUAL" Then
            ' MES ACTUAL, like AÑO ACTUAL, fills both pickers with the cash date exactly as HOY
            ' does. Only the combo text tells these presets apart here.
            DateRet1.Text = main.LblFecaja.Text : DateRet2.Text = DateRet1.Text
        ElseIf cmbmovingReten.Text = "MES ANTERIOR" Then
            ' Stepping back a month keeps the day where possible. For example, a 31st whose
            ' previous month has 30 days becomes the 30th.
            DateRet1.Text = DateAdd(DateInterval.Month, -1, CDate(main.LblFecaja.Text)).ToString
            DateRet2.Text = DateRet1.Text
        ElseIf cmbmovingReten.Text = "MES" Then
            DateRet2.Text = DateRet1.Text
            DateRet1.Enabled = True : DateRet1.Focus()
        ElseIf cmbmovingReten.Text = "AÑO ACTUAL" Then
            DateRet1.Text = main.LblFecaja.Text : DateRet2.Text = DateRet1.Text
        ElseIf cmbmovingReten.Text = "AÑO ANTERIOR" Then
            ' Steps back one year; a leap-day cash date becomes the 28th.
            DateRet1.Text = DateAdd(DateInterval.Year, -1, CDate(main.LblFecaja.Text)).ToString
            DateRet2.Text = DateRet1.Text
        ElseIf cmbmovingReten.Text = "POR RANGO" Then
            DateRet1.Enabled = True
            DateRet2.Enabled = True : DateRet1.Focus()
        End If
    End Sub
  
    ''' <summary>
    ''' Lets an operator redefine the balance of one checked document through TdeudaAjuste. Unlike
    ''' TlSeeDocumentos, it reads the chosen row from slrow, not slrow1.
    ''' </summary>
    Private Sub TlAjustDeuda_Click(sender As Object, e As EventArgs)
        If TlSave.Enabled Then Exit Sub
        If DbFact.RowCount = 0 Then Exit Sub
        If Val(lblsele.Text) = 0 Then
            MsgBox("¡No se ha seleccionado ningun Registro!", vbExclamation + vbOKOnly, "Sin selección activa") : Exit Sub
        ElseIf Val(lblsele.Text) > 1 Then
            ' More than one checked row is rejected with a message, and VerificarOperadoresEnTurno
            ' must return True before going on.
            MsgBox("¡Debe seleccionar solo un documento para modificar!", vbExclamation + vbOKOnly, "Multiple selección") : Exit Sub
        ElseIf Not CBool(DbFact.Item(0, slrow).Value) Then
            Exit Sub
        ElseIf Not VerificarOperadoresEnTurno() Then
            Exit Sub
        End If
        MsgBox("¡Esta opción ajusta el saldo del documento seleccionado!", vbInformation + vbOKOnly, "Redefinir saldo de documentos")
        Dim RepUser As Short = MsgBox("¿Desea Ajustar el Saldo del Documento seleccionado?", vbQuestion + vbYesNo, "Ajusta el saldo de un Registro")
        If RepUser = vbNo Then Exit Sub
        ' HRespA is cleared before Seguro runs with code 105 and tested afterwards. The adjustment
        ' therefore proceeds only if HRespA is True when Seguro returns.
        HRespA = False : Seguro(105, "Ajustar saldos en DOCUMENTO de Proveedor " & txtproveedor.Text & "," & txtrif.Text)
        If Not HRespA Then Exit Sub
        ' Columns 15, 6 and 8 give the document number, the debt and the amount paid. CDbl raises
        ' an exception if either amount cell holds non-numeric text.
        Dim CausaNewPays As Byte = Val(DbFact.Item(17, slrow).Value), NdocumentPays As Integer = Val(DbFact.Item(15, slrow).Value), LaDeudaPays As Double = CDbl(DbFact.Item(6, slrow).Value), LoPagadoPays As Double = CDbl(DbFact.Item(8, slrow).Value)
        ' The adjustment dialog is modal, so FindProvee reloads the provider by its stored id only
        ' after the dialog closes.
        TdeudaAjuste.SetInfoData(6, NdocumentPays, "Ajuste Deuda Proveedor", "Total Deuda", "Total Pagado", DevMonedaSTR(CuentasEnDivisasShort), LaDeudaPays, LoPagadoPays, False, False, 0) : TdeudaAjuste.ShowDialog() : FindProvee(Val(lblIdProveedor.Text), 0)
    End Sub
End Class
