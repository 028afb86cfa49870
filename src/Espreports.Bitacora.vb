' Builds a one-day HTML audit page for a single cash operator and opens it in the application's
' browser form. The data comes from four sources: a pipe-delimited status string passed by the
' caller; line-oriented text that aloma returns for session transactions, cash counts and other
' payment methods; and the Db1 sales grid that RventasNew fills when asked. Each source is split
' on vbCrLf and then on "|". Its rows are appended as table markup through one HTM_print instance,
' and per-type or per-currency totals follow. PreparaVirtualGrid is called before each
' payment-method section feeds VirtualGrid through VerificaSiestaOnoEstaenLista, and that
' section's bank summary is read back from the grid right after its loop. The page is written only
' if StarHTM starts the file, and it is displayed only if EndtHTM succeeds.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System
Imports System.Math
Imports System.Drawing.Printing
Imports System.Web.Script.Serialization
Imports System.Runtime.Serialization.Json
Imports System.Web.UI.WebControls

Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class Espreports

#Region "Reportes Utilitarios Para Afinar a Orquestador"
    'Reporte de Vitacora de Usuario por ventana 
    Friend Sub VitacoradeUsuario(nuserlo As String, nequipol As String, ndate As String, parametrer As String)
        ' nuserlo is the operator key used in every aloma query, in the sales load and in the
        ' output file name, while nequipol only joins the session-transaction lookup. The display
        ' name is captured before nuserlo is rewritten two lines down. So a caller passing "Caja
        ' Unica" keeps that title on the page while the queries run with an empty user, and an
        ' empty user is also titled "Caja Unica".
        Dim nombreUsuario As String = nuserlo
        If nombreUsuario = "" Then nombreUsuario = "Caja Unica"
        If nuserlo = "Caja Unica" Then nuserlo = ""
        ' The session lookup keys on user and equipment concatenated with no separator between
        ' them. Here and in every later section, output is rendered only when Split gives UBound >
        ' 0, which needs at least one vbCrLf in the returned text. A result holding a single
        ' record with no line break is therefore reported the same way as an empty result.
        Dim transSesion() As String = Split(aloma.GetUserTransSess(nuserlo & nequipol, ndate), vbCrLf)
        Dim cuadre() As String = Split(aloma.GetUserCuadreCaja(nuserlo, ndate), vbCrLf)
        ' The month filter for the other-payment queries comes from the cash date shown on the
        ' main form's label, not from ndate. CDate raises an error if that label does not hold a
        ' date. Format pads the month to two digits, so a cash date in month 7 produces "07-"
        ' followed by the four-digit year.
        Dim fechaCaja As Date = CDate(My.Forms.main.LblFecaja.Text)
        Dim mesAnio As String = Format(fechaCaja.Month, "00") & "-" & fechaCaja.Year
        ' The fourth argument selects the payment kind: 0 fills transf, 1 cheques, 2 otrasMon and
        ' 3 pagoMovil. All four are fetched here, before the file is opened. The page prints them
        ' later in the order transfers, mobile payments, other currencies and then cheques.
        Dim transf() As String = Split(aloma.GetUserOtherPay(nuserlo, mesAnio, ndate, 0), vbCrLf)
        Dim cheques() As String = Split(aloma.GetUserOtherPay(nuserlo, mesAnio, ndate, 1), vbCrLf)
        Dim otrasMon() As String = Split(aloma.GetUserOtherPay(nuserlo, mesAnio, ndate, 2), vbCrLf)
        Dim pagoMovil() As String = Split(aloma.GetUserOtherPay(nuserlo, mesAnio, ndate, 3), vbCrLf)
        ' Every PrintHTM call below appends to the same open document in call order, so moving a
        ' call moves its markup. Throughout the method, section titles are printed as a "span" at
        ' level 1, values at level 3 and empty-section notices at level 2. Raw table markup is
        ' passed with an empty tag and level 0.
        Dim htm As New HTM_print
        ' The file name drops "/" and "-" from the user key. User "ab-c/1" writes
        ' Update\vitabc1.htm under RutaLocal, and "Caja Unica", emptied above, writes vit.htm.
        ' Keys that differ only in those characters map to the same file.
        Dim rutaArchivo As String = RutaLocal.ToString() & "Update\vit" & Replace(Replace(nuserlo, "/", ""), "-", "") & ".htm"
        Dim iniciado As Boolean = htm.StarHTM(rutaArchivo)
        ' If the output file cannot be started, the method returns before writing anything and no
        ' form is opened.
        If Not iniciado Then Exit Sub
        htm.PrintHTM("Exploración de Usuario", "span", 1, True, "<br /><br />")
        htm.PrintHTM("Usuario: <strong>" & nombreUsuario & "</strong>", "span", 3, False, "<br />")
        ' As read here, parametrer field 0 is the operator status and field 1 the shift start.
        ' Fields 2 to 21 are balances by payment category and currency, and fields 22 to 24 are
        ' the cash funds in Mone, Monex1 and Monex2. Once more than one field is present, index 24
        ' is read, so the string must then carry at least 25 fields.
        Dim datos() As String = Split(parametrer, "|")
        ' Everything that depends on parametrer is guarded by UBound(datos) > 0. When the caller
        ' passes a string with no "|", the header shows only the user, and the fund block and its
        ' notice are both left out.
        If UBound(datos) > 0 Then
            htm.PrintHTM("Inicio del turno: <strong>" & datos(1) & "</strong>", "span", 3, False, "<br />")
            htm.PrintHTM("Status actual del Operador: <strong>" & datos(0) & "</strong>", "span", 3, False, "<br />")
            htm.PrintHTM("", "span", 1, False, "<br />")
            htm.PrintHTM("Fondos de Caja", "span", 1, False, "<br />")
            ' Non-numeric fund fields count as zero in this sum. With funds 100, text and 50, the
            ' sum is 150, and rows 1 and 3 are printed below.
            Dim totalFondos As Double = 0
            If IsNumeric(datos(22)) Then totalFondos += CDbl(datos(22))
            If IsNumeric(datos(23)) Then totalFondos += CDbl(datos(23))
            If IsNumeric(datos(24)) Then totalFondos += CDbl(datos(24))
            ' The table depends on the sum, not on the individual funds. Funds of 100 and -100 sum
            ' to 0, which prints the "no balance" notice even though one fund is positive.
            If totalFondos > 0 Then
                htm.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
                Dim encabezado As String = "<th bgcolor='#CCCCCC' scope='col'>#</th><th bgcolor='#CCCCCC' scope='col'>Concepto</th><th align='right' scope='col' bgcolor='#CCCCCC'>Total</th>"
                htm.PrintHTM(encabezado, "tr", 0, False, "")
                Dim fila As String
                ' Each fund row appears only when its own amount is numeric and positive. The row
                ' numbers 1, 2 and 3 stay fixed to the currency, so a skipped currency leaves a gap.
                If IsNumeric(datos(22)) AndAlso CDbl(datos(22)) > 0 Then
                    ' The label uses the Mone currency name, and the amount is written exactly as
                    ' the caller supplied it, without My_Formati.
                    fila = "<td class='ftit5'>1</td> <td class='ftit5'>Efectivo en " & Mone.ToString() & "</td><td class='ftit5'>" & datos(22) & "</td>"
                    htm.PrintHTM(fila, "tr", 0, False, "")
                End If
                If IsNumeric(datos(23)) AndAlso CDbl(datos(23)) > 0 Then
                    fila = "<td class='ftit5'>2</td> <td class='ftit5'>Efectivo en " & Monex1.ToString() & "</td><td class='ftit5'>" & datos(23) & "</td>"
                    htm.PrintHTM(fila, "tr", 0, False, "")
                End If
                If IsNumeric(datos(24)) AndAlso CDbl(datos(24)) > 0 Then
                    fila = "<td class='ftit5'>3</td> <td class='ftit5'>Efectivo en " & Monex2.ToString() & "</td><td class='ftit5'>" & datos(24) & "</td>"
                    htm.PrintHTM(fila, "tr", 0, False, "")
                End If
                htm.PrintHTM("</tr></table>", "", 0, False, "")
            Else
                htm.PrintHTM("Sin saldo en los fondos de Caja", "span", 2, False, "<br />")
            End If
        End If
        htm.PrintHTM("", "span", 1, False, "<br />")
        htm.PrintHTM("Movimientos por Ventas y otros Ingresos", "span", 1, False, "<br />")
        My.Forms.RventasNew.CargarRepDocs(nuserlo, "", ndate, ndate, "EL DIA", "Todos", "", "", "", False, False, Mone.ToString(), 0)
        If My.Forms.RventasNew.Db1.RowCount > 0 Then
            htm.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
            ' The amount column header carries the Mone name. Row amounts are printed as the grid
            ' holds them, while the totals further down go through My_Formati with decTot.
            htm.PrintHTM("<tr><th bgcolor='#D0DFDF'  scope='col'>#</th><th bgcolor='#D0DFDF' align='left' scope='col'>Hora</th><th bgcolor='#D0DFDF' align='left' scope='col'>Tipo Doc.</th><th bgcolor='#D0DFDF' align='left' scope='col'>Documento</th><th bgcolor='#D0DFDF' align='left' scope='col'>Cliente</th><th bgcolor='#D0DFDF' align='left' scope='col'>Condición</th><th bgcolor='#D0DFDF' align='right' scope='col'>Monto " & Mone.ToString() & "</th></tr>", "", 0, False, "")
            Dim k As Integer = 0
            Dim nFacturas As Integer = 0
            Dim nNotasEntrega As Integer = 0
            Dim nNotasCredito As Integer = 0
            Dim nNotasDebito As Integer = 0
            Dim nAbonos As Integer = 0
            Dim nCobros As Integer = 0
            Dim totFacturas As Double = 0
            Dim totNotasEntrega As Double = 0
            Dim totNotasCredito As Double = 0
            Dim totNotasDebito As Double = 0
            Dim totAbonos As Double = 0
            Dim totCobros As Double = 0
            Dim totGeneral As Double = 0
            ' Db1 columns read are 4 time, 1 document type, 3 document number, 5 client, 7
            ' condition and 8 amount. Column 8 goes through CDbl for every row, so each row must
            ' hold a numeric amount there. k is declared outside the loop, and its value after the
            ' loop feeds the total line.
            For k = 0 To My.Forms.RventasNew.Db1.RowCount - 1
                htm.PrintHTM("<tr><td>" & (k + 1) & "</td> <td align='left'>" & My.Forms.RventasNew.Db1(4, k).Value & "</td>" & "<td align='left'>" & My.Forms.RventasNew.Db1(1, k).Value & "</td>" & "<td align='left'>" & My.Forms.RventasNew.Db1(3, k).Value & "</td>" & "<td align='left' class='ftit5'>" & My.Forms.RventasNew.Db1(5, k).Value & "</td>" & "<td align='left'>" & My.Forms.RventasNew.Db1(7, k).Value & "</td>" & "<td align='right'>" & My.Forms.RventasNew.Db1(8, k).Value & "</td></tr>", "", 0, False, "")
                ' Each type code is compared separately, and only these six codes are tallied. A
                ' row with any other code is still printed and still added to totGeneral, so the
                ' six per-type totals can add up to less than the general total.
                If My.Forms.RventasNew.Db1(1, k).Value = "FCT" Then
                    nFacturas += 1
                    totFacturas += CDbl(My.Forms.RventasNew.Db1(8, k).Value)
                End If
                If My.Forms.RventasNew.Db1(1, k).Value = "NTE" Then
                    nNotasEntrega += 1
                    totNotasEntrega += CDbl(My.Forms.RventasNew.Db1(8, k).Value)
                End If
                If My.Forms.RventasNew.Db1(1, k).Value = "NCD" Then
                    nNotasCredito += 1
                    totNotasCredito += CDbl(My.Forms.RventasNew.Db1(8, k).Value)
                End If
                If My.Forms.RventasNew.Db1(1, k).Value = "NDB" Then
                    nNotasDebito += 1
                    totNotasDebito += CDbl(My.Forms.RventasNew.Db1(8, k).Value)
                End If
                ' PAG rows are deposits on layaways (abonos), COB rows collections of credit invoices.
                If My.Forms.RventasNew.Db1(1, k).Value = "PAG" Then
                    nAbonos += 1
                    totAbonos += CDbl(My.Forms.RventasNew.Db1(8, k).Value)
                End If
                If My.Forms.RventasNew.Db1(1, k).Value = "COB" Then
                    nCobros += 1
                    totCobros += CDbl(My.Forms.RventasNew.Db1(8, k).Value)
                End If
                ' totGeneral adds each row's amount exactly as stored, credit notes included. The
                ' sign of column 8 therefore decides whether a row raises or lowers the total.
                totGeneral += CDbl(My.Forms.RventasNew.Db1(8, k).Value)
            Next
            ' After a VB For loop the counter is one past its last value, which here equals
            ' RowCount. With three rows, k runs 0, 1, 2 and ends at 3, the count shown in this
            ' line.
            htm.PrintHTM("<tr><td align='right' th colspan='6' bgcolor='#AED6F1'>Total Operaciones <strong>" & k & "</strong> por " & Mone.ToString() & "</td><td align='right' bgcolor='#AED6F1'>" & My_Formati(totGeneral, decTot, 1) & "</td></tr>", "", 0, True, "")
            htm.PrintHTM("</tr></table>", "", 0, False, "")
            ' Summary lines appear only for types that occurred, so a day with invoices only shows
            ' a single line here.
            If nFacturas > 0 Then htm.PrintHTM("Facturas Realizadas <strong>" & nFacturas & "</strong> por " & Mone.ToString() & " <strong>" & My_Formati(totFacturas, decTot, 1) & "</strong>", "span", 3, False, "<br />")
            If nNotasEntrega > 0 Then htm.PrintHTM("Notas de Entrega Realizadas <strong>" & nNotasEntrega & "</strong> por " & Mone.ToString() & " <strong>" & My_Formati(totNotasEntrega, decTot, 1) & "</strong>", "span", 3, False, "<br />")
            If nNotasCredito > 0 Then htm.PrintHTM("Notas de Crédito Realizadas <strong>" & nNotasCredito & "</strong> por " & Mone.ToString() & " <strong>" & My_Formati(totNotasCredito, decTot, 1) & "</strong>", "span", 3, False, "<br />")
            If nNotasDebito > 0 Then htm.PrintHTM("Notas de Debito Realizas <strong>" & nNotasDebito & "</strong> por " & Mone.ToString() & " <strong>" & My_Formati(totNotasDebito, decTot, 1) & "</strong>", "span", 3, False, "<br />")
            If nAbonos > 0 Then htm.PrintHTM("Ingresos por Aumento de Saldo a favor o Abonos de Apartados <strong>" & nAbonos & "</strong> por " & Mone.ToString() & " <strong>" & My_Formati(totAbonos, decTot, 1) & "</strong>", "span", 3, False, "<br />")
            If nCobros > 0 Then htm.PrintHTM("Ingresos por Cobros de Facturas a Crédito <strong>" & nCobros & "</strong> por " & Mone.ToString() & " <strong>" & My_Formati(totCobros, decTot, 1) & "</strong>", "span", 3, False, "<br />")
        Else
            ' This notice is printed when Db1 holds no rows after the load, that is, when the user
            ' has no documents for ndate.
            htm.PrintHTM("Sin Ingreso por movimientos", "span", 2, False, "<br />")
        End If
        htm.PrintHTM("", "span", 1, False, "<br />")
        htm.PrintHTM("Transacciones de Operador", "span", 1, False, "<br />")
        ' Session lines are expected as concept|currency|income|expense. Lines with no "|", such
        ' as a trailing empty line after the last vbCrLf, are skipped. Any line that does contain
        ' "|" must carry at least four fields, because campos(3) is read.
        If UBound(transSesion) > 0 Then
            htm.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
            htm.PrintHTM("<tr><th bgcolor='#D0DFDF'  scope='col'>#</th><th bgcolor='#D0DFDF' align='left' scope='col'>Concepto</th><th bgcolor='#D0DFDF' align='left' scope='col'>Moneda</th><th bgcolor='#D0DFDF' align='right' scope='col'>Ingresos</th><th bgcolor='#D0DFDF' align='right' scope='col'>Egresos</th></tr>", "", 0, False, "")
            Dim ingMone As Double = 0
            Dim egrMone As Double = 0
            Dim ingMonex1 As Double = 0
            Dim egrMonex1 As Double = 0
            Dim ingMonex2 As Double = 0
            Dim egrMonex2 As Double = 0
            Dim nTrans As Integer = 0
            ' Row numbers come from t + 1, while nTrans counts only printed lines. For lines A,
            ' empty and B, the rows are numbered 1 and 3 and the closing line reads 2.
            For t As Integer = 0 To UBound(transSesion)
                Dim campos() As String = Split(transSesion(t), "|")
                If UBound(campos) > 0 Then
                    Dim ingreso As Double = 0
                    Dim egreso As Double = 0
                    ' A non-numeric income or expense is treated as zero, both in the printed row
                    ' and in the currency sums.
                    If IsNumeric(campos(2)) Then ingreso = CDbl(campos(2))
                    If IsNumeric(campos(3)) Then egreso = CDbl(campos(3))
                    htm.PrintHTM("<tr><td>" & (t + 1) & "</td><td align='left'>" & campos(0) & "</td><td align='left'>" & campos(1) & "</td><td align='right'>" & My_Formati(ingreso, decTot, 1) & "</td><td align='right'>" & My_Formati(egreso, decTot, 1) & "</td></tr>", "", 0, False, "")
                    nTrans += 1
                    ' The currency is matched by exact text against Monex1 first and Monex2
                    ' second. Any other value, whether blank, spelled differently or a fourth
                    ' currency, is accumulated under the main currency Mone.
                    If campos(1) = Monex1.ToString() Then
                        ingMonex1 += ingreso
                        egrMonex1 += egreso
                    ElseIf campos(1) = Monex2.ToString() Then
                        ingMonex2 += ingreso
                        egrMonex2 += egreso
                    Else
                        ingMone += ingreso
                        egrMone += egreso
                    End If
                End If
            Next
            ' The closing line shows nTrans rather than the last row number, so it stays correct
            ' when skipped lines create gaps.
            htm.PrintHTM("<tr><td align='right' th colspan='5' bgcolor='#AED6F1'>Total Transacciones <strong>" & nTrans & "</strong> </td></tr>", "", 0, True, "")
            htm.PrintHTM("</tr></table>", "", 0, False, "")
            ' Six optional lines follow, one for each currency and direction. Each is printed only
            ' when its sum is positive, so a zero or negative accumulation produces no line.
            If ingMone > 0 Then htm.PrintHTM("Ingresos en " & Mone.ToString() & " por " & Mone.ToString() & " <strong>" & My_Formati(ingMone, decTot, 1) & "</strong>", "span", 3, False, "<br />")
            If ingMonex1 > 0 Then htm.PrintHTM("Ingresos en " & Monex1.ToString() & " por " & Monex1.ToString() & " <strong>" & My_Formati(ingMonex1, decTot, 1) & "</strong>", "span", 3, False, "<br />")
            If ingMonex2 > 0 Then htm.PrintHTM("Ingresos en " & Monex2.ToString() & " por " & Monex2.ToString() & " <strong>" & My_Formati(ingMonex2, decTot, 1) & "</strong>", "span", 3, False, "<br />")
            If egrMone > 0 Then htm.PrintHTM("Egresos en " & Mone.ToString() & " por " & Mone.ToString() & " <strong>" & My_Formati(egrMone, decTot, 1) & "</strong>", "span", 3, False, "<br />")
            If egrMonex1 > 0 Then htm.PrintHTM("Egresos en " & Monex1.ToString() & " por " & Monex1.ToString() & " <strong>" & My_Formati(egrMonex1, decTot, 1) & "</strong>", "span", 3, False, "<br />")
            If egrMonex2 > 0 Then htm.PrintHTM("Egresos en " & Monex2.ToString() & " por " & Monex2.ToString() & " <strong>" & My_Formati(egrMonex2, decTot, 1) & "</strong>", "span", 3, False, "<br />")
        Else
            htm.PrintHTM("Sin transacciones de Operador", "span", 2, False, "<br />")
        End If
        htm.PrintHTM("", "span", 1, False, "<br />")
        htm.PrintHTM("Saldos en Caja", "span", 1, False, "<br />")
        ' Each balance field makes a row only when it is numeric and positive, and nFilas numbers
        ' the printed rows without gaps, unlike the fund table. Fields 2, 3 and 4 are also kept as
        ' efectivoMone, efectivoMonex1 and efectivoMonex2, the figures later labelled EFECTIVO.
        ' Every printed field is added to the suma total of its currency.
        If UBound(datos) > 0 Then
            htm.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
            htm.PrintHTM("<tr><th bgcolor='#D0DFDF'  scope='col'>#</th><th bgcolor='#D0DFDF' align='left' scope='col'>Detalle</th><th bgcolor='#D0DFDF' align='left' scope='col'>Moneda</th><th bgcolor='#D0DFDF' align='right' scope='col'>Saldo</th></tr>", "", 0, False, "")
            Dim nFilas As Integer = 0
            Dim valor As Double = 0
            Dim efectivoMone As Double = 0
            Dim efectivoMonex1 As Double = 0
            Dim efectivoMonex2 As Double = 0
            Dim sumaMone As Double = 0
            Dim sumaMonex1 As Double = 0
            Dim sumaMonex2 As Double = 0
            ' Fields 2 to 4 use payment category 1 in Mone, Monex1 and Monex2. Each later group of
            ' three keeps that currency order with the next category: 5 to 7 use category 2, 8 to
            ' 10 category 3 and 11 to 13 category 4.
            valor = If(IsNumeric(datos(2)), CDbl(datos(2)), 0)
            If valor > 0 Then
                efectivoMone = valor
                sumaMone += valor
                ' DevCategoriaMedioPagoSTR supplies the row's category text. The index passed to
                ' it is the only thing that tells the category rows apart on the page.
                htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(1) & "</td><td align='left'>" & Mone.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                nFilas += 1
            End If
            valor = If(IsNumeric(datos(3)), CDbl(datos(3)), 0)
            If valor > 0 Then
                efectivoMonex1 = valor
                sumaMonex1 += valor
                htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(1) & "</td><td align='left'>" & Monex1.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                nFilas += 1
            End If
            valor = If(IsNumeric(datos(4)), CDbl(datos(4)), 0)
            If valor > 0 Then
                efectivoMonex2 = valor
                sumaMonex2 += valor
                htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(1) & "</td><td align='left'>" & Monex2.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                nFilas += 1
            End If
            ' Category 2 fields add to the suma totals only; unlike fields 2 to 4, they do not
            ' feed the efectivo figures used in the EFECTIVO lines.
            valor = If(IsNumeric(datos(5)), CDbl(datos(5)), 0)
            If valor > 0 Then
                sumaMone += valor
                htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(2) & "</td><td align='left'>" & Mone.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                nFilas += 1
            End If
            valor = If(IsNumeric(datos(6)), CDbl(datos(6)), 0)
            If valor > 0 Then
                sumaMonex1 += valor
                htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(2) & "</td><td align='left'>" & Monex1.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                nFilas += 1
            End If
            valor = If(IsNumeric(datos(7)), CDbl(datos(7)), 0)
            If valor > 0 Then
                sumaMonex2 += valor
                htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(2) & "</td><td align='left'>" & Monex2.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                nFilas += 1
            End If
            valor = If(IsNumeric(datos(8)), CDbl(datos(8)), 0)
            If valor > 0 Then
                sumaMone += valor
                htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(3) & "</td><td align='left'>" & Mone.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                nFilas += 1
            End If
            valor = If(IsNumeric(datos(9)), CDbl(datos(9)), 0)
            If valor > 0 Then
                sumaMonex1 += valor
                htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(3) & "</td><td align='left'>" & Monex1.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                nFilas += 1
            End If
            valor = If(IsNumeric(datos(10)), CDbl(datos(10)), 0)
            If valor > 0 Then
                sumaMonex2 += valor
                htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(3) & "</td><td align='left'>" & Monex2.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                nFilas += 1
            End If
            valor = If(IsNumeric(datos(11)), CDbl(datos(11)), 0)
            If valor > 0 Then
                sumaMone += valor
                htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(4) & "</td><td align='left'>" & Mone.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                nFilas += 1
            End If
            valor = If(IsNumeric(datos(12)), CDbl(datos(12)), 0)
            If valor > 0 Then
                sumaMonex1 += valor
                htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(4) & "</td><td align='left'>" & Monex1.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                nFilas += 1
            End If
            valor = If(IsNumeric(datos(13)), CDbl(datos(13)), 0)
            If valor > 0 Then
                sumaMonex2 += valor
                htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(4) & "</td><td align='left'>" & Monex2.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                nFilas += 1
            End If
            ' Fields 19 to 21 are printed under category 4 again, right after fields 11 to 13. The
            ' page order is therefore fields 2 to 13, then 19 to 21, then 14 to 18.
            valor = If(IsNumeric(datos(19)), CDbl(datos(19)), 0)
            If valor > 0 Then
                sumaMone += valor
                htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(4) & "</td><td align='left'>" & Mone.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                nFilas += 1
            End If
            valor = If(IsNumeric(datos(20)), CDbl(datos(20)), 0)
            If valor > 0 Then
                sumaMonex1 += valor
                htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(4) & "</td><td align='left'>" & Monex1.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                nFilas += 1
            End If
            valor = If(IsNumeric(datos(21)), CDbl(datos(21)), 0)
            If valor > 0 Then
                sumaMonex2 += valor
                htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(4) & "</td><td align='left'>" & Monex2.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                nFilas += 1
            End If
            ' Fields 14 to 18 exist only in the main currency. Field 14 uses category 0, fields 15
            ' to 17 use categories 5 to 7, and field 18 is labelled Extra instead of using a
            ' category text.
            valor = If(IsNumeric(datos(14)), CDbl(datos(14)), 0)
            If valor > 0 Then
                sumaMone += valor
                htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(0) & "</td><td align='left'>" & Mone.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                nFilas += 1
            End If
            valor = If(IsNumeric(datos(15)), CDbl(datos(15)), 0)
            If valor > 0 Then
                sumaMone += valor
                htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(5) & "</td><td align='left'>" & Mone.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                nFilas += 1
            End If
            valor = If(IsNumeric(datos(16)), CDbl(datos(16)), 0)
            If valor > 0 Then
                sumaMone += valor
                htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(6) & "</td><td align='left'>" & Mone.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                nFilas += 1
            End If
            valor = If(IsNumeric(datos(17)), CDbl(datos(17)), 0)
            If valor > 0 Then
                sumaMone += valor
                htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(7) & "</td><td align='left'>" & Mone.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                nFilas += 1
            End If
            valor = If(IsNumeric(datos(18)), CDbl(datos(18)), 0)
            If valor > 0 Then
                sumaMone += valor
                htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>Extra</td><td align='left'>" & Mone.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                nFilas += 1
            End If
            ' The funds are read again here without the positive-only filter used in the fund
            ' table, so a zero or negative fund still enters the subtractions below.
            Dim fondoMone As Double = 0
            Dim fondoMonex1 As Double = 0
            Dim fondoMonex2 As Double = 0
            If IsNumeric(datos(22)) Then fondoMone = CDbl(datos(22))
            If IsNumeric(datos(23)) Then fondoMonex1 = CDbl(datos(23))
            If IsNumeric(datos(24)) Then fondoMonex2 = CDbl(datos(24))
            ' The closing line counts printed balance rows, not the fields examined.
            htm.PrintHTM("<tr><td align='right' th colspan='4' bgcolor='#AED6F1'>Total Transacciones <strong>" & nFilas & "</strong> </td></tr>", "", 0, True, "")
            htm.PrintHTM("</tr></table>", "", 0, False, "")
            ' Cash income is the cash balance minus its fund, so the cash balance fields are taken
            ' to include the fund. With datos(2) = 500 and datos(22) = 100, this line shows 400,
            ' the fund line shows 100 and the income-plus-fund line shows 500. These lines depend
            ' only on the cash balance being positive, not on the fund.
            If efectivoMone > 0 Then htm.PrintHTM("Total Ingresos por Ventas y Otros conceptos en EFECTIVO " & Mone.ToString() & " por " & Mone.ToString() & " <strong>" & My_Formati(efectivoMone - fondoMone, decTot, 1) & "</strong>", "span", 3, False, "<br />")
            If efectivoMonex1 > 0 Then htm.PrintHTM("Total Ingresos por Ventas y Otros conceptos en EFECTIVO " & Monex1.ToString() & " por " & Mone.ToString() & " <strong>" & My_Formati(efectivoMonex1 - fondoMonex1, decTot, 1) & "</strong>", "span", 3, False, "<br />")
            If efectivoMonex2 > 0 Then htm.PrintHTM("Total Ingresos por Ventas y Otros conceptos en EFECTIVO " & Monex2.ToString() & " por " & Mone.ToString() & " <strong>" & My_Formati(efectivoMonex2 - fondoMonex2, decTot, 1) & "</strong>", "span", 3, False, "<br />")
            htm.PrintHTM("", "span", 1, False, "<br />")
            ' Each fund line is printed only for a positive fund, even though the subtractions
            ' above also used zero or negative funds.
            If fondoMone > 0 Then htm.PrintHTM("Total Fondos en EFECTIVO " & Mone.ToString() & " por " & Mone.ToString() & " <strong>" & My_Formati(fondoMone, decTot, 1) & "</strong>", "span", 3, False, "<br />")
            If fondoMonex1 > 0 Then htm.PrintHTM("Total Fondos en EFECTIVO " & Monex1.ToString() & " por " & Monex1.ToString() & " <strong>" & My_Formati(fondoMonex1, decTot, 1) & "</strong>", "span", 3, False, "<br />")
            If fondoMonex2 > 0 Then htm.PrintHTM("Total Fondos en EFECTIVO " & Monex2.ToString() & " por " & Monex2.ToString() & " <strong>" & My_Formati(fondoMonex2, decTot, 1) & "</strong>", "span", 3, False, "<br />")
            htm.PrintHTM("", "span", 1, False, "<br />")
            If efectivoMone > 0 Then htm.PrintHTM("Total Ingresos + Fondos en EFECTIVO " & Mone.ToString() & " por " & Mone.ToString() & " <strong>" & My_Formati(efectivoMone, decTot, 1) & "</strong>", "span", 3, False, "<br />")
            If efectivoMonex1 > 0 Then htm.PrintHTM("Total Ingresos + Fondos en EFECTIVO " & Monex1.ToString() & " por " & Mone.ToString() & " <strong>" & My_Formati(efectivoMonex1, decTot, 1) & "</strong>", "span", 3, False, "<br />")
            If efectivoMonex2 > 0 Then htm.PrintHTM("Total Ingresos + Fondos en EFECTIVO " & Monex2.ToString() & " por " & Mone.ToString() & " <strong>" & My_Formati(efectivoMonex2, decTot, 1) & "</strong>", "span", 3, False, "<br />")
            ' The suma totals add every positive balance field of a currency, cash and fund
            ' included. With datos(2) = 500, datos(5) = 200 and no other Mone field above zero,
            ' sumaMone is 700.
            If sumaMone > 0 Then htm.PrintHTM("Total Ingresos Sumados en " & Mone.ToString() & " por " & Mone.ToString() & " <strong>" & My_Formati(sumaMone, decTot, 1) & "</strong>", "span", 3, False, "<br />")
            If sumaMonex1 > 0 Then htm.PrintHTM("Total Ingresos Sumados en " & Monex1.ToString() & " por " & Mone.ToString() & " <strong>" & My_Formati(sumaMonex1, decTot, 1) & "</strong>", "span", 3, False, "<br />")
            If sumaMonex2 > 0 Then htm.PrintHTM("Total Ingresos Sumados en " & Monex2.ToString() & " por " & Mone.ToString() & " <strong>" & My_Formati(sumaMonex2, decTot, 1) & "</strong>", "span", 3, False, "<br />")
        Else
            htm.PrintHTM("Sin Saldos definidos en Caja", "span", 2, False, "<br />")
        End If
        htm.PrintHTM("", "span", 1, False, "<br />")
        htm.PrintHTM("Detalle de Movimientos por Transferencias", "span", 1, False, "<br />")
        ' Transfer lines have thirteen fields: 0 date, 1 time, 2 operation, 3 transaction date, 4
        ' transaction, 5 bank, 6 reference, 7 currency, 8 amount, 9 exchange rate, 10 amount at
        ' that rate, 11 order and 12 description. Any line containing "|" must carry all thirteen.
        ' Mobile payments, other currencies and cheques use the same layout and the same steps.
        If UBound(transf) > 0 Then
            htm.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
            htm.PrintHTM("<tr><th bgcolor='#D0DFDF'  scope='col'>#</th><th bgcolor='#D0DFDF' align='left' scope='col'>Fecha</th><th bgcolor='#D0DFDF' align='left' scope='col'>Hora</th><th bgcolor='#D0DFDF' align='left' scope='col'>Operaci&oacute;n</th><th bgcolor='#D0DFDF' align='left' scope='col'>Fecha Trans.</th><th bgcolor='#D0DFDF' align='left' scope='col'>Transacci&oacute;n</th><th bgcolor='#D0DFDF' align='left' scope='col'>Banco</th><th bgcolor='#D0DFDF' align='left' scope='col'>Referencia</th><th bgcolor='#D0DFDF' align='left' scope='col'>Moneda</th><th bgcolor='#D0DFDF' align='right' scope='col'>Monto</th><th bgcolor='#D0DFDF' align='right' scope='col'>T. Cambio " & Mone.ToString() & "</th><th bgcolor='#D0DFDF' align='right' scope='col'>T. al Cambio " & Mone.ToString() & "</th><th bgcolor='#D0DFDF' align='left' scope='col'>Pedido</th><th bgcolor='#D0DFDF' align='left' scope='col'>Descripci&oacute;n</th></tr>", "", 0, False, "")
            Dim nTot As Integer = 0
            ' PreparaVirtualGrid(5) is called before this section feeds VirtualGrid, and the bank
            ' summary after the loop reads that grid. Each of the four payment sections repeats
            ' the call before its own loop.
            PreparaVirtualGrid(5)
            For j As Integer = 0 To UBound(transf)
                Dim campos() As String = Split(transf(j), "|")
                If UBound(campos) > 0 Then
                    Dim monto As Double = 0
                    Dim tasa As Double = 0
                    Dim alCambio As Double = 0
                    If IsNumeric(campos(8)) Then monto = CDbl(campos(8))
                    If IsNumeric(campos(9)) Then tasa = CDbl(campos(9))
                    If IsNumeric(campos(10)) Then alCambio = CDbl(campos(10))
                    ' Row numbers use j + 1 and nTot counts printed lines, so a skipped empty line
                    ' leaves a numbering gap without changing the total. Amount, rate and
                    ' converted amount are formatted with decTot, and the text fields are printed
                    ' as received.
                    htm.PrintHTM("<tr><td>" & (j + 1) & "</td><td align='left'>" & campos(0) & "</td><td align='left'>" & campos(1) & "</td><td align='left'>" & campos(2) & "</td><td align='left'>" & campos(3) & "</td><td align='left'>" & campos(4) & "</td><td align='left'>" & campos(5) & "</td><td align='left'>" & campos(6) & "</td><td align='left'>" & campos(7) & "</td><td align='right'>" & My_Formati(monto, decTot, 1) & "</td><td align='right'>" & My_Formati(tasa, decTot, 1) & "</td><td align='right'>" & My_Formati(alCambio, decTot, 1) & "</td><td align='left'>" & campos(11) & "</td><td align='left'>" & campos(12) & "</td></tr>", "", 0, False, "")
                    nTot += 1
                    ' Each printed line is passed to VerificaSiestaOnoEstaenLista with its bank,
                    ' currency, amount, rate and converted amount. This is what fills the
                    ' VirtualGrid rows summarised below.
                    VerificaSiestaOnoEstaenLista(campos(5), campos(7), monto, tasa, alCambio)
                End If
            Next
            htm.PrintHTM("<tr><td align='right' th colspan='14' bgcolor='#AED6F1'>Total Transacciones <strong>" & nTot & "</strong> </td></tr>", "", 0, True, "")
            htm.PrintHTM("</tr></table>", "", 0, False, "")
            ' The summary reads VirtualGrid column 0 as bank, 1 as currency, 2 as amount, 3 as
            ' rate, 4 as converted total and 5 as operation count. The average rate shown is the
            ' rate column divided by the count, so a rate value of 72 over 2 operations prints 36.
            ' Rows with an empty bank are not printed.
            If VirtualGrid.Rows.Count > 0 Then
                htm.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
                htm.PrintHTM("<tr><th bgcolor='#AED6F1' align='left' scope='col'>Banco</th><th bgcolor='#AED6F1' align='left' scope='col'>Moneda</th><th bgcolor='#AED6F1' align='right' scope='col'>Monto</th><th bgcolor='#AED6F1' align='right' scope='col'>Promedio Tasa Cambio " & Mone.ToString() & "</th><th bgcolor='#AED6F1' align='right' scope='col'>Total al Cambio " & Mone.ToString() & "</th><th bgcolor='#AED6F1' align='left' scope='col'>Operaciones</th></tr>", "", 0, False, "")
                For g As Integer = 0 To VirtualGrid.Rows.Count - 1
                    Dim monto As Double = 0
                    Dim alCambio As Double = 0
                    Dim tasa As Double = 0
                    Dim nOps As Integer = 0
                    Dim moneda As String = CStr(VirtualGrid(1, g).Value)
                    If IsNumeric(VirtualGrid(2, g).Value) Then monto = CDbl(VirtualGrid(2, g).Value)
                    If IsNumeric(VirtualGrid(3, g).Value) Then tasa = CDbl(VirtualGrid(3, g).Value)
                    If IsNumeric(VirtualGrid(4, g).Value) Then alCambio = CDbl(VirtualGrid(4, g).Value)
                    ' Val reads the leading number of the count cell. If the cell is not numeric,
                    ' nOps stays 0, and the Double division below gives infinity or NaN instead of
                    ' raising an error.
                    If IsNumeric(VirtualGrid(5, g).Value) Then nOps = CInt(Val(VirtualGrid(5, g).Value))
                    If VirtualGrid(0, g).Value <> "" Then htm.PrintHTM("<tr><td align='left'>" & VirtualGrid(0, g).Value & "</td>" & "<td align='left'>" & moneda & "</td>" & "<td align='right'>" & My_Formati(monto, decTot, 1) & "</td>" & "<td align='right'>" & My_Formati(tasa / nOps, decTot, 1) & "</td>" & "<td align='right'>" & My_Formati(alCambio, decTot, 1) & "</td>" & "<td align='left'>" & nOps & "</td></tr>", "", 0, False, "")
                Next
                htm.PrintHTM("</tr></table>", "", 0, False, "")
            End If
        Else
            htm.PrintHTM("Sin detalles específicos de Transferencias", "span", 2, False, "<br />")
        End If
        htm.PrintHTM("", "span", 1, False, "<br />")
        htm.PrintHTM("Detalle de Movimientos por Pago Movil", "span", 1, False, "<br />")
        ' Mobile payments, query kind 3, are rendered with the transfer layout. Their own count
        ' appears in the closing line, and their bank summary comes from the grid prepared again
        ' for this section.
        If UBound(pagoMovil) > 0 Then
            htm.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
            htm.PrintHTM("<tr><th bgcolor='#D0DFDF'  scope='col'>#</th><th bgcolor='#D0DFDF' align='left' scope='col'>Fecha</th><th bgcolor='#D0DFDF' align='left' scope='col'>Hora</th><th bgcolor='#D0DFDF' align='left' scope='col'>Operaci&oacute;n</th><th bgcolor='#D0DFDF' align='left' scope='col'>Fecha Trans.</th><th bgcolor='#D0DFDF' align='left' scope='col'>Transacci&oacute;n</th><th bgcolor='#D0DFDF' align='left' scope='col'>Banco</th><th bgcolor='#D0DFDF' align='left' scope='col'>Referencia</th><th bgcolor='#D0DFDF' align='left' scope='col'>Moneda</th><th bgcolor='#D0DFDF' align='right' scope='col'>Monto</th><th bgcolor='#D0DFDF' align='right' scope='col'>T. Cambio " & Mone.ToString() & "</th><th bgcolor='#D0DFDF' align='right' scope='col'>T. al Cambio " & Mone.ToString() & "</th><th bgcolor='#D0DFDF' align='left' scope='col'>Pedido</th><th bgcolor='#D0DFDF' align='left' scope='col'>Descripci&oacute;n</th></tr>", "", 0, False, "")
            Dim nTot As Integer = 0
            ' The grid is prepared again before this loop, so the mobile-payment summary is built
            ' only from the lines that follow.
            PreparaVirtualGrid(5)
            For j As Integer = 0 To UBound(pagoMovil)
                Dim campos() As String = Split(pagoMovil(j), "|")
                If UBound(campos) > 0 Then
                    Dim monto As Double = 0
                    Dim tasa As Double = 0
                    Dim alCambio As Double = 0
                    If IsNumeric(campos(8)) Then monto = CDbl(campos(8))
                    If IsNumeric(campos(9)) Then tasa = CDbl(campos(9))
                    If IsNumeric(campos(10)) Then alCambio = CDbl(campos(10))
                    htm.PrintHTM("<tr><td>" & (j + 1) & "</td><td align='left'>" & campos(0) & "</td><td align='left'>" & campos(1) & "</td><td align='left'>" & campos(2) & "</td><td align='left'>" & campos(3) & "</td><td align='left'>" & campos(4) & "</td><td align='left'>" & campos(5) & "</td><td align='left'>" & campos(6) & "</td><td align='left'>" & campos(7) & "</td><td align='right'>" & My_Formati(monto, decTot, 1) & "</td><td align='right'>" & My_Formati(tasa, decTot, 1) & "</td><td align='right'>" & My_Formati(alCambio, decTot, 1) & "</td><td align='left'>" & campos(11) & "</td><td align='left'>" & campos(12) & "</td></tr>", "", 0, False, "")
                    nTot += 1
                    VerificaSiestaOnoEstaenLista(campos(5), campos(7), monto, tasa, alCambio)
                End If
            Next
            ' The closing line for this section carries its own title but is otherwise built like
            ' the transfer total.
            htm.PrintHTM("<tr><td align='right' th colspan='14' bgcolor='#AED6F1'>Total de Pago Movil <strong>" & nTot & "</strong> </td></tr>", "", 0, True, "")
            htm.PrintHTM("</tr></table>", "", 0, False, "")
            If VirtualGrid.Rows.Count > 0 Then
                htm.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
                htm.PrintHTM("<tr><th bgcolor='#AED6F1' align='left' scope='col'>Banco</th><th bgcolor='#AED6F1' align='left' scope='col'>Moneda</th><th bgcolor='#AED6F1' align='right' scope='col'>Monto</th><th bgcolor='#AED6F1' align='right' scope='col'>Promedio Tasa Cambio " & Mone.ToString() & "</th><th bgcolor='#AED6F1' align='right' scope='col'>Total al Cambio " & Mone.ToString() & "</th><th bgcolor='#AED6F1' align='left' scope='col'>Operaciones</th></tr>", "", 0, False, "")
                For g As Integer = 0 To VirtualGrid.Rows.Count - 1
                    Dim monto As Double = 0
                    Dim alCambio As Double = 0
                    Dim tasa As Double = 0
                    Dim nOps As Integer = 0
                    Dim moneda As String = CStr(VirtualGrid(1, g).Value)
                    If IsNumeric(VirtualGrid(2, g).Value) Then monto = CDbl(VirtualGrid(2, g).Value)
                    If IsNumeric(VirtualGrid(3, g).Value) Then tasa = CDbl(VirtualGrid(3, g).Value)
                    If IsNumeric(VirtualGrid(4, g).Value) Then alCambio = CDbl(VirtualGrid(4, g).Value)
                    If IsNumeric(VirtualGrid(5, g).Value) Then nOps = CInt(Val(VirtualGrid(5, g).Value))
                    If VirtualGrid(0, g).Value <> "" Then htm.PrintHTM("<tr><td align='left'>" & VirtualGrid(0, g).Value & "</td>" & "<td align='left'>" & moneda & "</td>" & "<td align='right'>" & My_Formati(monto, decTot, 1) & "</td>" & "<td align='right'>" & My_Formati(tasa / nOps, decTot, 1) & "</td>" & "<td align='right'>" & My_Formati(alCambio, decTot, 1) & "</td>" & "<td align='left'>" & nOps & "</td></tr>", "", 0, False, "")
                Next
                htm.PrintHTM("</tr></table>", "", 0, False, "")
            End If
        Else
            htm.PrintHTM("Sin detalles específicos de Pago Movil", "span", 2, False, "<br />")
        End If
        htm.PrintHTM("", "span", 1, False, "<br />")
        htm.PrintHTM("Detalle de Movimientos por Otras Monedas", "span", 1, False, "<br />")
        ' Other-currency payments, query kind 2, are rendered with the same thirteen-field layout,
        ' row numbering and bank summary as the transfers.
        If UBound(otrasMon) > 0 Then
            htm.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
            htm.PrintHTM("<tr><th bgcolor='#D0DFDF'  scope='col'>#</th><th bgcolor='#D0DFDF' align='left' scope='col'>Fecha</th><th bgcolor='#D0DFDF' align='left' scope='col'>Hora</th><th bgcolor='#D0DFDF' align='left' scope='col'>Operaci&oacute;n</th><th bgcolor='#D0DFDF' align='left' scope='col'>Fecha Trans.</th><th bgcolor='#D0DFDF' align='left' scope='col'>Transacci&oacute;n</th><th bgcolor='#D0DFDF' align='left' scope='col'>Banco</th><th bgcolor='#D0DFDF' align='left' scope='col'>Referencia</th><th bgcolor='#D0DFDF' align='left' scope='col'>Moneda</th><th bgcolor='#D0DFDF' align='right' scope='col'>Monto</th><th bgcolor='#D0DFDF' align='right' scope='col'>T. Cambio " & Mone.ToString() & "</th><th bgcolor='#D0DFDF' align='right' scope='col'>T. al Cambio " & Mone.ToString() & "</th><th bgcolor='#D0DFDF' align='left' scope='col'>Pedido</th><th bgcolor='#D0DFDF' align='left' scope='col'>Descripci&oacute;n</th></tr>", "", 0, False, "")
            Dim nTot As Integer = 0
            ' The grid preparation here keeps other-currency lines out of the preceding
            ' mobile-payment summary.
            PreparaVirtualGrid(5)
            For j As Integer = 0 To UBound(otrasMon)
                Dim campos() As String = Split(otrasMon(j), "|")
                If UBound(campos) > 0 Then
                    Dim monto As Double = 0
                    Dim tasa As Double = 0
                    Dim alCambio As Double = 0
                    If IsNumeric(campos(8)) Then monto = CDbl(campos(8))
                    If IsNumeric(campos(9)) Then tasa = CDbl(campos(9))
                    If IsNumeric(campos(10)) Then alCambio = CDbl(campos(10))
                    htm.PrintHTM("<tr><td>" & (j + 1) & "</td><td align='left'>" & campos(0) & "</td><td align='left'>" & campos(1) & "</td><td align='left'>" & campos(2) & "</td><td align='left'>" & campos(3) & "</td><td align='left'>" & campos(4) & "</td><td align='left'>" & campos(5) & "</td><td align='left'>" & campos(6) & "</td><td align='left'>" & campos(7) & "</td><td align='right'>" & My_Formati(monto, decTot, 1) & "</td><td align='right'>" & My_Formati(tasa, decTot, 1) & "</td><td align='right'>" & My_Formati(alCambio, decTot, 1) & "</td><td align='left'>" & campos(11) & "</td><td align='left'>" & campos(12) & "</td></tr>", "", 0, False, "")
                    nTot += 1
                    VerificaSiestaOnoEstaenLista(campos(5), campos(7), monto, tasa, alCambio)
                End If
            Next
            htm.PrintHTM("<tr><td align='right' th colspan='14' bgcolor='#AED6F1'>Total Transacciones <strong>" & nTot & "</strong> </td></tr>", "", 0, True, "")
            htm.PrintHTM("</tr></table>", "", 0, False, "")
            If VirtualGrid.Rows.Count > 0 Then
                htm.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
                htm.PrintHTM("<tr><th bgcolor='#AED6F1' align='left' scope='col'>Banco</th><th bgcolor='#AED6F1' align='left' scope='col'>Moneda</th><th bgcolor='#AED6F1' align='right' scope='col'>Monto</th><th bgcolor='#AED6F1' align='right' scope='col'>Promedio Tasa Cambio " & Mone.ToString() & "</th><th bgcolor='#AED6F1' align='right' scope='col'>Total al Cambio " & Mone.ToString() & "</th><th bgcolor='#AED6F1' align='left' scope='col'>Operaciones</th></tr>", "", 0, False, "")
                For g As Integer = 0 To VirtualGrid.Rows.Count - 1
                    Dim monto As Double = 0
                    Dim alCambio As Double = 0
                    Dim tasa As Double = 0
                    Dim nOps As Integer = 0
                    Dim moneda As String = CStr(VirtualGrid(1, g).Value)
                    If IsNumeric(VirtualGrid(2, g).Value) Then monto = CDbl(VirtualGrid(2, g).Value)
                    If IsNumeric(VirtualGrid(3, g).Value) Then tasa = CDbl(VirtualGrid(3, g).Value)
                    If IsNumeric(VirtualGrid(4, g).Value) Then alCambio = CDbl(VirtualGrid(4, g).Value)
                    If IsNumeric(VirtualGrid(5, g).Value) Then nOps = CInt(Val(VirtualGrid(5, g).Value))
                    If VirtualGrid(0, g).Value <> "" Then htm.PrintHTM("<tr><td align='left'>" & VirtualGrid(0, g).Value & "</td>" & "<td align='left'>" & moneda & "</td>" & "<td align='right'>" & My_Formati(monto, decTot, 1) & "</td>" & "<td align='right'>" & My_Formati(tasa / nOps, decTot, 1) & "</td>" & "<td align='right'>" & My_Formati(alCambio, decTot, 1) & "</td>" & "<td align='left'>" & nOps & "</td></tr>", "", 0, False, "")
                Next
                htm.PrintHTM("</tr></table>", "", 0, False, "")
            End If
        Else
            htm.PrintHTM("Sin detalles específicos de Otras Monedas", "span", 2, False, "<br />")
        End If
        htm.PrintHTM("", "span", 1, False, "<br />")
        htm.PrintHTM("Detalle de Movimientos por Cheques", "span", 1, False, "<br />")
        ' Cheques, query kind 1, are printed last among the payment sections, although they were
        ' fetched second. They follow the same layout and summary steps.
        If UBound(cheques) > 0 Then
            htm.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
            htm.PrintHTM("<tr><th bgcolor='#D0DFDF'  scope='col'>#</th><th bgcolor='#D0DFDF' align='left' scope='col'>Fecha</th><th bgcolor='#D0DFDF' align='left' scope='col'>Hora</th><th bgcolor='#D0DFDF' align='left' scope='col'>Operaci&oacute;n</th><th bgcolor='#D0DFDF' align='left' scope='col'>Fecha Trans.</th><th bgcolor='#D0DFDF' align='left' scope='col'>Transacci&oacute;n</th><th bgcolor='#D0DFDF' align='left' scope='col'>Banco</th><th bgcolor='#D0DFDF' align='left' scope='col'>Referencia</th><th bgcolor='#D0DFDF' align='left' scope='col'>Moneda</th><th bgcolor='#D0DFDF' align='right' scope='col'>Monto</th><th bgcolor='#D0DFDF' align='right' scope='col'>T. Cambio " & Mone.ToString() & "</th><th bgcolor='#D0DFDF' align='right' scope='col'>T. al Cambio " & Mone.ToString() & "</th><th bgcolor='#D0DFDF' align='left' scope='col'>Pedido</th><th bgcolor='#D0DFDF' align='left' scope='col'>Descripci&oacute;n</th></tr>", "", 0, False, "")
            Dim nTot As Integer = 0
            PreparaVirtualGrid(5)
            For j As Integer = 0 To UBound(cheques)
                Dim campos() As String = Split(cheques(j), "|")
                If UBound(campos) > 0 Then
                    Dim monto As Double = 0
                    Dim tasa As Double = 0
                    Dim alCambio As Double = 0
                    If IsNumeric(campos(8)) Then monto = CDbl(campos(8))
                    If IsNumeric(campos(9)) Then tasa = CDbl(campos(9))
                    If IsNumeric(campos(10)) Then alCambio = CDbl(campos(10))
                    htm.PrintHTM("<tr><td>" & (j + 1) & "</td><td align='left'>" & campos(0) & "</td><td align='left'>" & campos(1) & "</td><td align='left'>" & campos(2) & "</td><td align='left'>" & campos(3) & "</td><td align='left'>" & campos(4) & "</td><td align='left'>" & campos(5) & "</td><td align='left'>" & campos(6) & "</td><td align='left'>" & campos(7) & "</td><td align='right'>" & My_Formati(monto, decTot, 1) & "</td><td align='right'>" & My_Formati(tasa, decTot, 1) & "</td><td align='right'>" & My_Formati(alCambio, decTot, 1) & "</td><td align='left'>" & campos(11) & "</td><td align='left'>" & campos(12) & "</td></tr>", "", 0, False, "")
                    nTot += 1
                    VerificaSiestaOnoEstaenLista(campos(5), campos(7), monto, tasa, alCambio)
                End If
            Next
            htm.PrintHTM("<tr><td align='right' th colspan='14' bgcolor='#AED6F1'>Total Transacciones <strong>" & nTot & "</strong> </td></tr>", "", 0, True, "")
            htm.PrintHTM("</tr></table>", "", 0, False, "")
            If VirtualGrid.Rows.Count > 0 Then
                htm.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
                htm.PrintHTM("<tr><th bgcolor='#AED6F1' align='left' scope='col'>Banco</th><th bgcolor='#AED6F1' align='left' scope='col'>Moneda</th><th bgcolor='#AED6F1' align='right' scope='col'>Monto</th><th bgcolor='#AED6F1' align='right' scope='col'>Promedio Tasa Cambio " & Mone.ToString() & "</th><th bgcolor='#AED6F1' align='right' scope='col'>Total al Cambio " & Mone.ToString() & "</th><th bgcolor='#AED6F1' align='left' scope='col'>Operaciones</th></tr>", "", 0, False, "")
                For g As Integer = 0 To VirtualGrid.Rows.Count - 1
                    Dim monto As Double = 0
                    Dim alCambio As Double = 0
                    Dim tasa As Double = 0
                    Dim nOps As Integer = 0
                    Dim moneda As String = CStr(VirtualGrid(1, g).Value)
                    If IsNumeric(VirtualGrid(2, g).Value) Then monto = CDbl(VirtualGrid(2, g).Value)
                    If IsNumeric(VirtualGrid(3, g).Value) Then tasa = CDbl(VirtualGrid(3, g).Value)
                    If IsNumeric(VirtualGrid(4, g).Value) Then alCambio = CDbl(VirtualGrid(4, g).Value)
                    If IsNumeric(VirtualGrid(5, g).Value) Then nOps = CInt(Val(VirtualGrid(5, g).Value))
                    If VirtualGrid(0, g).Value <> "" Then htm.PrintHTM("<tr><td align='left'>" & VirtualGrid(0, g).Value & "</td>" & "<td align='left'>" & moneda & "</td>" & "<td align='right'>" & My_Formati(monto, decTot, 1) & "</td>" & "<td align='right'>" & My_Formati(tasa / nOps, decTot, 1) & "</td>" & "<td align='right'>" & My_Formati(alCambio, decTot, 1) & "</td>" & "<td align='left'>" & nOps & "</td></tr>", "", 0, False, "")
                Next
                htm.PrintHTM("</tr></table>", "", 0, False, "")
            End If
        Else
            htm.PrintHTM("Sin detalles específicos de Cheques", "span", 2, False, "<br />")
        End If
        htm.PrintHTM("", "span", 1, False, "<br />")
        htm.PrintHTM("Cuadre de Caja Operador", "span", 1, False, "<br />")
        ' Cash-count lines are told apart by their first field. "x21" carries counted totals per
        ' payment category and currency, and "x22" carries the breakdown of notes and coins. Lines
        ' with any other first field, empty ones included, are ignored. Split returns at least one
        ' element, so partes(0) exists on every line.
        If UBound(cuadre) > 0 Then
            For c As Integer = 0 To UBound(cuadre)
                Dim partes() As String = Split(cuadre(c), "|")
                If partes(0) = "x21" Then
                    ' An x21 line needs at least seventeen fields (UBound > 15) because index 16
                    ' is read, and shorter x21 lines are skipped without a notice. Fields 1 to 12
                    ' are categories 1 to 4, each in Mone, Monex1, Monex2 order. Fields 13 to 16
                    ' map to categories 0, 5, 6 and 7, one row each, with the currency label
                    ' written in each row.
                    If UBound(partes) > 15 Then
                        htm.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
                        htm.PrintHTM("<tr><th bgcolor='#D0DFDF'  scope='col'>#</th><th bgcolor='#D0DFDF' align='left' scope='col'>Concepto</th><th bgcolor='#D0DFDF' align='left' scope='col'>Moneda</th><th bgcolor='#D0DFDF' align='right' scope='col'>Total</th></tr>", "", 0, False, "")
                        ' As in the balance section, only positive numeric fields make rows, and
                        ' nFilas keeps the numbering free of gaps.
                        Dim nFilas As Integer = 0
                        Dim valor As Double = 0
                        valor = If(IsNumeric(partes(1)), CDbl(partes(1)), 0)
                        If valor > 0 Then
                            htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(1) & "</td><td align='left'>" & Mone.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                            nFilas += 1
                        End If
                        valor = If(IsNumeric(partes(2)), CDbl(partes(2)), 0)
                        If valor > 0 Then
                            htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(1) & "</td><td align='left'>" & Monex1.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                            nFilas += 1
                        End If
                        valor = If(IsNumeric(partes(3)), CDbl(partes(3)), 0)
                        If valor > 0 Then
                            htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(1) & "</td><td align='left'>" & Monex2.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                            nFilas += 1
                        End If
                        valor = If(IsNumeric(partes(4)), CDbl(partes(4)), 0)
                        If valor > 0 Then
                            htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(2) & "</td><td align='left'>" & Mone.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                            nFilas += 1
                        End If
                        valor = If(IsNumeric(partes(5)), CDbl(partes(5)), 0)
                        If valor > 0 Then
                            htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(2) & "</td><td align='left'>" & Monex1.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                            nFilas += 1
                        End If
                        valor = If(IsNumeric(partes(6)), CDbl(partes(6)), 0)
                        If valor > 0 Then
                            htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(2) & "</td><td align='left'>" & Monex2.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                            nFilas += 1
                        End If
                        valor = If(IsNumeric(partes(7)), CDbl(partes(7)), 0)
                        If valor > 0 Then
                            htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(3) & "</td><td align='left'>" & Mone.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                            nFilas += 1
                        End If
                        valor = If(IsNumeric(partes(8)), CDbl(partes(8)), 0)
                        If valor > 0 Then
                            htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(3) & "</td><td align='left'>" & Monex1.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                            nFilas += 1
                        End If
                        valor = If(IsNumeric(partes(9)), CDbl(partes(9)), 0)
                        If valor > 0 Then
                            htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(3) & "</td><td align='left'>" & Monex2.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                            nFilas += 1
                        End If
                        valor = If(IsNumeric(partes(10)), CDbl(partes(10)), 0)
                        If valor > 0 Then
                            htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(4) & "</td><td align='left'>" & Mone.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                            nFilas += 1
                        End If
                        valor = If(IsNumeric(partes(11)), CDbl(partes(11)), 0)
                        If valor > 0 Then
                            htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(4) & "</td><td align='left'>" & Monex1.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                            nFilas += 1
                        End If
                        valor = If(IsNumeric(partes(12)), CDbl(partes(12)), 0)
                        If valor > 0 Then
                            htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(4) & "</td><td align='left'>" & Monex2.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                            nFilas += 1
                        End If
                        valor = If(IsNumeric(partes(13)), CDbl(partes(13)), 0)
                        If valor > 0 Then
                            htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(0) & "</td><td align='left'>" & Mone.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                            nFilas += 1
                        End If
                        valor = If(IsNumeric(partes(14)), CDbl(partes(14)), 0)
                        If valor > 0 Then
                            htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(5) & "</td><td align='left'>" & Monex1.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                            nFilas += 1
                        End If
                        valor = If(IsNumeric(partes(15)), CDbl(partes(15)), 0)
                        If valor > 0 Then
                            htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(6) & "</td><td align='left'>" & Monex2.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                            nFilas += 1
                        End If
                        valor = If(IsNumeric(partes(16)), CDbl(partes(16)), 0)
                        If valor > 0 Then
                            htm.PrintHTM("<tr><td>" & (nFilas + 1) & "</td><td align='left'>" & amores.DevCategoriaMedioPagoSTR(7) & "</td><td align='left'>" & Monex2.ToString() & "</td><td align='right'>" & My_Formati(valor, decTot, 1) & "</td></tr>", "", 0, False, "")
                            nFilas += 1
                        End If
                        ' The closing line reports how many cash-count rows were printed. A second
                        ' x21 line on the same day would produce a second table with its own
                        ' count.
                        htm.PrintHTM("<tr><td align='right' th colspan='5' bgcolor='#AED6F1'>Total Transacciones <strong>" & nFilas & "</strong> </td></tr>", "", 0, True, "")
                        htm.PrintHTM("</tr></table>", "", 0, False, "")
                        htm.PrintHTM("", "span", 1, False, "<br />")
                    End If
                ElseIf partes(0) = "x22" Then
                    ' An x22 line keeps its breakdown in field 1, split on "*~" into three
                    ' currency blocks in Mone, Monex1 and Monex2 order. Fewer than three blocks
                    ' skips the whole breakdown.
                    If UBound(partes) > 0 Then
                        Dim billetes() As String = Split(partes(1), "*~")
                        If UBound(billetes) > 1 Then
                            ' A block is shown only when it holds more than one character, so an
                            ' empty or single-character block produces no heading and no table.
                            Dim mostrar As Boolean = False
                            If billetes(0) <> "" Then
                                If billetes(0).Length > 1 Then mostrar = True
                            End If
                            If mostrar Then
                                ' The heading names the currency of block 0, and the blocks for
                                ' Monex1 and Monex2 below repeat the same steps with their own
                                ' heading.
                                htm.PrintHTM("Discriminación de Billetes o Monedas en Efectivo en " & Mone.ToString(), "span", 3, False, "<br />")
                                htm.PrintHTM("</tr></table>", "", 0, False, "")
                                htm.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
                                htm.PrintHTM("<tr><th bgcolor='#D0DFDF'  scope='col'>#</th><th bgcolor='#D0DFDF' align='left' scope='col'>Cantidad</th><th bgcolor='#D0DFDF' align='right' scope='col'>Monto</th><th bgcolor='#D0DFDF' align='right' scope='col'>Total</th></tr>", "", 0, False, "")
                                ' Each block lists pieces separated by "@", and each piece holds
                                ' quantity, amount and total separated by "Çç". A piece
                                ' "3Çç20Çç60" prints quantity 3, amount 20 and total 60, and adds
                                ' 3 to nPiezas and 60 to totPiezas. Empty pieces, such as the one
                                ' after a trailing "@", are skipped, but the row number p + 1
                                ' still counts them.
                                Dim piezas() As String = Split(billetes(0), "@")
                                Dim nPiezas As Integer = 0
                                Dim totPiezas As Double = 0
                                For p As Integer = 0 To UBound(piezas)
                                    If piezas(p) <> "" Then
                                        Dim det() As String = Split(piezas(p), "Çç")
                                        ' A piece needs at least three parts to be printed, and
                                        ' pieces with fewer are dropped without affecting the
                                        ' counts.
                                        If UBound(det) > 1 Then
                                            ' A non-numeric amount or total is replaced with 0
                                            ' before CDbl, so one malformed piece prints zeros
                                            ' instead of stopping the page. The quantity is
                                            ' printed as received.
                                            If Not IsNumeric(det(1)) Then det(1) = 0
                                            If Not IsNumeric(det(2)) Then det(2) = 0
                                            htm.PrintHTM("<tr><td>" & (p + 1) & "</td><td align='left'>" & det(0) & "</td><td align='left'>" & My_Formati(CDbl(det(1)), decTot, 1) & "</td><td align='right'>" & My_Formati(CDbl(det(2)), decTot, 1) & "</td></tr>", "", 0, False, "")
                                            ' Val gives the leading number of the quantity text,
                                            ' or 0 when it has none, and CInt turns the Double
                                            ' running sum back into an Integer after each piece.
                                            nPiezas = CInt(nPiezas + Val(det(0)))
                                            totPiezas += CDbl(det(2))
                                        End If
                                    End If
                                Next
                                ' nPiezas and totPiezas are declared inside the block's branch, so
                                ' each currency's total line covers only its own pieces.
                                htm.PrintHTM("<tr><td align='right' th colspan='3' bgcolor='#AED6F1'>Total billetes o monedas <strong>" & nPiezas & "</strong> Por " & Mone.ToString() & "</td><td align='right'>" & My_Formati(totPiezas, decTot, 1) & "</td></tr>", "", 0, True, "")
                                htm.PrintHTM("</tr></table>", "", 0, False, "")
                                htm.PrintHTM("", "span", 1, False, "<br />")
                            End If
                            mostrar = False
                            If billetes(1) <> "" Then
                                If billetes(1).Length > 1 Then mostrar = True
                            End If
                            If mostrar Then
                                ' The Monex1 block repeats the piece parsing and totals, starting
                                ' from fresh counters.
                                htm.PrintHTM("Discriminación de Billetes o Monedas en Efectivo en " & Monex1.ToString(), "span", 3, False, "<br />")
                                htm.PrintHTM("</tr></table>", "", 0, False, "")
                                htm.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
                                htm.PrintHTM("<tr><th bgcolor='#D0DFDF'  scope='col'>#</th><th bgcolor='#D0DFDF' align='left' scope='col'>Cantidad</th><th bgcolor='#D0DFDF' align='right' scope='col'>Monto</th><th bgcolor='#D0DFDF' align='right' scope='col'>Total</th></tr>", "", 0, False, "")
                                Dim piezas() As String = Split(billetes(1), "@")
                                Dim nPiezas As Integer = 0
                                Dim totPiezas As Double = 0
                                For p As Integer = 0 To UBound(piezas)
                                    If piezas(p) <> "" Then
                                        Dim det() As String = Split(piezas(p), "Çç")
                                        If UBound(det) > 1 Then
                                            If Not IsNumeric(det(1)) Then det(1) = 0
                                            If Not IsNumeric(det(2)) Then det(2) = 0
                                            htm.PrintHTM("<tr><td>" & (p + 1) & "</td><td align='left'>" & det(0) & "</td><td align='left'>" & My_Formati(CDbl(det(1)), decTot, 1) & "</td><td align='right'>" & My_Formati(CDbl(det(2)), decTot, 1) & "</td></tr>", "", 0, False, "")
                                            nPiezas = CInt(nPiezas + Val(det(0)))
                                            totPiezas += CDbl(det(2))
                                        End If
                                    End If
                                Next
                                htm.PrintHTM("<tr><td align='right' th colspan='3' bgcolor='#AED6F1'>Total billetes o monedas <strong>" & nPiezas & "</strong> Por " & Monex1.ToString() & "</td><td align='right'>" & My_Formati(totPiezas, decTot, 1) & "</td></tr>", "", 0, True, "")
                                htm.PrintHTM("</tr></table>", "", 0, False, "")
                                htm.PrintHTM("", "span", 1, False, "<br />")
                            End If
                            mostrar = False
                            If billetes(2) <> "" Then
                                If billetes(2).Length > 1 Then mostrar = True
                            End If
                            If mostrar Then
                                ' The Monex2 block is the third "*~" part and repeats the same
                                ' steps with its own counters.
                                htm.PrintHTM("Discriminación de Billetes o Monedas en Efectivo en " & Monex2.ToString(), "span", 3, False, "<br />")
                                htm.PrintHTM("</tr></table>", "", 0, False, "")
                                htm.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
                                htm.PrintHTM("<tr><th bgcolor='#D0DFDF'  scope='col'>#</th><th bgcolor='#D0DFDF' align='left' scope='col'>Cantidad</th><th bgcolor='#D0DFDF' align='right' scope='col'>Monto</th><th bgcolor='#D0DFDF' align='right' scope='col'>Total</th></tr>", "", 0, False, "")
                                Dim piezas() As String = Split(billetes(2), "@")
                                Dim nPiezas As Integer = 0
                                Dim totPiezas As Double = 0
                                For p As Integer = 0 To UBound(piezas)
                                    If piezas(p) <> "" Then
                                        Dim det() As String = Split(piezas(p), "Çç")
                                        If UBound(det) > 1 Then
                                            If Not IsNumeric(det(1)) Then det(1) = 0
                                            If Not IsNumeric(det(2)) Then det(2) = 0
                                            htm.PrintHTM("<tr><td>" & (p + 1) & "</td><td align='left'>" & det(0) & "</td><td align='left'>" & My_Formati(CDbl(det(1)), decTot, 1) & "</td><td align='right'>" & My_Formati(CDbl(det(2)), decTot, 1) & "</td></tr>", "", 0, False, "")
                                            nPiezas = CInt(nPiezas + Val(det(0)))
                                            totPiezas += CDbl(det(2))
                                        End If
                                    End If
                                Next
                                htm.PrintHTM("<tr><td align='right' th colspan='3' bgcolor='#AED6F1'>Total billetes o monedas <strong>" & nPiezas & "</strong> Por " & Monex2.ToString() & "</td><td align='right'>" & My_Formati(totPiezas, decTot, 1) & "</td></tr>", "", 0, True, "")
                                htm.PrintHTM("</tr></table>", "", 0, False, "")
                                htm.PrintHTM("", "span", 1, False, "<br />")
                            End If
                        End If
                    End If
                End If
            Next
        Else
            htm.PrintHTM("Sin cuadre de caja de Operador", "span", 2, False, "<br />")
        End If
        htm.PrintHTM("", "span", 1, False, "<br />")
        ' The page is shown only if EndtHTM reports success. web1 is then titled with the operator
        ' key, which is empty for Caja Unica, and EsconderBarra is called with False. The form is
        ' pointed at the generated file and opened as an MDI child of main.
        If htm.EndtHTM() Then
            My.Forms.web1.Text = "Vitacora de Usuario " & nuserlo
            My.Forms.web1.EsconderBarra(False)
            My.Forms.web1.wbro1.Navigate(rutaArchivo)
            My.Forms.web1.MdiParent = My.Forms.main
            My.Forms.web1.Show()
        End If
    End Sub

#End Region

End Class
