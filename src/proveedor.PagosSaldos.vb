' Handles the supplier form's payment, balance and withholding actions. Paying gathers the checked
' rows of DbFact into a delimited string, passes it to the PagoProveedores dialog, then refreshes
' the form. Raising or lowering the supplier's credit balance in one of three currencies builds an
' expense or income document through PrepararDocsEgresosNew or PrepararDocsIngresosNew. Other
' actions export or print the pending grid, open the purchase analysis form, and load withholding
' records into dbhistoric through CargarProtocols, using the type chosen in lblWhat. Most actions
' first need a loaded supplier in lblIdProveedor and TlSave disabled, which means no pending
' edits.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.ComponentModel
Partial Public Class proveedor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checks run in a fixed order: a supplier must be loaded, a row selected, the branch
    ''' allowed, an operator on shift, no pending edits, and the payment form not already open. Only
    ''' then is the invoice list built and the dialog shown.
    ''' </summary>
    Private Sub Tlpagar_Click(sender As Object, e As EventArgs) Handles tlpagar.Click
        If (Val(lblIdProveedor.Text) = 0) Then Exit Sub
        If (Val(lblsele.Text) = 0) Then
            MsgBox("¡No se ha seleccionado ningun Registro!", vbExclamation, "Sin selección activa")
            Exit Sub
        End If

        ' On a branch installation, paying is allowed only when CheckRutaMainInSucursales returns
        ' True.
        If soy_sucursal = True Then
            If CheckRutaMainInSucursales() = False Then
                MsgBox("¡Función deshabilitada en sucursales!", vbCritical, "Función Deshabilitada en Sucursales")
                Exit Sub
            End If
        End If

        'aqui preaparo el pago de productos 
        If (Val(lblsele.Text) = 0) Then
            MsgBox("¡No se ha seleccionado ningun Registro!", vbExclamation, "Sin selección activa")
            Exit Sub
        End If

        'verifcar turno
        If VerificarOperadoresEnTurno() = False Then
            Exit Sub
        End If
        'aqui verificar si no estan activos los cambios en la factura
        If TlSave.Enabled = True Then Exit Sub
        'verificar si ya el form esta activo
        If FormIsOpenYet("PagoProveedores") = True Then
            MsgBox("El Módulo de pago a proveedores se encuentra abierto desde otra función", vbExclamation, "Módulo abierto desde otra función")
            Exit Sub
        Else
            Dim MontoToPay As Double = 0
            Dim MontoToPay1 As Double = 0
            Dim MontoToPay2 As Double = 0
            Dim slmoneda As String = ""
            Dim slmoneda1 As String = ""
            Dim slmoneda2 As String = ""
            Dim IDX As Integer

            Dim OrdenadoresFacts As String = ""
            ' Each row whose checkbox in column 0 is ticked adds "column18~column12|" to
            ' OrdenadoresFacts. For example, checked rows holding 1 and 540, then 2 and 77, give
            ' "1~540|2~77|". An empty string means no row was ticked.
            For IDX = 0 To DbFact.Rows.Count - 1
                If DbFact.Item(0, IDX).Value Then
                    ' Column 18 is stored in a Byte, so its value must lie between 0 and 255.
                    Dim IdPrev As Byte = Val(DbFact.Item(18, IDX).Value)
                    Dim idPrev2 As Integer = Val(DbFact.Item(12, IDX).Value)
                    OrdenadoresFacts = OrdenadoresFacts & IdPrev & "~" & idPrev2 & "|"
                End If
            Next

            Dim destino As Byte = 0 'quiere decir que es pago de proveedores
            Dim OpcionSender As Byte = 3
            ' PrepararEntorno must run before ShowDialog so the modal dialog opens with this
            ' supplier and its invoice list already loaded.
            PagoProveedores.PrepararEntorno(OpcionSender, Val(lblIdProveedor.Text), 0, destino, 0, OrdenadoresFacts)
            PagoProveedores.ShowDialog()

            ' After the modal dialog closes, the pay button is turned off and the refresh button's
            ' click is raised, so the grid reloads and shows the new payment state.
            tlpagar.Enabled = False
            TlActualizar.PerformClick()
        End If

    End Sub

    Private Sub FacturasPagadasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FacturasPagadasToolStripMenuItem.Click
        ' The three menu choices below only change the caption and empty dbhistoricpay. None of
        ' them reloads the grid here.
        LblInforma.Text = "Documentos Pagados"
        dbhistoricpay.Rows.Clear()
    End Sub

    Private Sub DocumentosPendientesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DocumentosPendientesToolStripMenuItem.Click
        LblInforma.Text = "Documentos Pendientes"
        dbhistoricpay.Rows.Clear()
    End Sub

    Private Sub TodosLosDocumentosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TodosLosDocumentosToolStripMenuItem.Click
        LblInforma.Text = "Todos los Documentos"
        dbhistoricpay.Rows.Clear()
    End Sub
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        If DbFact.Rows.Count = 0 Then Exit Sub
        ' This does nothing when the pending grid is empty.
        imprimirtodos(1, True)
    End Sub

    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        If DbFact.Rows.Count = 0 Then Exit Sub
        Dim OpenFD As New SaveFileDialog
        OpenFD.Title = "Exportar Documentos por Pagar "
        ' Both filter choices are exported with vbTab as the separator, so a .csv file also gets
        ' tab-separated columns.
        OpenFD.Filter = "Archivo de Excel (*.csv) |*.csv| Archivo de texto delimitado por tabulaciones (*.txt) |*.txt"
        ' Any failure inside ExportarReporteS is caught and shown to the user, so the form stays
        ' open.
        Try
            If OpenFD.ShowDialog() = DialogResult.OK Then
                ExportarReporteS(DbFact, "Exportar Documentos por Pagar ", OpenFD.FileName, "", vbTab, False)
            End If
        Catch ex As Exception
            MsgBox("¡No se pudo exportar el archivo! " & ex.Message, vbCritical, "Error al exportar")
        End Try

    End Sub

    Private Sub TlincluirSaldoEnmoneda_Click(sender As Object, e As EventArgs) Handles tlincluirSaldoEnmoneda.Click
        ' The six buttons below map an index to a currency: 0 is Mone with lblafavor, 1 is Monex1
        ' with lblafavor1, and 2 is Monex2 with lblafavor2.
        AumentarSaldoAqui(0)
    End Sub

    Private Sub TlincluirSaldoEnmoneda1_Click(sender As Object, e As EventArgs) Handles tlincluirSaldoEnmoneda1.Click
        AumentarSaldoAqui(1)
    End Sub

    Private Sub TlincluirSaldoEnmoneda2_Click(sender As Object, e As EventArgs) Handles tlincluirSaldoEnmoneda2.Click
        AumentarSaldoAqui(2)
    End Sub

    Private Sub TldisminuirSaldoEnmoneda_Click(sender As Object, e As EventArgs) Handles tldisminuirSaldoEnmoneda.Click
        DisminuirSaldoAqui(0)
    End Sub

    Private Sub TldisminuirSaldoEnmoneda1_Click(sender As Object, e As EventArgs) Handles tldisminuirSaldoEnmoneda1.Click
        DisminuirSaldoAqui(1)
    End Sub

    Private Sub TldisminuirSaldoEnmoneda2_Click(sender As Object, e As EventArgs) Handles tldisminuirSaldoEnmoneda2.Click
        DisminuirSaldoAqui(2)
    End Sub
    ''' <summary>
    ''' This posts an expense document that adds to the supplier's credit balance. The amount comes
    ''' from the label for the chosen currency. For currencies 1 and 2 it is converted with that
    ''' currency's exchange rate through PriceInDifMoneyUPS. The base currency amount is used as it
    ''' is. Any nop other than 1 or 2 is treated as the base currency.
    ''' </summary>
    Private Sub AumentarSaldoAqui(ByVal nop As Short)
        If TlSave.Enabled = True Then Exit Sub
        If Val(lblIdProveedor.Text) = 0 Then Exit Sub
        If IsNumeric(lblafavor.Text) = False Then Exit Sub

        'verifcar turno
        If VerificarOperadoresEnTurno() Then

            ' MsgBox returns a MsgBoxResult, which is held here as a String. The comparison with
            ' vbNo works through VB's implicit conversion back to a number.
            Dim booptimo As String = MsgBox("¿Confirme que desea Aumentar Saldo a Favor del PROVEEDOR)?", vbQuestion + vbYesNo, "Saldo a Favor Proveedores")
            If booptimo = vbNo Then Exit Sub

            Dim slMonedita As String
            Dim slMonto As Double
            If nop = 1 Then
                slMonedita = Monex1.ToString
                slMonto = PriceInDifMoneyUPS(CDbl(lblafavor1.Text), DevMonedaValorcambioDeCobroDBL(slMonedita))
            ElseIf nop = 2 Then
                slMonedita = Monex2.ToString
                slMonto = PriceInDifMoneyUPS(CDbl(lblafavor2.Text), DevMonedaValorcambioDeCobroDBL(slMonedita))
            Else
                slMonedita = Mone.ToString
                slMonto = CDbl(lblafavor.Text)
            End If


            ' The document carries the currency ID of the chosen currency, plus the exchange rate
            ' of the currency that DevMonedaSTR(1) returns. It also records the operator and
            ' station on shift and the cash date shown on main.
            PrepararDocsEgresosNew(0, 3, 1, 0, "Ingreso de Saldo a Proveedor", "", "", main.LblFecaja.Text, 0, slMonto, 0, 0, 0, False, Val(lblIdProveedor.Text), txtrif.Text, DevMonedaID(slMonedita), OperadorDiariodeTurno, EstacionDiarioTurno, DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(1)), False)

        End If

    End Sub
    ''' <summary>
    ''' This is the mirror of AumentarSaldoAqui. It posts an income document that reintegrates the
    ''' balance, and it refuses to post when the chosen currency's balance is zero. The amount is
    ''' converted the same way, and slMonto is passed twice to PrepararDocsIngresosNew.
    ''' </summary>
    Private Sub DisminuirSaldoAqui(ByVal nop As Short)
        If TlSave.Enabled = True Then Exit Sub
        If Val(lblIdProveedor.Text) = 0 Then Exit Sub
        If IsNumeric(lblafavor.Text) = False Then Exit Sub

        'verifcar turno
        If VerificarOperadoresEnTurno() Then

            Dim slMonedita As String
            Dim slMonto As Double
            If nop = 1 Then
                ' A zero balance stops here with a message, so no income document of zero is
                ' created for currency 1.
                If CDbl(lblafavor1.Text) = 0 Then
                    MsgBox("¡No hay Saldo a Favor en esta Moneda " & Monex1.ToString & "!", vbExclamation, "No hay Saldo a favor")
                    Exit Sub
                End If
                slMonedita = Monex1.ToString
                slMonto = PriceInDifMoneyUPS(CDbl(lblafavor1.Text), DevMonedaValorcambioDeCobroDBL(slMonedita))
            ElseIf nop = 2 Then
                If CDbl(lblafavor2.Text) = 0 Then
                    MsgBox("¡No hay Saldo a Favor en esta Moneda " & Monex2.ToString & "!", vbExclamation, "No hay Saldo a favor")
                    Exit Sub
                End If
                slMonedita = Monex2.ToString
                slMonto = PriceInDifMoneyUPS(CDbl(lblafavor2.Text), DevMonedaValorcambioDeCobroDBL(slMonedita))
            Else
                If CDbl(lblafavor.Text) = 0 Then
                    MsgBox("¡No hay Saldo a Favor en esta Moneda " & Mone.ToString & "!", vbExclamation, "No hay Saldo a favor")
                    Exit Sub
                End If
                slMonedita = Mone.ToString
                slMonto = CDbl(lblafavor.Text)
            End If


            ' The document carries the currency ID of the chosen currency, plus the exchange rate
            ' of the currency that DevMonedaSTR(1) returns.
            PrepararDocsIngresosNew(6, 1, slMonto, "Reintegro de Saldo a Proveedor", "", "", main.LblFecaja.Text, 0, slMonto, 0, 0, 0, False, Val(lblIdProveedor.Text), txtrif.Text, DevMonedaID(slMonedita), OperadorDiariodeTurno, EstacionDiarioTurno, DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(1)), False)

        End If

    End Sub
    ''' <summary>
    ''' This copies the supplier's ID, name and visit/dispatch frequencies into ComprasAnalist. The
    ''' analysis form is shown without waiting, as an MDI child of main.
    ''' </summary>
    Private Sub Tlanalizarcompras_Click(sender As Object, e As EventArgs) Handles Tlanalizarcompras.Click
        If TlSave.Enabled = True Then Exit Sub
        If lblIdProveedor.Text = "" Then Exit Sub
        ComprasAnalist.LblIdProveedor.Text = Val(lblIdProveedor.Text)
        ComprasAnalist.LblAccion.Text = 1
        ComprasAnalist.Lblnameprovee.Text = txtproveedor.Text
        ' Text shows the frequency followed by " días", while Tag keeps the bare numeric value for
        ' the analysis form to read.
        ComprasAnalist.Lblfrecdesp.Text = NuDespFrec.Value & " días"
        ComprasAnalist.Lblfrecdesp.Tag = NuDespFrec.Value
        ComprasAnalist.LblFrecVisit.Text = NuVisifrec.Value & " días"
        ComprasAnalist.LblFrecVisit.Tag = NuVisifrec.Value
        ComprasAnalist.MdiParent = main
        ComprasAnalist.Show()
    End Sub

    Private Sub PictureBox2_MouseHover(sender As Object, e As EventArgs) Handles PictureBox2.MouseHover
        Dim message As String = "Código interno para organización e identificación del proveedor"
        ' The title and icon are set on the same shared tooltip, so they apply to its next
        ' display.
        tpl1.SetToolTip(PictureBox2, message)
        tpl1.ToolTipTitle = "Código de Uso interno"
        tpl1.ToolTipIcon = ToolTipIcon.Info
    End Sub

    ''' <summary>
    ''' Either '.' or ',' is first mapped through Cambiadecimales. After that, only digits, Enter,
    ''' Backspace and the separators are let through. Any other key is blanked so it is not typed.
    ''' </summary>
    Private Sub Txtmaxaretener_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtmaxaretener.KeyPress
        If e.KeyChar = "." Or e.KeyChar = "," Then e.KeyChar = Chr(Cambiadecimales(e.KeyChar))
        If e.KeyChar Like "[0-9]" Or e.KeyChar = Chr(13) Or e.KeyChar = Chr(8) Or e.KeyChar = "," Or e.KeyChar = "." Then
        Else
            e.KeyChar = ""
        End If
        ' Enter moves the focus on to txtimport.
        If e.KeyChar = Chr(13) Then txtimport.Focus()
    End Sub

    Private Sub PorCobrarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PorCobrarToolStripMenuItem.Click
        ' The two menu choices call Buscar_deudas with the same supplier, passing 0 for PorCobrar
        ' and 1 for Cobrados.
        Buscar_deudas(Val(lblIdProveedor.Text), 0)
    End Sub

    Private Sub CobradosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CobradosToolStripMenuItem.Click
        Buscar_deudas(Val(lblIdProveedor.Text), 1)
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' lblWhat is the selector CargarProtocols reads. "IVA" and "ISLR" pick their own tables,
        ' and any other text, such as "MCP", falls to retmcpal.
        lblWhat.Text = "IVA"
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        lblWhat.Text = "ISLR"
    End Sub

    Private Sub RetencionesMunicipalesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RetencionesMunicipalesToolStripMenuItem.Click
        lblWhat.Text = "MCP"
    End Sub

    Private Sub TlConsultReten_Click(sender As Object, e As EventArgs) Handles TlConsultReten.Click
        ' Only the exact text "0" counts as no supplier here. Pending edits also block the query.
        If lblIdProveedor.Text = "0" Then Exit Sub
        If TlSave.Enabled = True Then Exit Sub
        ' The pickers' Value, not their Text (empty under Mono), in the culture CargarProtocols parses.
        CargarProtocols(DateRet1.Value.ToShortDateString, DateRet2.Value.ToShortDateString, cmbmovingReten.Text, txtrif.Text)
    End Sub
    ''' <summary>
    ''' This returns True only when the query found rows and the grid was filled without an
    ''' exception. An empty result clears dbhistoric and returns False.
    ''' </summary>
    Friend Function CargarProtocols(ByVal fecha1 As String, ByVal fecha2 As String, ByVal MyOpcion1 As String, ByVal MyCriterio1 As String) As Boolean
        Dim Resultado As Boolean = False
        Dim fech1 As Date = CDate(fecha1)
        Dim fech2 As Date = CDate(fecha2)
        ' The dates are rebuilt as year/month/day with zero padding. For example, day 5 and month
        ' 3 become "05" and "03". This lets the BETWEEN string comparison in the query follow date
        ' order.
        Dim fechareal1 As String = Format(fech1.Year, "0000") & "/" & Format(fech1.Month, "00") & "/" & Format(fech1.Day, "00")
        Dim fechareal2 As String = Format(fech2.Year, "0000") & "/" & Format(fech2.Month, "00") & "/" & Format(fech2.Day, "00")
        'selecciono los datos que se mostraran en el datagrid
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return False
        ' A fresh DataTable is created on each call, so rows from an earlier query do not pile up
        ' in MyData.
        MyData = New DataTable
        MyCommand.Connection = CoN
        ' MyCommand is shared. Its parameters are cleared before @rif is added here, and cleared
        ' again before returning, so no stale parameter reaches another query.
        MyCommand.Parameters.Clear()
        MyCommand.Parameters.AddWithValue("@rif", MyCriterio1)
        If lblWhat.Text = "IVA" Then
            ' ColumnasHsoric sets up the grid's columns for this table layout, and it must run
            ' before rows are added to match the argument order below.
            ColumnasHsoric(0)
            Dim critfecha As String = "pifecha='" & FechaFormatedYMD(fecha1) & "'"
            ' BETWEEN includes both ends, so records on the first and last day are returned.
            critfecha = " pifecha BETWEEN '" & fechareal1 & "' and '" & fechareal2 & "'"
            MyCommand.CommandText = "select pirecibo, piperiodo, pifecha, pitipoper, pitipdoc, pirif, piname, pindoc, pinctrl, pinafec, pitotaltodo, piexento, pitotbase, pipralicu, pitotiva, piprreten, pitotret, pinexp, pifecharet, pivinc, piempty from pivva where pirif=@rif and " & critfecha & " Order By pifecha Desc;"
            Try
                MyAdapter.SelectCommand = MyCommand
                MyAdapter.Fill(MyData)
                dbhistoric.Rows.Clear()
                If MyData.Rows.Count > 0 Then
                    Dim i As Integer
                    For i = 0 To MyData.Rows.Count - 1
                        ' The amount fields go through Reemplazardecimales before CDbl, then are
                        ' formatted to two decimals. RifEmpresa is inserted as a column of its
                        ' own. piempty is converted with Val, so empty text becomes 0.
                        dbhistoric.Rows.Add(MyData.Rows(i)("pirecibo").ToString, MyData.Rows(i)("piperiodo").ToString, FechaFormatedCustomFromYMD(MyData.Rows(i)("pifecha").ToString), MyData.Rows(i)("pitipoper").ToString, MyData.Rows(i)("pitipdoc").ToString, MyData.Rows(i)("pirif").ToString, MyData.Rows(i)("pindoc").ToString, MyData.Rows(i)("pinctrl").ToString, MyData.Rows(i)("pinafec").ToString, Format(CDbl(Reemplazardecimales(MyData.Rows(i)("pitotaltodo").ToString)), "0.00"), Format(CDbl(Reemplazardecimales(MyData.Rows(i)("piexento").ToString)), "0.00"), Format(CDbl(Reemplazardecimales(MyData.Rows(i)("pitotbase").ToString)), "0.00"), Format(CDbl(Reemplazardecimales(MyData.Rows(i)("pipralicu").ToString)), "0.00"), Format(CDbl(Reemplazardecimales(MyData.Rows(i)("pitotiva").ToString)), "0.00"), Format(CDbl(Reemplazardecimales(MyData.Rows(i)("piprreten").ToString)), "0.00"), Format(CDbl(Reemplazardecimales(MyData.Rows(i)("pitotret").ToString)), "0.00"), RifEmpresa.ToString, MyData.Rows(i)("pinexp").ToString, FechaFormatedCustomFromYMD(MyData.Rows(i)("pifecharet").ToString), MyData.Rows(i)("pivinc").ToString, MyData.Rows(i)("piname").ToString, Val(MyData.Rows(i)("piempty").ToString))
                    Next
                    Grid_Autoscrolling(dbhistoric)
                    ColorearInterFilas(dbhistoric, Color.LightCoral)
                    ' The query returns rows newest first, but the grid is then re-sorted
                    ' ascending on column 0 (pirecibo in this layout), so the SQL order does not
                    ' survive.
                    dbhistoric.Sort(dbhistoric.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
                    Resultado = True
                End If
            Catch ex As Exception
                Resultado = False
            End Try
        ElseIf lblWhat.Text = "ISLR" Then
            ColumnasHsoric(1)
            Dim critfecha As String = "pefecha='" & FechaFormatedYMD(fecha1) & "'"
            critfecha = " pefecha BETWEEN '" & fechareal1 & "' and '" & fechareal2 & "'"
            MyCommand.CommandText = "select perecibo, peperiodo, pefecha, perif, pename, pendoc, penctrl, pecode, peconcepto, petotope, peprreten, petotret, peesite, peresiden, pejurid, pefechret, pestatus, pevinc, pensujeto, peabonado, peempty from peislr where perif=@rif and " & critfecha & " Order By pefecha Desc;"
            Try
                MyAdapter.SelectCommand = MyCommand
                MyAdapter.Fill(MyData)
                dbhistoric.Rows.Clear()
                If MyData.Rows.Count > 0 Then
                    Dim i As Integer
                    For i = 0 To MyData.Rows.Count - 1
                        ' The ISLR amounts are formatted with My_Formati using decTot decimals
                        ' instead of a fixed "0.00". The grid's column order differs from the
                        ' SELECT list, with peperiodo first.
                        dbhistoric.Rows.Add(MyData.Rows(i)("peperiodo").ToString, MyData.Rows(i)("perif").ToString, MyData.Rows(i)("pename").ToString, FechaFormatedCustomFromYMD(MyData.Rows(i)("pefecha").ToString), MyData.Rows(i)("pendoc").ToString, MyData.Rows(i)("penctrl").ToString, MyData.Rows(i)("pecode").ToString, MyData.Rows(i)("peconcepto").ToString, My_Formati(CDbl(MyData.Rows(i)("petotope").ToString), decTot, 1), My_Formati(CDbl(MyData.Rows(i)("peprreten").ToString), decTot, 1), My_Formati(CDbl(MyData.Rows(i)("petotret").ToString), decTot, 1), RifEmpresa.ToString, MyData.Rows(i)("peesite").ToString, MyData.Rows(i)("peresiden").ToString, MyData.Rows(i)("pejurid").ToString, FechaFormatedCustomFromYMD(MyData.Rows(i)("pefechret").ToString), MyData.Rows(i)("perecibo").ToString, MyData.Rows(i)("pestatus").ToString, MyData.Rows(i)("pevinc").ToString, My_Formati(CDbl(MyData.Rows(i)("pensujeto").ToString), decTot, 1), My_Formati(CDbl(MyData.Rows(i)("peabonado").ToString), decTot, 1), MyData.Rows(i)("peempty").ToString)
                    Next
                    Grid_Autoscrolling(dbhistoric)
                    ColorearInterFilas(dbhistoric, Color.LightCoral)
                    ' Sorting on column 0 orders the ISLR grid by peperiodo.
                    dbhistoric.Sort(dbhistoric.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
                    Resultado = True
                End If
            Catch ex As Exception
                Resultado = False
            End Try
        Else
            ColumnasHsoric(2)
            Dim critfecha As String = "pefecha='" & FechaFormatedYMD(fecha1) & "'"
            critfecha = " pefecha BETWEEN '" & fechareal1 & "' and '" & fechareal2 & "'"
            ' The municipal table is read with select *, and only the columns named in the loop
            ' below are used.
            MyCommand.CommandText = "select * from retmcpal where perif=@rif and " & critfecha & " Order By pefecha Desc"
            Try
                MyAdapter.SelectCommand = MyCommand
                MyAdapter.Fill(MyData)
                dbhistoric.Rows.Clear()
                If MyData.Rows.Count > 0 Then
                    Dim i As Integer
                    For i = 0 To MyData.Rows.Count - 1
                        dbhistoric.Rows.Add(MyData.Rows(i)("perecibo").ToString, MyData.Rows(i)("perif").ToString, MyData.Rows(i)("pename").ToString, FechaFormatedCustomFromYMD(MyData.Rows(i)("pefecha").ToString), MyData.Rows(i)("pendoc").ToString, MyData.Rows(i)("penctrl").ToString, MyData.Rows(i)("peconcepto").ToString, FechaFormatedCustomFromYMD(MyData.Rows(i)("pefechret").ToString), My_Formati(CDbl(MyData.Rows(i)("petotret").ToString), decTot, 1), My_Formati(CDbl(MyData.Rows(i)("pensujeto").ToString), decTot, 1), My_Formati(CDbl(MyData.Rows(i)("petotope").ToString), decTot, 1), My_Formati(CDbl(MyData.Rows(i)("peprreten").ToString), decTot, 1))
                    Next
                    Grid_Autoscrolling(dbhistoric)
                    ' The municipal grid is shaded with LightGray, while IVA and ISLR use
                    ' LightCoral.
                    ColorearInterFilas(dbhistoric, Color.LightGray)
                    dbhistoric.Sort(dbhistoric.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
                    Resultado = True
                End If
            Catch ex As Exception
                Resultado = False
            End Try
        End If
        ' MyCommand is left with no parameters, whichever branch ran or failed.
        MyCommand.Parameters.Clear()
        Return Resultado
    End Function
End Class
