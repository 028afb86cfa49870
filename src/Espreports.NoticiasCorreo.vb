' Builds HTML reports inside the shared Espreports class and shows them in the web1 window or
' sends them by mail. RepNoticiasfindDemoFree writes a notice page once per derived file name.
' StatusMesasyBarras reduces the npide rows of one kind of post to count rows in VirtualGrid.
' PrepararelCorreoaEnviar assembles a report body from company globals and optional sections, then
' either mails it or writes it to a preview file. Both HTML builders share one order: StarHTM
' opens the file, PrintHTM appends to it, and the page is shown only if EndtHTM returns True.
Imports System.IO.Ports.SerialPort
Imports MySql.Data.MySqlClient
Imports System.Text
Imports System.Web.Mail

Partial Public Class Espreports


    ''' <summary>
    ''' Writes a notice page that includes a date alert and tutorial links, then shows it in web1;
    ''' it does nothing if that page already exists.
    ''' </summary>
    Friend Sub RepNoticiasfindDemoFree()

        '*************************Reporte de demo y Noticias********************************'

        Dim x As Integer = 0
        Dim HTMPrint As New HTM_print
        ' The name is built from RifEmpresa, a space and the first two characters of
        ' LblFecaja.Text, with every "/" and "-" removed. For example, "J-123/4" and "05/03/2024"
        ' give "Update\tdnwfreeJ1234 05.htm" under RutaLocal.
        Dim fileName As String = RutaLocal.ToString & "Update\tdnwfree" & Replace(Replace(RifEmpresa.ToString & " " & Microsoft.VisualBasic.Left(main.LblFecaja.Text, 2), "/", ""), "-", "") & ".htm"
        ' An existing file means the notice was already made under this name, so it is not written
        ' or shown again until the name changes.
        If My.Computer.FileSystem.FileExists(fileName) Then
            Exit Sub
        End If

        ' If StarHTM fails, the method stops before any content is written and shows no window.
        Dim front As Boolean = HTMPrint.StarHTM(fileName)
        If front = False Then Exit Sub
        HTMPrint.PrintHTM("Saludos cordiales estimado emprendedor, hoy es " & main.LblFecaja.Text, "span", 1, True, "<br />")
        HTMPrint.PrintHTM("<img src=""" & RutaLocal.ToString & "/Ayuda/pi3.png"" align=""top"">", "span", 3, True, "<br />")
        HTMPrint.PrintHTM("Usted está disfrutando de Sistemas DordaBex - Restaurant  en versión LIMITADA para Emprendedores.", "span", 3, False, "<br />")
        HTMPrint.PrintHTM("Adquiera su Licencia Original Completa de Sistemas DordaBex - Restaurant  al mejor precio.", "span", 3, False, "<br />")
        HTMPrint.PrintHTM("Contacte a su distribuidor de confianza o consulte a traves de <a href=""http://www.dordabex.com"">www.dordabex.com</a>", "span", 5, True, "<br />")
        ' The alert block is added only when the two date labels on main differ; when they match,
        ' the page goes straight to the tutorial links.
        If main.LblFecaja.Text <> main.LblFecat.Text Then
            HTMPrint.PrintHTM("<br />Lo primero al usar este sistema en Modo Gratuito es tener la fecha del PC iniciada correctamente", "span", 2, True, "<br />")
            HTMPrint.PrintHTM("<br />Alerta en fecha del Programa", "span", 3, True, "<br />")
            ' The advice depends on the day state: if the state is "Iniciado", the user must end
            ' and restart the day; otherwise the user must start it.
            If main.LblEstado.Text = "Iniciado" Then
                HTMPrint.PrintHTM("La fecha de la computadora no coincide con la fecha del programa, debe finalizar e iniciar el día", "span", 3, True, "<br />")
            Else
                HTMPrint.PrintHTM("Debe iniciar el día, para poder comenzar con los demas procesos", "span", 3, True, "<br />")
            End If
        End If
        HTMPrint.PrintHTM("Copie los enlaces de YouTube en su Navegador y aprenda como usar este producto de manera productiva y eficiente....", "span", 3, True, "<br />")
        HTMPrint.PrintHTM("<br />Aprenda a crear productos en el inventario", "span", 1, True, "<br />")
        HTMPrint.PrintHTM("<a href=""https://www.youtube.com/watch?v=3AfWBBQnrWk"">https://www.youtube.com/watch?v=3AfWBBQnrWk</a>", "span", 2, False, "<br />")
        HTMPrint.PrintHTM("<br />Aprenda a hacer ventas de los productos previamente creados", "span", 1, True, "<br />")
        HTMPrint.PrintHTM("<a href=""https://www.youtube.com/watch?v=6Cm_rNIl2yI&t=3s"">https://www.youtube.com/watch?v=6Cm_rNIl2yI&t=3s</a>", "span", 2, False, "<br />")
        HTMPrint.PrintHTM("<br />Aprenda a Vender un Servicios previamente creados", "span", 1, True, "<br />")
        HTMPrint.PrintHTM("<a href=""https://www.youtube.com/watch?v=BjzKRPfqwGE"">https://www.youtube.com/watch?v=BjzKRPfqwGE</a>", "span", 2, False, "<br />")
        HTMPrint.PrintHTM("<br />Aprenda a disminuir las existencias del Inventario por ajustes", "span", 1, True, "<br />")
        HTMPrint.PrintHTM("<a href=""https://www.youtube.com/watch?v=8Sbf9P676Io&t=5s"">https://www.youtube.com/watch?v=8Sbf9P676Io&t=5s</a>", "span", 2, False, "<br />")
        ' The window is configured and loaded only after EndtHTM reports success, so a page that
        ' failed to close properly is never shown.
        If HTMPrint.EndtHTM Then
            web1.Text = "Notificaciones y Alertas"
            web1.EsconderBarra(False)
            web1.wbro1.Navigate(fileName)
            web1.MdiParent = main
            web1.Show()
        End If
    End Sub
    ''' <summary>
    ''' Counts the npide rows whose ntipoi matches the type for eup and refills VirtualGrid with one
    ''' row per nonzero group, shaped as (count, eup, code). Returns True only if at least one row
    ''' was added.
    ''' </summary>
    Private Function StatusMesasyBarras(ByVal eup As Char) As Boolean
        ' On a failed connection it returns False before VirtualGrid is cleared, so rows from the
        ' previous call remain.
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then
            Return False
        End If
        Dim i As Integer
        Dim r As Integer = DevTiposPuestosINT(eup)
        'Borro el VirtualGrid
        VirtualGrid.Rows.Clear()
        Try
            MyData = New DataTable
            MyCommand.Connection = CoN
            ' The filter is the integer that DevTiposPuestosINT returns for eup, joined straight
            ' into the SQL text.
            MyCommand.CommandText = "select nmesa, ncuenta FROM npide where ntipoi=" & r
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)

            Dim ocup As Integer = 0
            Dim ctlc As Integer = 0
            Dim llev As Integer = 0
            Dim mymd As Integer = 0

            If MyData.Rows.Count > 0 Then
                For i = 0 To MyData.Rows.Count - 1
                    Dim nmesaX As Integer = Val(MyData.Rows(i)("nmesa").ToString)
                    'parametro ideal para pasar a mesas libre y no ocupadas... npide.ncuenta
                    If Val(MyData.Rows(i)("ncuenta").ToString) = 1 Then
                        ocup += 1
                    ElseIf Val(MyData.Rows(i)("ncuenta").ToString) = 2 Then
                        llev += 1
                    ElseIf Val(MyData.Rows(i)("ncuenta").ToString) = 3 Then
                        mymd += 1
                    Else
                        ctlc += 1
                    End If
                Next
            End If
            ' The connection is closed before the grid is filled, because only the counts are
            ' needed from here on.
            CN_Close(CoN)
            ' Rows are added in the order codes 1, 0, 2, 3. For example, ncuenta values 1, 1, 2, 5
            ' give (2,eup,1), (1,eup,0) and (1,eup,2).
            If ocup > 0 Then
                VirtualGrid.Rows.Add(ocup, eup, 1)
            End If
            If ctlc > 0 Then
                VirtualGrid.Rows.Add(ctlc, eup, 0)
            End If
            If llev > 0 Then
                VirtualGrid.Rows.Add(llev, eup, 2)
            End If
            If mymd > 0 Then
                VirtualGrid.Rows.Add(mymd, eup, 3)
            End If
            If VirtualGrid.Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' Any failure in the query or the counting closes the connection and returns False.
            ' Rows already cleared or added stay as they are.
            CN_Close(CoN)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Assembles the report HTML in a fixed order: header, selected sections, version line, licence
    ''' footer, optional notice and closing line. nenviar chooses between mailing the body and
    ''' previewing it in web1.
    ''' </summary>
    Friend Sub PrepararelCorreoaEnviar(ByVal nenviar As Boolean)
        ' AGREGO LA INFORMACIÓN DE LA CABECERA DEL MENSAJE
        Dim mensaje As New StringBuilder
        mensaje.Length = 0
        mensaje.Append("<h1>Reportes Requeridos del " & main.LblFecaja.Text + "</h1>")
        mensaje.Append("<h2>" + NombreEmpresa.ToString + "</h2>")
        mensaje.Append("<p>" + IDpais.ToString + ": <strong>" & RifEmpresa.ToString & "</strong> <br>")
        mensaje.Append("Dirección: <strong>" + DirEmpresa.ToString + "</strong> <br>")
        mensaje.Append("Fecha:<strong>" + main.LblFecaja.Text + "</strong> <br>")
        mensaje.Append("EQUIPOS: <strong>" + "Todos" + "</strong> <br>")
        mensaje.Append("USUARIOS: <strong>" + "Todos" + "</strong> <br>")
        mensaje.Append("Hora: <strong>" + main.LblHora.Text + "</strong> <br></strong>")
        ' Each exchange-rate line appears only when its currency name is not empty. Vmonexa1 and
        ' Vmonexa2 are formatted with decTot decimals.
        If Monex1.ToString <> "" Then mensaje.Append("Valor de Cambio de " + Monex1.ToString + " en " + Mone.ToString + ": " + "<strong>" & My_Formati(Vmonexa1, decTot, 1) & "</strong> <br></strong>")
        If Monex2.ToString <> "" Then mensaje.Append("Valor de Cambio de " + Monex2.ToString + " en " + Mone.ToString + ": " + "<strong>" & My_Formati(Vmonexa2.ToString, decTot, 1) & "</strong> <br></strong>")
        mensaje.Append("</p>")

        ' Sections 1 to 7 are added when their position in ParamEmailSends is 1. An exception
        ' stops the remaining sections, but sections already appended stay and the message is
        ' still built, with a note of the error.
        Try
            If DevuelveParametroEmailstoSend(1, ParamEmailSends.ToString) = 1 Then mensaje.Append(RepWeb_MovimientosDiarios)
            If DevuelveParametroEmailstoSend(2, ParamEmailSends.ToString) = 1 Then mensaje.Append(RepWeb_Administrativo)
            If DevuelveParametroEmailstoSend(3, ParamEmailSends.ToString) = 1 Then mensaje.Append(RepWeb_MovimientosDepart)
            If DevuelveParametroEmailstoSend(4, ParamEmailSends.ToString) = 1 Then mensaje.Append(RepWeb_ProdAgotados)
            If DevuelveParametroEmailstoSend(5, ParamEmailSends.ToString) = 1 Then mensaje.Append(RepWeb_MesBarDel)
            If DevuelveParametroEmailstoSend(6, ParamEmailSends.ToString) = 1 Then mensaje.Append(RepWeb_ctasPorCobrar)
            If DevuelveParametroEmailstoSend(7, ParamEmailSends.ToString) = 1 Then mensaje.Append(RepWeb_security)
        Catch ex As Exception
            mensaje.Append("<span><strong>Reporte incompleto: error al generar las secciones. " & System.Web.HttpUtility.HtmlEncode(ex.Message) & "</strong><br /></span>")
        End Try
        mensaje.Append("<span>Versión del Programa Sistemas DordaBex - Restaurant </span><span><strong>" & "1.1.35" & "</strong><br /></span>")
        ' When Ltrue is True, a link to the latest changes is added. Otherwise the purchase footer
        ' is used, and when LdemoX is above 1 it also carries the text DemMensajeTipo gives for
        ' LdemoX.
        If Ltrue = True Then
            mensaje.Append("<span>Para conocer los ultimos cambios de esta versión visite <a href=""http://www.dordabex.com"">www.dordabex.com</a></span><br />")
        Else
            If LdemoX > 1 Then
                mensaje.Append("<span><img src=""http://dordabex.com/ve/productos/pi3.png"" align=""top""></span><br />")
                mensaje.Append("<span>" & DemMensajeTipo(LdemoX) & "</span><br />")
                mensaje.Append("<span>Adquiera su Licencia Original de Sistemas DordaBex - Restaurant  al mejor precio.</span><br />")
                mensaje.Append("<span>Contacte a su distribuidor de confianza o consulte a traves de <a href=""http://www.dordabex.com"">www.dordabex.com</a></span><br />")
            Else
                mensaje.Append("<span><img src=""http://dordabex.com/ve/productos/pi3.png"" align=""top""></span><br />")
                mensaje.Append("<span>Adquiera su Licencia Original de Sistemas DordaBex - Restaurant  al mejor precio.</span><br />")
                mensaje.Append("<span>Contacte a su distribuidor de confianza o consulte a traves de <a href=""http://www.dordabex.com"">www.dordabex.com</a></span><br />")
            End If
        End If
        ' The notice is included only when main.lblcaptions.Tag holds text, and that text is
        ' inserted as raw HTML.
        If main.lblcaptions.Tag <> "" Then
            mensaje.Append("<span><br />Notificación Importante<br /></span>")
            mensaje.Append("<span>" & main.lblcaptions.Tag & "<br /></span>")
        End If
        mensaje.Append("<span style=""font-size:10px""></br>Sistemas DordaBex - Restaurant  Versión 1.1.35 Soluciones Profesionales en Software Administrativo Comercial y Especializado.  Visitenos en www.dordabex.com</span></br>")


        If nenviar = True Then

            Dim Corre As New Correo
            ' The subject reads "Informe <date> (<NombreEmpresa> - <YoSoy>)", and the finished
            ' HTML is passed as the body. Empty strings fill the other three arguments.
            Call Corre.Enviar_correo("", "Informe " + main.LblFecaja.Text + " (" + NombreEmpresa.ToString + " - " + YoSoy + ")", mensaje.ToString, "", "")
        Else
            Dim HTMPrint As New HTM_print
            ' The preview always goes to the same file name, Update\TestMail.htm under RutaLocal.
            Dim fileName As String = RutaLocal.ToString & "Update\TestMail.htm"
            Dim front As Boolean = HTMPrint.StarHTM(fileName)
            If front = False Then Exit Sub
            ' The whole message is handed to PrintHTM in one call, so its markup goes into the
            ' page in a single block.
            HTMPrint.PrintHTM(mensaje.ToString, "span", 1, False, "<br />")
            If HTMPrint.EndtHTM Then
                web1.Text = "Vista previa del Correo a enviar"
                web1.EsconderBarra(False)
                web1.wbro1.Navigate(fileName)
                web1.MdiParent = main
                web1.Show()
            End If
        End If
    End Sub

End Class
