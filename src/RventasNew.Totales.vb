' Totals the rows of the Db1 sales grid by the document type in column 1 and writes the results
' into two banks of title/value labels; grid handlers track the selected row and open it. Sumar_R1
' blanks every label through LocalClear, then walks each row once. For each row it rewrites
' non-numeric amount cells to 0, adds the row into per-type accumulators and tints the row by
' type. After the loop it formats the accumulators with My_Formati. Some later labels are computed
' by parsing earlier label texts back, so the assignment order matters. The handlers store the
' current row index in Slrow1 and call Proceder on double-click or Enter.
Imports Restaurant.ModMain

Partial Public Class RventasNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes every summary label from the current contents of Db1. It writes 0 back into the
    ''' grid for non-numeric cells it relies on, and it recolours rows as a side effect.
    ''' </summary>
    Sub Sumar_R1()
        Try
            ' Blanks every label first. A failure partway through leaves only the labels set
            ' before it, and the Catch below shows the error message.
            LocalClear()
            Dim i As Integer
            Dim t0 As Double = 0, t1 As Double = 0, t2 As Double = 0, t3 As Double = 0
            ' Slots 0 to 5 hold the per-rate sums of columns 15, 11, 12, 13, 14 and 32. v44 is for
            ' FCT rows, vndb44 for NDB rows and vn44 for NCD rows. Slot 6 is never used.
            Dim v44(6) As Double
            Dim vn44(6) As Double
            Dim vndb44(6) As Double
            Dim tsub As Double = 0, tsubM As Double = 0, Servtot As Double = 0, descuentosOE As Double = 0
            ' PropinasG counts COB and PAG rows together. Both LblCampo5.Tag and LblCampo6.Tag
            ' later receive this same combined count.
            Dim NumDocM As Integer = 0, NumDocNE As Integer = 0, PropinasG As Integer = 0, NumDocAdm As Integer = 0, CounsCDesc As Integer = 0, IGTFTot As Integer = 0
            Dim PropinasA As Double = 0, PropinasB As Double = 0, PropinasM As Double = 0, PropinasBs As Double = 0, descuentos As Double = 0, Numdoctot As Double = 0, Tot100P As Double = 0, Docxcrcont As Double = 0, Docxcrcre As Double = 0 _
                , TotIvaPais As Double = 0, TotCostSal As Double = 0, TotRet As Double = 0, TotRetB As Double = 0, TotDebe1 As Double = 0
            Dim t9, t10, t12, t13 As Double
            Dim ValDb1 As String, IGTFTotM As Double, bandera As Integer

            ' On an empty grid the loop body never runs, so every value label shows a formatted
            ' zero.
            For i = 0 To Db1.Rows.Count - 1
                ' These checks write 0 into the grid cell itself, so later CDbl calls on columns
                ' 8, 18, 15, 11 to 14, 22, 32, 35 and 36 cannot fail on text. Columns 19, 21, 23,
                ' 24 and 34 are not normalized, which is why they are tested with IsNumeric where
                ' they are summed.
                If Not IsNumeric(Db1.Item(8, i).Value) Then
                    Db1.Item(8, i).Value = 0
                End If
                If Not IsNumeric(Db1.Item(18, i).Value) Then
                    Db1.Item(18, i).Value = 0
                End If
                Dim TotalDoc As Double = Db1.Item(8, i).Value
                Dim TotalDocBS As Double = Db1.Item(18, i).Value
                If Not IsNumeric(Db1.Item(15, i).Value) Then
                    Db1.Item(15, i).Value = 0
                End If

                If Not IsNumeric(Db1.Item(11, i).Value) Then
                    Db1.Item(11, i).Value = 0
                End If

                If Not IsNumeric(Db1.Item(12, i).Value) Then
                    Db1.Item(12, i).Value = 0
                End If

                If Not IsNumeric(Db1.Item(13, i).Value) Then
                    Db1.Item(13, i).Value = 0
                End If

                If Not IsNumeric(Db1.Item(14, i).Value) Then
                    Db1.Item(14, i).Value = 0
                End If
                If Not IsNumeric(Db1.Item(22, i).Value) Then
                    Db1.Item(22, i).Value = 0
                End If
                If Not IsNumeric(Db1.Item(32, i).Value) Then
                    Db1.Item(32, i).Value = 0
                End If
                If Not IsNumeric(Db1.Item(35, i).Value) Then
                    Db1.Item(35, i).Value = 0
                End If
                If Not IsNumeric(Db1.Item(36, i).Value) Then
                    Db1.Item(36, i).Value = 0
                End If

                ' Each type test below is a separate If, not an ElseIf. A row is matched against
                ' every code, but in practice only one can match.
                If Db1.Item(1, i).Value = "FCT" Then
                    Dim tmp As Double = 0, temp As Double = 0
                    tmp = Db1.Item(15, i).Value
                    v44(0) += tmp
                    temp += tmp
                    tmp = Db1.Item(11, i).Value
                    v44(1) += tmp
                    temp += tmp
                    tmp = Db1.Item(12, i).Value
                    v44(2) += tmp
                    temp += tmp
                    tmp = Db1.Item(13, i).Value
                    v44(3) += tmp
                    temp += tmp
                    tmp = Db1.Item(14, i).Value
                    v44(4) += tmp
                    temp += tmp
                    tmp = Db1.Item(32, i).Value
                    v44(5) += tmp
                    temp += tmp
                    ' t1 is the gross total of this row across the six rate columns. With 100 in
                    ' column 15 and 200 in column 11, t1 grows by 300.
                    t1 += temp
                    NumDocM += 1
                    If Db1.Item(7, i).Value = "CONTADO" Then
                        PropinasA += TotalDoc
                    Else
                        PropinasB += TotalDoc
                    End If
                    ' A value of 1 in column 29 moves the row's column 8 total into Docxcrcont and
                    ' greys the row. Any other value adds column 18 to TotIvaPais instead.
                    If Val(Db1.Item(29, i).Value) = 1 Then
                        Docxcrcont += TotalDoc
                        Call ColorearUnaLinea(Db1, i, Color.LightGray)
                    Else
                        TotIvaPais += TotalDocBS
                    End If
                    'Taquilla
                    If CDbl(Db1.Item(35, i).Value) > 0 Then
                        IGTFTot += 1
                        IGTFTotM += CDbl(Db1.Item(35, i).Value)
                    End If
                    If IsNumeric(Db1.Item(22, i).Value) Then
                        descuentos += CDbl(Db1.Item(22, i).Value)
                    End If
                End If


                If Db1.Item(1, i).Value = "NDB" Then
                    Dim tmp As Double = 0, temp As Double = 0
                    tmp = Db1.Item(15, i).Value
                    vndb44(0) += tmp
                    temp += tmp
                    tmp = Db1.Item(11, i).Value
                    vndb44(1) += tmp
                    temp += tmp
                    tmp = Db1.Item(12, i).Value
                    vndb44(2) += tmp
                    temp += tmp
                    tmp = Db1.Item(13, i).Value
                    vndb44(3) += tmp
                    temp += tmp
                    tmp = Db1.Item(14, i).Value
                    vndb44(4) += tmp
                    temp += tmp
                    tmp = Db1.Item(32, i).Value
                    vndb44(5) += tmp
                    temp += tmp
                    t2 += temp
                    NumDocM += 1
                    'Taquilla
                    If CDbl(Db1.Item(35, i).Value) > 0 Then
                        IGTFTot += 1
                        IGTFTotM += CDbl(Db1.Item(35, i).Value)
                    End If
                    If IsNumeric(Db1.Item(22, i).Value) Then
                        descuentos += CDbl(Db1.Item(22, i).Value)
                    End If
                End If

                If Db1.Item(1, i).Value = "NCD" Then
                    Dim tmp As Double = 0, temp As Double = 0
                    ' Credit notes are taken as absolute values, so a stored -50 or 50 both add
                    ' 50. The subtraction happens later, when vn44 is taken away in the lte label
                    ' formulas and t3 in t13.
                    tmp = Math.Abs(CDbl(Db1.Item(15, i).Value))
                    vn44(0) += tmp
                    temp += tmp
                    tmp = Math.Abs(CDbl(Db1.Item(11, i).Value))
                    vn44(1) += tmp
                    temp += tmp
                    tmp = Math.Abs(CDbl(Db1.Item(12, i).Value))
                    vn44(2) += tmp
                    temp += tmp
                    tmp = Math.Abs(CDbl(Db1.Item(13, i).Value))
                    vn44(3) += tmp
                    temp += tmp
                    tmp = Math.Abs(CDbl(Db1.Item(14, i).Value))
                    vn44(4) += tmp
                    temp += tmp
                    tmp = Math.Abs(CDbl(Db1.Item(32, i).Value))
                    vn44(5) += tmp
                    temp += tmp
                    t3 += temp
                    NumDocM += 1
                    Call ColorearUnaLinea(Db1, i, Color.LightPink)
                    ' Unlike FCT and NTE, an NCD row adds its column 18 amount to TotIvaPais
                    ' whatever column 29 holds.
                    TotIvaPais += TotalDocBS

                    'Taquilla
                    tmp = Math.Abs(CDbl(Db1.Item(35, i).Value))
                    If tmp > 0 Then
                        IGTFTot -= 1
                        IGTFTotM -= tmp
                    End If

                    If IsNumeric(Db1.Item(22, i).Value) Then
                        descuentos += CDbl(Db1.Item(22, i).Value)
                    End If
                End If

                If Db1.Item(1, i).Value = "NTE" Then
                    ' NTE rows add their column 8 total net of the column 22 discount. For
                    ' example, 120 with a 20 discount adds 100 to t0. CDbl is safe here because
                    ' column 22 was normalized above.
                    t0 += TotalDoc - CDbl(Db1.Item(22, i).Value)
                    NumDocNE += 1
                    If Db1.Item(7, i).Value = "CONTADO" Then
                        PropinasM += TotalDoc
                    Else
                        PropinasBs += TotalDoc
                    End If
                    If Val(Db1.Item(29, i).Value) = 1 Then
                        Docxcrcre += TotalDoc
                        Call ColorearUnaLinea(Db1, i, Color.LightGray)
                    Else
                        TotIvaPais += TotalDocBS
                    End If
                    If IsNumeric(Db1.Item(22, i).Value) Then
                        descuentosOE += CDbl(Db1.Item(22, i).Value)
                    End If
                End If
                If Db1.Item(1, i).Value = "COB" Then
                    tsub += TotalDoc
                    Call ColorearUnaLinea(Db1, i, Color.LightBlue)
                    PropinasG += 1
                End If
                If Db1.Item(1, i).Value = "PAG" Then
                    tsubM += TotalDoc
                    Call ColorearUnaLinea(Db1, i, Color.LightSeaGreen)
                    PropinasG += 1
                End If
                If Db1.Item(1, i).Value = "ADM" Then
                    ' Column 8 for ADM rows is summed as an absolute value.
                    Servtot += Math.Abs(TotalDoc)
                    Call ColorearUnaLinea(Db1, i, Color.LightSalmon)
                    NumDocAdm += 1
                End If
                If IsNumeric(Db1.Item(19, i).Value) Then
                    Numdoctot += CDbl(Db1.Item(19, i).Value)
                End If
                If IsNumeric(Db1.Item(21, i).Value) Then
                    TotRet += CDbl(Db1.Item(21, i).Value)
                End If
                If IsNumeric(Db1.Item(23, i).Value) Then
                    Tot100P += CDbl(Db1.Item(23, i).Value)
                End If
                If IsNumeric(Db1.Item(34, i).Value) Then
                    If CDbl(Db1.Item(34, i).Value) > 0 Then
                        CounsCDesc += 1
                    End If
                    TotCostSal += CDbl(Db1.Item(34, i).Value)
                End If
                If IsNumeric(Db1.Item(36, i).Value) Then
                    TotRetB += CDbl(Db1.Item(36, i).Value)
                End If
                If IsNumeric(Db1.Item(24, i).Value) Then
                    TotDebe1 += CDbl(Db1.Item(24, i).Value)
                End If

                'Validar Item
                ValDb1 = "36"
                Select Case "3"
                    Case 3, 7
                        ValDb1 = "37"
                End Select
                ' The String overload of Item finds the column by its Name, so Db1 must have a
                ' column named "37". Every row whose cell there is not exactly "OK" is counted and
                ' tinted PaleVioletRed. This runs after the type colouring, so it overrides it.
                If Db1.Item(ValDb1, i).Value.Equals("OK") = False Then
                    bandera += 1
                    Call ColorearUnaLinea(Db1, i, Color.PaleVioletRed)
                End If
            Next

            lt1.Text = "Documentos fiscales"
            lte1.Text = CStr(NumDocM)
            lt2.Text = "Total Exento"
            ' The exempt total also includes the column 22 amounts of FCT, NDB and NCD rows
            ' (descuentos). The NTE amounts are not included.
            lte2.Text = My_Formati(v44(0) + vndb44(0) - vn44(0) + descuentos, decTot, 1)
            lt3.Text = "Total B.I. " & Iva1 & " %"
            lte3.Text = My_Formati(v44(1) + vndb44(1) - vn44(1), decTot, 1)
            lt4.Text = "T." & IVApais.ToString & " " & Iva1 & " %"
            ' The tax is computed from the already formatted base text, not the raw sum, so
            ' rounding in lte3 carries into lte4. For example, a base shown as 1000.00 with Iva1 =
            ' 16 gives 160.00. The same pattern repeats for lte6 and lte8.
            lte4.Text = My_Formati(CDbl(lte3.Text) * CDbl(Format(Iva1, "00.00")) / 100, decTot, 1)
            lt5.Text = "Total B.I. " & Iva2 & " %"
            lte5.Text = My_Formati(v44(2) + vndb44(2) - vn44(2), decTot, 1)
            lt6.Text = "T." & IVApais.ToString & " " & Iva2 & " %"
            lte6.Text = My_Formati(CDbl(lte5.Text) * CDbl(Format(Iva2, "00.00")) / 100, decTot, 1)
            lt7.Text = "Total B.I. " & Iva3 & " %"
            lte7.Text = My_Formati(v44(3) + vndb44(3) - vn44(3), decTot, 1)
            lt8.Text = "T." & IVApais.ToString & " " & Iva3 & " %"
            lte8.Text = My_Formati(CDbl(lte7.Text) * CDbl(Format(Iva3, "00.00")) / 100, decTot, 1)
            lt9.Text = "Total B.I. " & 0 & " %"
            lte9.Text = My_Formati(v44(4) + vndb44(4) - vn44(4), decTot, 1)
            lt10.Text = "T." & IVApais.ToString & " " & 0 & " %"
            ' Because the rate is the literal 0, this label always shows zero tax.
            lte10.Text = My_Formati(CDbl(lte9.Text) * CDbl(Format(0, "00.00")) / 100, decTot, 1)
            lt11.Text = "T." & IVApais.ToString & " Retenido"
            lte11.Text = My_Formati(TotRet, decTot, 1)
            lte11.ForeColor = Color.Red
            lt12.Text = "Total B.I. " & DevTaxNameSTR(5) & " %"
            lte12.Text = My_Formati(v44(5) + vndb44(5) - vn44(5), decTot, 1)

            'Totales calculo IGTF
            lt13.Text = "Total B.I. IGTF"
            lte13.Text = My_Formati(IGTFTotM, decTot, 1)
            lte13.ForeColor = Color.Gray
            lt14.Text = "Documentos con IGTF"
            lte14.Text = My_Formati(IGTFTot, 0, 1)
            lte14.ForeColor = Color.Gray
            Dim IGTFTotD As Double = 0
            ' The IGTF amount is 3 percent of the summed column 35 base. A base of 200 gives 6. A
            ' base of zero or below leaves 0.
            If IGTFTotM > 0 Then IGTFTotD = IGTFTotM * 0.03
            lt15.Text = "Total IGTF " & Lblmoneda.Text
            lte15.Text = My_Formati(IGTFTotD, decTot, 1)

            ' t9 adds the six displayed bases and t10 adds the four displayed taxes. Both parse
            ' label texts, so they must run after those labels are filled.
            t9 = My_Formati(CDbl(lte2.Text) + CDbl(lte3.Text) + CDbl(lte5.Text) + CDbl(lte7.Text) + CDbl(lte9.Text) + CDbl(lte12.Text), decTot, 0)
            t10 = My_Formati(CDbl(lte4.Text) + CDbl(lte6.Text) + CDbl(lte8.Text) + CDbl(lte10.Text), decTot, 0)
            lt16.Text = "Total Documentos " & Lblmoneda.Text
            lte16.Text = My_Formati(t9 + t10 + IGTFTotD, decTot, 1)

            'De los rsum Siguientes
            LblTit1.Text = "Tot Bruto facturado " & Lblmoneda.Text
            LblCampo1.Text = My_Formati(t1, decTot, 1)
            LblTit2.Text = "Tot Bruto N.Débito " & Lblmoneda.Text
            LblCampo2.Text = My_Formati(t2, decTot, 1)
            LblTit3.Text = "Tot Bruto N.Crédit " & Lblmoneda.Text
            LblCampo3.Text = My_Formati(t3, decTot, 1)
            LblTit4.Text = "Total O.Entrega " & Lblmoneda.Text
            LblCampo4.Text = My_Formati(t0, decTot, 1)
            ' The Tag properties carry document counts next to the amounts. LocalClear does not
            ' reset them; they are simply overwritten here.
            LblCampo4.Tag = NumDocNE
            LblTit5.Text = "Tot Ingreso Cobros " & Lblmoneda.Text
            LblCampo5.Text = My_Formati(tsub, decTot, 1)
            LblCampo5.Tag = PropinasG
            LblTit6.Text = "Tot Ingreso Otros " & Lblmoneda.Text
            LblCampo6.Text = My_Formati(tsubM, decTot, 1)
            LblCampo6.Tag = PropinasG
            LblTit7.Text = "Total Salidas " & Lblmoneda.Text
            LblCampo7.Text = My_Formati(Servtot, decTot, 1)
            LblCampo7.Tag = NumDocAdm
            LblTit8.Text = "Documentos sin ingreso " & Lblmoneda.Text
            LblCampo8.Text = My_Formati(Docxcrcont + Docxcrcre, decTot, 1)
            LblTit9.Text = "Tot Facturas Contado " & Lblmoneda.Text
            LblCampo9.Text = My_Formati(PropinasA, decTot, 1)
            LblTit10.Text = "Tot Facturas Crédito " & Lblmoneda.Text
            LblCampo10.Text = My_Formati(PropinasB, decTot, 1)
            LblTit11.Text = "Tot O.Entrega Contado " & Lblmoneda.Text
            LblCampo11.Text = My_Formati(PropinasM, decTot, 1)
            LblTit12.Text = "Tot O.Entrega Crédito " & Lblmoneda.Text
            LblCampo12.Text = My_Formati(PropinasBs, decTot, 1)
            LblTit13.Text = "Total Costos Salidas " & Lblmoneda.Text
            ' LblCampo13 shows TotIvaPais, the column 18 sum gathered from FCT and NTE rows
            ' without flag 1, and from all NCD rows.
            LblCampo13.Text = My_Formati(TotIvaPais, decTot, 1)
            LblTit14.Text = "Tot Retiro Efectivo " & Lblmoneda.Text
            LblCampo14.Text = My_Formati(Tot100P, decTot, 1)
            ' t12 holds the same four tax amounts as t10, but unrounded by My_Formati.
            t12 = CDbl(lte4.Text) + CDbl(lte6.Text) + CDbl(lte8.Text) + CDbl(lte10.Text)
            LblTit15.Text = "Total " & IVApais.ToString & " Causado " & Lblmoneda.Text
            LblCampo15.Text = My_Formati(t12, decTot, 1)
            LblTit16.Text = "Total " & IVApais.ToString & " Retenido " & Lblmoneda.Text
            LblCampo16.Text = My_Formati(TotRet, decTot, 1)
            'Calculo Valor IGTF
            Dim IGTFTotP As Double = 0
            If IGTFTotM > 0 Then IGTFTotP = IGTFTotM * 0.03
            LblTit17.Text = "Total IGTF Percibido " & Lblmoneda.Text
            LblCampo17.Text = My_Formati(IGTFTotP, decTot, 1)
            LblTit18.Text = "Docs. con Descuento "
            LblCampo18.Text = My_Formati(CounsCDesc, 0, 1)
            LblTit19.Text = "Total Descuentos " & Lblmoneda.Text
            LblCampo19.Text = My_Formati(TotCostSal, decTot, 1)
            ' Worked example: t1 = 1000, t12 = 160, t0 = 50, IGTFTotP = 6 and t3 = 100 give t13 =
            ' 1116.
            t13 = t1 + t12 + t0 + IGTFTotP - t3
            LblTit20.Text = "Total Utilidad " & Lblmoneda.Text
            ' Continuing the example with TotIvaPais = 500 and Docxcrcont = 0, the result is 1116
            ' - 500 - 160 = 456.
            LblCampo20.Text = My_Formati(t13 - TotIvaPais - (t12 + Docxcrcont), decTot, 1)
            ' As with ValDb1, this Select always takes Case 3, so titles 21 to 23 are always set.
            Select Case "3"
                Case 3, 7
                    LblTit21.Text = "Total Propinas A " & Lblmoneda.Text
                    LblTit22.Text = "Total Propinas B " & Monex1.ToString
                    LblTit23.Text = "Total Servicios " & Lblmoneda.Text
            End Select
            LblCampo21.Text = My_Formati(TotDebe1, decTot, 1)
            LblCampo22.Text = My_Formati(TotRetB, decTot, 1)
            LblCampo23.Text = My_Formati(descuentos + descuentosOE, decTot, 1)
            LblTit24.Text = "Ventas+Ingresos-Devol " & Lblmoneda.Text
            ' Adds back the cobros, other income and both discount sums to t13, and removes the
            ' flag-1 invoice totals.
            LblCampo24.Text = My_Formati(t13 + tsubM + tsub + descuentos + descuentosOE - Docxcrcont, decTot, 1)
            ' The warning appears once, after all labels are filled, with the count of rows that
            ' failed the column "37" check.
            If bandera > 0 Then
                MsgBox("¡Existen " & bandera & " Registros alterados por intrusión en la Base de Datos!", vbExclamation, "Intrusión reconocida en la Base de Datos")
            End If
        Catch ex As Exception
            ' Any exception, such as a missing column or a non-numeric label text reparsed by
            ' CDbl, ends the method here. Labels already written stay as they are.
            MsgBox(ex.Message, vbExclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Blanks the text of all 24 LblTit/LblCampo pairs and all 16 lt/lte pairs. Colours and Tag
    ''' values are left unchanged.
    ''' </summary>
    Private Sub LocalClear()
        LblTit1.Text = ""
        LblCampo1.Text = ""
        LblTit2.Text = ""
        LblCampo2.Text = ""
        LblTit3.Text = ""
        LblCampo3.Text = ""
        LblTit4.Text = ""
        LblCampo4.Text = ""
        LblTit5.Text = ""
        LblCampo5.Text = ""
        LblTit6.Text = ""
        LblCampo6.Text = ""
        LblTit7.Text = ""
        LblCampo7.Text = ""
        LblTit8.Text = ""
        LblCampo8.Text = ""
        LblTit9.Text = ""
        LblCampo9.Text = ""
        LblTit10.Text = ""
        LblCampo10.Text = ""
        LblTit11.Text = ""
        LblCampo11.Text = ""
        LblTit12.Text = ""
        LblCampo12.Text = ""
        LblTit13.Text = ""
        LblCampo13.Text = ""
        LblTit14.Text = ""
        LblCampo14.Text = ""
        LblTit15.Text = ""
        LblCampo15.Text = ""
        LblTit16.Text = ""
        LblCampo16.Text = ""
        LblTit17.Text = ""
        LblCampo17.Text = ""
        LblTit18.Text = ""
        LblCampo18.Text = ""
        LblTit19.Text = ""
        LblCampo19.Text = ""
        LblTit20.Text = ""
        LblCampo20.Text = ""
        LblTit21.Text = ""
        LblCampo21.Text = ""
        LblTit22.Text = ""
        LblCampo22.Text = ""
        LblTit23.Text = ""
        LblCampo23.Text = ""
        LblTit24.Text = ""
        LblCampo24.Text = ""
        lt1.Text = ""
        lte1.Text = ""
        lt2.Text = ""
        lte2.Text = ""
        lt3.Text = ""
        lte3.Text = ""
        lt4.Text = ""
        lte4.Text = ""
        lt5.Text = ""
        lte5.Text = ""
        lt6.Text = ""
        lte6.Text = ""
        lt7.Text = ""
        lte7.Text = ""
        lt8.Text = ""
        lte8.Text = ""
        lt9.Text = ""
        lte9.Text = ""
        lt10.Text = ""
        lte10.Text = ""
        lt11.Text = ""
        lte11.Text = ""
        lt12.Text = ""
        lte12.Text = ""
        lt13.Text = ""
        lte13.Text = ""
        lt14.Text = ""
        lte14.Text = ""
        lt15.Text = ""
        lte15.Text = ""
        lt16.Text = ""
        lte16.Text = ""
    End Sub
#Region "Operaciones del GRID"

    Private Sub db1_Click(sender As Object, e As EventArgs) Handles Db1.Click
        ' The guard skips empty grids before CurrentRow is read. Slrow1 then holds the index of
        ' the row last clicked or reached with the keyboard.
        If Db1.Rows.Count < 1 Then Exit Sub
        Slrow1 = Db1.CurrentRow.Index
    End Sub

    Private Sub db1_KeyUp(sender As Object, e As KeyEventArgs) Handles Db1.KeyUp
        If Db1.Rows.Count < 1 Then Exit Sub
        ' Updating on KeyUp keeps Slrow1 in step when the user moves with the arrow keys instead
        ' of the mouse.
        Slrow1 = Db1.CurrentRow.Index
    End Sub

    Private Sub db1_DoubleClick(sender As Object, e As EventArgs) Handles Db1.DoubleClick
        If Db1.Rows.Count < 1 Then Exit Sub
        ' Double-clicking acts on the current row through Proceder, the same as pressing Enter.
        Proceder()
    End Sub

    Private Sub db1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Db1.KeyPress
        If Db1.Rows.Count < 1 Then Exit Sub
        ' ChrW(13) is the carriage return that Enter produces, so Enter in the grid calls
        ' Proceder.
        If e.KeyChar = ChrW(13) Then
            Proceder()
        End If
    End Sub
#End Region

End Class
