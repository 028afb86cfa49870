' Builds a sales-movement report of products and services, grouped by department or by
' sub-department when Nopciones is 2, and fills the Lreports grid and its summary labels. A first
' pass reads every document row of Db1 and fetches its item lines through EncontrarProdutsEN. Each
' line gets the row's percentage reduction and currency factor, and lines are merged into one
' dictionary entry per code and product type. A second pass sorts those entries, looks up current
' stock and cost, and writes one row per entry between group header and group total rows, while
' keeping grand totals for the labels. The ReportPreparing progress window opened in the first
' pass is closed on every exit path, errors included.
Imports Restaurant.ModMain

Partial Public Class RventasNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the grid ends with rows. It returns False when no item lines were
    ''' gathered, and the Catch path falls through to End Function, so a failure also yields False.
    ''' </summary>
    Private Function Otr_ReportedeMovtoProdServDepAndSub(ByVal Nmoneda As String, ByVal Nopciones As Integer) As Boolean
        Try
            ' Keyed by product code joined to product type, so the same code sold as two different
            ' types gives two separate report lines.
            Dim xListaProductosallmas As New Dictionary(Of String, NProductoSeal)
            Dim xStock As New Stock

            ' The progress maximum is the number of document rows, matching ProgresoBar(i) at the
            ' end of each iteration.
            ReportPreparing.PreparaEntornoBar(Db1.Rows.Count, "Fase 1 de 2 - Preparando los datos")
            ReportPreparing.Show()
            For i As Integer = 0 To Db1.Rows.Count - 1
                ' Columns used here: 0 document number, 1 document type, 2 the number handed to
                ' EncontrarProdutsEN, 5 status, 29 a value that must be 0 for the row to count, 30
                ' and 31 exchange factors, and 33 the percentage taken off each sale amount.
                Dim xccts As Integer = Val(Db1.Item(2, i).Value)
                Dim xnumdoc As String = Db1.Item(0, i).Value
                Dim xtipodoc As String = Db1.Item(1, i).Value
                Dim xIVAPORCENT As Double = CDbl(Db1.Item(33, i).Value)
                Dim xFactcambio As Double = CDbl(Db1.Item(30, i).Value)
                Dim xFactcambio2 As Double = CDbl(Db1.Item(31, i).Value)
                Dim xEstado As String = Db1.Item(5, i).Value
                Dim xsino As Boolean = False
                ' The status comparison ignores case; the resulting flag is only passed on to
                ' EncontrarProdutsEN.
                If xEstado.ToUpper = "ANULADO" Then
                    xsino = True
                End If
                ' Rows whose column 29 is non-zero add nothing to the report but still advance the
                ' progress bar.
                If Val(Db1.Item(29, i).Value) = 0 Then
                    Dim xareaproductos As String = EncontrarProdutsEN("", xccts, xtipodoc, xnumdoc, xsino)

                    ' Item lines are separated by vbNewLine. The loop stops one short of UBound,
                    ' so the piece after the final line break is never read, and a result with no
                    ' line break at all is skipped by the UBound check.
                    Dim xItems() As String = Split(xareaproductos, vbNewLine)
                    If UBound(xItems) > 0 Then
                        For j As Integer = 0 To UBound(xItems) - 1
                            Dim xDatProd() As String = Split(xItems(j), "|")
                            ' Fields read from each line: 1 quantity, 2 code, 3 description, 4
                            ' department, 8 sale amount, 11 unit cost, 12 product type, 13 unit of
                            ' measure, 14 sub-department.
                            If UBound(xDatProd) > 5 Then
                                Dim xCodigo As String = (xDatProd(2))
                                Dim xProducto As String = (xDatProd(3))
                                Dim xDepartment As Integer = Val(xDatProd(4))
                                Dim xSubDepartment As Integer = Val(xDatProd(14))
                                ' In sub-department mode the department field itself holds the
                                ' sub-department code, so both stored codes end up equal.
                                If Nopciones = 2 Then
                                    xDepartment = xSubDepartment
                                End If

                                Dim xcantidad As Double = 0
                                ' A non-numeric quantity counts as 0, which leaves the unit price
                                ' and unit cost columns at 0 for an entry whose lines all fail
                                ' this way.
                                If IsNumeric(xDatProd(1)) Then xcantidad = CDbl(xDatProd(1))
                                Dim xpventa As Double = CDbl(xDatProd(8))
                                Dim xcantidadAbs As Double = xcantidad
                                If xcantidad < 0 Then xcantidadAbs = System.Math.Abs(xcantidad)
                                Dim xpcosto As Double = 0
                                ' Cost is unit cost times the absolute quantity, so lines with
                                ' negative quantity still add positive cost. For example, quantity
                                ' -2 with unit cost 5 gives cost 10.
                                If IsNumeric(xDatProd(11)) Then xpcosto = xDatProd(11) * xcantidadAbs

                                'Aqui le debemos quitar el descuento
                                'se lo quitamos el descuento al producto
                                If xIVAPORCENT > 0 Then
                                    ' Example: a sale amount of 100 with column 33 at 10 gives a
                                    ' reduction of 10 and a net amount of 90. The reduction goes
                                    ' through My_Formati with decTot before it is subtracted.
                                    Dim xrestadesc As Double = xpventa * xIVAPORCENT / 100
                                    xrestadesc = My_Formati(xrestadesc, decTot, 1)
                                    Dim xpventaAntes As Double = xpventa
                                    xpventa = xpventaAntes - xrestadesc

                                End If
                                'fin del descuento
                                Dim xmedida As String = xDatProd(13)
                                ' Conversion happens only when the requested currency differs from
                                ' Mone. It uses the document's factor from column 30, or column 31
                                ' when the target is Monex2, and falls back to the internal rate
                                ' only when that factor is 0. Example: 90 with factor 4 becomes
                                ' 22.5.
                                If Nmoneda <> Mone.ToString Then
                                    Dim xFactcambioVmov As Double = xFactcambio
                                    If Nmoneda = Monex2.ToString Then
                                        xFactcambioVmov = xFactcambio2
                                    End If
                                    If xFactcambioVmov = 0 Then
                                        xFactcambioVmov = DevMonedaValorcambioInternaDBL(Nmoneda)
                                    End If
                                    Dim xpventaBSS As Double = xpventa
                                    ' A sale amount of zero is left unchanged and skips the
                                    ' division.
                                    If xpventaBSS <> 0 Then
                                        xpventa = My_Formati(xpventaBSS / xFactcambioVmov, decTot, 0)
                                    End If
                                    Dim xpcostoBSS As Double = xpcosto
                                    If xpcostoBSS > 0 Then
                                        xpcosto = My_Formati(xpcostoBSS / xFactcambioVmov, decTot, 0)
                                    End If
                                End If
                                'aqui factor de conversion de moneda
                                Dim xTipoprod As String = xDatProd(12)
                                Dim xagregar As Boolean = False
                                Dim xncntLinea As Integer = 0

                                Dim xCadenaProd As String = xCodigo & xTipoprod
                                ' Merging adds up quantity, sale amount and cost. Description,
                                ' department, type and measure keep the values from the first line
                                ' seen for the key.
                                If xListaProductosallmas.ContainsKey(xCadenaProd) Then
                                    With xListaProductosallmas(xCadenaProd)
                                        .NTotalSalidas += xcantidad
                                        .NPrecioVenta += xpventa
                                        .NPreciocosto += xpcosto
                                    End With
                                Else
                                    Dim xNprodS As New NProductoSeal With {.NCodigo = xCodigo, .NDescripcion = xProducto, .NDepartament = xDepartment, .NsubDepartament = xSubDepartment,
                                        .NTotalSalidas = xcantidad, .NPrecioVenta = xpventa, .NtipoProducto = xTipoprod, .Nmedida = xmedida, .NPreciocosto = xpcosto}
                                    xListaProductosallmas.Add(xCadenaProd, xNprodS)
                                End If

                            End If
                        Next
                    End If
                End If
                ReportPreparing.ProgresoBar(i)
            Next

            Dim xPCostoTotSalGeneral As Double = 0.0, xTotVenta As Double = 0.0, totalSalida As Double = 0.0, xPCostoTotSal As Double = 0.0, XTotalExisActuales As Double = 0.0, xtndepo As String = "", xcTot As Integer = 0
            ' The group accumulators (xTotVenta, totalSalida, XTotalExisActuales, xPCostoTotSal)
            ' restart at each group change. The General totals and xcItems run across the whole
            ' report, and xncnt counts processed entries so the last one can be detected.
            Dim xTotSalidasGeneral As Double, xTotVentaGeneral As Double, xTotExisGeneral As Double, xTotCostoActual As Double, xcItems As Integer, xncnt As Integer
            xcTot = xListaProductosallmas.Count
            ' With nothing to show, the progress window is closed and the grid is left untouched.
            If xcTot = 0 Then
                ReportPreparing.Terminar()
                Return False
            End If

            Me.Refresh()
            ReportPreparing.PreparaEntornoBar(xcTot, "Fase 2 de 2 - Incluyendo los datos")
            Dim UnTexto As String = "Departamento"
            If Nopciones = 2 Then
                UnTexto = "Sub Departamento"
            Else
                UnTexto = "Departamento"
            End If
            ' The grid is rebuilt from scratch with twelve columns, whose indexes match the
            ' positions used in every Rows.Add below.
            Lreports.Dbh.Columns.Clear()
            Lreports.Dbh.Rows.Clear()
            Lreports.Dbh.Columns.Add(0, "Codigo")
            Lreports.Dbh.Columns.Add(1, "Producto")
            Lreports.Dbh.Columns.Add(2, UnTexto)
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


            'Ordenar
            Dim xlstPrS As Object = (From xproducto In xListaProductosallmas.Values
                          Order By xproducto.NDepartament, xproducto.NDescripcion
                          Select xproducto).ToList
            ' Sub-department mode replaces the department ordering. Entries of the same group code
            ' are then consecutive, which the name cache and the group break below rely on.
            If Nopciones = 2 Then
                'Para ordenar por subdepartamento 
                xlstPrS = (From xproducto In xListaProductosallmas.Values
                          Order By xproducto.NsubDepartament, xproducto.NDescripcion
                          Select xproducto).ToList
            End If
            Dim xproductoRec As New NProductoSeal
            Dim xDepartamentanterior As Integer = 0, xNameDepartant As String = ""
            Dim xcantidadNeta As Double, xcostoUnitario As Double, xcostoExistencia As Double, xexistencia As Double
            Dim FuenteNegrita As New Font("Arial", 10, FontStyle.Bold)
            For Each xproductoRec In xlstPrS
                Dim xDeptnombre As String = ""
                Dim xDeptCode As Integer = xproductoRec.NDepartament
                Dim xSubDept As Integer = xproductoRec.NsubDepartament
                If Nopciones = 2 Then
                    xDeptCode = xSubDept
                End If
                ' Codes of 0 or below get no lookup and fall into the "Sin" group. The previous
                ' code and name are cached, so a run of entries in one group calls
                ' DevolverDepartayMarcaSTR only once.
                If xDeptCode > 0 Then
                    If xDeptCode = xDepartamentanterior Then
                        xDeptnombre = xNameDepartant
                    Else
                        xDepartamentanterior = xDeptCode
                        xDeptnombre = DevolverDepartayMarcaSTR(0, xDeptCode)
                        xNameDepartant = xDeptnombre
                    End If
                End If

                Dim XNacu As String = xDeptnombre
                Dim xcod As String = xproductoRec.NCodigo
                If XNacu = "" Then
                    XNacu = "Sin Departamentos"
                    If Nopciones = 2 Then XNacu = "Sin Sub-Departamentos"
                End If

                ' Service entries have no stock, so their existence is 0 and their cost comes from
                ' DevPcostoServicio. All other types use the Stock totals and DevPcostoProducto.
                If xproductoRec.NtipoProducto = DevTipoProdVendidoSTR(4) Or xproductoRec.NtipoProducto = DevTipoProdSTR(5) Then 'es servicio
                    xexistencia = 0
                    xcostoUnitario = DevPcostoServicio(xcod)
                Else
                    xexistencia = xStock.Get_ExistenceTotal(xcod)
                    xcostoUnitario = DevPcostoProducto(xcod)
                End If

                ' Current cost is converted with the internal rate for the target currency, not
                ' with the per-document factors used in the first pass.
                If Nmoneda <> Mone.ToString Then
                    Dim xFactcambioVmov As Double = DevMonedaValorcambioInternaDBL(Nmoneda)

                    xcostoUnitario = My_Formati(xcostoUnitario / xFactcambioVmov, decTot, 0)

                End If
                xcostoExistencia = xcostoUnitario * xexistencia


                ' Only the first entry writes the opening group header; later headers are written
                ' at group breaks.
                If xtndepo = "" And xncnt = 0 Then
                    xtndepo = XNacu
                    Lreports.Dbh.Rows.Add("", xtndepo, "", "", "", "", "", "")
                    ColorearUnaLinea(Lreports.Dbh, Lreports.Dbh.RowCount - 1, Color.LightBlue)
                    Lreports.Dbh.Item(1, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita
                End If

                ' Groups break on the displayed name, not on the code. On a change, the previous
                ' group's totals row is written, then a blank row and the new header, and the
                ' group accumulators restart at 0 before the current entry is added.
                If xtndepo <> XNacu Then
                    Lreports.Dbh.Rows.Add("", "Totales " & xtndepo, Nmoneda & " " & My_Formati(xTotVenta, decTot, 1), FormatearTotalesenCantidades(My_Formati(totalSalida, 3, 0)), "", My_Formati(xTotVenta, decTot, 1), FormatearTotalesenCantidades(My_Formati(XTotalExisActuales, 3, 0)), "", "", "", "", My_Formati(xPCostoTotSal, decTot, 1))
                    ColorearUnaLinea(Lreports.Dbh, Lreports.Dbh.RowCount - 1, Color.LightGray)
                    Lreports.Dbh.Item(1, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita
                    Lreports.Dbh.Item(2, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita
                    Lreports.Dbh.Item(3, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita
                    Lreports.Dbh.Item(5, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita
                    Lreports.Dbh.Item(6, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita

                    Lreports.Dbh.Rows.Add("", "", "", "", "", "", "", "", "", "")

                    xtndepo = XNacu

                    Lreports.Dbh.Rows.Add("", xtndepo, "", "", "", "", "", "")
                    ColorearUnaLinea(Lreports.Dbh, Lreports.Dbh.RowCount - 1, Color.LightBlue)
                    xTotVenta = 0.0
                    totalSalida = 0.0
                    XTotalExisActuales = 0.0
                    xPCostoTotSal = 0.0
                End If

                ' xcantidadAbs holds the absolute value of the signed net quantity.
                xcantidadNeta = xproductoRec.NTotalSalidas
                Dim xPCostoSalida As Double = CDbl(xproductoRec.NPreciocosto)
                Dim xcostofinalparaSalida As Double = 0
                Dim xcantidadAbs As Double = xcantidadNeta
                If xcantidadNeta < 0 Then xcantidadAbs = System.Math.Abs(xcantidadNeta)
                ' The unit cost of the outgoing quantity is total cost over the absolute net
                ' quantity. Example: net -3 with cost 30 gives 10. A net of 0 leaves it at 0 and
                ' avoids a division by zero.
                If xcantidadAbs > 0 Then
                    xcostofinalparaSalida = xPCostoSalida / xcantidadAbs
                End If
                xTotVenta += CDbl(xproductoRec.NPrecioVenta)
                totalSalida += xcantidadNeta
                XTotalExisActuales += xexistencia
                xPCostoTotSal += xPCostoSalida

                Dim xpuni As Double = 0
                ' The summed sale amount divided by the absolute net quantity gives the average
                ' unit price. Example: 45 over 3 gives 15.
                If xcantidadAbs > 0 Then xpuni = CDbl(xproductoRec.NPrecioVenta) / xcantidadAbs
                Lreports.Dbh.Rows.Add(xproductoRec.NCodigo, xproductoRec.NDescripcion, XNacu, _
                                      My_Formati(xcantidadNeta, DevFormatoUnidadINT(xproductoRec.Nmedida), 1), _
                                     My_Formati(xpuni, decTot, 1),
                                     My_Formati(CDbl(xproductoRec.NPrecioVenta), decTot, 1), _
                                     My_Formati(xexistencia, DevFormatoUnidadINT(xproductoRec.Nmedida), 1), _
                                     My_Formati(xcostoExistencia, decTot, 1), _
                                     xproductoRec.NtipoProducto, _
                                      xproductoRec.Nmedida, _
                                     My_Formati(xcostofinalparaSalida, decTot, 1), _
                                     My_Formati(xPCostoSalida, decTot, 1))
                xTotSalidasGeneral += xproductoRec.NTotalSalidas
                xTotVentaGeneral += CDbl(xproductoRec.NPrecioVenta)
                xTotExisGeneral += xexistencia
                xTotCostoActual += xcostoExistencia
                xPCostoTotSalGeneral += xPCostoSalida
                ' Only entries with a non-empty code count toward the item total.
                If xcod <> "" Then xcItems += 1
                ' The last entry closes its own group here, since no following entry exists to
                ' trigger the break above. This totals row comes after the entry's own line.
                If xncnt = xcTot - 1 Then

                    Lreports.Dbh.Rows.Add("", "Totales " & xtndepo, Nmoneda & " " & My_Formati(xTotVenta, decTot, 1), _
                                          FormatearTotalesenCantidades(My_Formati(totalSalida, 3, 0)),
                                          "", My_Formati(xTotVenta, decTot, 1), _
                                          FormatearTotalesenCantidades(My_Formati(XTotalExisActuales, 3, 0)), _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          My_Formati(xPCostoTotSal, decTot, 1))
                    ColorearUnaLinea(Lreports.Dbh, Lreports.Dbh.RowCount - 1, Color.LightGray)
                    Lreports.Dbh.Item(1, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita
                    Lreports.Dbh.Item(2, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita
                    Lreports.Dbh.Item(3, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita
                    Lreports.Dbh.Item(5, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita
                    Lreports.Dbh.Item(6, Lreports.Dbh.RowCount - 1).Style.Font = FuenteNegrita

                End If
                ReportPreparing.ProgresoBar(xncnt)
                xncnt += 1
            Next
            ' The summary labels show the whole-report totals gathered in the loop.
            Lreports.BorrarAqui()
            Lreports.lbl1.Text = "Total Items"
            Lreports.lbl2.Text = "Total Salidas"
            Lreports.lbl3.Text = "Total Ventas " & Nmoneda
            Lreports.lbl4.Text = "Total Exist. Actuales"
            Lreports.lbl5.Text = "Total Costo Actual " & Nmoneda
            Lreports.lbl6.Text = "Total Costos Salida " & Nmoneda
            Lreports.lblp1.Text = xcItems
            Lreports.lblp2.Text = FormatearTotalesenCantidades(My_Formati(xTotSalidasGeneral, 3, 0))
            Lreports.lblp3.Text = My_Formati(xTotVentaGeneral, decTot, 1)
            Lreports.lblp4.Text = FormatearTotalesenCantidades(My_Formati(xTotExisGeneral, 3, 0))
            Lreports.lblp5.Text = My_Formati(xTotCostoActual, decTot, 1)
            Lreports.lblp6.Text = My_Formati(xPCostoTotSalGeneral, decTot, 1)
            ReportPreparing.Terminar()
            If Lreports.Dbh.Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            ' The progress window is closed so it does not stay open after an error; the exception
            ' itself is not reported.
            ReportPreparing.Terminar()
        End Try
    End Function
End Class
