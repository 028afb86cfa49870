' Drives the period selector of a sales document browser and the actions built on its grid Db1.
' InicioReporte fills CmbMoving with period names; choosing one sets Date1 and Date2 from the cash
' date in main.LblFecaja, and each date change runs Seleccionar, which rebuilds the caption in
' lblOpcione and CmbMoving.Tag that the report and export handlers reuse as titles. Grid rows are
' read by fixed column positions: column 1 is the document type, 2 and 3 identify the document, 5
' holds a status. Report menu items load data, refresh the caption without its prefix and open
' Lreports as an MDI child of main, while export items write the grid to CSV or tab-delimited
' text. A timer re-runs the query by clicking TlConsultar and stops itself in one specific view
' state.
Partial Public Class RventasNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the document at row Slrow1. Types FCT, NCD, NDB and NTE are loaded by
    ''' MostrarMyDocumento into Emisiones; any other type is treated as a receipt and loaded by
    ''' MostrarReciboHistorico into EmiteRecibos. Each dialog is shown modally only when its loader
    ''' returns True.
    ''' </summary>
    Private Sub Proceder()
        ' With no rows, Db1.Item would fail for Slrow1, so nothing is done.
        If Db1.Rows.Count < 1 Then Exit Sub
        ' Column 1 holds the type code that picks the loader and is passed on to it.
        Dim Cual As String = Db1.Item(1, Slrow1).Value
        If Cual = "FCT" Or Cual = "NCD" Or Cual = "NDB" Or Cual = "NTE" Then
            If MostrarMyDocumento(Db1.Item(2, Slrow1).Value, Db1.Item(3, Slrow1).Value, Cual, Db1.Item(0, Slrow1).Value, False, 1) Then
                Emisiones.ShowDialog()
            Else
                MsgBox("¡Imposible mostrar el Documento seleccionado!", MsgBoxStyle.Exclamation, "Datos no encontrados")
            End If
        Else
            If MostrarReciboHistorico(Db1.Item(2, Slrow1).Value, Db1.Item(3, Slrow1).Value, Cual, 1) Then
                EmiteRecibos.ShowDialog()
            Else
                MsgBox("¡Imposible mostrar el Documento seleccionado!", MsgBoxStyle.Exclamation, "Datos no encontrados")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears before adding, so calling this again does not duplicate the period list; it ends with
    ''' Seleccionar(False), which writes the caption with the "Reporte de Documentos" prefix.
    ''' </summary>
    Friend Sub InicioReporte()
        CmbMoving.Items.Clear()
        CmbMoving.Items.Add("HOY")
        CmbMoving.Items.Add("AYER")
        CmbMoving.Items.Add("EL DIA")
        CmbMoving.Items.Add("MES ACTUAL")
        CmbMoving.Items.Add("MES ANTERIOR")
        CmbMoving.Items.Add("MES")
        CmbMoving.Items.Add("AÑO ACTUAL")
        CmbMoving.Items.Add("AÑO ANTERIOR")
        CmbMoving.Items.Add("POR RANGO")
        ' These texts must match exactly the strings compared in Cmbmoving_SelectedIndexChanged
        ' and Seleccionar, including the Ñ in AÑO.
        CmbMoving.Text = "HOY"
        Seleccionar(False)
    End Sub

    Private Sub Cmbmoving_GotFocus(sender As Object, e As EventArgs) Handles CmbMoving.GotFocus
    End Sub

    ''' <summary>
    ''' Enter passes through untouched; any other key has its KeyChar overwritten before the combo
    ''' handles it, so periods are chosen from the list rather than typed.
    ''' </summary>
    Private Sub Cmbmoving_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbMoving.KeyPress
        Select Case e.KeyChar
            Case ChrW(Keys.Enter)
                Exit Sub
            Case Else
        End Select
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Computes the From/To range for the chosen period, taking main.LblFecaja.Text as today rather
    ''' than the system clock. Both date pickers are disabled first and only EL DIA, MES and POR
    ''' RANGO re-enable them, since those are the periods where the user chooses dates.
    ''' </summary>
    Private Sub Cmbmoving_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbMoving.SelectedIndexChanged
        Dim Fdesde, Fhasta As Date
        Date1.Enabled = False : Date2.Enabled = False
        If CmbMoving.Text = "AYER" Then
            ' The DateAdd result goes through ToString and is converted back into the Date
            ' variable by implicit conversion.
            Fdesde = DateAdd(DateInterval.Day, -1, CDate(main.LblFecaja.Text)).ToString
            Fhasta = Fdesde
        ElseIf CmbMoving.Text = "EL DIA" Then
            Fdesde = CDate(main.LblFecaja.Text)
            Fhasta = CDate(main.LblFecaja.Text)
            Date1.Enabled = True
            Date1.Focus()
        ElseIf CmbMoving.Text = "MES ACTUAL" Then
            Fdesde = Inicio_del_Mes(main.LblFecaja.Text)
            ' DateSerial rebuilds the cash date from its year, month and day, so the range ends on
            ' that day; with a cash date of 15 March, MES ACTUAL runs from Inicio_del_Mes of 15
            ' March to 15 March.
            Fhasta = DateSerial(CDate(main.LblFecaja.Text).Year, CDate(main.LblFecaja.Text).Month, CDate(main.LblFecaja.Text).Day)
        ElseIf CmbMoving.Text = "MES ANTERIOR" Then
            ' With a cash date of 15 March this yields 15 February, which is then passed to
            ' Inicio_del_Mes, and Fin_del_Mes takes that result.
            Fdesde = DateAdd(DateInterval.Month, -1, CDate(main.LblFecaja.Text)).ToString
            Fdesde = Inicio_del_Mes(Fdesde)
            Fhasta = Fin_del_Mes(Fdesde)
        ElseIf CmbMoving.Text = "MES" Then
            ' MES works from whatever month Date1 already shows, not from the cash date.
            Fdesde = Inicio_del_Mes(Date1.Value)
            Fhasta = Fin_del_Mes(Fdesde)
            Date1.Enabled = True
            Date1.Focus()
        ElseIf CmbMoving.Text = "AÑO ACTUAL" Then
            Fdesde = Inicio_del_Año(main.LblFecaja.Text)
            Fhasta = DateSerial(CDate(main.LblFecaja.Text).Year, CDate(main.LblFecaja.Text).Month, CDate(main.LblFecaja.Text).Day)
        ElseIf CmbMoving.Text = "AÑO ANTERIOR" Then
            ' Same pattern as MES ANTERIOR, stepping back one year before Inicio_del_Año and
            ' Fin_del_Año are applied.
            Fdesde = DateAdd(DateInterval.Year, -1, CDate(main.LblFecaja.Text)).ToString
            Fdesde = Inicio_del_Año(Fdesde)
            Fhasta = Fin_del_Año(Fdesde)
        ElseIf CmbMoving.Text = "POR RANGO" Then
            Fdesde = CDate(main.LblFecaja.Text)
            Fhasta = CDate(main.LblFecaja.Text)
            Date1.Enabled = True
            Date2.Enabled = True
            Date1.Focus()
        Else
            Fdesde = CDate(main.LblFecaja.Text)
            Fhasta = CDate(main.LblFecaja.Text)
        End If
        ' Setting Date1 and then Date2 raises their ValueChanged handlers, each calling
        ' Seleccionar; the explicit call below still refreshes the caption when neither value
        ' actually changed.
        Date1.Value = Fdesde
        Date2.Value = Fhasta
        Seleccionar()
    End Sub

    ''' <summary>
    ''' Chispa False stores the "Reporte de Documentos" prefix in lblOpcione.Tag; True leaves it
    ''' empty, so report handlers get only the period text for their titles. The Tag carries the
    ''' prefix into the caption built at the end.
    ''' </summary>
    Private Sub Seleccionar(Optional ByVal Chispa As Boolean = False)
        Dim Kfecha As Date
        Dim msg1 As String
        Kfecha = Date1.Value
        If Chispa = False Then

            lblOpcione.Tag = "Reporte de Documentos"
        Else
            lblOpcione.Tag = ""
        End If
        msg1 = ""
        If CmbMoving.Text = "HOY" Then
            msg1 = " De " + CmbMoving.Text + " (" + Date1.Value + ")"
        ElseIf CmbMoving.Text = "AYER" Then
            msg1 = " De " + CmbMoving.Text + " (" + Date1.Value + ")"
        ElseIf CmbMoving.Text = "EL DIA" Then
            msg1 = " De " + CmbMoving.Text + " (" + Date1.Value + ")"
            ' Keeps EL DIA a one-day range. The assignment raises Date2_ValueChanged, which calls
            ' this method again; that nested call finds the value already equal and does not
            ' assign again, so the chain ends.
            Date2.Value = Date1.Value
        ElseIf CmbMoving.Text = "MES ACTUAL" Then
            msg1 = " Del Mes " + Dev_Mes(Val(Kfecha.Month)) + " - " + CStr(Kfecha.Year)
        ElseIf CmbMoving.Text = "MES ANTERIOR" Then
            msg1 = " Del Mes " + Dev_Mes(Val(Kfecha.Month)) + " - " + CStr(Kfecha.Year)
        ElseIf CmbMoving.Text = "MES" Then
            msg1 = " Del Mes " + Dev_Mes(Val(Kfecha.Month)) + " - " + CStr(Kfecha.Year)
            ' Whenever either date changes under MES, Date2 is forced to Fin_del_Mes of Date1.
            Date2.Value = Fin_del_Mes(Date1.Value)
        ElseIf CmbMoving.Text = "AÑO ACTUAL" Then
            msg1 = " Del Año " + CStr(Kfecha.Year)
        ElseIf CmbMoving.Text = "AÑO ANTERIOR" Then
            msg1 = " Del Año " + CStr(Kfecha.Year)
        ElseIf CmbMoving.Text = "POR RANGO" Then
            msg1 = " Por Rango Desde (" + Date1.Value + ") Hasta (" + Date2.Value + ")"
        End If
        ' The label shows prefix plus period, while CmbMoving.Tag keeps only the period part.
        lblOpcione.Text = lblOpcione.Tag & msg1
        CmbMoving.Tag = msg1
    End Sub

    ''' <summary>
    ''' Enter in Date1 moves on to Date2 when POR RANGO has enabled it, otherwise it runs the query
    ''' at once.
    ''' </summary>
    Private Sub Date1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Date1.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            If Date2.Enabled Then Date2.Focus() Else TlConsultar.PerformClick()
        End If
    End Sub

    Private Sub Date2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Date2.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            If TlConsultar.Enabled = True Then TlConsultar.PerformClick()
        End If
    End Sub

    Private Sub Date2_ValueChanged(sender As Object, e As EventArgs) Handles Date2.ValueChanged
        Seleccionar()
    End Sub

    Private Sub Date1_ValueChanged(sender As Object, e As EventArgs) Handles Date1.ValueChanged
        Seleccionar()
    End Sub

    ''' <summary>
    ''' For each row of type FCT, NCD or NDB, loads the document into Emisiones without showing it
    ''' and asks Emisiones.ExportarFacturita to write it to nfile. contx counts only successful
    ''' exports, and the message appears only when at least one succeeded. Emisiones is closed and
    ''' disposed at the end whether or not anything was exported.
    ''' </summary>
    Private Sub ExportarDocumentosIndividuales(nfile As String)
        Dim i, contx As Integer
        For i = 0 To Db1.Rows.Count - 1
            If Db1.Item(1, i).Value = "FCT" Or Db1.Item(1, i).Value = "NCD" Or Db1.Item(1, i).Value = "NDB" Then
                Dim cualx As String
                cualx = Db1.Item(1, i).Value
                If MostrarMyDocumento(Db1.Item(2, i).Value, Db1.Item(3, i).Value, cualx, Db1.Item(0, i).Value, False, 1) Then
                    If Emisiones.ExportarFacturita(nfile, cualx) Then
                        contx += 1
                    End If
                End If
            End If
        Next i
        If contx > 0 Then MsgBox("¡Se han exportado " + CStr(contx) + " Documentos !", MsgBoxStyle.Information, "Exportado Satisfactoriamente")
        Emisiones.Close() : Emisiones.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the grid as delimited text in this order: company name and RIF, the titulos line, a
    ''' fixed 21-column header, one line per row, then FinalLine. Returns True when the file is
    ''' written and False on any exception.
    ''' </summary>
    Public Function ExportarH1(subji As Object, titulos As String, nfile As String, FinalLine As String) As Boolean
        Dim Filas As System.Windows.Forms.DataGridView
        Dim filaum As Object
        Dim sBuilder As New System.Text.StringBuilder
        Dim otroenc As String
        Dim Startx As String
        Dim d As Integer
        Filas = subji
        Try
            otroenc = vbTab
            If otroenc = "" Then otroenc = ";"
            ' The extension is compared case-insensitively: "ventas.CSV" switches to ";", while
            ' "ventas.txt" keeps the tab.
            If Strings.Right(nfile, 4).ToUpper = ".CSV" Then otroenc = ";"
            sBuilder.Append(NombreEmpresa.ToString)
            sBuilder.Append(otroenc)
            sBuilder.Append(RifEmpresa.ToString)
            sBuilder.Append(vbCrLf)
            sBuilder.Append(titulos)
            sBuilder.Append(vbCrLf)
            sBuilder.Append("Fecha" + otroenc + "Tipo" + otroenc + "Documento # " + otroenc + "Pedido" + otroenc + "Cliente" + otroenc + IDpais.ToString + otroenc + "Vendedor" + otroenc + "Detalles" + otroenc + "Cantidad" + otroenc + "Codigo" + otroenc + "Descripción" + otroenc + "Departamento" + otroenc + "Precio" + otroenc + "Dcto x UNI" + otroenc + "Precio - Dcto." + otroenc + "Total" + otroenc + IVApais.ToString + " %" + otroenc + IVApais.ToString + otroenc + "Costos" + otroenc + "Otros Datos" + otroenc + "Otros Datos" + vbCrLf)
            For d = 0 To Filas.Rows.Count - 1
                Dim LineaYa As String
                ' Status comes from column 5; ANULADO in any letter case marks the row as
                ' cancelled for EncontrarProdutsEN.
                Dim status As String = Db1.Item(5, d).Value
                Dim EsAnulado As Boolean = False
                If status.ToUpper = "ANULADO" Then EsAnulado = True
                ' The row prefix takes columns 0, 1, 3, 2, 5, 6, 25 and 26 in that order, so
                ' column 3 lands under "Documento #" and column 2 under "Pedido".
                LineaYa = Filas.Item(0, d).Value & otroenc & Filas.Item(1, d).Value & otroenc & Filas.Item(3, d).Value & otroenc & Filas.Item(2, d).Value & otroenc & Filas.Item(5, d).Value & otroenc & Filas.Item(6, d).Value & otroenc & Filas.Item(25, d).Value & otroenc & Filas.Item(26, d).Value
                ' EncontrarProdutsEN returns fields separated by "|"; they are converted to the
                ' current delimiter and line feeds are removed, so each row ends only with the
                ' CRLF appended below.
                Startx = EncontrarProdutsEN(LineaYa, Filas.Item(2, d).Value, Filas.Item(1, d).Value, Filas.Item(0, d).Value, EsAnulado).Replace("|", otroenc).Replace(vbLf, "")
                If Startx <> "" Then
                    sBuilder.Append(Startx.ToString + vbCrLf)
                Else
                    ' A row with no product data is still written, with a placeholder in place of
                    ' the product columns.
                    sBuilder.Append(LineaYa + otroenc + "Información No disponible ... " + vbCrLf)
                End If
            Next
            sBuilder.Append(FinalLine)
            ' Uses VB file number 1 in Output mode, which overwrites an existing file; the Catch
            ' also closes number 1 so a failed write does not leave it open.
            FileOpen(1, nfile, OpenMode.Output)
            PrintLine(1, sBuilder.ToString)
            FileClose(1)
            ExportarH1 = True
        Catch ex As Exception
            FileClose(1)
            ExportarH1 = False
        End Try
    End Function

    ''' <summary>
    ''' VerificarConten runs before the data load. Seleccionar(True) drops the prefix so the title
    ''' is the report name plus the period, and Label1.Text "23" is the value handed to Lreports for
    ''' this report.
    ''' </summary>
    Private Sub informeDeVentasACreditoPorCobrarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InformeDeVentasACreditoPorCobrarToolStripMenuItem.Click
        VerificarConten()
        If Otr_ReporteVentasaCredito() Then
            Seleccionar(True)
            Lreports.lbltitulor.Text = "Reporte de Ventas a Crédito - " + Me.lblOpcione.Text.ToUpper
            Lreports.MdiParent = main
            Lreports.Label1.Text = "23"
            Lreports.Show()
        Else
            MsgBox("¡No existe información para la fecha solicitada!", MsgBoxStyle.Exclamation, "Reportes")
        End If
    End Sub

    Private Sub ReporteDeCobrosPorVentasACreditoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InformeDeCobrosPorVentasACreditoToolStripMenuItem.Click
        VerificarConten()
        MsgBox("¡Para este reporte es Necesario tener a la vista Todos los Documentos!", MsgBoxStyle.Information, "Reportes Determinado")
        TodoToolStripMenuItem1.PerformClick()
        If Otr_ReportedeCobranza(0) Then
            Seleccionar(True)
            Lreports.lbltitulor.Text = "Cobros Realizados por Ventas a Crédito " + Me.lblOpcione.Text.ToUpper
            Lreports.MdiParent = main
            Lreports.Label1.Text = "22"
            Lreports.Show()
        Else
            MsgBox("¡No existe información para la fecha solicitada!", MsgBoxStyle.Exclamation, "Reportes")
        End If
    End Sub

    Private Sub ReporteDeAbonosPorApartadosToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles InformeDeAbonosPorApartadosToolStripMenuItem1.Click
        VerificarConten()
        MsgBox("¡Para este reporte es Necesario tener a la vista Todos los Documentos!", MsgBoxStyle.Information, "Reportes Determinado")
        TodoToolStripMenuItem1.PerformClick()
        ' Same sequence as the credit collections report, with argument 1.
        If Otr_ReportedeCobranza(1) Then
            Seleccionar(True)
            Lreports.lbltitulor.Text = "Reporte DE PAGOS Y ABONOS POR APARTADOS " + Me.lblOpcione.Text.ToUpper
            Lreports.MdiParent = main
            Lreports.Label1.Text = "22"
            Lreports.Show()
        Else
            MsgBox("¡No existe información para la fecha solicitada!", MsgBoxStyle.Exclamation, "Reportes")
        End If
    End Sub

    Private Sub InformeDeEgresosSalidasToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles InformeDeEgresosSalidasToolStripMenuItem1.Click
        VerificarConten()
        MsgBox("¡Para este reporte es Necesario tener a la vista Todos los Documentos!", MsgBoxStyle.Information, "Reportes Determinado")
        TodoToolStripMenuItem1.PerformClick()
        ' Same sequence again, with argument 2.
        If Otr_ReportedeCobranza(2) Then
            Seleccionar(True)
            Lreports.lbltitulor.Text = "Reporte DE EGRESOS O SALIDAS " + Me.lblOpcione.Text.ToUpper
            Lreports.MdiParent = main
            Lreports.Label1.Text = "22"
            Lreports.Show()
        Else
            MsgBox("¡No existe información para la fecha solicitada!", MsgBoxStyle.Exclamation, "Reportes")
        End If
    End Sub

    ''' <summary>
    ''' If the period is not HOY and tlver shows the real-time caption, tlver switches to the
    ''' tlverstat text and the timer stops with the label left yellow. Otherwise each tick re-runs
    ''' the query when TlConsultar is enabled and alternates the label between yellow and white as a
    ''' visible pulse.
    ''' </summary>
    Private Sub Tmrefresh_Tick(sender As Object, e As EventArgs) Handles tmrefresh.Tick
        If CmbMoving.Text <> "HOY" And tlver.Text = tlvrealtime.Text Then
            tlver.Text = tlverstat.Text
            tmrefresh.Enabled = False
            lblOpcione.ForeColor = Color.Yellow
            Exit Sub
        End If
        If TlConsultar.Enabled Then
            PushButt1()
            If lblOpcione.ForeColor = Color.Yellow Then
                lblOpcione.ForeColor = Color.White
            Else
                lblOpcione.ForeColor = Color.Yellow
            End If
        End If
    End Sub

    ''' <summary>
    ''' Friend so other forms can trigger the same query as the toolbar button.
    ''' </summary>
    Friend Sub PushButt1()
        TlConsultar.PerformClick()
    End Sub

    Public Sub ListarEstaciones()
        Dim SQLConnectionString As New MySql.Data.MySqlClient.MySqlConnectionStringBuilder
        SQLConnectionString.Server = Ser_localHost : SQLConnectionString.Database = DBGlobal
        SQLConnectionString.UserID = UserD3xDRoot : SQLConnectionString.Password = PassD3xDRoot
        SQLConnectionString.ConnectionTimeout = 240
        CmbCaja.Items.Clear()
        CmbCaja.Items.Add("Todos")
        Try
            Using sql5 As New MySql.Data.MySqlClient.MySqlConnection(SQLConnectionString.ToString)
                sql5.Open()
                Dim ins5 As String = "select nequipo from stations order by nequipo asc"
                Dim qry7 As New MySql.Data.MySqlClient.MySqlCommand(ins5, sql5)
                Using SDR As MySql.Data.MySqlClient.MySqlDataReader = qry7.ExecuteReader()
                    While SDR.Read()
                        CmbCaja.Items.Add(SDR.GetString("nequipo"))
                    End While
                    sql5.Close()
                End Using
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as ListarEstaciones, filling CmbUsuario from the user column of usuarios.
    ''' </summary>
    Public Sub ListarOperadores()
        Dim SQLConnectionString As New MySql.Data.MySqlClient.MySqlConnectionStringBuilder
        SQLConnectionString.Server = Ser_localHost : SQLConnectionString.Database = DBGlobal
        SQLConnectionString.UserID = UserD3xDRoot : SQLConnectionString.Password = PassD3xDRoot
        SQLConnectionString.ConnectionTimeout = 240
        CmbUsuario.Items.Clear()
        CmbUsuario.Items.Add("Todos")
        Try
            Using sql5 As New MySql.Data.MySqlClient.MySqlConnection(SQLConnectionString.ToString)
                sql5.Open()
                Dim ins5 As String = "select user from usuarios order by user asc"
                Dim qry7 As New MySql.Data.MySqlClient.MySqlCommand(ins5, sql5)
                Using SDR As MySql.Data.MySqlClient.MySqlDataReader = qry7.ExecuteReader()
                    While SDR.Read()
                        CmbUsuario.Items.Add(SDR.GetString("user"))
                    End While
                    sql5.Close()
                End Using
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Requires a non-empty grid after VerificarConten and a Yes on the confirmation before asking
    ''' for a file. The title combines a fixed text with the current caption, and the closing note
    ''' passed as FinalLine names ModMain.IVApais.
    ''' </summary>
    Private Sub ExportarElContenidoDeCadaDocumentoEnUnArchivoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarElContenidoDeCadaDocumentoEnUnArchivoToolStripMenuItem.Click
        Dim asunto As String
        Dim F1, F2 As Date
        Dim u As Short
        VerificarConten()
        If Db1.Rows.Count = 0 Then Exit Sub
        Dim Itron1ajaAll As New SaveFileDialog
        F1 = Date1.Value
        F2 = Date2.Value
        u = MsgBox("¡Este reporte puede tardar dependiendo del rango solicitado!" + vbCrLf + "¿Desea preparar este reporte de todas formas?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Reporte Especial")
        If u = vbNo Then Exit Sub
        Itron1ajaAll.Title = "Exportar Contenido de todos los documentos en un archivo"
        ' The chosen file name's extension, not the filter index, decides the delimiter inside
        ' ExportarH1.
        Itron1ajaAll.Filter = "Archivo de Excel (*.csv) |*.csv| Archivo de texto delimitado por tabulaciones (*.txt) |*.txt"
        Try
            If Itron1ajaAll.ShowDialog() = DialogResult.OK Then
                asunto = "Contenido de los documentos - (" + lblOpcione.Text + ") "
                If ExportarH1(Db1, asunto, Itron1ajaAll.FileName, vbCrLf + "**   El " + ModMain.IVApais.ToString + " No está incluido en los PRECIOS UNITARIOS Y Sub TOTALES") Then MsgBox("¡Exportado satisfactoriamente!", MsgBoxStyle.Information, "Exportar") Else MsgBox("¡Imposible exportar información!", MsgBoxStyle.Exclamation, "Exportar")
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Exports the grid as shown through ExportarReporteS, with the current caption as title and a
    ''' tab passed as the separator argument.
    ''' </summary>
    Private Sub LoQueEstoyViendoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoQueEstoyViendoToolStripMenuItem.Click
        Dim asunto As String
        VerificarConten()
        If Db1.Rows.Count = 0 Then Exit Sub
        Dim Itron1ajaAll As New SaveFileDialog
        Itron1ajaAll.Title = "Exportar Reporte "
        Itron1ajaAll.Filter = "Archivo de Excel (*.csv) |*.csv| Archivo de texto delimitado por tabulaciones (*.txt) |*.txt"
        Try
            If Itron1ajaAll.ShowDialog() = DialogResult.OK Then
                asunto = lblOpcione.Text
                If ExportarReporteS(Db1, asunto, Itron1ajaAll.FileName, "", vbTab, False) Then MsgBox("¡Exportado satisfactoriamente!", MsgBoxStyle.Information, "Exportar") Else MsgBox("¡Imposible exportar información!", MsgBoxStyle.Exclamation, "Exportar")
            End If
        Catch ex As Exception

        End Try

    End Sub
End Class
