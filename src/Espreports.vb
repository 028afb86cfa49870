' Builds the day's notification page for the restaurant as an HTML file and opens it in the web1
' browser form. RepNoticiasfind writes the page through HTM_print in a fixed order: version or
' licence notice, a date alert, counts of tables and bars by status, then sections for
' out-of-stock products, expired or soon-expiring products, overdue receivables and overdue
' payables. The table and bar counts are read from VirtualGrid, a DataGridView field used as an
' in-memory table that PreparaVirtualGrid shapes before StatusMesasyBarras is called. Each report
' section reads Lreports.Dbh only after its ReportsAll query returns True, then closes and
' disposes Lreports. The page is shown only if both StarHTM and EndtHTM return True.
Partial Public Class Espreports
    Dim VirtualGrid As New DataGridView

    Dim amores As New Prod_listados
    ''' <summary>
    ''' ReportsAll instance whose list methods decide whether each report section is written; when
    ''' one returns True, the section reads its rows from Lreports.Dbh.
    ''' </summary>
    Dim aloma As New ReportsAll

    ''' <summary>
    ''' Resets VirtualGrid to ilo + 1 columns, because the loop bound is inclusive. For example, ilo
    ''' = 3 gives columns keyed "0" to "3" with headers "list0" to "list3". Turning off
    ''' AllowUserToAddRows keeps the blank new-row placeholder out of Rows.Count, so loops running
    ''' to Rows.Count - 1 see only data rows.
    ''' </summary>
    Sub PreparaVirtualGrid(ByVal ilo As Integer)
        VirtualGrid.Columns.Clear()
        For lo As Integer = 0 To ilo
            VirtualGrid.Columns.Add(CStr(lo), "list" & CStr(lo))
        Next
        VirtualGrid.Rows.Clear()
        VirtualGrid.AllowUserToAddRows = False
    End Sub

