' Builds statistics from delimited records. One method adds amounts into rows of VirtualGrid keyed
' by the first column, and the other turns store totals into an HTML report and shows it in web1.
' The report method fetches a "~"-separated record list and sums each "|"-separated field. It
' re-hashes selected fields to count records that fail their check value, then writes four tables
' and summary paragraphs through HTM_print. Option Strict Off matters here: several amount fields
' are strings added straight into Double totals and rely on implicit conversion.
Option Strict Off
Option Explicit On


Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.Text 'StringBuilder
Imports Microsoft.Win32

Imports TfhkaNet.IF

Partial Public Class Espreports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scans every row rather than stopping at the first match, so duplicate keys in column 0 are
    ''' each updated. Matched rows get ndatoB, ndatoC and ndatoD added to columns 2 to 4, and column
    ''' 5 goes up by one. If nothing matched, a new row is added with a count of 1, and nmonedal is
    ''' used only there. Example: a row holding 10, 5, 0 with count 2, called with 3, 1, 0, becomes
    ''' 13, 6, 0 with count 3. Returns True only when an existing row was updated.
    ''' </summary>
    Public Function VerificaSiestaOnoEstaenLista(ByVal ndatoA As String, ByVal nmonedal As String, ByVal ndatoB As Double, ByVal ndatoC As Double, ByVal ndatoD As Double) As Boolean
        ' Under Option Strict Off the integer 0 converts to False, and the 1 assigned later
        ' converts to True.
        Dim vret As Boolean = 0
        Dim i As Int32
        Dim ValB, ValC, ValD, canti As Double

        For i = 0 To VirtualGrid.Rows.Count - 1
            If VirtualGrid.Item(0, i).Value = ndatoA Then
                ValB = 0 : ValC = 0 : ValD = 0
                ' Empty or non-numeric cells count as zero, so the addition below cannot fail on
                ' them.
                If IsNumeric(VirtualGrid.Item(2, i).Value) Then ValB = VirtualGrid.Item(2, i).Value
                If IsNumeric(VirtualGrid.Item(3, i).Value) Then ValC = VirtualGrid.Item(3, i).Value
                If IsNumeric(VirtualGrid.Item(4, i).Value) Then ValD = VirtualGrid.Item(4, i).Value

                VirtualGrid.Item(2, i).Value = ValB + ndatoB
                VirtualGrid.Item(3, i).Value = ValC + ndatoC
                VirtualGrid.Item(4, i).Value = ValD + ndatoD
                ' Val reads only the leading number of the cell text, so a count cell holding text
                ' restarts at 1.
                VirtualGrid.Item(5, i).Value = Val(VirtualGrid.Item(5, i).Value) + 1

                vret = 1
            End If
        Next i

        If Not vret Then
            VirtualGrid.Rows.Add(New Object() {ndatoA, nmonedal, ndatoB, ndatoC, ndatoD, 1})
        End If
        Return vret
    End Function

    ''' <summary>
    ''' Returns False in three cases: the early demo exit, no usable records, or a report file that
    ''' could not be started. Returns True only after the report is written and shown.
    ''' </summary>
    Friend Function RepEstadisticaGlobaldePuestosyAcciones(ByVal ndate1 As String, ByVal ndate2 As String) As Boolean

        ' Not binds tighter than And, so this exits when Ltrue is False and LdemoX equals 2.
        If Not Ltrue And LdemoX = 2 Then
            RepNoticiasfindDemoFree()
            Return 0
        End If
        Dim Tp_A, Tc_A, Pd_A, Xp_A As Int32
        Dim Tp_B, Tc_B, Pd_B, Xp_B As Int32
        Dim Tp_C, Tc_C, Pd_C, Xp_C As Int32
        Dim Tp_D, Tc_D, Pd_D, Xp_D As Int32

        Dim TotalCAPuestosCerrados, TotalMontosCAPuestosCerrados As Double
        Dim CantAnuAp_A, CantAnuCh_A, CantAnuCo_A, CantAnuCR_A As Int32
        Dim TRAnuAp_A, TRAnuCh_A, TRAnuCo_A, TRAnuCR_A As Double

        Dim CantComandasEnviadas, CantComandasAnuladas As Int32
        Dim CantTotComandasEnvi, CantTotComandasAnu As Double
        Dim LosTotales_Corte1Print, LosTotales_Corte2Print As Int32
        Dim TotalCorte1Print, TotalCorte2Print As Double
        Dim LosTotales_CorteSui, LosTotales_CorteSuiPrint As Int32
        Dim TotalCorteSui, TotalCorteSuiPrint As Double

        Dim TotalFact, TotalNotasCredito, TotalNotasdeDebito As Double
        Dim TotalFact_I, TotalNotasCredito_I, TotalNotasdeDebito_I As Int32

        Dim X As Int32
        Dim arry() As String
        Dim elcontI As Int32

        Dim LasAccionesSospechosas As Int32 = 0
        Dim vManejaLibreCorreo As New Correo ' requerido para la funcion ObtenerHashSHA256

        ' Records are separated by "~" and fields within a record by "|".
        arry = ModMain.Get_GlobalEstadisticoGlobalProcesosyAcciones(ndate1, ndate2).Split("~"c)

        elcontI = 0

        ' The loop stops at UBound - 1, so the last element after the final "~" is never read.
        ' Example: "r1~r2~" splits into three elements and records 0 and 1 are processed. A single
        ' record with no trailing "~" gives UBound 0, and nothing is processed.
        If UBound(arry, 1) > 0 Then
            For X = 0 To UBound(arry, 1) - 1
                Dim A() As String
                A = arry(X).Split("|"c)
                ' The first record whose field 0 is not numeric ends the loop, and every record
                ' after it is ignored.
                If Not IsNumeric(A(0)) Then
                    Exit For
                End If
                ' Fields 0 to 3 are per-post counts shown as opened (Tc_*), and fields 4 to 7 are
                ' the matching closed counts (Tp_*).
                Tc_A = Tc_A + Val(A(0))
                Tc_B = Tc_B + Val(A(1))

                Tc_C = Tc_C + Val(A(2))
                Tc_D = Tc_D + Val(A(3))

                Tp_A = Tp_A + Val(A(4))
                Tp_B = Tp_B + Val(A(5))

                Tp_C = Tp_C + Val(A(6))
                Tp_D = Tp_D + Val(A(7))

                'CantidadCerrados, TotalCerrados
                TotalCAPuestosCerrados = TotalCAPuestosCerrados + A(8)
                ' Fields 9 to 12 are per-post return counts. Of the return amounts, only field 13
                ' is summed.
                CantAnuAp_A = CantAnuAp_A + Val(A(9))
                CantAnuCh_A = CantAnuCh_A + Val(A(10))
                CantAnuCo_A = CantAnuCo_A + Val(A(11))
                CantAnuCR_A = CantAnuCR_A + Val(A(12))

                ' Amount fields 8, 13, 15, 17, 19, 21, 23, 25 and 27 are added as strings. Unlike
                ' Val, the implicit conversion uses the current culture and throws
                ' InvalidCastException on text that is not a number.
                TRAnuAp_A = TRAnuAp_A + A(13)

                'CantidadComandasEnvia, TotalComandasEndi, CantidadComDev, TotalComandasDevxs
                CantComandasEnviadas = CantComandasEnviadas + Val(A(14))
                CantTotComandasEnvi = CantTotComandasEnvi + A(15)
                CantComandasAnuladas = CantComandasAnuladas + Val(A(16))
                CantTotComandasAnu = CantTotComandasAnu + A(17)

                ' Fields 18 and 19 are the count and amount of printed account cuts, and fields 20
                ' and 21 are those shown on screen.
                LosTotales_Corte1Print = LosTotales_Corte1Print + Val(A(18))
                TotalCorte1Print = TotalCorte1Print + A(19)
                LosTotales_CorteSui = LosTotales_CorteSui + Val(A(20))
                TotalCorteSui = TotalCorteSui + A(21)


                'TotalFact, TotalNotasCredito, TotalNotasdeDebito
                TotalFact_I = TotalFact_I + Val(A(22))
                TotalFact = TotalFact + A(23)

                TotalNotasCredito_I = TotalNotasCredito_I + Val(A(24))
                TotalNotasCredito = TotalNotasCredito + A(25)

                TotalNotasdeDebito_I = TotalNotasdeDebito_I + Val(A(26))
                TotalNotasdeDebito = TotalNotasdeDebito + A(27)

                ' A non-empty field 28 is a check value. Fields 8, 9, 10, 12, 14, 16, 18, 20 and
                ' 22 are summed as Double, the sum is turned into text with CStr, and that text is
                ' hashed with SHA-256. A mismatch marks the record as suspicious. Example: fields
                ' summing to 57 hash the string "57". Records need at least 29 fields, or indexing
                ' A(28) throws.
                If A(28) <> "" Then
                    Dim itodo As Double = CDbl(A(8)) + CDbl(A(9)) + CDbl(A(10)) + CDbl(A(12)) + CDbl(A(14)) + CDbl(A(16)) + CDbl(A(18)) + CDbl(A(20)) + CDbl(A(22))
                    Dim cheki As String = vManejaLibreCorreo.ObtenerHashSHA256(CStr(itodo))

                    If cheki <> A(28) Then
                        LasAccionesSospechosas = LasAccionesSospechosas + 1
                    End If
                End If
                elcontI = elcontI + 1
            Next X
        End If

        ' No processed records means no file is created and False is returned.
        If elcontI = 0 Then Return 0


        Dim vHTM_Print As New HTM_print
        ' The file name joins RifEmpresa, a space and the first two characters of
        ' main.LblFecaja.Text, then strips "/" and "-" from the whole combined text. Example:
        ' "J-123" and a label starting "05/" give "tdnwJ123 053rep.htm" under RutaLocal's Update
        ' folder.
        Dim rut As String = RutaLocal.ToString + "Update\tdnw" + Replace(Replace(RifEmpresa.ToString + " " + Microsoft.VisualBasic.Left(main.LblFecaja.Text, 2), "/", ""), "-", "") + "3rep.htm"

        ' If the file cannot be started, the method stops before writing any content.
        If Not vHTM_Print.StarHTM(rut) Then
            Return 0
        End If
        vHTM_Print.PrintHTM("Informe Global estadístico de Puestos, Acciones y Sucesos" + main.LblFecaja.Text, "h2", 1, True, "")

        vHTM_Print.PrintHTM("Informe desde: " + ndate1 + " hasta: " + ndate2, "p", 0, True, "<br />")

        vHTM_Print.PrintHTM("Estadística de Puestos", "h2", 1, True, "") ' Puestos

        Dim todo As String
        Dim vpor As Double

        vHTM_Print.PrintHTM("<table width=auto border='1'>", "", 0, False, "")

        todo = "<th bgcolor='#CCCCCC' scope='col'>Puestos</th>" + vbNewLine + "    <th bgcolor='#CCCCCC' scope='col'>Aperturados</th>" +
            "<th scope='col' align='right' bgcolor='#CCCCCC'>Cerrados</th>" + vbNewLine + "<th scope='col' bgcolor='#CCCCCC'>Pendientes</th>" +
            "<th scope='col' bgcolor='#CCCCCC'>Cantidad Devoluciones</th><th scope='col' bgcolor='#CCCCCC'>Promedio</th>"

        vHTM_Print.PrintHTM(todo, "tr", 0, False, "")

        vpor = 0
        ' The closed-to-opened ratio is computed only when both counts are positive, which avoids
        ' dividing by zero. Example: 8 closed of 10 opened gives 80%. The pending column is opened
        ' minus closed.
        If Tc_A > 0 And Tp_A > 0 Then vpor = Tp_A / Tc_A * 100

        ' DevPuestoEspacioSTR(0) to (3) supply the post labels. Each row takes its own post's
        ' return count from fields 9 to 12.
        todo = "<td>" + DevPuestoEspacioSTR(0) + "</td>" + vbNewLine + "    <td>" + Tc_A.ToString + "</td>" +
        "<td>" + Tp_A.ToString + "</td><td align='center'>" + (Tc_A - Tp_A).ToString +
        "</td><td align='center'>" + CantAnuAp_A.ToString + "</td><td align='right'>" + My_Formati(vpor, decTot, 1) + "%</td>"

        vHTM_Print.PrintHTM(todo, "tr", 0, False, "")


        vpor = 0
        If Tc_B > 0 And Tp_B > 0 Then vpor = Tp_B / Tc_B * 100

        todo = "<td>" + DevPuestoEspacioSTR(1) + "</td>" + vbNewLine + "    <td>" + Tc_B.ToString + "</td>" +
        "<td>" + Tp_B.ToString + "</td><td align='center'>" + (Tc_B - Tp_B).ToString +
        "</td><td align='center'>" + CantAnuCh_A.ToString + "</td><td align='right'>" + My_Formati(vpor, decTot, 1) + "%</td>"

        vHTM_Print.PrintHTM(todo, "tr", 0, False, "")

        vpor = 0
        If Tc_C > 0 And Tp_C > 0 Then vpor = Tp_C / Tc_C * 100

        todo = "<td>" + DevPuestoEspacioSTR(2) + "</td>" + vbNewLine + "    <td>" + Tc_C.ToString + "</td>" +
        "<td>" + Tp_C.ToString + "</td><td align='center'>" + (Tc_C - Tp_C).ToString +
        "</td><td align='center'>" + CantAnuCo_A.ToString + "</td><td align='right'>" + My_Formati(vpor, decTot, 1) + "%</td>"

        vHTM_Print.PrintHTM(todo, "tr", 0, False, "")

        vpor = 0
        If Tc_D > 0 And Tp_D > 0 Then vpor = Tp_D / Tc_D * 100

        todo = "<td>" + DevPuestoEspacioSTR(3) + "</td>" + vbNewLine + "    <td>" + Tc_D.ToString + "</td>" +
        "<td>" + Tp_D.ToString + "</td><td align='center'>" + (Tc_D - Tp_D).ToString +
        "</td><td align='center'>" + CantAnuCR_A.ToString + "</td><td align='right'>" + My_Formati(vpor, decTot, 1) + "%</td>"

        vHTM_Print.PrintHTM(todo, "tr", 0, False, "")

        vHTM_Print.PrintHTM("</table>", "", 0, False, "")

        ' These totals are written with CStr, so they show raw precision and not the decTot
        ' formatting used elsewhere.
        vHTM_Print.PrintHTM("Total Contabilizado por Puestos Cerrados " + Mone.ToString + " " + CStr(TotalCAPuestosCerrados), "p", 0, True, "")
        vHTM_Print.PrintHTM("Total de Correciones o devoluciones desde puestos " + (CantAnuAp_A + CantAnuCh_A + CantAnuCo_A + CantAnuCR_A).ToString, "p", 0, True, "")
        vHTM_Print.PrintHTM("Total Contabilizado por Devoluciones o correcciones desde Puestos " + Mone.ToString + " " + CStr(TRAnuAp_A), "p", 0, True, "")

        vpor = 0
        ' Return amount as a percentage of the closed-post total. It stays 0 unless both values
        ' are positive.
        If TotalCAPuestosCerrados > 0 And TRAnuAp_A > 0 Then vpor = TRAnuAp_A / TotalCAPuestosCerrados * 100
        vHTM_Print.PrintHTM("Total Promedio de devoluciones en relación a puestos cerrados " + My_Formati(vpor, decTot, 1), "p", 0, True, "")

        vHTM_Print.PrintHTM("Estadística de Comandas / Ordenes a Cocina ", "h2", 1, True, "")

        vHTM_Print.PrintHTM("<table width=auto border='1'>", "", 0, False, "")

        todo = "<th bgcolor='#CCCCCC' scope='col'>Comandas enviadas</th><th scope='col' align='right' bgcolor='#CCCCCC'>Total Comandas " + Mone.ToString + "</th>" +
            vbNewLine + "<th bgcolor='#CCCCCC' scope='col'>Comandas anuladas</th><th scope='col' align='right' bgcolor='#CCCCCC'>Total Comandas " + Mone.ToString + "</th>" +
            "<th scope='col' align='center' bgcolor='#CCCCCC'>Promedio %</th>"

        vHTM_Print.PrintHTM(todo, "tr", 0, False, "")
        vpor = 0
        ' Ratio by count. Example: 5 cancelled out of 200 sent gives 2.5%.
        If CantComandasEnviadas > 0 And CantComandasAnuladas > 0 Then
            vpor = CantComandasAnuladas / CantComandasEnviadas * 100
        End If
        todo = "<td>" + CantComandasEnviadas.ToString + "</td><td>" + CStr(CantTotComandasEnvi) + "</td><td>" + CantComandasAnuladas.ToString + "</td><td>" + CStr(CantTotComandasAnu) + "</td>" +
                "<td>" + My_Formati(vpor, decTot, 1) + "%</td>"

        vHTM_Print.PrintHTM(todo, "tr", 0, False, "")
        vHTM_Print.PrintHTM("</table>", "", 0, False, "")
        vHTM_Print.PrintHTM("Total Contabilizado por Comandas Enviadas " + Mone.ToString + " " + My_Formati(CantTotComandasEnvi, decTot, 1), "p", 0, True, "")
        vHTM_Print.PrintHTM("Total Contabilizado por Comandas Devueltas " + Mone.ToString + " " + My_Formati(CantTotComandasAnu, decTot, 1), "p", 0, True, "")

        vpor = 0
        ' The same ratio measured by amount instead of by count.
        If CantTotComandasAnu > 0 And CantTotComandasEnvi > 0 Then vpor = CantTotComandasAnu / CantTotComandasEnvi * 100

        vHTM_Print.PrintHTM("Total Promedio de Comandas devueltas en relación a las enviadas " + My_Formati(vpor, decTot, 1), "p", 0, True, "")

        vHTM_Print.PrintHTM("Estadística de Cortes de Cuenta emitidos o mostrados por pantalla ", "h2", 1, True, "")

        vHTM_Print.PrintHTM("<table width=auto border='1'>", "", 0, False, "")

        todo = "<th bgcolor='#CCCCCC' scope='col'>Cortes de Cuenta Impresos</th><th scope='col' align='right' bgcolor='#CCCCCC'>Total Corte " + Mone.ToString + "</th>" +
            vbNewLine + "<th bgcolor='#CCCCCC' scope='col'>Corte de Cuenta por Pantalla</th><th scope='col' align='right' bgcolor='#CCCCCC'>Total Corte " + Mone.ToString + "</th>"

        vHTM_Print.PrintHTM(todo, "tr", 0, False, "")
        todo = "<td>" + LosTotales_Corte1Print.ToString + "</td><td>" + CStr(TotalCorte1Print) + "</td><td>" + LosTotales_CorteSui.ToString + "</td><td>" + CStr(TotalCorteSui) + "</td>"
        vHTM_Print.PrintHTM(todo, "tr", 0, False, "")

        vHTM_Print.PrintHTM("</table>", "", 0, False, "")
        vHTM_Print.PrintHTM("Total Contabilizado por Cortes de Cuenta Impresos " + Mone.ToString + " " + My_Formati(TotalCorte1Print, decTot, 1), "p", 0, True, "")
        vHTM_Print.PrintHTM("Total Contabilizado por Cortes de Cuenta por Pantalla " + Mone.ToString + " " + My_Formati(TotalCorteSui, decTot, 1), "p", 0, True, "")
        vHTM_Print.PrintHTM("Total Contabilizado por Todos los Cortes de Cuenta " + Mone.ToString + " " + My_Formati(TotalCorteSui + TotalCorte1Print, decTot, 1), "p", 0, True, "")
        vHTM_Print.PrintHTM("Total de Veces que se preparó un Corte de Cuenta: " + (LosTotales_Corte1Print + LosTotales_CorteSui).ToString + " Veces", "p", 0, True, "")


        Dim VpromN, vpromV As Double
        VpromN = 0
        vpromV = 0
        ' The two shares add up to 100 whenever any cut exists. Example: 3 printed and 1 on screen
        ' give 75 and 25. CStr prints them unrounded, so a case such as 1 of 3 shows
        ' 33.3333333333333.
        Dim cantPC As Int32 = LosTotales_CorteSui + LosTotales_Corte1Print
        If cantPC > 0 Then
            VpromN = LosTotales_Corte1Print / cantPC * 100
            vpromV = LosTotales_CorteSui / cantPC * 100
        End If
        vHTM_Print.PrintHTM("Promedio de Veces que se imprimió el Corte de Cuenta: " + CStr(VpromN) + "%", "p", 0, True, "")

        vHTM_Print.PrintHTM("Promedio de Veces que se Mostró el Corte de Cuenta: " + CStr(vpromV) + "%", "p", 0, True, "")

        vHTM_Print.PrintHTM("Estadística de Documentos fiscales procesados ", "h2", 1, True, "")

        vHTM_Print.PrintHTM("<table width=auto border='1'>", "", 0, False, "")

        todo = "<th bgcolor='#CCCCCC' scope='col'>Tipos de Documentos</th><th bgcolor='#CCCCCC' scope='col'>Cantidad</th><th scope='col' align='right' bgcolor='#CCCCCC'>Total Documento " + Mone.ToString + "</th>"

        vHTM_Print.PrintHTM(todo, "tr", 0, False, "")

        todo = "<td>Facturas</td><td>" + TotalFact_I.ToString + "</td><td>" + CStr(TotalFact) + "</td>"
        vHTM_Print.PrintHTM(todo, "tr", 0, False, "")
        todo = "<td>Notas de Crédito</td><td>" + TotalNotasCredito_I.ToString + "</td><td>" + CStr(TotalNotasCredito) + "</td>"
        vHTM_Print.PrintHTM(todo, "tr", 0, False, "")
        todo = "<td>Notas de Débito</td><td>" + TotalNotasdeDebito_I.ToString + "</td><td>" + CStr(TotalNotasdeDebito) + "</td>"
        vHTM_Print.PrintHTM(todo, "tr", 0, False, "")

        vHTM_Print.PrintHTM("</table>", "", 0, False, "")

        vHTM_Print.PrintHTM("Total Contabilizado por Facturas " + Mone.ToString + " " + My_Formati(TotalFact, decTot, 1), "p", 0, True, "")
        vHTM_Print.PrintHTM("Total Contabilizado por Notas de Crédito " + Mone.ToString + " " + My_Formati(TotalNotasCredito, decTot, 1), "p", 0, True, "")
        vHTM_Print.PrintHTM("Total Contabilizado por Notas de Debito " + Mone.ToString + " " + My_Formati(TotalNotasdeDebito, decTot, 1), "p", 0, True, "")
        ' Net billing: invoices plus debit notes minus credit notes.
        vHTM_Print.PrintHTM("Total Facturas + Notas de debito - Notas Crédito " + Mone.ToString + " " + My_Formati(TotalFact + TotalNotasdeDebito - TotalNotasCredito, decTot, 1), "p", 0, True, "")
        Dim vprome As Double = 0
        ' Credit notes as a percentage of invoiced amount. It stays 0 unless both totals are
        ' positive.
        If TotalFact > 0 And TotalNotasCredito > 0 Then vprome = TotalNotasCredito / TotalFact * 100

        vHTM_Print.PrintHTM("Promedios de Notas de Credito realizadas en relación a la Facturación: " + My_Formati(vprome, decTot, 1) + " %", "p", 0, True, "")
        ' Reports how many records had a non-empty check value that did not match the recomputed
        ' hash.
        vHTM_Print.PrintHTM("Intrusiones y manipulación a la Base de datos Reconocidas: " + LasAccionesSospechosas.ToString, "h3", 0, True, "")


        ' Only a successfully closed file is shown. It opens in web1 as an MDI child of main,
        ' navigated to the generated path.
        If vHTM_Print.EndtHTM Then

            web1.Text = "Informe global estadístico de Acciones"
            web1.EsconderBarra(False)
            web1.wbro1.Navigate(rut)
            web1.MdiParent = main
            web1.Show()

            Return 1
        End If
        Return 0

    End Function

End Class
