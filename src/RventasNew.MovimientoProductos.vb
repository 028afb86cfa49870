' Builds a report of product and service movements in a chosen currency from the invoices listed
' in the Db1 grid, and shows it in the Lreports grid with footer totals. Phase one walks each
' invoice row and gets its product lines from EncontrarProdutsEN as pipe-delimited text, one line
' per line break. It applies the invoice discount and exchange rate, then sums quantity, sales and
' cost per product in a dictionary. Phase two sorts those sums by description, adds department
' names, current stock and cost, and writes one grid row per product plus the footer figures.
' ReportPreparing shows progress in both phases and is closed with Terminar on every exit path.
Partial Public Class RventasNew
   Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region

#Region "Reportes"
#Region "Ventas"
    ''' <summary>
    ''' Returns True only when the report grid ends up with rows; it returns False when nothing was
    ''' gathered or when any exception is raised. Amounts are converted only when Nmoneda differs
    ''' from Mone.ToString.
    ''' </summary>
    Private Function Otr_ReportedeMovtoProdServ(ByVal Nmoneda As String) As Boolean
        Try

            ' Keyed by product code joined with field 12 of each line, so the same code with
            ' different field-12 values gets separate report rows.
            Dim mtProductoSal As New Dictionary(Of String, NProductoSeal)
            Dim mv_Stock As New Stock
            '+--------------
            ReportPreparing.PreparaEntornoBar(Db1.Rows.Count, "Fase 1 de 2 - Preparando los datos")
            ReportPreparing.Show()


            ' Each Db1 row is one invoice. Columns read are 0 reference, 1 type, 2 department, 5
            ' status, 29 courtesy or bonus marker, 30 and 31 exchange rates, and 33 discount
            ' percentage.
            For r As Integer = 0 To Db1.Rows.Count - 1
                Dim mNdepartamento As Integer = Val(Db1.Item(2, r).Value)
                Dim _NReffFactura As String = CStr(Db1.Item(0, r).Value)
                Dim _NtipoFactura As String = CStr(Db1.Item(1, r).Value)
                Dim _Ndescuento As Double = Db1.Item(33, r).Value

                Dim _NTasaDolar As Double = CDbl(Db1.Item(30, r).Value)
                Dim _NTasaOtramoneda As Double = CDbl(Db1.Item(31, r).Value)

                Dim NestatusF As String = CStr(Db1.Item(5, r).Value) 'Validamos que la factura no este anulada.
                Dim Nanulada As Boolean = False
                ' A voided invoice is not skipped here; the flag is passed to EncontrarProdutsEN,
                ' which decides what lines come back for it.
                If NestatusF.ToUpper = "ANULADO" Then
                    Nanulada = True
                End If
                ' Rows with a nonzero column 29 are left out entirely, though the progress bar
                ' still advances for them.
                If Val(Db1.Item(29, r).Value) = 0 Then 'Validamos que no haya sido cortesia o Bono

                    Dim mProductos As String = EncontrarProdutsEN("", mNdepartamento, _NtipoFactura, _NReffFactura, Nanulada)
                    Dim mSeparadorRegistro() As String = Split(mProductos, vbNewLine)


                    ' The loop stops at UBound - 1, so the piece after the last line break is
                    ' never read. A result with no line break gives UBound 0 and is skipped.
                    If UBound(mSeparadorRegistro) > 0 Then
                        For ne As Integer = 0 To UBound(mSeparadorRegistro) - 1

                            Dim mSeparador() As String = Split(mSeparadorRegistro(ne), "|")

                            ' Lines with six or fewer fields are ignored. Fields used are 1
                            ' quantity, 2 code, 3 description, 4 department, 8 price, 11 unit
                            ' cost, 12, 13 and 14 subdepartment.
                            If UBound(mSeparador) > 5 Then
                                Dim mCodProd As String = mSeparador(2)
                                Dim mDescp As String = mSeparador(3)
                                Dim mDepart As Integer = Val(mSeparador(4))
                                Dim mSubDepart As Integer = Val(mSeparador(14))
                                Dim mcantidad As Double = 0
                                ' A non-numeric quantity counts as 0. A negative quantity stays
                                ' signed for the totals, but its absolute value multiplies the
                                ' unit cost: quantity -2 with unit cost 5 gives cost 10.
                                If IsNumeric(mSeparador(1)) Then mcantidad = mSeparador(1)
                                Dim mpreciov As Double = CDbl(mSeparador(8))
                                Dim mCantidadParaElCalculo As Double = mcantidad
                                If mcantidad < 0 Then mCantidadParaElCalculo = Math.Abs(mcantidad)
                                Dim mCosto As Double = 0
                                If IsNumeric(mSeparador(11)) Then mCosto = CDbl(mSeparador(11)) * mCantidadParaElCalculo

                                ' The discount is a percentage of the price, rounded to decTot
                                ' decimals before it is subtracted: price 100 with discount 10
                                ' becomes 100 - 10 = 90.
                                If _Ndescuento > 0 Then
                                    Dim _ndescont As Double = mpreciov * _Ndescuento / 100
                                    _ndescont = My_Formati(_ndescont, decTot, 1)
                                    Dim _PrecioSindesc As Double = mpreciov - _ndescont
                                    mpreciov = _PrecioSindesc
                                End If 'Tomamos en cuenta el descuento 

                                Dim mTipoProd As String = mSeparador(13)

                                'Ahora modificamos los valores dependiendo de la moneda.
                                If Not Nmoneda = Mone.ToString Then
                                    ' Uses the invoice's own rate: column 30 by default, column 31
                                    ' when the target is Monex2, and the internal rate when the
                                    ' invoice rate is 0. For example, price 90 at rate 45 becomes
                                    ' 2.
                                    Dim Tasausada As Double = _NTasaDolar
                                    If Nmoneda = Monex2.ToString Then Tasausada = _NTasaOtramoneda
                                    If Tasausada = 0 Then Tasausada = DevMonedaValorcambioInternaDBL(Nmoneda)

                                    Dim ValorCambio As Double = mpreciov
                                    ' Zero amounts are left untouched, so no division is done for
                                    ' them.
                                    If Not ValorCambio = 0 Then
                                        mpreciov = My_Formati(ValorCambio / Tasausada, decTot)
                                    End If
                                    ValorCambio = mCosto
                                    If Not ValorCambio = 0 Then
                                        mCosto = My_Formati(ValorCambio / Tasausada, decTot)
                                    End If
                                End If


                                Dim mMedida As String = mSeparador(12)
                                'Buscamos el producto en el stock.
                                Dim agregarLinea As Boolean = False
                                Dim lafila As Integer = 0
                                Dim regprod As String = mCodProd & mMedida
                                ' Existing entries add to quantity, price and cost. Field 8 is
                                ' added as is, so NPrecioVenta is a sum that phase two divides by
                                ' quantity to get the average.
                                If mtProductoSal.ContainsKey(regprod) Then
                                    Dim rProd As NProductoSeal = mtProductoSal(regprod)
                                    rProd.NTotalSalidas += mcantidad
                                    rProd.NPrecioVenta += mpreciov
                                    rProd.NPreciocosto += mCosto
                                Else
                                    ' Field 12 goes into NtipoProducto and field 13 into Nmedida.
                                    ' Phase two uses NtipoProducto to tell services from stock
                                    ' items and Nmedida for the quantity format.
                                    Dim rProd As New NProductoSeal With {.NCodigo = mCodProd,
                                                                    .NDescripcion = mDescp,
                                                                    .NDepartament = mDepart,
                                                                    .NsubDepartament = mSubDepart,
                                                                    .NTotalSalidas = mcantidad,
                                                                    .NPrecioVenta = mpreciov,
                                                                    .NtipoProducto = mMedida,
                                                                    .Nmedida = mTipoProd,
                                                                    .NPreciocosto = mCosto}
                                    mtProductoSal.Add(regprod, rProd)
                                End If
                            End If
                        Next
                    End If
                End If
                ' Progress advances once per invoice row, matching the Db1.Rows.Count given to the
                ' bar for phase one.
                ReportPreparing.ProgresoBar(r)
            Next
            '+--------------

            Dim mtotCostoSalidas As Double = 0, mTotalVeR As Double = 0, mTotalSal As Double = 0, mTotalCosR As Double = 0, mTotalExis As Double = 0
            Dim mtotCantSalidas, mtotTotalVeR, mTotalexisR, mtototCostoxexisr As Double
            Dim mTotrenglones, mcontdireg As Integer
            Dim mempleadomayor As String = ""
            Dim mTotalotario As Integer = mtProductoSal.Count

            ' With nothing gathered, the grid is not touched and the dialog is closed before
            ' returning False.
            If mTotalotario = 0 Then
                ReportPreparing.Terminar()
                Return False
            End If

            Refresh()
            ReportPreparing.PreparaEntornoBar(mTotalotario, "Fase 2 de 2 - Incluyendo los datos")
            Dim Ntitdepartamento As String = "Departamento"
            ' Clearing columns and rows lets the report be rebuilt in the same grid. The twelve
            ' columns added below must keep the order of the values passed to Rows.Add.
            Lreports.Dbh.Columns.Clear()
            Lreports.Dbh.Rows.Clear()
            Lreports.Dbh.Columns.Add(0, "Codigo")
            Lreports.Dbh.Columns.Add(1, "Producto")
            Lreports.Dbh.Columns.Add(2, Ntitdepartamento)
            Lreports.Dbh.Columns.Add(3, "Salidas")
            Lreports.Dbh.Columns.Add(4, "P. Venta Uni. Promedio " & Nmoneda)
            Lreports.Dbh.Columns.Add(5, "Total Venta Promedio " & Nmoneda)
            Lreports.Dbh.Columns.Add(6, "Existencia actual")
            Lreports.Dbh.Columns.Add(7, "Total Costo Ext. actual " & Nmoneda)
            Lreports.Dbh.Columns.Add(8, "Tipo producto")
            Lreports.Dbh.Columns.Add(9, "Medida")
            Lreports.Dbh.Columns.Add(10, "Costo Uni. Salida " & Nmoneda)
            Lreports.Dbh.Columns.Add(11, "Total Costo Salida " & Nmoneda)
            '----------------------------------------------------
            Lreports.Dbh.Columns(1).Width = 300
            'Alineando las columnas numericas
            Lreports.Dbh.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Lreports.Dbh.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Lreports.Dbh.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Lreports.Dbh.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Lreports.Dbh.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Lreports.Dbh.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Lreports.Dbh.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            '----------------------------------------------------------------------
            Dim Listaproductos = (From xproducto In mtProductoSal.Values
                         Order By xproducto.NDescripcion).ToList

            Dim rproducto As New NProductoSeal
            Dim mdepartamentoAnt As Integer = 0
            Dim mNdepartamemto As String = ""
            For Each rproducto In Listaproductos
                'Obtnemos el nombre del Departamento y Subdepartamento creamos una nueva funcion para no cargar de informacion el devolver departamento
                Dim mNomBre As String = ""
                Dim mNdeptoAhora As Integer = rproducto.NDepartament
                ' Only the last looked-up department id and name are remembered. Ids of 0 or less
                ' get no lookup and show as Sin Departamentos.
                If mNdeptoAhora > 0 Then
                    If mNdeptoAhora = mdepartamentoAnt Then
                        mNomBre = mNdepartamemto
                    Else
                        mdepartamentoAnt = mNdeptoAhora
                        mNomBre = DevolverDepartayMarcaSTR(0, mNdeptoAhora)
                        mNdepartamemto = mNomBre
                    End If
                End If
                'Verificamos si es una producto vendido o de existencia.
                Dim mNombreDpto As String = mNomBre
                Dim mcod As String = rproducto.NCodigo
                If mNombreDpto = "" Then
                    mNombreDpto = "Sin Departamentos"
                End If
                Dim mExisteAct As Double
                Dim mPcosto As Double
                ' Items whose NtipoProducto matches the sold-product or service type have no
                ' stock, so their existence is 0 and their cost comes from DevPcostoServicio.
                ' Other items read total existence from Stock and cost from DevPcostoProducto.
                If rproducto.NtipoProducto = DevTipoProdVendidoSTR(4) Or rproducto.NtipoProducto = DevTipoProdSTR(5) Then ' Es un Producto Vendido y/o servicio
                    mExisteAct = 0 'Existencia.
                    mPcosto = DevPcostoServicio(mcod)
                Else ' inventario
                    mExisteAct = mv_Stock.Get_ExistenceTotal(mcod) 'Existencia.
                    mPcosto = DevPcostoProducto(mcod)
                End If
                ' Current stock cost is unit cost times existence, so it is 0 for sold products
                ' and services.
                Dim mTotalcosto As Double = mPcosto * mExisteAct

                'Ahora modificamos los valores dependiendo de la moneda.
                If Not Nmoneda = Mone.ToString Then
                    Dim Tasausada As Double = DevMonedaValorcambioInternaDBL(Nmoneda)
                    mPcosto = My_Formati(mPcosto / Tasausada, decTot)
                End If


                Dim mCantSalidas As Double = rproducto.NTotalSalidas
                Dim mTotalcostoSalidas As Double = rproducto.NPreciocosto
                Dim mCostoUniSalidas As Double = 0
                Dim mcantidadAbuscar As Double = mCantSalidas
                ' Averages use the absolute quantity and stay 0 when it is 0, which avoids
                ' dividing by zero. For example, total quantity -3 with summed cost 15 gives unit
                ' cost 5.
                If mCantSalidas < 0 Then mcantidadAbuscar = Math.Abs(mCantSalidas)
                If mcantidadAbuscar > 0 Then
                    mCostoUniSalidas = mTotalcostoSalidas / mcantidadAbuscar
                End If

                mTotalVeR += rproducto.NPrecioVenta
                mTotalSal += mCantSalidas
                mTotalExis += mExisteAct
                mTotalCosR += mTotalcostoSalidas
                Dim MPRomedioVenta As Double = 0
                ' The average unit price is the summed NPrecioVenta over the absolute quantity: 60
                ' over 3 gives 20.
                If mcantidadAbuscar > 0 Then MPRomedioVenta = rproducto.NPrecioVenta / mcantidadAbuscar
                ' Quantities use the decimals that DevFormatoUnidadINT gives for the item's
                ' Nmedida; money values use decTot.
                Lreports.Dbh.Rows.Add(mcod, rproducto.NDescripcion, mNombreDpto, My_Formati(mCantSalidas, DevFormatoUnidadINT(rproducto.Nmedida), 1), My_Formati(MPRomedioVenta, decTot, 1), My_Formati(rproducto.NPrecioVenta, decTot, 1), My_Formati(mExisteAct, DevFormatoUnidadINT(rproducto.Nmedida), 1), My_Formati(mTotalcosto, decTot, 1), rproducto.NtipoProducto, rproducto.Nmedida, My_Formati(mCostoUniSalidas, decTot, 1), My_Formati(mTotalcostoSalidas, decTot, 1))
                '----------
                mtotCantSalidas += rproducto.NTotalSalidas
                mtotTotalVeR += rproducto.NPrecioVenta
                mTotalexisR += mExisteAct
                mtototCostoxexisr += mTotalcosto
                mtotCostoSalidas += mTotalcostoSalidas
                ' The item count skips entries with an empty code.
                If Not mcod = "" Then mTotrenglones += 1
                ' The bar gets the 0-based index before the increment, so it runs from 0 to count
                ' - 1.
                ReportPreparing.ProgresoBar(mcontdireg)
                mcontdireg += 1
            Next

            'Pintamos la leyenda al pie.
            Lreports.BorrarAqui()
            Lreports.lbl1.Text = "Total Items"
            Lreports.lbl2.Text = "Total Salidas"
            Lreports.lbl3.Text = "Total Ventas " & Nmoneda
            Lreports.lbl4.Text = "Total Exist. Actuales"
            Lreports.lbl5.Text = "Total Costo Actual " & Nmoneda
            Lreports.lbl6.Text = "Total Costos Salida " & Nmoneda

            Lreports.lblp1.Text = mTotrenglones
            ' Quantity totals are rounded to 3 decimals and then passed through
            ' FormatearTotalesenCantidades; money totals use decTot.
            Lreports.lblp2.Text = FormatearTotalesenCantidades(My_Formati(mtotCantSalidas, 3))
            Lreports.lblp3.Text = My_Formati(mtotTotalVeR, decTot, 1)
            Lreports.lblp4.Text = FormatearTotalesenCantidades(My_Formati(mTotalexisR, 3))
            Lreports.lblp5.Text = My_Formati(mtototCostoxexisr, decTot, 1)
            Lreports.lblp6.Text = My_Formati(mtotCostoSalidas, decTot, 1)
            ReportPreparing.Terminar()
            If Lreports.Dbh.Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' Any failure closes the progress dialog. Exit Function then leaves the result at
            ' False, the default value for a Boolean function.
            ReportPreparing.Terminar()
            Exit Function
        End Try
    End Function
#End Region
#End Region
End Class
