' Menu and toolbar handlers for the sales-and-income screen. They set the filter criterion, the
' currency and the live-refresh mode, then open report windows built from the rows already loaded
' in Db1. The criterion handlers write lblCriterio and TxtCriterio and raise ContenidofueCambiado,
' and TlFiltros_Click later branches on lblCriterio to choose a picker. Most report handlers call
' VerificarConten first, fill the shared Lreports form through an Otr_ function, and show it as an
' MDI child of main only when that function returns True. InicioKitMonedas sets up the currency
' items and must run before those items are used.
Partial Public Class RventasNew
    Inherits System.Windows.Forms.Form

    Private Sub mnuexport_indiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuexport_indiv.Click
        ' VerificarConten runs before the row check, so an empty grid is judged on whatever it
        ' leaves in Db1.
        VerificarConten()
        If Db1.Rows.Count = 0 Then Exit Sub
        Dim ss As New FolderBrowserDialog
        Dim x As String
        ' Reset clears any earlier SelectedPath, so if the dialog is cancelled the path stays
        ' empty and the next check exits. The dialog's result value is never read.
        ss.Reset()
        ss.RootFolder = Environment.SpecialFolder.MyComputer
        ss.ShowDialog()
        If ss.SelectedPath = vbNullString Then Exit Sub
        x = ss.SelectedPath
        ' A trailing backslash is added when missing: C:\Export becomes C:\Export\, while a drive
        ' root such as C:\ already ends in one and is left as is.
        If x <> vbNullString And Strings.Right(x, 1) <> "\" Then x = x & "\"
        If x <> vbNullString Then ExportarDocumentosIndividuales(x)
    End Sub

    Private Sub Tlvrealtime_Click(sender As Object, e As EventArgs) Handles tlvrealtime.Click
        ' Live refresh is allowed only when the period selector reads exactly "HOY"; any other
        ' period gets a warning and the timer keeps its state.
        If CmbMoving.Text <> "HOY" Then
            MsgBox("¡La vista de Reporte en tiempo real solo esta permitida para Hoy!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Vista de Reporte en Tiempo Real")
        Else
            tlver.Text = tlvrealtime.Text
            tmrefresh.Enabled = True
        End If
    End Sub

    Private Sub Tlverstat_Click(sender As Object, e As EventArgs) Handles tlverstat.Click
        tlver.Text = tlverstat.Text
        ' Turning off tmrefresh ends the periodic refresh started by the real-time option.
        tmrefresh.Enabled = False
        lblOpcione.ForeColor = Color.Yellow
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        lblCriterio.Text = "Todos"
        TxtCriterio.Enabled = False
        TxtCriterio.Text = ""
        TlFiltros.Enabled = False
        ' Every criterion and currency handler sets this flag and none of them reloads data
        ' directly.
        ContenidofueCambiado = True
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        lblCriterio.Text = "Cliente"
        TxtCriterio.Enabled = True
        TxtCriterio.Text = ""
        TlFiltros.Enabled = True
        ContenidofueCambiado = True
        TxtCriterio.Focus()
    End Sub

    ''' <summary>
    ''' Unlike the client option, this one leaves TlFiltros in whatever enabled state the previous
    ''' choice left it.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        lblCriterio.Text = "Documento #"
        TxtCriterio.Text = ""
        TxtCriterio.Enabled = True
        ContenidofueCambiado = True
        TxtCriterio.Focus()
    End Sub

    Private Sub PorVendedorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PorVendedorToolStripMenuItem.Click
        ' The label takes the runtime text of MesoneroName, which TlFiltros_Click also uses as a
        ' Case value. TxtCriterio keeps its enabled state from the previous choice.
        lblCriterio.Text = MesoneroName.ToString
        TxtCriterio.Text = ""
        ContenidofueCambiado = True
        TlFiltros.Enabled = True
    End Sub

    ''' <summary>
    ''' Each document-type item sets the same label and writes a different fixed code into
    ''' TxtCriterio ("FCT" here). It does not change TxtCriterio.Enabled or TlFiltros.
    ''' </summary>
    Private Sub FacturasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FacturasToolStripMenuItem.Click
        lblCriterio.Text = "Documento Tipo"
        TxtCriterio.Text = "FCT"
        ContenidofueCambiado = True
    End Sub

    Private Sub NotasDeCréditoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NotasDeCréditoToolStripMenuItem.Click
        lblCriterio.Text = "Documento Tipo"
        TxtCriterio.Text = "NCD"
        ContenidofueCambiado = True
    End Sub

    Private Sub NotasDeDébitoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NotasDeDébitoToolStripMenuItem.Click
        lblCriterio.Text = "Documento Tipo"
        TxtCriterio.Text = "NDB"
        ContenidofueCambiado = True
    End Sub

    Private Sub CobrosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CobrosToolStripMenuItem.Click
        lblCriterio.Text = "Documento Tipo"
        TxtCriterio.Text = "COB"
        ContenidofueCambiado = True
    End Sub

    Private Sub AbonosDeApartadosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbonosDeApartadosToolStripMenuItem.Click
        lblCriterio.Text = "Documento Tipo"
        TxtCriterio.Text = "PAG"
        ContenidofueCambiado = True
    End Sub

    Private Sub SalidasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalidasToolStripMenuItem.Click
        lblCriterio.Text = "Documento Tipo"
        TxtCriterio.Text = "ADM"
        ContenidofueCambiado = True
    End Sub

    Private Sub NotasDeEntregaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NotasDeEntregaToolStripMenuItem.Click
        lblCriterio.Text = "Documento Tipo"
        TxtCriterio.Text = "NTE"
        ContenidofueCambiado = True
    End Sub

    Private Sub TlFiltros_Click(sender As Object, e As EventArgs) Handles TlFiltros.Click

        ' Cases are tried in order, so if MesoneroName held "Cliente" or "Equipo" the earlier
        ' branch would win. Labels such as "Documento #" or "Documento Tipo" match no case and the
        ' click does nothing.
        Select Case lblCriterio.Text
            Case "Cliente"
                ListaClientes.chkopcion.Text = "Agregar Resultados a rventasnew"
                ListaClientes.TextBox1.Focus()
                ' The client list opens modeless, so this handler returns at once, while the
                ' listasimple branches below block in ShowDialog.
                ListaClientes.Show()
            Case "Equipo"

                ' PrepararListados gets 13 here and 14 in the next branch. When it returns False
                ' the default instance is disposed and a warning is shown instead of the dialog.
                If listasimple.PrepararListados(13) = True Then
                    listasimple.ShowDialog()
                Else
                    listasimple.Dispose()
                    MsgBox("¡No existen Vendedores disponibles!", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Error de Datos")
                End If
            Case MesoneroName.ToString

                If listasimple.PrepararListados(14) = True Then
                    listasimple.ShowDialog()
                Else
                    listasimple.Dispose()
                    MsgBox("¡No existen Vendedores disponibles!", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Error de Datos")
                End If

        End Select
    End Sub

    Private Sub ReporteDeDocumentosConIGTFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReporteDeDocumentosConIGTFToolStripMenuItem.Click
        VerificarConten()
        Dim sa As New ReportsAll
        ' The dates go through CStr, so they reach Inf_ReporteDocsIGTF as text in the current
        ' culture's date format. This report is filled by a ReportsAll instance rather than by a
        ' function of this form.
        If sa.Inf_ReporteDocsIGTF(CStr(Date1.Value), CStr(Date2.Value), Lblmoneda.Text) = True Then
            Lreports.lbltitulor.Text = "Reporte de Documentos con IGTF " & CmbMoving.Tag
            Lreports.MdiParent = main
            ' Each report handler writes its own fixed string into Label1 ("38" here). The
            ' departments, subdepartments and full movement reports all share "42".
            Lreports.Label1.Text = "38"
            Lreports.Show()
        Else
            MsgBox("¡No existe información para la fecha solicitada!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Reportes")
        End If
    End Sub

    Private Sub Mnuseeproductos_Click(sender As Object, e As EventArgs) Handles Mnuseeproductos.Click
        VerificarConten()
        If Db1.RowCount = 0 Then Exit Sub
        If Otr_ReportedeProductosAndServicesVendidosInDoc("", Lblmoneda.Text) = True Then
            Lreports.lbltitulor.Text = "Reporte de Items en Documentos - Todos " & CmbMoving.Tag
            Lreports.MdiParent = main
            Lreports.Label1.Text = "39"
            Lreports.Show()
        Else
            MsgBox("¡No se encuentran los soportes para preparar el reporte solicitado!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Reportes")
        End If
    End Sub

    Private Sub MnuSeeRepdocall0_Click(sender As Object, e As EventArgs) Handles MnuSeeRepdocall0.Click
        VerificarConten()
        If Otr_ReporteVentaseIngresos(Lblmoneda.Text) = True Then
            ' This handler and the other Otr_ report handlers that use lblOpcione in their titles
            ' call Seleccionar(True) after a successful fill and before the window is shown. The
            ' IGTF and items reports do not.
            Seleccionar(True)
            Lreports.lbltitulor.Text = "Reporte de Ventas, Devoluciones e Ingresos " & lblOpcione.Text.ToUpper
            Lreports.MdiParent = main
            Lreports.Label1.Text = "40"
            Lreports.Show()
        Else
            MsgBox("¡No existe información para la fecha solicitada!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Reportes")
        End If
    End Sub

    Private Sub Tlmonea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlmonea.Click
        ' The three currency items behave alike: the clicked item's text becomes Lblmoneda, which
        ' every report builder here receives as Nmoneda.
        Lblmoneda.Text = tlmonea.Text
        ContenidofueCambiado = True
    End Sub
    Private Sub Tlmoneb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlmoneb.Click
        Lblmoneda.Text = tlmoneb.Text
        ContenidofueCambiado = True
    End Sub

    Private Sub Tlmonec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlmonec.Click
        Lblmoneda.Text = tlmonec.Text
        ContenidofueCambiado = True
    End Sub

    ''' <summary>
    ''' Fills the three currency items from Mone, Monex1 and Monex2, with the base currency selected
    ''' by default.
    ''' </summary>
    Public Sub InicioKitMonedas()
        'Reporte de movimientos
        tlmonea.Text = Mone.ToString
        Lblmoneda.Text = Mone.ToString
        tlmoneb.Text = Monex1.ToString
        tlmonec.Text = Monex2.ToString
        ' A secondary currency is hidden when its name is empty or its collection exchange value
        ' is 0. Or does not short-circuit, so DevMonedaValorcambioDeCobroDBL is called even for an
        ' empty name. For example, Monex2 = "" hides tlmonec.
        If Monex1.ToString = "" Or DevMonedaValorcambioDeCobroDBL(Monex1.ToString) = 0 Then tlmoneb.Visible = False
        If Monex2.ToString = "" Or DevMonedaValorcambioDeCobroDBL(Monex2.ToString) = 0 Then tlmonec.Visible = False
        ' When PvpEnOtraMOneda is True the method returns here and Tlmonsel stays enabled.
        ' Otherwise the whole currency selector is disabled.
        If PvpEnOtraMOneda = True Then Exit Sub
        Tlmonsel.Enabled = False
    End Sub

    Private Sub ReporteDeUtilidadOGananciaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReporteDeUtilidadOGananciaToolStripMenuItem.Click
        VerificarConten()
        If Otr_ReportedeUtilidad(Lblmoneda.Text) = True Then
            Seleccionar(True)
            Lreports.lbltitulor.Text = "Reporte de Utilidad o Ganancia " & lblOpcione.Text.ToUpper
            Lreports.MdiParent = main
            Lreports.Label1.Text = "41"
            Lreports.Show()
        Else
            MsgBox("¡No existe información para la fecha solicitada!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Reportes")
        End If
    End Sub

    Private Sub ReporteDeDocumentosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReporteDeDocumentosToolStripMenuItem.Click
        VerificarConten()
        If Db1.Rows.Count = 0 Then Exit Sub
        Dim VerifyModEstampaFiscal As Boolean = False
        ' Fiscal stamping is requested only when lblmodea shows exactly "Impreso". The four print
        ' handlers differ only in the target method and the mode number they pass: 0 to
        ' ImprimirAlla, and 2, 4 or 3 to ImprimirAqui.
        If lblmodea.Text = "Impreso" Then
            VerifyModEstampaFiscal = True
        Else
            VerifyModEstampaFiscal = False
        End If
        ImprimirAlla(0, VerifyModEstampaFiscal)
    End Sub

    Private Sub ReporteDeTotalGeneralYFiscalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReporteDeTotalGeneralYFiscalToolStripMenuItem.Click
        VerificarConten()
        If Db1.Rows.Count = 0 Then Exit Sub
        Dim VerifyModEstampaFiscal As Boolean
        If lblmodea.Text = "Impreso" Then
            VerifyModEstampaFiscal = True
        Else
            VerifyModEstampaFiscal = False
        End If
        ImprimirAqui(2, VerifyModEstampaFiscal)
    End Sub

    Private Sub MinimoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MinimoToolStripMenuItem.Click
        VerificarConten()
        If Db1.Rows.Count = 0 Then Exit Sub
        Dim VerifyModEstampaFiscal As Boolean
        If lblmodea.Text = "Impreso" Then
            VerifyModEstampaFiscal = True
        Else
            VerifyModEstampaFiscal = False
        End If
        ImprimirAqui(4, VerifyModEstampaFiscal)
    End Sub

    Private Sub EstandarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EstandarToolStripMenuItem.Click
        VerificarConten()
        If Db1.Rows.Count = 0 Then Exit Sub
        Dim VerifyModEstampaFiscal As Boolean
        If lblmodea.Text = "Impreso" Then
            VerifyModEstampaFiscal = True
        Else
            VerifyModEstampaFiscal = False
        End If
        ImprimirAqui(3, VerifyModEstampaFiscal)
    End Sub

    Private Sub TodoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TodoToolStripMenuItem.Click
        VerificarConten()
        If Otr_ReportedeMovtoProdServ(Lblmoneda.Text) = True Then
            Seleccionar(True)
            Lreports.lbltitulor.Text = "Reporte Resumido de Movimiento de Productos y Servicios " & lblOpcione.Text.ToUpper
            Lreports.MdiParent = main
            Lreports.Label1.Text = "42"
            Lreports.Show()
        Else
            MsgBox("¡No existe información para la fecha solicitada!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Reportes")
        End If
    End Sub

    Private Sub DepartamentosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DepartamentosToolStripMenuItem.Click
        VerificarConten()
        ' The second argument is 1 here and 2 in the subdepartments handler; the report id and the
        ' rest of the flow are the same.
        If Otr_ReportedeMovtoProdServDepAndSub(Lblmoneda.Text, 1) = True Then
            Seleccionar(True)
            Lreports.lbltitulor.Text = "Reporte de Movimiento de Productos y Servicios por Departamentos " & lblOpcione.Text.ToUpper
            Lreports.MdiParent = main
            Lreports.Label1.Text = "42"
            Lreports.Show()
        Else
            MsgBox("¡No existe información para la fecha solicitada!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Reportes")
        End If
    End Sub

    Private Sub SubDepartamentosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SubDepartamentosToolStripMenuItem.Click
        VerificarConten()
        ' This differs from the departments handler in the second argument, 2 instead of 1.
        ' The title names subdepartments instead of departments.
        If Otr_ReportedeMovtoProdServDepAndSub(Lblmoneda.Text, 2) = True Then
            Seleccionar(True)
            Lreports.lbltitulor.Text = "Reporte de Movimiento de Productos y Servicios por SubDepartamentos " & lblOpcione.Text.ToUpper
            Lreports.MdiParent = main
            Lreports.Label1.Text = "42"
            Lreports.Show()
        Else
            MsgBox("¡No existe información para la fecha solicitada!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Reportes")
        End If
    End Sub

    Private Sub EncontrarProductosEnDocumentosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EncontrarProductosEnDocumentosToolStripMenuItem.Click
        VerificarConten()
        ' This report does nothing when no documents are loaded, and it asks the user to confirm
        ' because the search can run long over wide date ranges.
        If Db1.Rows.Count = 0 Then Exit Sub

        Dim Docc As New SaveFileDialog
        Dim DTM1, DTM2 As Date
        Dim estado As Short
        DTM1 = Date1.Value
        DTM2 = Date2.Value

        ' MsgBox returns a MsgBoxResult that is stored in a Short and compared with vbNo; any
        ' answer other than No goes ahead.
        estado = MsgBox("¡Este reporte puede tardar dependiendo del rango solicitado!" & vbNewLine & "¿Desea preparar este reporte de todas formas?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Reporte Especial")
        If estado = vbNo Then Exit Sub

        FindInDocs.Text = "Busqueda de Productos y Servicios en Documentos - " & CmbMoving.Text
        FindInDocs.lblestado.Text = "Todos"
        FindInDocs.txtbusqueda.Enabled = True
        FindInDocs.txtbusqueda.Focus()
        FindInDocs.MdiParent = main
        FindInDocs.Show()


    End Sub

    Private Sub chktimes_CheckedChanged(sender As Object, e As EventArgs) Handles chktimes.CheckedChanged
        ' The two time fields and the AM/PM lists are enabled or disabled together, following the
        ' checkbox.
        If chktimes.CheckState = CheckState.Checked Then
            mtime1.Enabled = True
            mtime2.Enabled = True
            lstam.Enabled = True
            lstpm.Enabled = True
        Else
            mtime1.Enabled = False
            mtime2.Enabled = False
            lstam.Enabled = False
            lstpm.Enabled = False
        End If
    End Sub

    Private Sub MnuReportePropinas_Click(sender As Object, e As EventArgs) Handles MnuReportePropinas.Click
        VerificarConten()
        If Otr_ReportedePropinas(Lblmoneda.Text) = True Then
            Seleccionar(True)
            Lreports.lbltitulor.Text = "Reporte de Propinas " & lblOpcione.Text.ToUpper
            Lreports.MdiParent = main
            Lreports.Label1.Text = "46"
            Lreports.Show()
        Else
            MsgBox("¡No existe información para la fecha solicitada!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Reportes")
        End If
    End Sub

    Private Sub MnuServiciosMesoneros_Click(sender As Object, e As EventArgs) Handles MnuServiciosMesoneros.Click
        VerificarConten()
        If Otr_ReportedeServiciosMesoneros(Lblmoneda.Text) = True Then
            Seleccionar(True)
            ' The title puts MesoneroName between the report name and the period text.
            Lreports.lbltitulor.Text = "Reporte de Servicios " & MesoneroName.ToString & " " & lblOpcione.Text.ToUpper
            Lreports.MdiParent = main
            Lreports.Label1.Text = "47"
            Lreports.Show()
        Else
            MsgBox("¡No existe información para la fecha solicitada!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Reportes")
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds Lreports.Dbh from the rows of Db1 that carry a positive service amount in column
    ''' 22, then writes the count and the two totals into the summary labels. It returns True even
    ''' when no row qualifies, so the caller's "no information" message appears only when an
    ''' exception occurs.
    ''' </summary>
    Friend Function Otr_ReportedeServiciosMesoneros(ByVal Nmoneda As String) As Boolean
        ' Columns are cleared as well as rows because other report builders reuse this grid with
        ' different layouts.
        Lreports.Dbh.Columns.Clear()
        Lreports.Dbh.Rows.Clear()
        Lreports.lblmor.Text = ""

        ' Add(columnName, headerText) turns the integer into the column name, so each column is
        ' named "0" to "9"; the code below still reaches them by index.
        Lreports.Dbh.Columns.Add(0, "Fecha")
        Lreports.Dbh.Columns.Add(1, "Tipo")
        Lreports.Dbh.Columns.Add(2, "Pedido")
        Lreports.Dbh.Columns.Add(3, "Documento")
        Lreports.Dbh.Columns.Add(4, "NOMBRE O RAZON SOCIAL")
        Lreports.Dbh.Columns.Add(5, IDpais.ToString)
        ' The currency name is joined with no space, so Nmoneda "USD" gives the header "Total
        ' VentaUSD".
        Lreports.Dbh.Columns.Add(6, "Total Venta" & Nmoneda)
        Lreports.Dbh.Columns.Add(7, "Total Servicio" & Nmoneda)
        Lreports.Dbh.Columns.Add(8, MesoneroName.ToString)
        Lreports.Dbh.Columns.Add(9, "Puesto atendido")

        Lreports.Dbh.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Lreports.Dbh.Columns(1).Width = 50
        Lreports.Dbh.Columns(4).Width = 250

        ' The date column uses month-first format when EF_fechas accepts the cash-register date
        ' label, and day-first otherwise.
        If EF_fechas(main.LblFecaja.Text) = True Then
            Lreports.Dbh.Columns(0).DefaultCellStyle.Format = "MM/dd/yyyy"
        Else
            Lreports.Dbh.Columns(0).DefaultCellStyle.Format = "dd/MM/yyyy"
        End If

        Try
            Dim TotalesN(2) As Double
            Dim ValueNN As Double
            Dim conta As Integer

            For i As Integer = 0 To Db1.Rows.Count - 1
                ValueNN = 0
                ' A non-numeric or empty service cell counts as 0 and its row is skipped. For
                ' example, column 22 values 5, "", 0 and 3 give two rows, a count of 2 and a
                ' service total of 8.
                If IsNumeric(Db1.Item(22, i).Value) = True Then ValueNN = CDbl(Db1.Item(22, i).Value)
                If ValueNN > 0 Then
                    ' Grid columns 0 to 9 take source columns 0, 1, 2, 3, 5, 6, 8, 22, 25 and 26
                    ' in that order, so both grid layouts must be kept in step.
                    Lreports.Dbh.Rows.Add(Db1.Item(0, i).Value, Db1.Item(1, i).Value, Db1.Item(2, i).Value, Db1.Item(3, i).Value, Db1.Item(5, i).Value, Db1.Item(6, i).Value, Db1.Item(8, i).Value, Db1.Item(22, i).Value, Db1.Item(25, i).Value, Db1.Item(26, i).Value)

                    ' The sale total adds column 8 only when it is numeric, but the row is still
                    ' listed and counted when it is not. TotalesN(2) is never written.
                    If IsNumeric(Db1.Item(8, i).Value) = True Then TotalesN(0) += CDbl(Db1.Item(8, i).Value)
                    TotalesN(1) += ValueNN
                    conta += 1
                End If
            Next

            ' BorrarAqui runs after the loop and before the summary labels are set. Only the
            ' lbl1/lbl3/lbl5 and lblp1/lblp3/lblp5 pairs are written here.
            Lreports.BorrarAqui()
            Lreports.lbl1.Text = "Documentos"
            Lreports.lbl3.Text = "Total Documentos"
            Lreports.lbl5.Text = "Total Servicios " & Nmoneda
            Lreports.lblp1.Text = CStr(conta)
            ' Both totals are formatted through My_Formati with decTot decimals.
            Lreports.lblp3.Text = My_Formati(TotalesN(0), decTot, 1)
            Lreports.lblp5.Text = My_Formati(TotalesN(1), decTot, 1)

            Otr_ReportedeServiciosMesoneros = True
        Catch ex As Exception
            ' On an exception the result is False, but any rows and columns already added stay in
            ' Lreports.Dbh.
            Otr_ReportedeServiciosMesoneros = False
        End Try
    End Function

End Class
