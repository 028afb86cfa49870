' Builds two per-date report grids on Lreports.Dbh from the rows already loaded in Db1, and reads
' sale lines from the docventas table into pipe-delimited text. Both report builders follow the
' same path. They clear and redefine the Lreports grid, sort Db1 by column 0, and walk it while
' adding amounts to running totals by document type in column 1. Each time the next row's column 0
' differs, or the last row is reached, they write one grid row and reset the totals. Each builder
' then calls its Suma helper, which adds up the grid columns into the Lreports labels.
Imports System.ComponentModel
Imports System.Text
Imports Restaurant.ModMain

Partial Public Class RventasNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every path returns an empty string, and Nmoneda is not read.
    ''' </summary>
    Private Function Print_GetRepMediosPagosTotSTR(Nmoneda As String) As String
        Try

            Return ""
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Returns one line per matching docventas row, each starting with DataLoca. It returns an
    ''' empty string when the connection fails, when no rows match, or when any exception is raised.
    ''' It uses the shared CoN, MyCommand, MyAdapter and MyData, so it must not overlap with other
    ''' code using them.
    ''' </summary>
    Private Function EncontrarProdutsEN(DataLoca As String, Nfile As String, Ante As String, Ndate As String, Estaaunalado As Boolean) As String
        Dim MiStr2 As New StringBuilder
        Dim V() As String
        Dim xCant As Double
        Dim xCode As String
        Dim Xdetals As String
        Dim xPrice As Double
        Dim xIvaid As Integer
        Dim xMeds As Integer
        Dim xDepa As Integer
        Dim Xsdep As Integer
        Dim xCost As Double
        Dim XCCe As Integer
        Dim xFre As Byte
        Dim xdcto2 As Double

        MiStr2.Length = 0

        ' ConectaLe opens CoN. It is closed again with CN_Close on both the success path and the
        ' exception path.
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return ""

        ' The byte from Ante is used twice: as the dv_freenow filter in the query and, below, to
        ' choose the sign of quantities and totals.
        xFre = DevTipoDocumentoSoloPagosByte(Ante)

        MyData = New DataTable
        MyCommand.Connection = CoN
        ' Nfile passes through Val, so non-numeric text becomes order 0. Only the date is sent as
        ' a parameter.
        MyCommand.CommandText = "select dv_qty,dv_code,dv_details,dv_priceunit,dv_taxid,dv_taxvalue,dv_medida,dv_iddeparta,dv_idsupdep,dv_costo,dv_dctos,dv_cce from docventas " &
                                "where dv_idpedido=" & Val(Nfile) & " and dv_freenow=" & xFre & " and dv_dateseals=@dateseals"
        ' MyCommand is shared, so any parameters left from an earlier use are cleared before
        ' adding @dateseals.
        MyCommand.Parameters.Clear()
        MyCommand.Parameters.AddWithValue("@dateseals", FechaFormatedYMD(Ndate))
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            Dim Mistr As String = ""
            Dim Conta As Integer = 0

            If MyData.Rows.Count > 0 Then
                Dim f2 As Integer
                For f2 = 0 To MyData.Rows.Count - 1
                    ' V is rebuilt for each row. Its slots are filled by index and read back in a
                    ' fixed order when the output line is built.
                    V = New String(14) {}

                    xCant = Reemplazardecimales(MyData.Rows(f2)("dv_qty").ToString)
                    V(0) = xCant

                    xCode = MyData.Rows(f2)("dv_code").ToString
                    V(1) = xCode

                    Xdetals = MyData.Rows(f2)("dv_details").ToString
                    V(2) = Xdetals

                    xPrice = Reemplazardecimales(MyData.Rows(f2)("dv_priceunit").ToString)
                    xdcto2 = Reemplazardecimales(MyData.Rows(f2)("dv_dctos").ToString)
                    ' The discount is a percentage of the unit price. For example, price 10 with
                    ' dv_dctos 15 gives a discount of 1.5 and a net unit price of 8.5. With
                    ' quantity 2, the line total before tax is 17, rounded by My_Formati to
                    ' decTot.
                    Dim Nvadcto2 As Double = xPrice * xdcto2 / 100
                    Dim subtota2 As Double = xPrice - Nvadcto2
                    Dim subventa2 As Double = My_Formati(subtota2 * xCant, decTot, 0)
                    V(3) = My_Formati(xPrice, decTot, 1)
                    V(4) = My_Formati(subventa2, decTot, 1)


                    xIvaid = Val(MyData.Rows(f2)("dv_taxid").ToString)
                    xMeds = Val(MyData.Rows(f2)("dv_medida").ToString)
                    xDepa = Val(MyData.Rows(f2)("dv_iddeparta").ToString)
                    Xsdep = Val(MyData.Rows(f2)("dv_idsupdep").ToString)

                    V(5) = DevTaxNameSTR(xIvaid)
                    ' The current rate for the tax name is the fallback. When the row's stored
                    ' dv_taxvalue is numeric, it replaces that rate.
                    Dim xIvaNval As Double = DevTaxNowValorDbl(V(5))
                    If IsNumeric(Reemplazardecimales(MyData.Rows(f2)("dv_taxvalue").ToString)) Then
                        xIvaNval = Reemplazardecimales(MyData.Rows(f2)("dv_taxvalue").ToString)
                    End If
                    V(6) = DevUniMedidaStr(xMeds)

                    V(8) = xDepa
                    V(13) = Xsdep

                    xCost = Reemplazardecimales(MyData.Rows(f2)("dv_costo").ToString)
                    V(11) = My_Formati(xCost, decTot, 1)

                    XCCe = Val(MyData.Rows(f2)("dv_cce").ToString)
                    V(12) = DevTipoProdVendidoSTR(XCCe)

                    ' Siga is the sign put in front of the quantity and the line total. It is "-"
                    ' when xFre is 1. Estaaunalado reverses this: "-" when xFre is not 1, and
                    ' empty when it is.
                    Dim Siga As String = ""
                    If xFre = 1 Then Siga = "-"
                    If Estaaunalado = True Then
                        Siga = "-"
                        If xFre = 1 Then Siga = ""
                    End If

                    Dim xnIV As Double = 0
                    ' The tax amount is the line total times the rate divided by 100. For example,
                    ' 17 at rate 16 gives 2.72.
                    xnIV = My_Formati(V(4) * Format(xIvaNval, "00.00") / 100, decTot, 0)
                    ' Fields, in order: quantity, code, details, department, unit price, discount
                    ' %, net unit price, line total, tax rate, tax amount, cost, sold-product
                    ' type, unit of measure, sub-department. Each line ends with a trailing pipe
                    ' and CRLF.
                    MiStr2.Append(DataLoca & "| " & Siga & V(0) & "|" & V(1) & "|" & V(2) & "|" & V(8) & "|" & V(3) & "|" & My_Formati(xdcto2, decTot, 1) & "|" & My_Formati(subtota2, decTot, 1) & "|" & Siga & V(4) & "|" & My_Formati(xIvaNval, decTot, 1) & "|" & My_Formati(xnIV, decTot, 1) & "|" & V(11) & "|" & V(12) & "|" & V(6) & "|" & V(13) & "|" & vbCrLf)
                    Conta += 1
                Next
            End If
            CN_Close(CoN)
            ' MyData is shared, so its rows are cleared after use.
            MyData.Rows.Clear()

            ' Conta counts the rows written. Zero rows return an empty string instead of an empty
            ' builder.
            If Conta > 0 Then
                Return MiStr2.ToString
            End If

            Return ""

        Catch ex As Exception
            CN_Close(CoN)
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Per-date profit report. It returns False if any Db1 cell cannot be converted or compared,
    ''' and the grid may then be left partly filled.
    ''' </summary>
    Friend Function Otr_ReportedeUtilidad(Nmoneda As String) As Boolean

        Lreports.Dbh.Columns.Clear()
        Lreports.Dbh.Rows.Clear()
        Lreports.lblmor.Text = ""

        Lreports.Dbh.Columns.Add(0, "Fecha")
        Lreports.Dbh.Columns.Add(1, "Total Ventas Brutas " & Nmoneda)
        Lreports.Dbh.Columns.Add(2, "Total Costos " & Nmoneda)
        Lreports.Dbh.Columns.Add(3, "Total Impuestos " & Nmoneda)
        Lreports.Dbh.Columns.Add(4, "Total Recargos " & Nmoneda)
        Lreports.Dbh.Columns.Add(5, "Total Utilidad " & Nmoneda)

        Lreports.Dbh.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Dim DateFor As String = "dd/MM/yyyy"
        ' The Fecha column uses month-first format when EF_fechas accepts the main form's
        ' LblFecaja text, and day-first otherwise.
        If EF_fechas(main.LblFecaja.Text) = True Then
            DateFor = "MM/dd/yyyy"
        End If

        Lreports.Dbh.Columns(0).DefaultCellStyle.Format = DateFor


        Try

            Dim xT_ventasFact As Double = 0
            Dim xT_ventasNotas As Double = 0
            Dim xT_devcre As Double = 0

            Dim xT_ivaTotaN As Double = 0
            Dim xT_ivaTotaF As Double = 0
            Dim xT_ivaTotaD As Double = 0

            Dim xDs As Integer
            Dim xFrom As String = ""
            Dim xAter As String = ""

            Dim fck As Boolean

            ' Grouping only compares each row with the next one. Sorting by column 0 puts equal
            ' values side by side, so each date produces a single grid row.
            Db1.Sort(Db1.Columns(0), ListSortDirection.Ascending)

            For xDs = 0 To Db1.Rows.Count - 1

                fck = False
                If xAter = "" Then
                    xAter = Db1.Item(0, xDs).Value
                End If

                ' Columns 11 to 15 give the products value, 16 and 17 give tax, 22 goes into the
                ' Recargos total, and 18 goes into the Costos total.
                Dim xValorProd As Double = (CDbl(Db1.Item(11, xDs).Value) + CDbl(Db1.Item(12, xDs).Value) + CDbl(Db1.Item(13, xDs).Value) + CDbl(Db1.Item(14, xDs).Value) + CDbl(Db1.Item(15, xDs).Value))
                Dim xValorIVaN As Double = (CDbl(Db1.Item(16, xDs).Value) + CDbl(Db1.Item(17, xDs).Value))
                Dim xValorIvaX As Double = Db1.Item(22, xDs).Value
                Dim xValRecargo As Double = Db1.Item(18, xDs).Value
                Dim xVinsertdata As Boolean = False

                ' Lookahead: xVinsertdata is True when the next row has the same column-0 value as
                ' the current group, so the group stays open. On the last row it stays False,
                ' which forces the final group to be written.
                If Db1.Rows.Count - 1 > xDs Then
                    xFrom = Db1.Item(0, xDs + 1).Value
                    If xAter = xFrom Then
                        xVinsertdata = True
                    Else
                        xVinsertdata = False
                        xAter = xFrom
                    End If
                Else
                    xFrom = Db1.Item(0, xDs).Value
                End If

                ' Only FCT, NTE and NCD rows change the totals; other types are ignored. NTE takes
                ' its sales amount from column 8, not from columns 11 to 15.
                If Db1.Item(1, xDs).Value = "FCT" Then
                    xT_ventasFact += xValorProd
                    xT_ivaTotaF += xValRecargo
                    xT_ivaTotaN += xValorIVaN
                    xT_ivaTotaD += xValorIvaX

                End If
                If Db1.Item(1, xDs).Value = "NTE" Then
                    xT_ventasNotas += Db1.Item(8, xDs).Value
                    xT_ivaTotaF += xValRecargo
                End If
                ' For NCD, absolute values are subtracted, so a credit note lowers the totals
                ' whether its stored amounts are positive or negative.
                If Db1.Item(1, xDs).Value = "NCD" Then
                    xT_devcre += Math.Abs(xValorProd)
                    xT_ivaTotaF -= Math.Abs(xValRecargo)
                    xT_ivaTotaN -= Math.Abs(xValorIVaN)
                    xT_ivaTotaD -= Math.Abs(xValorIvaX)
                End If

                If xVinsertdata = False Then
                    fck = True
                End If
                If fck = True Then
                    ' Example: on one date, FCT 100, NTE 50 and NCD 20 give gross sales of 130. If
                    ' column-18 amounts add up to 30, the utility column shows 130 - 30 = 100.
                    Dim xtotindex As Double = xT_ventasFact + xT_ventasNotas - xT_devcre
                    Lreports.Dbh.Rows.Add(Db1.Item(0, xDs).Value, My_Formati(xtotindex, decTot, 1), My_Formati(xT_ivaTotaF, decTot, 1), My_Formati(xT_ivaTotaN, decTot, 1), My_Formati(xT_ivaTotaD, decTot, 1), My_Formati(xtotindex - xT_ivaTotaF, decTot, 1))
                    xT_ventasFact = 0
                    xT_ventasNotas = 0
                    xT_devcre = 0

                    ' All six accumulators are reset after each flush, so the next date starts
                    ' from zero.
                    xT_ivaTotaF = 0
                    xT_ivaTotaN = 0

                    xT_ivaTotaD = 0

                End If

            Next

            ' Totals are calculated from the formatted grid cells, not from the accumulators.
            SumaReporteUtilidades(Nmoneda)

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Adds up grid columns 1 to 5 into the five labels, skipping any cell that IsNumeric rejects.
    ''' An empty grid exits before BorrarAqui, so the labels are left as they were.
    ''' </summary>
    Private Sub SumaReporteUtilidades(Nmoneda As String)
        If Lreports.Dbh.RowCount = 0 Then Exit Sub

        Dim f As Integer
        Dim ToTiVa() As Double = New Double(6) {}
        Lreports.BorrarAqui()
        For f = 0 To Lreports.Dbh.Rows.Count - 1
            If IsNumeric(Lreports.Dbh.Item(1, f).Value) Then
                ToTiVa(0) += Lreports.Dbh.Item(1, f).Value
            End If
            If IsNumeric(Lreports.Dbh.Item(2, f).Value) Then
                ToTiVa(1) += Lreports.Dbh.Item(2, f).Value
            End If
            If IsNumeric(Lreports.Dbh.Item(3, f).Value) Then
                ToTiVa(2) += Lreports.Dbh.Item(3, f).Value
            End If
            If IsNumeric(Lreports.Dbh.Item(4, f).Value) Then
                ToTiVa(3) += Lreports.Dbh.Item(4, f).Value
            End If
            If IsNumeric(Lreports.Dbh.Item(5, f).Value) Then
                ToTiVa(4) += Lreports.Dbh.Item(5, f).Value
            End If
        Next
        Lreports.lbl1.Text = "Total Venta Brutas " & Nmoneda
        Lreports.lbl2.Text = "Total Costos " & Nmoneda
        Lreports.lbl3.Text = "Total Impuestos " & Nmoneda
        Lreports.lbl4.Text = "Total Recargos " & Nmoneda
        Lreports.lbl5.Text = "Total Utilidad " & Nmoneda
        Lreports.lblp1.Text = My_Formati(ToTiVa(0), decTot, 1)
        Lreports.lblp2.Text = My_Formati(ToTiVa(1), decTot, 1)
        Lreports.lblp3.Text = My_Formati(ToTiVa(2), decTot, 1)
        Lreports.lblp4.Text = My_Formati(ToTiVa(3), decTot, 1)
        Lreports.lblp5.Text = My_Formati(ToTiVa(4), decTot, 1)
    End Sub
    ''' <summary>
    ''' Per-date sales and income report. It groups rows the same way as the profit report, but also
    ''' adds COB and PAG rows from column 8 into Otros Ingresos.
    ''' </summary>
    Friend Function Otr_ReporteVentaseIngresos(Nmoneda As String) As Boolean

        Lreports.Dbh.Columns.Clear()
        Lreports.Dbh.Rows.Clear()
        Lreports.lblmor.Text = ""

        Lreports.Dbh.Columns.Add(0, "Fecha")
        Lreports.Dbh.Columns.Add(1, "Ventas Brutas Facturas " & Nmoneda)
        Lreports.Dbh.Columns.Add(2, "Ventas con Notas Entrega  " & Nmoneda)
        Lreports.Dbh.Columns.Add(3, "Devoluciones Brutas N.Crédito " & Nmoneda)
        Lreports.Dbh.Columns.Add(4, "Total Saldo de Ventas " & Nmoneda)
        Lreports.Dbh.Columns.Add(5, "Otros Ingresos " & Nmoneda)
        Lreports.Dbh.Columns.Add(6, "Total Saldo Venta + Ingresos " & Nmoneda)

        Lreports.Dbh.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Dim DateFor As String = "dd/MM/yyyy"
        If EF_fechas(main.LblFecaja.Text) = True Then
            DateFor = "MM/dd/yyyy"
        End If

        Lreports.Dbh.Columns(0).DefaultCellStyle.Format = DateFor

        Try

            Dim xT_ventasFact As Double = 0
            Dim xT_ventasNotas As Double = 0
            Dim xT_devcre As Double = 0
            Dim xT_ingresos As Double = 0

            Dim xDs As Integer
            Dim xFrom As String = ""
            Dim xAter As String = ""

            Dim fck As Boolean

            ' Sorting keeps same-date rows together, which the lookahead below depends on to
            ' produce one row per date.
            Db1.Sort(Db1.Columns(0), ListSortDirection.Ascending)

            For xDs = 0 To Db1.Rows.Count - 1

                fck = False
                If xAter = "" Then
                    xAter = Db1.Item(0, xDs).Value
                End If

                Dim xValorProd As Double = (CDbl(Db1.Item(11, xDs).Value) + CDbl(Db1.Item(12, xDs).Value) + CDbl(Db1.Item(13, xDs).Value) + CDbl(Db1.Item(14, xDs).Value) + CDbl(Db1.Item(15, xDs).Value))
                Dim xVinsertdata As Boolean = False

                If Db1.Rows.Count - 1 > xDs Then
                    xFrom = Db1.Item(0, xDs + 1).Value
                    If xAter = xFrom Then
                        xVinsertdata = True
                    Else
                        xVinsertdata = False
                        xAter = xFrom
                    End If
                Else
                    xFrom = Db1.Item(0, xDs).Value
                End If

                If Db1.Item(1, xDs).Value = "FCT" Then
                    xT_ventasFact += xValorProd
                End If
                ' NTE and COB/PAG overwrite xValorProd with column 8 before adding it, so columns
                ' 11 to 15 are used only for FCT and NCD.
                If Db1.Item(1, xDs).Value = "NTE" Then
                    xValorProd = Db1.Item(8, xDs).Value
                    xT_ventasNotas += xValorProd
                End If
                ' Credit notes are added as absolute values and subtracted later in xtotindex,
                ' whatever their stored sign.
                If Db1.Item(1, xDs).Value = "NCD" Then
                    xT_devcre += Math.Abs(xValorProd)
                End If

                If Db1.Item(1, xDs).Value = "COB" Or Db1.Item(1, xDs).Value = "PAG" Then
                    xValorProd = Db1.Item(8, xDs).Value
                    xT_ingresos += xValorProd
                End If


                If xVinsertdata = False Then
                    fck = True
                End If
                If fck = True Then
                    ' Example: FCT 100, NTE 50, NCD 20 and COB 30 give a sales balance of 130 and
                    ' a sales-plus-income total of 160.
                    Dim xtotindex As Double = xT_ventasFact + xT_ventasNotas - xT_devcre
                    Lreports.Dbh.Rows.Add(Db1.Item(0, xDs).Value, My_Formati(xT_ventasFact, decTot, 1), My_Formati(xT_ventasNotas, decTot, 1), My_Formati(xT_devcre, decTot, 1), My_Formati(xtotindex, decTot, 1), My_Formati(xT_ingresos, decTot, 1), My_Formati(xT_ingresos + xtotindex, decTot, 1))
                    xT_ventasFact = 0
                    xT_ventasNotas = 0
                    xT_devcre = 0
                    ' All four totals are reset after each date row is written.
                    xT_ingresos = 0
                End If

            Next

            SumaReporteVentasIngresos(Nmoneda)

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Same as SumaReporteUtilidades but over six columns (1 to 6), with labels for the sales and
    ''' income report. Slots 0 to 5 of ToTiVa are filled.
    ''' </summary>
    Private Sub SumaReporteVentasIngresos(Nmoneda As String)
        If Lreports.Dbh.RowCount = 0 Then Exit Sub

        Dim f As Integer
        Dim ToTiVa() As Double = New Double(7) {}
        Lreports.BorrarAqui()
        For f = 0 To Lreports.Dbh.Rows.Count - 1
            If IsNumeric(Lreports.Dbh.Item(1, f).Value) Then
                ToTiVa(0) += Lreports.Dbh.Item(1, f).Value
            End If
            If IsNumeric(Lreports.Dbh.Item(2, f).Value) Then
                ToTiVa(1) += Lreports.Dbh.Item(2, f).Value
            End If
            If IsNumeric(Lreports.Dbh.Item(3, f).Value) Then
                ToTiVa(2) += Lreports.Dbh.Item(3, f).Value
            End If
            If IsNumeric(Lreports.Dbh.Item(4, f).Value) Then
                ToTiVa(3) += Lreports.Dbh.Item(4, f).Value
            End If
            If IsNumeric(Lreports.Dbh.Item(5, f).Value) Then
                ToTiVa(4) += Lreports.Dbh.Item(5, f).Value
            End If
            If IsNumeric(Lreports.Dbh.Item(6, f).Value) Then
                ToTiVa(5) += Lreports.Dbh.Item(6, f).Value
            End If
        Next
        Lreports.lbl1.Text = "Total Venta Facturas " & Nmoneda
        Lreports.lbl2.Text = "Total Venta N.Entrega " & Nmoneda
        Lreports.lbl3.Text = "Total Devoluciones " & Nmoneda
        Lreports.lbl4.Text = "Total Saldo Ventas " & Nmoneda
        Lreports.lbl5.Text = "Total Otros Ingresos " & Nmoneda
        Lreports.lbl6.Text = "Tot Saldo Ventas+Ingresos " & Nmoneda
        Lreports.lblp1.Text = My_Formati(ToTiVa(0), decTot, 1)
        Lreports.lblp2.Text = My_Formati(ToTiVa(1), decTot, 1)
        Lreports.lblp3.Text = My_Formati(ToTiVa(2), decTot, 1)
        Lreports.lblp4.Text = My_Formati(ToTiVa(3), decTot, 1)
        Lreports.lblp5.Text = My_Formati(ToTiVa(4), decTot, 1)
        Lreports.lblp6.Text = My_Formati(ToTiVa(5), decTot, 1)
    End Sub

End Class
