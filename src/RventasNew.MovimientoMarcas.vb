' Builds a product movement report grouped by brand or, when MarcaoClassif is 1, by
' classification, using the invoice rows in Db1, and writes it into the Lreports.Dbh grid. The
' first pass expands each eligible Db1 row into line items through EncontrarProdutsEN. It applies
' the row discount and currency conversion, then merges the lines into a dictionary with one entry
' per product code and type. The second pass sorts those entries by group and description, adds
' current stock and cost, and emits a header, item rows and a subtotal for each group, then grand
' totals in the Lreports labels. ReportPreparing shows progress for both passes and is closed with
' Terminar on each exit path.
Partial Public Class RventasNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when rows were written to Lreports.Dbh. Returns False when no product lines
    ''' were collected, and also after an exception, because the Catch only closes the progress
    ''' window and the function then ends with the Boolean default. Nmoneda is the report currency
    ''' and is compared against Mone and Monex2.
    ''' </summary>
    Private Function Otr_ReportedeMovtoProdMarcasClasffi(ByVal Nmoneda As String, ByVal MarcaoClassif As Byte) As Boolean
        ' Grand totals across all groups, shown in the footer labels. Nfila is the index of the
        ' current sorted product in the second pass and is used to detect the first and the last
        ' product.
        Dim GtotalVentas As Double
        Dim GtotalExistent As Double
        Dim GtotalSalidas As Double
        Dim GtotalExistencias As Double
        Dim Gtotal_idproductos As Integer
        Dim Nfila As Integer
        Try
            ' Keys are the product code concatenated with the product type, so the same code sold
            ' as two types becomes two report rows.
            Dim ProductosDIC As New Dictionary(Of String, NProductoSeal)
            Dim ExisteData As New Stock
            ReportPreparing.PreparaEntornoBar(Db1.Rows.Count, "Fase 1 de 2 - Preparando los datos")
            ReportPreparing.Show()
            For a = 0 To Db1.Rows.Count - 1
                ' Db1 cells are read by fixed column position, so reordering the grid's columns
                ' changes which values land here. Column 33 is a percent discount applied to every
                ' line of the row, and columns 30 and 31 are the row's own exchange rates.
                Dim NumFac As Integer = Val(Db1.Item(2, a).Value)
                Dim Yclie As String = Db1.Item(0, a).Value
                Dim Ncaj As String = Db1.Item(1, a).Value
                Dim Npdesc As Double = CDbl(Db1.Item(33, a).Value)
                Dim Pdolar As Double = CDbl(Db1.Item(30, a).Value)
                Dim Peuro As Double = CDbl(Db1.Item(31, a).Value)
                Dim Nstatus As String = Db1.Item(5, a).Value
                Dim K1 As Boolean = False
                ' The status test ignores case, and the resulting flag is passed through to
                ' EncontrarProdutsEN.
                If Nstatus.ToUpper = "ANULADO" Then K1 = True
                ' Only rows whose column 29 evaluates to zero are expanded; other rows just
                ' advance the progress bar.
                If Val(Db1.Item(29, a).Value) = 0 Then
                    Dim AllProd As String = EncontrarProdutsEN("", CStr(NumFac), Ncaj, Yclie, K1)
                    ' Items come one per line, with fields separated by "|". UBound > 0 requires
                    ' at least one line break, and the loop stops before the last piece, so text
                    ' after the final break is not read.
                    Dim DatosProd() As String = Split(AllProd, vbCrLf)
                    If UBound(DatosProd) > 0 Then
                        For b = 0 To UBound(DatosProd) - 1
                            Dim Dprod() As String = Split(DatosProd(b), "|")
                            ' Records with fewer than seven fields are skipped. The fields used
                            ' are 1 quantity, 2 code, 3 description, 8 unit price, 11 unit cost,
                            ' 12 type and 13 unit of measure.
                            If UBound(Dprod) > 5 Then
                                Dim CodNP As String = Dprod(2)
                                Dim Descr As String = Dprod(3)
                                Dim NIDprod As Integer = Val(Dprod(4))
                                Dim NIDFactDet As Integer = Val(Dprod(14))
                                Dim Cantidad As Double = 0
                                ' A non-numeric quantity counts as 0. The quantity stays signed
                                ' for the exit totals, while the cost uses its absolute value:
                                ' quantity -2 at unit cost 15 gives PrecioCosto 30.
                                If IsNumeric(Dprod(1)) Then Cantidad = Dprod(1)
                                Dim PrecioVU As Double = CDbl(Dprod(8))
                                Dim CantidadOri As Double = Cantidad
                                If Cantidad < 0 Then CantidadOri = Math.Abs(Cantidad)
                                Dim PrecioCosto As Double = 0.0
                                If IsNumeric(Dprod(11)) Then PrecioCosto = CDbl(Dprod(11)) * CantidadOri
                                ' The discount is taken off the unit price: 200 with a 10 percent
                                ' discount loses 20 and becomes 180.
                                If Npdesc > 0 Then
                                    Dim PrecioVentaDesc As Double = PrecioVU * Npdesc / 100
                                    PrecioVentaDesc = My_Formati(PrecioVentaDesc, decTot, 1)
                                    Dim PrecioVTOTALDesc As Double = PrecioVU - PrecioVentaDesc
                                    PrecioVU = PrecioVTOTALDesc
                                End If
                                Dim medidaUnid As String = Dprod(13)
                                ' Conversion happens only when the report currency differs from
                                ' Mone. It divides by the row's Pdolar rate, or by Peuro for
                                ' Monex2, and falls back to DevMonedaValorcambioInternaDBL when
                                ' the row rate is zero. For example, 180 at rate 4 becomes 45.
                                If Nmoneda <> Mone.ToString Then
                                    Dim Pcambio As Double = Pdolar
                                    If Nmoneda = Monex2.ToString Then
                                        Pcambio = Peuro
                                    End If
                                    If Pcambio = 0 Then Pcambio = DevMonedaValorcambioInternaDBL(Nmoneda)
                                    If PrecioVU <> 0 Then PrecioVU = My_Formati(PrecioVU / Pcambio, decTot, 0)
                                    If PrecioCosto <> 0 Then PrecioCosto = My_Formati(PrecioCosto / Pcambio, decTot, 0)
                                End If
                                Dim TipoProd As String = Dprod(12)
                                Dim K2 As Boolean = False
                                Dim N1 As Integer = 0
                                ' Lines with the same code and type, across all invoices,
                                ' accumulate into one entry.
                                Dim Clavex As String = CodNP & TipoProd
                                If ProductosDIC.ContainsKey(Clavex) Then
                                    Dim UnProd As NProductoSeal = ProductosDIC(Clavex)
                                    UnProd.NTotalSalidas += Cantidad
                                    ' NPrecioVenta sums each line's discounted, converted unit
                                    ' price as is, while NPreciocosto sums unit cost times
                                    ' absolute quantity.
                                    UnProd.NPrecioVenta += PrecioVU
                                    UnProd.NPreciocosto += PrecioCosto
                                Else
                                    Dim DatoClasifMarCaseal As String = ""
                                    ' The group value is looked up only when a key is first seen:
                                    ' field 3 for brand, or field 10 when MarcaoClassif is 1. It
                                    ' stays empty when the lookup returns an empty string and is
                                    ' later shown as "No Definida".
                                    Dim DatosPRO As String = RellenarDatosProducto(CodNP)
                                    If DatosPRO <> "" Then
                                        Dim Dpro() As String = Split(DatosPRO, "|")
                                        DatoClasifMarCaseal = Dpro(3)
                                        If MarcaoClassif = 1 Then DatoClasifMarCaseal = Dpro(10)
                                    End If
                                    Dim Rproducto As New NProductoSeal With {.NCodigo = CodNP,
                                                                             .NDescripcion = Descr,
                                                                             .NmarcaoClasif = DatoClasifMarCaseal,
                                                                             .NTotalSalidas = Cantidad,
                                                                             .NPrecioVenta = PrecioVU,
                                                                             .NtipoProducto = TipoProd,
                                                                             .Nmedida = medidaUnid,
                                                                             .NPreciocosto = PrecioCosto}
                                    ProductosDIC.Add(Clavex, Rproducto)
                                End If
                            End If
                        Next
                    End If
                End If
                ReportPreparing.ProgresoBar(a)
            Next
            ' Per-group subtotals are zeroed at each group change. GtotalCostoSalidas is the grand
            ' total of exit cost.
            Dim GtotalCostoSalidas As Double = 0.0
            Dim Stotalpcosto As Double = 0.0
            Dim StotalPsalida As Double = 0.0
            Dim Stotalpventa2 As Double = 0.0
            Dim StotalExistencias As Double = 0.0
            Dim Mcabecera As String = ""
            Dim TotReg As Integer = ProductosDIC.Count
            ' With nothing collected, the progress window is closed and False is returned before
            ' the report grid is touched.
            If TotReg = 0 Then
                ReportPreparing.Terminar()
                Return False
            End If
            Me.Refresh()
            ReportPreparing.PreparaEntornoBar(TotReg, "Fase 2 de 2 - Incluyendo los datos")
            Dim MTI As String = "Marcas"
            If MarcaoClassif = 1 Then MTI = "Clasificación"
            ' The grid is rebuilt from scratch on each run with twelve columns. Header and
            ' subtotal rows pass fewer values and fill only the leading cells.
            Lreports.Dbh.Columns.Clear()
            Lreports.Dbh.Rows.Clear()
            Lreports.Dbh.Columns.Add(0, "Codigo")
            Lreports.Dbh.Columns.Add(1, "Producto")
            Lreports.Dbh.Columns.Add(2, MTI)
            Lreports.Dbh.Columns.Add(3, "Salidas")
            Lreports.Dbh.Columns.Add(4, "P. Venta Uni. Promedio " & Nmoneda)
            Lreports.Dbh.Columns.Add(5, "Total Venta Promedio " & Nmoneda)
            Lreports.Dbh.Columns.Add(6, "Existencia actual")
            Lreports.Dbh.Columns.Add(7, "Total Costo Ext. actual " & Nmoneda)
            Lreports.Dbh.Columns.Add(8, "Tipo producto")
            Lreports.Dbh.Columns.Add(9, "Medida")
            Lreports.Dbh.Columns.Add(10, "Costo Uni. Salida " & Nmoneda)
            Lreports.Dbh.Columns.Add(11, "Total Costo Salida " & Nmoneda)
            Lreports.Dbh.Columns(1).Width = 300
            Lreports.Dbh.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Lreports.Dbh.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Lreports.Dbh.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Lreports.Dbh.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Lreports.Dbh.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Lreports.Dbh.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Lreports.Dbh.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Sorting by group value and then description keeps each group's products consecutive.
            ' The subtotal logic depends on this, because it closes a group whenever the group
            ' value changes.
            Dim ListaOrden = From xproducto In ProductosDIC.Values
                             Order By xproducto.NmarcaoClasif,
                                            xproducto.NDescripcion
                             Select xproducto
            Dim NdatoFila As New NProductoSeal
            Dim FuenteNegrita As New Font("Arial", 10, FontStyle.Bold)
            For Each NdatoFila In ListaOrden.ToList
                Dim ClasifMarca As String = NdatoFila.NmarcaoClasif
                If ClasifMarca = "" Then ClasifMarca = "No Definida"
                Dim MClasifOrMarca As String = ClasifMarca
                Dim NCodPrd As String = NdatoFila.NCodigo
                If MClasifOrMarca = "" Then MClasifOrMarca = "No Definida"
                Dim ActualExist As Double
                Dim PrecioCostoProd As Double
                ' The two service-like types get zero stock and a cost from DevPcostoServicio. All
                ' other types read stock through Stock.Get_ExistenceTotal and cost through
                ' DevPcostoProducto.
                If NdatoFila.NtipoProducto = DevTipoProdVendidoSTR(4) Or
                            NdatoFila.NtipoProducto = DevTipoProdSTR(5) Then
                    ActualExist = 0.0
                    PrecioCostoProd = DevPcostoServicio(NCodPrd)
                Else
                    ActualExist = ExisteData.Get_ExistenceTotal(NCodPrd)
                    PrecioCostoProd = DevPcostoProducto(NCodPrd)
                End If
                ' Current cost is converted with the internal rate, not a row rate, since it is
                ' not tied to any invoice.
                If Nmoneda <> Mone.ToString Then
                    Dim Val_cambio = DevMonedaValorcambioInternaDBL(Nmoneda)
                    PrecioCostoProd = My_Formati(PrecioCostoProd / Val_cambio, decTot, 0)
                End If
                ' Value of the current stock, for example unit cost 12.5 times 8 in stock gives
                ' 100.
                Dim TotExistTotal As Double = PrecioCostoProd * ActualExist
                ' The first sorted product opens the first group's header row.
                If Mcabecera = "" And Nfila = 0 Then
                    Mcabecera = MClasifOrMarca
                    Lreports.Dbh.Rows.Add("", Mcabecera, "", "", "", "", "", "")
                    ColorearUnaLinea(Lreports.Dbh, Lreports.Dbh.RowCount - 1, Color.LightBlue)
                    Lreports.Dbh.Item(1, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita
                End If
                ' On a group change, this writes the finished group's subtotal, a blank spacer row
                ' and the new group's header. It zeroes the subtotals before the current product
                ' is added, so that product counts toward the new group.
                If Mcabecera <> MClasifOrMarca Then
                    ' Column 2 repeats the sales subtotal with the currency prefix.
                    Lreports.Dbh.Rows.Add("", "Totales " & Mcabecera, Nmoneda & " " & My_Formati(Stotalpventa2, decTot, 1), FormatearTotalesenCantidades(My_Formati(StotalPsalida, 3, 0)), "", My_Formati(Stotalpventa2, decTot, 1), FormatearTotalesenCantidades(My_Formati(StotalExistencias, 3, 0)), "", "", "", "", My_Formati(Stotalpcosto, decTot, 1))
                    ColorearUnaLinea(Lreports.Dbh, Lreports.Dbh.RowCount - 1, Color.LightGray)
                    Lreports.Dbh.Item(1, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita
                    Lreports.Dbh.Item(2, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita
                    Lreports.Dbh.Item(3, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita
                    Lreports.Dbh.Item(5, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita
                    Lreports.Dbh.Item(6, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita
                    Lreports.Dbh.Rows.Add("", "", "", "", "", "", "", "", "", "")
                    Mcabecera = MClasifOrMarca
                    Lreports.Dbh.Rows.Add("", Mcabecera, "", "", "", "", "", "")
                    ColorearUnaLinea(Lreports.Dbh, Lreports.Dbh.RowCount - 1, Color.LightBlue)
                    Stotalpventa2 = 0
                    StotalPsalida = 0
                    StotalExistencias = 0
                    Stotalpcosto = 0
                End If
                ' Unit cost of exits is total exit cost divided by the absolute net quantity: 30
                ' over -3 gives 10. A net quantity of zero leaves it at 0.
                Dim CostoTotalSalida As Double = NdatoFila.NPreciocosto
                Dim CantidadNeta = NdatoFila.NTotalSalidas
                Dim CostoUniSalida As Double = 0
                Dim CantidadAbs As Double = CantidadNeta
                If CantidadNeta < 0 Then CantidadAbs = Math.Abs(CantidadNeta)
                If CantidadAbs > 0 Then
                    CostoUniSalida = CostoTotalSalida / CantidadAbs
                End If
                ' Subtotals add the signed quantity, so negative lines reduce the group's exits.
                Stotalpventa2 += NdatoFila.NPrecioVenta
                StotalPsalida += CantidadNeta
                StotalExistencias += ActualExist
                Stotalpcosto += CostoTotalSalida
                ' With zero units the average unit sale price is left at 0.
                Dim PunitPromVenta As Double = 0
                If CantidadAbs > 0 Then PunitPromVenta = NdatoFila.NPrecioVenta / CantidadAbs
                Lreports.Dbh.Rows.Add(NCodPrd, NdatoFila.NDescripcion, MClasifOrMarca,
                                       My_Formati(CantidadNeta, DevFormatoUnidadINT(NdatoFila.Nmedida), 1),
                                       My_Formati(PunitPromVenta, decTot, 1),
                                       My_Formati(NdatoFila.NPrecioVenta, decTot, 1),
                                       My_Formati(ActualExist, DevFormatoUnidadINT(NdatoFila.Nmedida), 1),
                                       My_Formati(TotExistTotal, decTot, 1), NdatoFila.NtipoProducto, NdatoFila.Nmedida,
                                       My_Formati(CostoUniSalida, decTot, 1),
                                       My_Formati(CostoTotalSalida, decTot, 1))
                GtotalSalidas = GtotalSalidas + NdatoFila.NTotalSalidas
                GtotalVentas = GtotalVentas + NdatoFila.NPrecioVenta
                GtotalExistencias = GtotalExistencias + ActualExist
                ' This adds cost times stock, so Total Costo Actual matches the sum of the
                ' current cost column.
                GtotalExistent = GtotalExistent + TotExistTotal
                GtotalCostoSalidas = GtotalCostoSalidas + CostoTotalSalida
                ' Only entries with a non-empty code are counted as items.
                If NCodPrd <> "" Then Gtotal_idproductos = Gtotal_idproductos + 1
                ' The last sorted product closes the final group. The loop runs TotReg times, so
                ' Nfila reaches TotReg - 1 exactly once.
                If Nfila = TotReg - 1 Then
                    Lreports.Dbh.Rows.Add("", "Totales " & Mcabecera, Nmoneda & " " & My_Formati(Stotalpventa2, decTot, 1), FormatearTotalesenCantidades(My_Formati(StotalPsalida, 3, 0)), "", My_Formati(Stotalpventa2, decTot, 1), FormatearTotalesenCantidades(My_Formati(StotalExistencias, 3, 0)), "", "", "", "", My_Formati(Stotalpcosto, decTot, 1))
                    ColorearUnaLinea(Lreports.Dbh, Lreports.Dbh.RowCount - 1, Color.LightGray)
                    Lreports.Dbh.Item(1, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita
                    Lreports.Dbh.Item(2, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita
                    Lreports.Dbh.Item(3, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita
                    Lreports.Dbh.Item(5, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita
                    Lreports.Dbh.Item(6, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita
                End If
                ReportPreparing.ProgresoBar(Nfila)
                Nfila = Nfila + 1
            Next
            ' The footer labels carry the grand totals gathered over every group in the loop
            ' above.
            Lreports.BorrarAqui()
            Lreports.lbl1.Text = "Total Items"
            Lreports.lbl2.Text = "Total Salidas"
            Lreports.lbl3.Text = "Total Ventas " & Nmoneda
            Lreports.lbl4.Text = "Total Exist. Actuales"
            Lreports.lbl5.Text = "Total Costo Actual " & Nmoneda
            Lreports.lbl6.Text = "Total Costos Salida " & Nmoneda
            Lreports.lblp1.Text = CStr(Gtotal_idproductos)
            Lreports.lblp2.Text = FormatearTotalesenCantidades(My_Formati(GtotalSalidas, 3, 0))
            Lreports.lblp3.Text = My_Formati(GtotalVentas, decTot, 1)
            Lreports.lblp4.Text = FormatearTotalesenCantidades(My_Formati(GtotalExistencias, 3, 0))
            Lreports.lblp5.Text = My_Formati(GtotalExistent, decTot, 1)
            Lreports.lblp6.Text = My_Formati(GtotalCostoSalidas, decTot, 1)
            ReportPreparing.Terminar()
            ' When TotReg is above zero, at least the first header row exists, so this returns
            ' True.
            If Lreports.Dbh.Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' On any exception, the progress window is closed and the function falls through to
            ' return False.
            ReportPreparing.Terminar()
        End Try
    End Function
End Class
