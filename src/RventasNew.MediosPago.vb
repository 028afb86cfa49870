' Builds the payment-method and tip reports and runs the document query of the sales report form
' from its toolbar and menu handlers. The query handler checks the chosen criterion, normalizes
' the optional time range and the document-type choice, then passes everything to CargarRepDocs,
' which fills the Db1 grid. Both report builders read Db1 by fixed column positions and write into
' the Lreports Dbh grid and its summary labels, so a query must have loaded Db1 first. The payment
' report also reads the ispagos table for each document through IncluirPagosFromIspagos, which
' packs the payments into one string that the caller splits apart again.
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class RventasNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills Lreports with only the documents in Db1 that carry a tip. Tip A is read from Db1
    ''' column 24 and tip B from column 36. The sale total, tip A and tip B are summed into
    ''' TotalPagos(0..2). Any exception during the fill returns False, and True is returned even
    ''' when no row qualified.
    ''' </summary>
    Friend Function Otr_ReportedePropinas(ByVal Nmoneda As String) As Boolean
        Lreports.Dbh.Columns.Clear()
        Lreports.Dbh.Rows.Clear()
        Lreports.lblmor.Text = ""
        ' The first argument becomes the column name and the second the header text; later code
        ' addresses these columns by position.
        Lreports.Dbh.Columns.Add(0, "Fecha")
        Lreports.Dbh.Columns.Add(1, "Tipo")
        Lreports.Dbh.Columns.Add(2, "Pedido")
        Lreports.Dbh.Columns.Add(3, "Documento")
        Lreports.Dbh.Columns.Add(4, "NOMBRE O RAZON SOCIAL")
        ' Column 5 is headed with the IDpais value and receives Db1 column 6 in the Rows.Add
        ' below.
        Lreports.Dbh.Columns.Add(5, IDpais.ToString())
        Lreports.Dbh.Columns.Add(6, "Total Venta" & Nmoneda)
        Lreports.Dbh.Columns.Add(7, "Total Propina A " & Nmoneda)
        Lreports.Dbh.Columns.Add(8, "Total Propina B " & Nmoneda)
        Lreports.Dbh.Columns.Add(9, MesoneroName.ToString())
        Lreports.Dbh.Columns.Add(9, "Puesto atendido")
        Lreports.Dbh.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(1).Width = 50
        Lreports.Dbh.Columns(4).Width = 250
        ' EF_fechas decides from the cash-register date text whether dates show month-first or
        ' day-first.
        If EF_fechas(main.LblFecaja.Text) Then
            Lreports.Dbh.Columns(0).DefaultCellStyle.Format = "MM/dd/yyyy"
        Else
            Lreports.Dbh.Columns(0).DefaultCellStyle.Format = "dd/MM/yyyy"
        End If
        Try
            Dim TotalPagos(3) As Double
            Dim n As Integer
            Dim con As Integer
            ' Db1 columns used: 0 date, 1 type, 2 order, 3 document, 5 and 6 customer data, 8 sale
            ' total, 24 tip A, 36 tip B, 25 and 26 waiter and post.
            For n = 0 To Db1.Rows.Count - 1
                Dim Propin_A As Double = 0
                Dim Propin_B As Double = 0
                ' A tip cell that is empty or not numeric counts as 0, so it can't stop the row
                ' test or the totals.
                If IsNumeric(Db1(24, n).Value) Then Propin_A = Db1(24, n).Value
                If IsNumeric(Db1(36, n).Value) Then Propin_B = Db1(36, n).Value
                ' A row is listed when either tip is positive; for example tip A 0 and tip B 3.50
                ' still shows, while 0 and 0 is skipped.
                If Propin_A > 0 Or Propin_B > 0 Then
                    Lreports.Dbh.Rows.Add(Db1(0, n).Value, Db1(1, n).Value, Db1(2, n).Value, Db1(3, n).Value, Db1(5, n).Value, Db1(6, n).Value, Db1(8, n).Value, Db1(24, n).Value, Db1(36, n).Value, Db1(25, n).Value, Db1(26, n).Value)
                    ' The sale total is summed only when numeric, unlike the tips, which were
                    ' already coerced to 0 above.
                    If IsNumeric(Db1(8, n).Value) Then TotalPagos(0) += Db1(8, n).Value
                    TotalPagos(1) += Propin_A
                    TotalPagos(2) += Propin_B
                    con += 1
                End If
            Next

            ' BorrarAqui runs before the summary labels are filled, so the texts set below are the
            ' ones that remain.
            Lreports.BorrarAqui()
            Lreports.lbl1.Text = "Documentos"
            Lreports.lbl3.Text = "Total Documentos"
            Lreports.lbl5.Text = "Total Propina A " & Nmoneda
            Lreports.lbl6.Text = "Total Propina B " & Nmoneda
            Lreports.lbl7.Text = "Total Propinas " & Nmoneda

            Lreports.lblp1.Text = con
            Lreports.lblp3.Text = My_Formati(TotalPagos(0), decTot, 1)
            Lreports.lblp5.Text = My_Formati(TotalPagos(1), decTot, 1)
            Lreports.lblp6.Text = My_Formati(TotalPagos(2), decTot, 1)
            ' The grand tip total is A plus B; for example, totals of 10.50 and 4.00 show 14.50.
            Lreports.lblp7.Text = My_Formati(TotalPagos(1) + TotalPagos(2), decTot, 1)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' An open Rfinanciero is closed and disposed first, so the default-instance reference below
    ''' gets a new form configured for the Date1 to Date2 range before it is shown modally.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If FormIsOpenYet("Rfinanciero") Then
            Rfinanciero.Close()
            Rfinanciero.Dispose()
        End If
        Rfinanciero.SetDatosIniciales("", "", Date1.Value.ToShortDateString, Date2.Value.ToShortDateString, "Reporte Financiero agrupado por documentos", 0, 0, 0, True, False)
        Rfinanciero.ShowDialog()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' Delegates to the exit menu item so exiting follows a single path.
        SalirToolStripMenuItem.PerformClick()
    End Sub

    Private Sub RventasNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TableLayoutPanel6.BackColor = MyColorDordaBex
    End Sub

    ''' <summary>
    ''' Each of these place handlers copies its menu text into CmbLugar, which TlConsultar passes to
    ''' CargarRepDocs as the place filter.
    ''' </summary>
    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        CmbLugar.Text = ToolStripMenuItem7.Text
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        CmbLugar.Text = ToolStripMenuItem8.Text
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        CmbLugar.Text = ToolStripMenuItem9.Text
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        CmbLugar.Text = ToolStripMenuItem10.Text
    End Sub

    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click
        CmbLugar.Text = ToolStripMenuItem18.Text
    End Sub

    Private Sub SoloEnQuickSalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoloEnQuickSalesToolStripMenuItem.Click
        CmbLugar.Text = SoloEnQuickSalesToolStripMenuItem.Text
    End Sub

    Private Sub SoloEnPedidosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoloEnPedidosToolStripMenuItem.Click
        CmbLugar.Text = SoloEnPedidosToolStripMenuItem.Text
    End Sub

    ''' <summary>
    ''' Runs the report query. Each text criterion except "Monto Determinado" needs a non-empty
    ''' TxtCriterio. "Monto Determinado" needs a number above zero, so text such as "abc" or "0" is
    ''' rejected. Otherwise the grid is reloaded through CargarRepDocs.
    ''' </summary>
    Private Sub TlConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlConsultar.Click
        If (lblCriterio.Text = "Cliente") And (TxtCriterio.Text = "") Then
            MsgBox("¡Especifique el " & IDpais.ToString() & " del Cliente!", vbExclamation, "Falta Criterio de Busqueda")
            TxtCriterio.Focus()
        ElseIf (lblCriterio.Text = "Documento #") And (TxtCriterio.Text = "") Then
            MsgBox("¡Especifique el Numero de Documento a Buscar!", vbExclamation, "Falta Criterio de Busqueda")
            TxtCriterio.Focus()
        ElseIf (lblCriterio.Text = "Documento Tipo") And (TxtCriterio.Text = "") Then
            MsgBox("¡Especifique el Tipo de documento a Buscar!", vbExclamation, "Tipos: FCT, NCD, NDB, COB, SAL, PAG")
            TxtCriterio.Focus()
        ElseIf (lblCriterio.Text = MesoneroName.ToString()) And (TxtCriterio.Text = "") Then
            MsgBox("¡Especifique el Nombre del Vendedor a Buscar!", vbExclamation, "Falta Criterio de Busqueda")
            TxtCriterio.Focus()
        ElseIf (lblCriterio.Text = "Dirección") And (TxtCriterio.Text = "") Then
            MsgBox("¡Especifique los datos de busqueda en la dirección!", vbExclamation, "Falta Criterio de Busqueda")
            TxtCriterio.Focus()
        Else
            If (lblCriterio.Text = "Monto Determinado") Then
                Dim MontoD As Double = 0
                If IsNumeric(TxtCriterio.Text) Then MontoD = CDbl(TxtCriterio.Text)
                If MontoD <= 0 Then
                    MsgBox("¡Especifique un monto Limite Válido para consultar!", vbExclamation, "Monto Limite incorrecto")
                    TxtCriterio.Focus()
                    Exit Sub
                End If
            End If
            Dim Horas1 As String = ""
            Dim Horas2 As String = ""
            ' Times are read as the first two and last two characters of the masked boxes and
            ' clamped. For example, a start of "15:75" becomes "12:59". For the end time, minutes
            ' above 59 become "00" instead. The normalized text is written back into each box.
            If chktimes.CheckState = CheckState.Checked Then
                Dim Horas, minutos As String
                Horas = Microsoft.VisualBasic.Left(mtime1.Text, 2)
                minutos = Microsoft.VisualBasic.Right(mtime1.Text, 2)
                If Val(Horas) > 12 Then Horas = "12"
                If Val(minutos) > 59 Then minutos = "59"
                Horas1 = Horas & ":" & minutos
                mtime1.Text = Horas1
                Horas = Microsoft.VisualBasic.Left(mtime2.Text, 2)
                minutos = Microsoft.VisualBasic.Right(mtime2.Text, 2)
                If Val(Horas) > 12 Then Horas = "12"
                If Val(minutos) > 59 Then minutos = "00"
                Horas2 = Horas & ":" & minutos
                mtime2.Text = Horas2
            End If
            ' The label text is matched against OpcionesGlobalesDetalleStr to get 1 for sales, 2
            ' for administrative, or 0 for any other text.
            Dim tdocs As Byte = 0
            If LblTipoDocs.Text = OpcionesGlobalesDetalleStr(1) Then
                tdocs = 1
            ElseIf LblTipoDocs.Text = OpcionesGlobalesDetalleStr(2) Then
                tdocs = 2
            End If
            ' Cleared before reloading; the address criterion handler sets it back to True when
            ' the criterion is changed.
            ContenidofueCambiado = False
            CargarRepDocs(CmbUsuario.Text, CmbCaja.Text, Date1.Value, Date2.Value, CmbMoving.Text, lblCriterio.Text, Horas1, Horas2, CmbLugar.Text, False, False, Lblmoneda.Text, tdocs)
            ' After the load, when digital invoicing is on, the Fctdicsindec count of contingency
            ' invoices is reported if it is above zero.
            If UsingDigInvoice And Fctdicsindec > 0 Then MsgBox("¡Existen " & Fctdicsindec & " Facturas de Contingencia No registradas en la Plataforma!", vbExclamation, "Debe Abrir el documento y Aplicarlo en la Plataforma")
        End If
    End Sub
    ''' <summary>
    ''' Maps 1 and 2 to their labels; every other value returns the all-documents label. TlConsultar
    ''' compares LblTipoDocs against these same strings, so they must stay in step.
    ''' </summary>
    Public Function OpcionesGlobalesDetalleStr(ByVal nx As Byte) As String
        If nx = 1 Then
            Return "Documentos de Venta"
        ElseIf nx = 2 Then
            Return "Documentos Administrativos"
        End If
        Return "Todos los Documentos"
    End Function

    ''' <summary>
    ''' Sets the document type, switches tab and re-runs the query; the administrative and
    ''' all-documents handlers below both use tab 1.
    ''' </summary>
    Private Sub VentasToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VentasToolStripMenuItem.Click
        LblTipoDocs.Text = OpcionesGlobalesDetalleStr(1)
        TabControl1.SelectTab(0)
        TlConsultar.PerformClick()
    End Sub

    Private Sub AdmnistrativoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdmnistrativoToolStripMenuItem.Click
        LblTipoDocs.Text = OpcionesGlobalesDetalleStr(2)
        TabControl1.SelectTab(1)
        TlConsultar.PerformClick()
    End Sub

    Private Sub TodoToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TodoToolStripMenuItem1.Click
        LblTipoDocs.Text = OpcionesGlobalesDetalleStr(0)
        TabControl1.SelectTab(1)
        TlConsultar.PerformClick()
    End Sub

    ''' <summary>
    ''' The chosen output mode is kept as the menu item's text in lblmodea.
    ''' </summary>
    Private Sub tlimpreso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlimpreso.Click
        lblmodea.Text = tlimpreso.Text
    End Sub

    Private Sub tlpreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlpreview.Click
        lblmodea.Text = tlpreview.Text
    End Sub

    ''' <summary>
    ''' Switches the criterion to address search and marks the content as changed, so the next query
    ''' reflects the new filter.
    ''' </summary>
    Private Sub PorDatosEnDirecciónToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PorDatosEnDirecciónToolStripMenuItem.Click
        lblCriterio.Text = "Dirección"
        TxtCriterio.Enabled = True
        TxtCriterio.Text = ""
        TlFiltros.Enabled = True
        ContenidofueCambiado = True
        TxtCriterio.Focus()
    End Sub

    Private Sub ReporteDetalladoDeTodosLosMediosDePagoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReporteDetalladoDeTodosLosMediosDePagoToolStripMenuItem.Click
        ' Otr_ReporteMediosPagos returns False only on an exception; a grid with no rows still
        ' reports True and opens the form.
        VerificarConten()
        If Otr_ReporteMediosPagos() Then
            Seleccionar(True)
            Lreports.lbltitulor.Text = "Todos los Medios de Pago " & lblOpcione.Text.ToUpper
            Lreports.MdiParent = main
            Lreports.Label1.Text = "24"
            Lreports.Show()
        Else
            MsgBox("¡No existe información para la fecha solicitada!", vbExclamation, "Reportes")
        End If
    End Sub

    ''' <summary>
    ''' Lists each document in Db1 as a light-blue header row, followed by one row for each payment
    ''' stored for it. TotalDoc sums the payment amounts and credit amounts, con counts payment
    ''' rows, and con2 counts documents with a non-empty number.
    ''' </summary>
    Friend Function Otr_ReporteMediosPagos() As Boolean
        Lreports.Dbh.Columns.Clear()
        Lreports.Dbh.Rows.Clear()
        Lreports.lblmor.Text = ""
        Lreports.Dbh.Columns.Add(0, "Fecha")
        Lreports.Dbh.Columns.Add(1, "Tipo")
        Lreports.Dbh.Columns.Add(2, "Documento")
        Lreports.Dbh.Columns.Add(3, "Medio de Pago")
        Lreports.Dbh.Columns.Add(4, "Monto - Medio ")
        Lreports.Dbh.Columns.Add(5, "Cliente - Detalles de Pago")
        Lreports.Dbh.Columns.Add(6, "Nro. Pedido")
        Lreports.Dbh.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(0).Width = 80
        Lreports.Dbh.Columns(1).Width = 50
        Lreports.Dbh.Columns(2).Width = 50
        Lreports.Dbh.Columns(3).Width = 100
        Lreports.Dbh.Columns(5).Width = 250
        If EF_fechas(main.LblFecaja.Text) Then
            Lreports.Dbh.Columns(0).DefaultCellStyle.Format = "MM/dd/yyyy"
        Else
            Lreports.Dbh.Columns(0).DefaultCellStyle.Format = "dd/MM/yyyy"
        End If
        Try
            Dim n, con, con2 As Integer
            Dim TotalDoc As Double
            For n = 0 To Db1.Rows.Count - 1
                ' The amount cell of the header row stays empty, and the customer cell joins Db1
                ' columns 5 and 6.
                Lreports.Dbh.Rows.Add(Db1(0, n).Value, Db1(1, n).Value, Db1(3, n).Value, Db1(7, n).Value, "", Db1(5, n).Value & " " & Db1(6, n).Value, Db1(2, n).Value)
                If Db1(3, n).Value <> "" Then con2 += 1
                ' RowCount - 1 is the header row just added, so only that row is coloured.
                ColorearUnaLinea(Lreports.Dbh, Lreports.Dbh.RowCount - 1, Color.LightBlue)
                ' The order number comes from Db1 column 2, and the type in column 1 is converted
                ' to the byte code that ispagos stores in stipodoc.
                Dim EspagoX As String = IncluirPagosFromIspagos(Val(Db1(2, n).Value), Val(DevTipoDocumentoSoloPagosByte(Db1(1, n).Value)))
                If EspagoX.ToString <> "" Then
                    ' Each record ends with ":x:", so the split leaves a trailing empty element.
                    ' Two payments give three elements and UBound 2, so s runs over 0 and 1.
                    Dim arrpagos() As String = Split(EspagoX, ":x:")
                    Dim uppays As Integer = UBound(arrpagos)
                    Dim s As Integer = 0
                    For s = 0 To uppays - 1
                        ' The appended "|" adds one more element to each record. Fields: 0 detail,
                        ' 1 currency, 2 signed amount A, 3 signed amount B, 4 exchange rate, 5
                        ' reference, 6 payment type, 7 date, 8 credit flag.
                        Dim arraycamposinterno() As String = Split(arrpagos(s) & "|", "|")
                        If arraycamposinterno(0) <> "" Then
                            Dim vtotcambio, vtotpago, vtotcategori As Double
                            vtotcambio = 0
                            vtotpago = 0
                            vtotcategori = 0
                            ' Non-numeric fields count as 0. Field 2 is the amount column and
                            ' feeds TotalDoc, while field 3 only appears in the detail text.
                            If IsNumeric(arraycamposinterno(2)) Then vtotcategori = arraycamposinterno(2)
                            If IsNumeric(arraycamposinterno(3)) Then vtotpago = arraycamposinterno(3)
                            If IsNumeric(arraycamposinterno(4)) Then vtotcambio = arraycamposinterno(4)
                            Lreports.Dbh.Rows.Add("", "", "", arraycamposinterno(0), My_Formati(vtotcategori, decTot, 1), arraycamposinterno(1) & " " & My_Formati(vtotpago, decTot, 1) & " T. Cambio: " & My_Formati(vtotcambio, decTot, 1) & " Ref: " & arraycamposinterno(5) & " " & arraycamposinterno(7))
                            TotalDoc += vtotcategori
                            con += 1
                        End If
                    Next
                Else
                    ' With no stored payments, a document not marked "CONTADO" is shown as CREDITO
                    ' for its Db1 column 8 total, which also adds to TotalDoc. A cash document
                    ' gets a placeholder row instead.
                    If Not Db1(7, n).Value = "CONTADO" Then
                        Dim vtotcategori As Double = Db1(8, n).Value
                        Lreports.Dbh.Rows.Add("", "", "", "CREDITO", My_Formati(vtotcategori, decTot, 1), Mone.ToString)
                        TotalDoc += vtotcategori
                    Else
                        Lreports.Dbh.Rows.Add("", "", "", "Información No disponible ... ")
                    End If
                End If
            Next
            Lreports.BorrarAqui()
            Lreports.lbl1.Text = "Documentos"
            Lreports.lbl3.Text = "Pagos/Medios"
            Lreports.lbl5.Text = "Total " & Lblmoneda.Text
            Lreports.lblp1.Text = con2
            Lreports.lblp3.Text = con
            Lreports.lblp5.Text = My_Formati(TotalDoc, decTot, 1)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns every ispagos row for the order and type, packed as '|'-separated fields and ending
    ''' in ":x:". A failed connection or any exception returns an empty string, which the caller
    ''' treats as having no payment rows.
    ''' </summary>
    Private Function IncluirPagosFromIspagos(ByVal idpedido As Integer, ByVal idtipodoc As Integer) As String
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then
            Return ""
        End If
        MyData = New DataTable
        MyCommand.Connection = CoN

        MyData = New DataTable
        MyCommand.Connection = CoN
        ' Both values are Integers, so only digits and signs are concatenated into the filter.
        MyCommand.CommandText = "select * from ispagos WHERE sidped=" & idpedido & " and stipodoc=" & idtipodoc
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)

            Dim tablecontent As String = ""
            If MyData.Rows.Count > 0 Then
                Dim fil As Integer
                For fil = 0 To MyData.Rows.Count - 1
                    Dim detalleProve As String = MyData.Rows.Item(fil).Item("sdeta").ToString
                    Dim nommoneda As String = DevMonedaSTR(MyData.Rows.Item(fil).Item("smoneda").ToString)
                    Dim pagoMonto As Double = CDbl(MyData.Rows.Item(fil).Item("smontoa").ToString)
                    Dim pagoMonto2 As Double = CDbl(MyData.Rows.Item(fil).Item("smontob").ToString)
                    Dim tasacambio As Double = CDbl(MyData.Rows.Item(fil).Item("stcambio").ToString)
                    Dim pagoRef As String = MyData.Rows.Item(fil).Item("sref").ToString
                    Dim idtp As Byte = CByte(MyData.Rows.Item(fil).Item("stipopago").ToString)
                    Dim fechapago As String = FechaFormatedCustomFromYMD(MyData.Rows.Item(fil).Item("sdatepay").ToString)
                    ' The sdebehaber text is converted to Boolean. When it is True, both amounts
                    ' get a leading "-", so credit entries lower the caller's TotalDoc.
                    Dim Pagoescredito As Boolean = MyData.Rows.Item(fil).Item("sdebehaber").ToString
                    Dim sign As String = ""
                    If Pagoescredito Then sign = "-"
                    tablecontent = tablecontent & detalleProve & "|" & nommoneda & "|" & sign & My_Formati(pagoMonto, decTot, 1) & "|" & sign & My_Formati(pagoMonto2, decTot, 1) & "|" & My_Formati(tasacambio, decTot, 1) & "|" & pagoRef & "|" & idtp & "|" & fechapago & "|" & Pagoescredito & ":x:"
                Next
            End If
            ' The connection is closed on both the success and the exception path.
            CN_Close(CoN)

            Return tablecontent
        Catch ex As Exception
            CN_Close(CoN)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Exports Db1 with its payment methods; an empty grid exits before the dialog opens.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        VerificarConten()
        If Db1.Rows.Count = 0 Then Exit Sub
        Dim SaveFileDialog1 As New SaveFileDialog
        SaveFileDialog1.Title = "Exportar Reporte "
        SaveFileDialog1.Filter = "Archivo de Excel (*.csv) |*.csv| Archivo de texto delimitado por tabulaciones (*.txt) |*.txt"
        Try
            ' Any exception from the dialog or the export ends the handler without a message.
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The separator passed is a tab for the text filter and ";" otherwise.
                If ExportarReporteConMediosdePagos(Db1, lblOpcione.Text, SaveFileDialog1.FileName, "", If(SaveFileDialog1.FilterIndex = 2, vbTab, ";"), False) Then
                    MsgBox("¡Exportado satisfactoriamente!", vbInformation, "Exportar")
                Else
                    MsgBox("¡Imposible exportar información!", vbExclamation, "Exportar")
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