#Region "Noticias y Alertas del Restaurante"
    Friend Sub RepNoticiasfind()
        ' When Ltrue is False and LdemoX is exactly 2, the free demo page replaces this whole
        ' report. As a result, the demo branch further down only sees other LdemoX values.
        If Ltrue = False And LdemoX = 2 Then
            RepNoticiasfindDemoFree()
            Exit Sub
        End If
        Dim L1 As Integer = 0
        Dim php As New HTM_print
        ' The file name joins RifEmpresa, a space and the first two characters of the cash date,
        ' then strips every "/" and "-" from that joined text, including any in RifEmpresa. For
        ' example, "J-123" with date "05/03/2024" gives "tdnwJ123 05.htm" under RutaLocal's Update
        ' folder.
        Dim Ruta As String = RutaLocal.ToString & "Update\" & "tdnw" & Replace(Replace(RifEmpresa.ToString & " " & Microsoft.VisualBasic.Left(main.LblFecaja.Text, 2), "/", ""), "-", "") & ".htm"
        ' Every section is written only when StarHTM accepts the path; if it returns False,
        ' nothing is written and no window opens.
        If php.StarHTM(Ruta) = True Then
            php.PrintHTM("Notificaciones y Alertas del día " & main.LblFecaja.Text, "span", 1, True, "<br />")
            php.PrintHTM("Versión del Programa Sistemas DordaBex - Restaurant ", "span", 3, True, "")
            php.PrintHTM("1.1.35", "span", 1, True, "<br />")
            If Ltrue = True Then
                ' The three Val results are joined as text into "1135", which becomes the Integer
                ' 1135. Because that is above zero, the up-to-date message is the branch taken.
                Dim eva As Integer = Val("1") & "" & Val("1") & "" & Val("35")
                If eva > 0 Then
                    php.PrintHTM("Versión Actualizada del Programa", "span", 5, False, "<br />")
                    php.PrintHTM("Para conocer los ultimos cambios de esta versión visite <a href=""http://www.dordabex.example"">www.dordabex.example</a>", "span", 5, False, "<br />")
                Else
                    php.PrintHTM("REQUIERE ACTUALIZACION!!!!!", "span", 2, False, "<br />")
                    php.PrintHTM("Es necesaria la Actualización el programa a la versión " & eva, "span", 2, False, "<br />")
                    php.PrintHTM("Puede descargar la ultima versión desde <a href=""http://www.dordabex.example"">www.dordabex.example</a>", "span", 5, True, "<br />")
                End If
            Else
                ' In this branch Ltrue is False. Because LdemoX = 2 has already returned through
                ' the demo page, LdemoX > 1 here means 3 or more and adds the 30-day demo line;
                ' lower values show only the licence offer.
                If LdemoX > 1 Then
                    php.PrintHTM("<img src=""" & RutaLocal.ToString & "/Ayuda/pi3.png"" align=""top"">", "span", 3, True, "<br />")
                    php.PrintHTM("Usted está disfrutando de Sistemas DordaBex - Restaurant  en versión DEMOSTRATIVA de 30 días.", "span", 3, False, "<br />")
                    php.PrintHTM("Adquiera su Licencia Original de Sistemas DordaBex - Restaurant  al mejor precio.", "span", 3, False, "<br />")
                    php.PrintHTM("Contacte a su distribuidor de confianza o consulte a traves de <a href=""http://www.dordabex.example"">www.dordabex.example</a>", "span", 5, True, "<br />")
                Else
                    php.PrintHTM("<img src=""" & RutaLocal.ToString & "/Ayuda/pi3.png"" align=""top"">", "span", 3, True, "<br />")
                    php.PrintHTM("Adquiera su Licencia Original de Sistemas DordaBex - Restaurant  al mejor precio.", "span", 3, False, "<br />")
                    php.PrintHTM("Contacte a su distribuidor de confianza o consulte a traves de <a href=""http://www.dordabex.example"">www.dordabex.example</a>", "span", 5, True, "<br />")
                End If
            End If

            ' The alert appears when the program's cash date differs from the date label LblFecat.
            ' The advice depends on whether the day is already marked "Iniciado": if so, finish
            ' and restart the day; otherwise, start the day.
            If main.LblFecaja.Text <> main.LblFecat.Text Then
                php.PrintHTM("<br />Alerta en fecha del Programa", "span", 3, True, "<br />")
                If main.LblEstado.Text = "Iniciado" Then
                    php.PrintHTM("La fecha de la computadora no coincide con la fecha del programa, debe finalizar e iniciar el día", "span", 2, True, "<br />")
                Else
                    php.PrintHTM("Debe iniciar el día", "span", 2, True, "<br />")
                End If
            End If

            ' The grid needs four columns because the loops below read column 0 as a count and
            ' column 2 as a status code. The grid is prepared once here, before both the table
            ' ("M"c) and bar ("B"c) queries.
            Call PreparaVirtualGrid(3)
            ' When StatusMesasyBarras returns True, the rows read below are whatever VirtualGrid
            ' holds after that call.
            If Me.StatusMesasyBarras("M"c) = True Then
                php.PrintHTM("<br />Informe de Mesas en Todo el Restaurante", "span", 3, True, "<br />")
                Dim f As Integer = 0
                php.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
                Dim ilos As String = "<th class='ftit4' scope='col'>Detalle de las Mesas</th>"
                php.PrintHTM(ilos, "tr", 0, False, "")
                Dim mesa As Integer = 0
                For f = 0 To Me.VirtualGrid.Rows.Count - 1
                    Dim cvmesant As String = ""
                    ' Status codes 0 to 3 map to free, occupied, leaving and reserved. Any other
                    ' code leaves cvmesant empty, so that row prints an empty cell.
                    Select Case Me.VirtualGrid.Item(2, f).Value
                        Case 0
                            cvmesant = Me.VirtualGrid.Item(0, f).Value & " Mesas Libres"
                        Case 1
                            cvmesant = Me.VirtualGrid.Item(0, f).Value & " Mesas Ocupadas"
                        Case 2
                            cvmesant = Me.VirtualGrid.Item(0, f).Value & " Mesas Por Retirarse"
                        Case 3
                            cvmesant = Me.VirtualGrid.Item(0, f).Value & " Mesas Reservadas"
                    End Select
                    ' Only non-free rows add to the count, so the available figure is MaxMesas
                    ' minus the tables in any other status.
                    If Me.VirtualGrid.Item(2, f).Value <> 0 Then mesa += Me.VirtualGrid.Item(0, f).Value
                    Dim ilos1 As String = "<td class='ftit5'>" & cvmesant & "</td>"
                    php.PrintHTM(ilos1, "tr", 0, False, "")
                Next
                php.PrintHTM("</tr></table>", "", 0, False, "")
                ' The total sums the occupied, leaving and reserved rows. With MaxMesas at 20 and
                ' rows of 5 free and 3 occupied, this reports 17.
                php.PrintHTM("<br />Existen " & CStr(MaxMesas - mesa) & " Mesas Disponibles!", "span", 2, True, "<br />")
            End If
            If Me.StatusMesasyBarras("B"c) = True Then
                php.PrintHTM("<br />Informe de Barras en Todo el Restaurante", "span", 3, True, "<br />")
                Dim f As Integer = 0
                php.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
                Dim ilos As String = "<th class='ftit4' scope='col'>Detalle de las Barras</th>"
                php.PrintHTM(ilos, "tr", 0, False, "")
                Dim mesa As Integer = 0
                ' Follows the same row walk as the table section. The only differences are the bar
                ' labels and subtracting from MaxBarras instead of MaxMesas.
                For f = 0 To Me.VirtualGrid.Rows.Count - 1
                    Dim cvmesant As String = ""
                    Select Case Me.VirtualGrid.Item(2, f).Value
                        Case 0
                            cvmesant = Me.VirtualGrid.Item(0, f).Value & " Barras Libres"
                        Case 1
                            cvmesant = Me.VirtualGrid.Item(0, f).Value & " Barras Ocupadas"
                        Case 2
                            cvmesant = Me.VirtualGrid.Item(0, f).Value & " Barras Por Retirarse"
                        Case 3
                            cvmesant = Me.VirtualGrid.Item(0, f).Value & " Barras Reservadas"
                    End Select

                    Dim ilos1 As String = "<td class='ftit5'>" & cvmesant & "</td>"
                    php.PrintHTM(ilos1, "tr", 0, False, "")
                    ' For example, with MaxBarras = 10 and rows of 4 free and 2 reserved, mesa
                    ' becomes 2 and the page reports 8 available bars.
                    If Me.VirtualGrid.Item(2, f).Value <> 0 Then mesa += Me.VirtualGrid.Item(0, f).Value
                Next
                php.PrintHTM("</tr></table>", "", 0, False, "")
                php.PrintHTM("<br />Existen " & CStr(MaxBarras - mesa) & " Barras Disponibles!", "span", 2, True, "<br />")
            End If
            ' Argument 0 selects the out-of-stock list. Each row shows code, description with
            ' department, current stock and minimum stock, taken from Dbh columns 0 to 4.
            If Me.aloma.Rep_Product_VenceAgota_list(0) = True Then
                php.PrintHTM("<br />Existen productos agotados", "span", 3, True, "<br />")
                ' The headline count comes from Dbh.RowCount, while the loop below walks
                ' Dbh.Rows.Count.
                php.PrintHTM("Existen " & CStr(Lreports.Dbh.RowCount) & " Productos que alcanzaron la existencia agotada!", "span", 2, True, "<br />")
                Dim l As Integer = 0
                php.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
                Dim ilos As String = "<th class='ftit4' scope='col'>#</th>" _
                    & "<th bgcolor='#CCCCCC' class='ftit4' scope='col'>Código</th>" _
                    & "<th bgcolor='#CCCCCC' class='ftit4' scope='col'>Descripcón y Departamento</th>" _
                    & "<th scope='col' align='right' class='ftit4'>Existencia Actual</th>" _
                    & "<th scope='col' align='right' class='ftit4'>Existencia Minima</th>"
                php.PrintHTM(ilos, "tr", 0, False, "")
                For l = 0 To Lreports.Dbh.Rows.Count - 1
                    Dim ilos1 As String = "<td class='ftit5'>" & CStr(l + 1) & "</td> " _
                        & "<td class='ftit5'>" & Lreports.Dbh.Item(0, l).Value & "</td>" _
                         & "<td class='ftit5'>" & Lreports.Dbh.Item(1, l).Value & " - " & Lreports.Dbh.Item(2, l).Value & "</td>" _
                         & "<td align='right' class='ftit5'>" & Lreports.Dbh.Item(3, l).Value & "</td>" _
                         & "<td align='right' class='ftit5'>" & Lreports.Dbh.Item(4, l).Value & "</td>"
                    php.PrintHTM(ilos1, "tr", 0, False, "")
                Next
                php.PrintHTM("</tr></table>", "", 0, False, "")
                ' Lreports is closed and disposed after its rows are written, before the next
                ' report query runs.
                Lreports.Close()
                Lreports.Dispose()
            End If
            ' Argument 1 selects products that are already expired or expire within a month. Dbh
            ' column 5 holds the expiry date and column 6 holds the status text.
            If Me.aloma.Rep_Product_VenceAgota_list(1) = True Then
                php.PrintHTM("<br />Existen productos Vencidos o Proximos a Vencer", "span", 3, True, "<br />")
                php.PrintHTM("Existen " & CStr(Lreports.Dbh.RowCount) & " Productos cuya fecha de vencimiento es Inferior a la fecha de Hoy o su vencimiento esta dentro de un (1) Mes!", "span", 2, True, "<br />")
                Dim l As Integer = 0
                php.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
                Dim ilos As String = "<th bgcolor='#CCCCCC' class='ftit4' scope='col'>#</th>" _
                    & "<th bgcolor='#CCCCCC' class='ftit4' scope='col'>Código</th>" _
                    & "<th bgcolor='#CCCCCC' class='ftit4' scope='col'>Descripcón y Departamento</th>" _
                    & "<th scope='col' align='right' bgcolor='#CCCCCC' class='ftit4'>Existencia</th>" _
                    & "<th scope='col' bgcolor='#CCCCCC' class='ftit4'>Fecha Vence</th>" _
                    & "<th scope='col' bgcolor='#CCCCCC' class='ftit4'>Status Vence</th>"
                php.PrintHTM(ilos, "tr", 0, False, "")
                Dim colback As String = ""
                For l = 0 To Lreports.Dbh.Rows.Count - 1
                    ' The status text picks the cell colour: red-orange for "Vencido" and lighter
                    ' orange for "Por Vencer". The colour is applied only to the date and status
                    ' cells.
                    If Lreports.Dbh.Item(6, l).Value = "Vencido" Then
                        colback = "bgcolor='#F76759'"
                    ElseIf Lreports.Dbh.Item(6, l).Value = "Por Vencer" Then
                        colback = "bgcolor='#F7A659'"
                    End If
                    Dim ilos1 As String = "<td class='ftit5'>" & CStr(l + 1) & "</td> " _
                         & "<td class='ftit5'>" & Lreports.Dbh.Item(0, l).Value & "</td>" _
                         & "<td class='ftit5'>" & Lreports.Dbh.Item(1, l).Value & " - " & Lreports.Dbh.Item(2, l).Value & "</td>" _
                         & "<td align='right' class='ftit5'>" & Lreports.Dbh.Item(3, l).Value & "</td>" _
                         & "<td " & colback & "class='ftit5'>" & Lreports.Dbh.Item(5, l).Value & "</td>" _
                         & "<td " & colback & "class='ftit5'>" & Lreports.Dbh.Item(6, l).Value & "</td>"
                    php.PrintHTM(ilos1, "tr", 0, False, "")
                Next
                php.PrintHTM("</tr></table>", "", 0, False, "")
                Lreports.Close()
                Lreports.Dispose()
            End If
            ' Overdue customer documents use the Mone and Monex1 currency labels in their headers.
            If Me.aloma.Rep_ClientesCtasPorCobrar_List(1) = True Then
                php.PrintHTM("<br />Existen Documentos Vencidos por Cobrar a Clientes", "span", 3, True, "<br />")
                php.PrintHTM("Existen " & CStr(Lreports.Dbh.RowCount) & " Documentos con fecha vencimiento inferior a la fecha de hoy!", "span", 2, True, "<br />")
                Dim l As Integer = 0
                php.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
                Dim ilos As String = "<tr><th class='ftit4' scope='col'>#</th>" _
                    & "<th bgcolor='#CCCCCC' class='ftit4' scope='col'>Vencimiento</th>" _
                    & "<th bgcolor='#CCCCCC' class='ftit4' scope='col'>Emisión</th>" _
                    & "<th scope='col' class='ftit4'>Cliente</th>" _
                    & "<th scope='col' align='right' class='ftit4'>Total " & Mone.ToString & "</th>" _
                    & "<th scope='col' align='right' class='ftit4'>Total en " & Monex1.ToString & "</th>" _
                    & "<th scope='col' align='right' class='ftit4'>Tasa de Cambio " & Mone.ToString & "</th>" _
                    & "<th scope='col' class='ftit4'>Nro. Documento</th>" _
                    & "<th scope='col' class='ftit4'>Status</th></tr>"
                php.PrintHTM(ilos, "tr", 0, False, "")
                For l = 0 To Lreports.Dbh.Rows.Count - 1
                    ' The cells are written in the order 0, 1, 2, 3, 5, 6, 4, 7 to match the
                    ' header. That means Dbh column 4 (document number) appears after column 5
                    ' (total in Monex1) and column 6 (exchange rate), and column 7 is the status.
                    Dim ilos1 As String = "<td class='ftit5'>" & CStr(l + 1) & "</td>" _
                        & "<td class='ftit5'>" & Lreports.Dbh.Item(0, l).Value & "</td>" _
                        & "<td class='ftit5'>" & Lreports.Dbh.Item(1, l).Value & "</td>" _
                        & "<td class='ftit5'>" & Lreports.Dbh.Item(2, l).Value & "</td>" _
                         & "<td align='right' class='ftit5'>" & Lreports.Dbh.Item(3, l).Value & "</td>" _
                         & "<td align='right' class='ftit5'>" & Lreports.Dbh.Item(5, l).Value & "</td>" _
                         & "<td align='right' class='ftit5'>" & Lreports.Dbh.Item(6, l).Value & "</td>" _
                         & "<td class='ftit5'>" & Lreports.Dbh.Item(4, l).Value & "</td>" _
                         & "<td class='ftit5'>" & Lreports.Dbh.Item(7, l).Value & "</td>"
                    php.PrintHTM(ilos1, "tr", 0, False, "")
                Next
                php.PrintHTM("</tr></table>", "", 0, False, "")
                Lreports.Close()
                Lreports.Dispose()
            End If
            ' Overdue supplier documents are listed from Dbh columns 0 to 4: due date, issue date,
            ' name, total in Mone and document number.
            If Me.aloma.Rep_ProveedoresCtasPorPagar_list(1) = True Then
                php.PrintHTM("<br />Existen Documentos Vencidos por Pagar a Proveedores", "span", 3, True, "<br />")
                php.PrintHTM("Existen " & CStr(Lreports.Dbh.RowCount) & " Documentos con fecha vencimiento inferior a la fecha de hoy!", "span", 2, True, "<br />")
                Dim l As Integer = 0
                php.PrintHTM("<table width=auto border='1'>", "", 0, False, "")
                Dim ilos As String = "<th class='ftit4' scope='col'>#</th>" _
                    & "<th bgcolor='#CCCCCC' class='ftit4' scope='col'>Vencimiento</th>" _
                    & "<th bgcolor='#CCCCCC' class='ftit4' scope='col'>Emisión</th>" _
                    & "<th scope='col' class='ftit4'>Cliente</th>" _
                    & "<th scope='col' align='right' class='ftit4'>Total " & Mone.ToString & "</th>" _
                    & "<th scope='col' class='ftit4'>Nro. Documento</th>"

                php.PrintHTM(ilos, "tr", 0, False, "")
                For l = 0 To Lreports.Dbh.Rows.Count - 1
                    Dim ilos1 As String = "<td class='ftit5'>" & CStr(l + 1) & "</td> " _
                        & "<td class='ftit5'>" & Lreports.Dbh.Item(0, l).Value & "</td>" _
                        & "<td class='ftit5'>" & Lreports.Dbh.Item(1, l).Value & "</td>" _
                        & "<td class='ftit5'>" & Lreports.Dbh.Item(2, l).Value & "</td>" _
                         & "</td><td align='right' class='ftit5'>" & Lreports.Dbh.Item(3, l).Value & "</td>" _
                         & "</td><td class='ftit5'>" & Lreports.Dbh.Item(4, l).Value & "</td>"
                    php.PrintHTM(ilos1, "tr", 0, False, "")
                Next
                php.PrintHTM("</tr></table>", "", 0, False, "")
                Lreports.Close()
                Lreports.Dispose()
            End If

            ' Once the file is finished, web1 is retitled, its bar is shown via
            ' EsconderBarra(False), it navigates to the generated file and it opens as an MDI
            ' child of main.
            If php.EndtHTM() = True Then
                web1.Text = "Notificaciones y Alertas"
                web1.EsconderBarra(False)
                web1.wbro1.Navigate(Ruta)
                web1.MdiParent = main
                web1.Show()
            End If
        End If
    End Sub
#End Region

End Class
