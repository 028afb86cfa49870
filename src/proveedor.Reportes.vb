' Prints, exports and saves supplier records for the supplier form. Reportesimple is a PrintPage
' handler that pages through the db1 grid using the form-level counter ItemsImpresos and the limit
' maximoTotal, so both must be set before printing starts; it resets the counter after the last
' page. imprimirtodos passes one of four grids, with parallel layout arrays, to OpcionPrint.
' cmdsave_Click checks the editor fields and then, by Pcrea, either calls CrearProveedorNuevo (0)
' or builds an UPDATE (1), after which it reloads the list. The export handlers write grid rows as
' tab-separated text.
Imports MySql.Data.MySqlClient
Imports Restaurant.ModMain

Partial Public Class proveedor
    Inherits System.Windows.Forms.Form

    'crear proveedor
    ' Integer que indicará la creación o edición de un proveedor

    Private Sub Reportesimple(ByVal sender As System.Object, ByVal ev As Drawing.Printing.PrintPageEventArgs)
        ' Fuente draws only the title; Fuente1 sets the row step and draws the continuation
        ' notice.
        Dim Fuente As Font = New Font("Arial", 12, FontStyle.Bold)

        Dim Fuente1 As Font = New Font("Arial", 8, FontStyle.Bold)

        ' Starts 70 units above and left of the margins, so the header block uses space that would
        ' otherwise be left blank.
        Dim y As Single = ev.MarginBounds.Top - 70
        Dim x As Single = ev.MarginBounds.Left - 70


        Dim formatoSt As New StringFormat()
        Dim formatoc As New StringFormat(StringFormatFlags.NoClip)
        formatoc.Alignment = StringAlignment.Center
        formatoSt.Alignment = StringAlignment.Far


        ' TituloReportes draws the header block and returns the y position below it, where the
        ' title goes next.
        Dim p As New Facturacion

        y = p.TituloReportes(ev, y, x, 0, 0, 0, 1, 1)


        'rectangulo donde escribe titulo ( x, y, ancho del reporte , alto)
        Dim rec As New Rectangle(CInt(x), CInt(y), ev.MarginBounds.Width + 160, 20)

        'escribiendo titulo en pagina
        ev.Graphics.DrawString("Listado general de Distribuidores", Fuente, Brushes.Blue, rec, formatoc)

        ' Moves down by the title height plus a 10-unit gap before the column headings.
        y += Fuente.GetHeight(ev.Graphics) + 10

        'titulo columnas generales
        '****************************************'


        ev.Graphics.DrawString("ID", New Font("Arial", 7, FontStyle.Bold), Brushes.Black, 20, y)
        ev.Graphics.DrawString("Proveedor", New Font("Arial", 7, FontStyle.Bold), Brushes.Black, 70, y)
        ' The ID column heading is the text of ModMain.IDpais, the same value the save messages
        ' use for the supplier's ID.
        ev.Graphics.DrawString(ModMain.IDpais.ToString, New Font("Arial", 7, FontStyle.Bold), Brushes.Black, 310, y)
        ev.Graphics.DrawString("Telefono", New Font("Arial", 7, FontStyle.Bold), Brushes.Black, 400, y)
        ev.Graphics.DrawString("Correo", New Font("Arial", 7, FontStyle.Bold), Brushes.Black, 530, y)
        ev.Graphics.DrawString("Dirección", New Font("Arial", 7, FontStyle.Bold), Brushes.Black, 700, y)


        y += 15

        Do

            ' Prints grid columns 0, 1, 2, 3, 6 and 4 in that order. Strings.Left cuts each value
            ' to fit its column, so a 70-character name prints only its first 50.
            ev.Graphics.DrawString(Strings.Left(db1.Item(0, ItemsImpresos).Value, 12), New Font("Arial", 6, FontStyle.Regular), Brushes.Black, 20, y)
            ev.Graphics.DrawString(Strings.Left(db1.Item(1, ItemsImpresos).Value, 50), New Font("Arial", 6, FontStyle.Regular), Brushes.Black, 70, y)
            ev.Graphics.DrawString(Strings.Left(db1.Item(2, ItemsImpresos).Value, 15), New Font("Arial", 7, FontStyle.Regular), Brushes.Black, 310, y)
            ev.Graphics.DrawString(Strings.Left(db1.Item(3, ItemsImpresos).Value, 22), New Font("Arial", 6, FontStyle.Regular), Brushes.Black, 400, y)
            ev.Graphics.DrawString(Strings.Left(db1.Item(6, ItemsImpresos).Value, 30), New Font("Arial", 6, FontStyle.Regular), Brushes.Black, 530, y)
            ev.Graphics.DrawString(Strings.Left(db1.Item(4, ItemsImpresos).Value, 120), New Font("Arial", 6, FontStyle.Regular), Brushes.Black, 700, y)

            ' ItemsImpresos keeps its value between PrintPage calls, so each new page resumes at
            ' the row after the last one printed.
            ItemsImpresos += 1
            ' Rows step by the height of the 8-point Fuente1, although they are drawn at 6 or 7
            ' points, which leaves space between rows.
            y += Fuente1.GetHeight(ev.Graphics)

            'limite de la pagina
        Loop While y < ev.MarginBounds.Bottom AndAlso ItemsImpresos <= maximoTotal

        ' The loop treats maximoTotal as the last row index to print. For example, with
        ' maximoTotal 99 and the margin reached after 60 rows, ItemsImpresos is 60, which is at
        ' most 99, so another page is requested.
        If ItemsImpresos <= maximoTotal Then
            y += Fuente1.GetHeight(ev.Graphics)
            ev.Graphics.DrawString("Continua en la siguiente pagina ... ", Fuente1, Brushes.Black, x, y)
            y += Fuente1.GetHeight(ev.Graphics)

            ' The footer goes at a fixed place below the bottom margin, whatever y has reached.
            ev.Graphics.DrawString("Sistemas DordaBex - Restaurant  Versión 1.1.35 Soluciones Profesionales en Software Administrativo Comercial y Especializado.  Visitenos en www.dordabex.example", New Font("Arial", 6, FontStyle.Regular), Brushes.Black, x, ev.MarginBounds.Bottom + 20)

            page1 += 1
            ev.HasMorePages = True
        Else
            y += Fuente1.GetHeight(ev.Graphics)

            ev.Graphics.DrawString("Sistemas DordaBex - Restaurant  Versión 1.1.35 Soluciones Profesionales en Software Administrativo Comercial y Especializado.  Visitenos en www.dordabex.example", New Font("Arial", 6, FontStyle.Regular), Brushes.Black, x, ev.MarginBounds.Bottom + 20)

            ' Resetting the counter lets the next print job start again from the first grid row.
            ItemsImpresos = 0
            ev.HasMorePages = False
        End If

    End Sub

    ''' <summary>
    ''' Prints only when no edit is pending (TlSave disabled) and a supplier is loaded (non-zero
    ''' id).
    ''' </summary>
    Private Sub ProveedorActualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProveedorActualToolStripMenuItem.Click
        If TlSave.Enabled = True Then Exit Sub
        If Val(lblIdProveedor.Text) = 0 Then Exit Sub
        ImprimirRsimple(1)
    End Sub

    ''' <summary>
    ''' i chooses the grid and layout: 0 is the supplier list, 1 is DbFact, 2 is dbhistoricpay and 4
    ''' is dbhistoric; any other value prints nothing. iNorma is passed unchanged to
    ''' MadeReportPrinted. TamColumnas lists grid column indexes in print order, and every other
    ''' array has one entry per printed column.
    ''' </summary>
    Public Sub imprimirtodos(ByVal i As Short, ByVal iNorma As Boolean)
        Dim TamColumnas() As Integer
        Dim Titulo As Boolean = False
        Dim Alinea() As Integer
        Dim ModoImg() As Integer
        Dim totaleslist() As String
        Dim anchoPage() As Integer
        Dim TamPage() As Integer


        Dim h1 As New OpcionPrint
        If i = 0 Then
            'COLUMNAS a IMPRIMIR
            TamColumnas = {0, 1, 2, 3, 6, 5, 4}
            TamPage = {60, 200, 100, 100, 100, 100, 350}
            ' anchoPage starts with 0 and mostly repeats TamPage moved one slot to the right; the
            ' last value here (120) is the exception.
            anchoPage = {0, 60, 200, 70, 100, 100, 120}
            'Alineado (0-izq  1-Der  2-centro)
            Alinea = {0, 0, 0, 0, 0, 1, 0}
            totaleslist = {"", "", "", "", "", "", ""}
            ' RowCount - 1 is passed as the last row index, together with the title, the font
            ' sizes 6 and 7 and the layout arrays.
            ModoImg = {60, 200, 100, 100, 100, 100, 140}
            'al final se invoca el reporte
            h1.MadeReportPrinted(iNorma, Me.db1, Me.db1.RowCount - 1, "Lista de Proveedores", "", 6, 7, False, TamColumnas,
                                    TamPage, anchoPage, Alinea, totaleslist, ModoImg, 0, True)
        ElseIf i = 1 Then
            ' Document, dates, type, state, then total, paid and current balance (DbFact 6, 8, 9).
            TamColumnas = {2, 3, 4, 5, 13, 6, 8, 9}
            TamPage = {100, 80, 80, 60, 70, 100, 100, 100}
            anchoPage = {0, 100, 80, 80, 60, 70, 100, 100}
            'Alineado (0-izq  1-Der  2-centro)
            Alinea = {0, 0, 0, 0, 0, 1, 1, 1}
            ' The totals row copies totals the form already shows on its labels, placed under the
            ' three right-aligned amount columns.
            totaleslist = {"Totales", "", "", "", "", lbldocstotal.Text, lblpagadoinf.Text, lblsaldoinf.Text}
            ModoImg = {100, 80, 80, 60, 70, 100, 100, 100}

            'al final se invoca el reporte
            h1.MadeReportPrinted(iNorma, Me.DbFact, Me.DbFact.RowCount - 1, "Documentos por Pagar", "", 6, 7, False, TamColumnas,
                                    TamPage, anchoPage, Alinea, totaleslist, ModoImg, 0, False)
        ElseIf i = 2 Then
            TamColumnas = {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10}
            TamPage = {60, 100, 100, 100, 60, 100, 90, 100, 90, 100, 90}
            anchoPage = {0, 60, 100, 100, 100, 60, 100, 90, 100, 90, 100}
            'Alineado (0-izq  1-Der  2-centro)
            Alinea = {0, 0, 0, 0, 0, 1, 1, 1, 1, 1, 1}
            ' Label30 and Label27 fill the totals row under printed columns 5 and 7; the other
            ' slots stay blank.
            totaleslist = {"", "Totales", "", "", "", Label30.Text, "", Label27.Text, "", "", ""}
            ModoImg = {60, 100, 100, 100, 60, 100, 90, 100, 90, 100, 90}

            'al final se invoca el reporte
            h1.MadeReportPrinted(iNorma, dbhistoricpay, dbhistoricpay.RowCount - 1, "Historico de Documentos", LblInforma.Text, 7, 8, False, TamColumnas,
                                    TamPage, anchoPage, Alinea, totaleslist, ModoImg, 0, True)

        ElseIf i = 4 Then
            TamColumnas = {0, 1, 2, 3, 4, 5, 6, 7}
            TamPage = {60, 150, 100, 100, 60, 100, 100, 100}
            anchoPage = {0, 60, 150, 100, 100, 60, 100, 100}
            'Alineado (0-izq  1-Der  2-centro)
            Alinea = {0, 0, 0, 0, 0, 1, 1, 1}
            totaleslist = {"", "", "", "", "", "", "", ""}
            ' Unlike TamPage, ModoImg gives columns 1 and 2 the widths 50 and 200 instead of 150
            ' and 100.
            ModoImg = {60, 50, 200, 100, 60, 100, 100, 100}

            'al final se invoca el reporte
            h1.MadeReportPrinted(iNorma, dbhistoric, dbhistoric.RowCount - 1, "Retenciones de " & lblWhat.Text, LblInforma.Text, 7, 8, False, TamColumnas,
                                    TamPage, anchoPage, Alinea, totaleslist, ModoImg, 0, False)
        End If
    End Sub
    '----------------------------------------------Buscar Proveedor---------------------------------------------------------
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter runs the search with the box text, and focus moves to the grid only when rows came
        ' back.
        If e.KeyChar = Chr(13) Then
            ListaProveedoresR(TextBox1.Text)
            If db1.Rows.Count > 0 Then
                db1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Puts the cursor in the search box as soon as the form appears, so the user can type a search
    ''' at once.
    ''' </summary>
    Private Sub proveedor_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        TextBox1.Focus()
    End Sub

    Private Sub ExportarListadoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarListadoToolStripMenuItem.Click
        ' Exportar listado a Excel u otro tipo de archivo delimitado por tabulaciones 
        If db1.Rows.Count = 0 Then Exit Sub
        ' Nothing is exported when the grid is empty, because the handler returns before this
        ' point.
        Dim fdialog As New SaveFileDialog
        ' Configurando dialogo de archivo
        fdialog.Title = "Exportar Listado de Proveedores"
        ' Both filter choices end up as tab-separated text, because ExportarReporte writes tabs
        ' whatever extension is chosen.
        fdialog.Filter = "Archivo de Excel (*.csv) |*.csv| Archivo de texto delimitado por tabulaciones (*.txt) |*.txt"
        ' Mostrando dialogo para grabar el archivo
        Try
            ' Exceptions from the dialog are swallowed here; ExportarReporte reports its own
            ' errors.
            If fdialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Llamando a la funcion para exportar
                ExportarReporte(fdialog.FileName)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uses VB file number 1. It writes the company name, its RIF and a title between blank lines,
    ''' then a header row and one line per grid row.
    ''' </summary>
    Private Sub ExportarReporte(ByVal nfile As String)
        '----------------------------------------------------------------
        ' Exporta el listado de proveedores (DataGrid) a un archivo de
        ' texto en formato csv o delimitado por tabulaciones
        '----------------------------------------------------------------
        Try
            Dim Linea As New System.Text.StringBuilder ' Almacenará cada fila a exportar
            Dim fila, col As Integer
            ' Abriendo archivo
            FileOpen(1, nfile, OpenMode.Output)
            ' Escribimos en el archivo el nombre de la empresa, en una línea
            PrintLine(1, ModMain.NombreEmpresa.ToString)
            ' Escribimos en la segunda lnea, el rif de la empresa o el teléfono o algún otro dato que deseemos
            PrintLine(1, ModMain.RifEmpresa.ToString)
            ' Escribimos el título del reporte o una línea de texto
            PrintLine(1, ControlChars.CrLf)
            PrintLine(1, "Listado de Proveedores")
            ' PrintLine adds its own line end after the CrLf it is given, so each of these calls
            ' produces two empty lines.
            PrintLine(1, ControlChars.CrLf)
            ' Escribimos los nombres de las columnas
            ' Borrando contenido en linea.
            Linea.Length = 0
            ' Stops at Columns.Count - 2, which leaves out the last grid column; every line also
            ' ends with a trailing tab.
            For col = 0 To db1.Columns.Count - 2
                ' Agregando nombre de columna a cabecera
                Linea.Append(db1.Columns.Item(col).HeaderText & ControlChars.Tab)
            Next
            ' Escribiendo encabezado del archivo
            PrintLine(1, Linea.ToString)
            ' Escribiendo las lineas del DataGrid
            col = 0
            ' Row values come straight from the cells and are joined to the tab, so an empty cell
            ' leaves an empty field.
            For fila = 0 To db1.Rows.Count - 1
                ' Borrando contenido en linea.
                Linea.Length = 0
                ' Recorriendo las columnas del DataGrid
                For col = 0 To db1.Columns.Count - 2
                    ' Agregando valor a la linea
                    Linea.Append(db1.Item(col, fila).Value & ControlChars.Tab)
                Next
                ' Escribiendo la línea en el archivo
                PrintLine(1, Linea.ToString)
            Next
            ' Closes the file before the success message so the file is complete when the user
            ' opens it.
            FileClose(1)
            MsgBox("¡Exportado satisfactoriamente!", MsgBoxStyle.Information, "Exportar")
        Catch ex As Exception
            ' Errors are shown through Errores_locales with the VB error number and the exception
            ' message.
            Errores_locales(Err.Number, ex.Message, "Exportar Listado de Proveedores")
        Finally
            ' The Finally releases file number 1 even after an error, so the next export can open
            ' it again.
            FileClose(1)
        End Try
    End Sub
    ''' <summary>
    ''' The toolbar buttons only fire the matching menu items, so each action's logic lives in a
    ''' single handler.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ProveedorActualToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        NuevoProveedorToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        EditarDatosToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Reloads the current supplier through FindProvee, and does nothing while an edit is pending.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles TlActualizar.Click
        If TlSave.Enabled = True Then Exit Sub
        FindProvee(lblIdProveedor.Text, 0)
    End Sub

    Private Sub cmdcancel_Click(sender As Object, e As EventArgs) Handles TlCancel.Click
        ' Cancelling locks the controls again and sets Pcrea back to 0. TlSave is disabled too,
        ' and the other handlers read that as no edit in progress.
        BloqCtrl(True)
        'crear
        Pcrea = 0
        TlSave.Enabled = False
        TlCancel.Enabled = False
    End Sub

    Private Sub cmdsave_Click(sender As Object, e As EventArgs) Handles TlSave.Click
        ' The checks run in this order: name, ID, bank accounts, numeric fields, address. The
        ' first failure returns and leaves the form in edit mode.
        If txtproveedor.Text = "" Then
            MsgBox("¡Debe existir un nombre de Proveedor!", MsgBoxStyle.Exclamation, "Proveedores")
            Exit Sub
        End If

        If txtrif.Text = "" Then
            MsgBox("¡Debe existir el " & IDpais.ToString & " del Proveedor!", MsgBoxStyle.Exclamation, "Proveedores")
            Exit Sub
        End If
        ' Account numbers are optional; a filled-in value shorter than 5 characters is rejected.
        If txtncuenta1.Text <> Nothing Then
            If txtncuenta1.Text.Length < 5 Then
                MsgBox("¡Debe colocar veinte (20) digitos en el numero de cuenta de proveedor!", MsgBoxStyle.Exclamation, "Proveedores")
                Exit Sub
            End If
        End If
        If txtcuenta2.Text <> Nothing Then
            If txtcuenta2.Text.Length < 5 Then
                MsgBox("¡Debe colocar veinte (20) digitos en el numero de cuenta de proveedor!", MsgBoxStyle.Exclamation, "Proveedores")
                Exit Sub
            End If
        End If
        ' Non-numeric codes and amounts are replaced by 0, so a value such as "abc" becomes "0"
        ' and the later Val and CDbl calls get a number.
        If IsNumeric(txtinternalcode.Text) = False Then txtinternalcode.Text = 0
        If IsNumeric(txtmaxaretener.Text) = False Then txtmaxaretener.Text = 0
        If txtdir.Text = "" Then
            MsgBox("¡Falta la dirección del Proveedor!", MsgBoxStyle.Exclamation, "Datos incompletos")
            txtdir.Focus()
            Exit Sub
        End If

        BloqCtrl(False)
        ' Apostrophes in the name and address are replaced by an acute accent before anything is
        ' stored.
        txtproveedor.Text = Replace(txtproveedor.Text, "'", "´")
        txtdir.Text = Replace(txtdir.Text, "'", "´")

        Dim ncreoedito As Boolean = False
        If Pcrea = 0 Then
            ' The duplicate check uses the ID trimmed, in upper case and without hyphens, so "
            ' j-123-4 " is checked as "J1234". Mode 1 searches by ID and mode 2 by internal code.
            If GettyFirstProvee(Replace(Trim(txtrif.Text.ToUpper), "-", ""), 1) = True Then
                MsgBox("¡El " & IDpais.ToString & " ya existe registrado a un proveedor!", MsgBoxStyle.Exclamation, "Posible duplicación de Datos")
                Exit Sub
            End If
            ' An internal code of 0 means none, so it is not checked for duplicates.
            If Val(txtinternalcode.Text) > 0 Then
                If GettyFirstProvee(txtinternalcode.Text, 2) = True Then
                    MsgBox("¡El Código Interno ya existe registrado a un proveedor!", MsgBoxStyle.Exclamation, "Posible duplicación de Datos")
                    Exit Sub
                End If
            End If

            'por crear
            If CrearProveedorNuevo(0, txtrif.Text.ToUpper, txtproveedor.Text.ToUpper, txtobserva.Text, txtdir.Text, txttel.Text,
            txtcorreo.Text, txtotros.Text, txtvendedor.Text, txtweb.Text.ToLower, txtncuenta1.Text, txtcuenta2.Text, txtbanco1.Text, txtbanco2.Text, txtimport.Text,
            "", Val(txtinternalcode.Text), PrepararMontosDBLparaDB(CDbl(txtmaxaretener.Text)),
                                        Val(NuCreditdays.Value), Val(NuVisifrec.Value), Val(NuDespFrec.Value), main.LblFecaja.Text, 0) = True Then
                MsgBox("¡Proveedor creado satisfactoriamente!", MsgBoxStyle.Information, "Proveedores")
                ' When SucurYes is 1, the new supplier's ID is passed to EntornoSucursalPrepara
                ' with case 8.
                If SucurYes = 1 Then
                    EntornoSucursalPrepara(8, Replace(txtrif.Text, "'", "´"), "", 0, False)
                End If
                ncreoedito = True
            Else
                MsgBox("¡No se pudo crear el Proveedor!", MsgBoxStyle.Exclamation, "Error al Crear Nuevos Proveedores")
            End If
        ElseIf Pcrea = 1 Then
            ' An edit needs a loaded supplier; with id 0 nothing is saved.
            If Val(lblIdProveedor.Text) = 0 Then Exit Sub
            'por editar
            If Val(txtinternalcode.Text) > 0 Then
                ' The code is checked for duplicates only when it differs from the value kept in
                ' Tag, so the supplier's own code doesn't count as a duplicate.
                If Val(txtinternalcode.Text) <> Val(txtinternalcode.Tag) Then
                    If GettyFirstProvee(txtinternalcode.Text, 2) = True Then
                        MsgBox("¡El Código Interno ya existe registrado a un proveedor!", MsgBoxStyle.Exclamation, "Posible duplicación de Datos")
                        Exit Sub
                    End If
                End If
            End If
            Dim vsql As String
            ' Each text value goes through MySqlHelper.EscapeString. Several are cut with
            ' Strings.Left (web 100, accounts 22, banks 70, otros 50), and accounts are stored in
            ' lower case. srif is normalized the same way as in the duplicate check, svarios is
            ' always written empty and sfreemain is set to 0.
            vsql = "UPDATE proveedores SET snombre='" & MySqlHelper.EscapeString(Replace(txtproveedor.Text.ToUpper, "'", "")) &
            "',srif='" & MySqlHelper.EscapeString(Replace(Trim(txtrif.Text.ToUpper), "-", "")) & "',sobserva='" &
           MySqlHelper.EscapeString(txtobserva.Text) & "',stelefono='" & MySqlHelper.EscapeString(txttel.Text) & "',sdireccion='" &
           MySqlHelper.EscapeString(txtdir.Text) & "',scorreo='" & MySqlHelper.EscapeString(txtcorreo.Text) & "',svendedor='" & MySqlHelper.EscapeString(txtvendedor.Text) & "',scorreo1='" & MySqlHelper.EscapeString(txtotros.Text) & "',spaginaweb='" & MySqlHelper.EscapeString(Strings.Left(Replace(txtweb.Text.ToLower, "'", ""), 100)) & "',scuenta1='" & MySqlHelper.EscapeString(Strings.Left(Replace(txtncuenta1.Text.ToLower, "'", ""), 22)) & "',scuenta2='" & MySqlHelper.EscapeString(Strings.Left(Replace(txtcuenta2.Text.ToLower, "'", ""), 22)) & "',sbanco1='" & MySqlHelper.EscapeString(Strings.Left(Replace(txtbanco1.Text, "'", ""), 70)) & "',sbanco2='" & MySqlHelper.EscapeString(Strings.Left(Replace(txtbanco2.Text, "'", ""), 70)) & "',otros='" & MySqlHelper.EscapeString(Strings.Left(Replace(txtimport.Text, "'", ""), 50)) & "',svarios='" & Strings.Left(Replace("", "'", ""), 100) & "',scodeint=" & Val(txtinternalcode.Text) & ",smontorettax=" & PrepararMontosDBLparaDB(CDbl(txtmaxaretener.Text)) & ",sdaycredit=" & Val(NuCreditdays.Value) & ",sfrecvisit=" & Val(NuVisifrec.Value) & ",sfrecdesp=" & Val(NuDespFrec.Value) & ",sfreemain=0 where sproid=" & Val(lblIdProveedor.Text) & ";"
            ' Product rows get the new supplier name only after the supplier UPDATE succeeds; the
            ' result of the second CrearVarios is not checked.
            If CrearVarios(vsql, 0) = True Then
                'actualizar en productos

                Dim nvsql As String
                nvsql = "Update productos Set pproveedor='" & MySqlHelper.EscapeString(Replace(txtproveedor.Text.ToUpper, "'", "")) & "' where pproid=" & Val(lblIdProveedor.Text) & ";"
                CrearVarios(nvsql, 0)

                MsgBox("¡Proveedor Modificado satisfactoriamente!", MsgBoxStyle.Information, "Proveedores")
                ' When SucurYes is 1, both statements are passed on with case 2 and their table
                ' names, in the same order in which they ran here.
                If SucurYes = 1 Then
                    EntornoSucursalPrepara(2, "Proveedores", vsql, 0, False)
                    EntornoSucursalPrepara(2, "Productos", nvsql, 0, False)
                End If
                ncreoedito = True
            Else
                MsgBox("¡No se pudo modificar el Proveedor actual!", MsgBoxStyle.Exclamation, "Error al editar Proveedor")
            End If
        End If


        ' After a failed create or edit, the form stays in edit mode with the entered data so the
        ' user can retry.
        If ncreoedito = False Then Exit Sub
        'crear
        Pcrea = 0
        TlSave.Enabled = False
        TlCancel.Enabled = False
        CtrlClear(False)
        BloqCtrl(True)

        ' Reloads the full list with an empty filter and returns to the first tab, so the saved
        ' supplier appears in the grid.
        ListaProveedoresR("")
        TabControl1.SelectTab(0)

    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        EliminarProveedorToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolStripButton16_Click(sender As Object, e As EventArgs) Handles ToolStripButton16.Click
        ' The history report prints only when dbhistoricpay has rows, using layout case 2.
        If dbhistoricpay.Rows.Count = 0 Then Exit Sub
        imprimirtodos(2, True)
    End Sub

    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        If dbhistoricpay.Rows.Count = 0 Then Exit Sub
        ' Exportar listado a Excel u otro tipo de archivo delimitado por tabulaciones 
        Dim fdialog As New SaveFileDialog
        ' Configurando dialogo de archivo
        fdialog.Title = "Exportar Listado Histórico " & LblInforma.Text
        fdialog.Filter = "Archivo de Excel (*.csv) |*.csv| Archivo de texto delimitado por tabulaciones (*.txt) |*.txt"
        ' Mostrando dialogo para grabar el archivo
        Try

            ' Uses the shared ExportarReporteS with a tab delimiter and the history label in the
            ' title.
            If fdialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Llamando a la funcion para exportar
                ExportarReporteS(dbhistoricpay, "Exportar Listado Histórico " & LblInforma.Text, fdialog.FileName, "", ControlChars.Tab, False)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each of the three menu items calls EstructurarDatosConst: today (0), current month (1) or a
    ''' chosen range (2).
    ''' </summary>
    Private Sub mnuHoyHistDoc_Click(sender As Object, e As EventArgs) Handles mnuHoyHistDoc.Click
        EstructurarDatosConst(0) : End Sub


    Private Sub mnuMesHistDoc_Click(sender As Object, e As EventArgs) Handles mnuMesHistDoc.Click
        EstructurarDatosConst(1) : End Sub

    Private Sub RangoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RangoToolStripMenuItem.Click
        EstructurarDatosConst(2) : End Sub
    ''' <summary>
    ''' Takes its dates from the text of main.LblFecaja. Both date pickers and the two detail
    ''' buttons are disabled first; only the range case turns the pickers back on. No data is loaded
    ''' here.
    ''' </summary>
    Sub EstructurarDatosConst(ncaso As Byte)
        date1.Enabled = False : date2.Enabled = False : TlDetalles2.Enabled = False : TLPagosAnte2.Enabled = False
        If ncaso = 0 Then
            tlwhere.Text = "Hoy"
            date1.Value = CDate(main.LblFecaja.Text) : date2.Value = CDate(main.LblFecaja.Text)
        ElseIf ncaso = 1 Then
            tlwhere.Text = "Mes Actual"
            ' Replaces the first two characters of the date text with "01", so a text in
            ' dd/mm/yyyy form becomes day 01 of the same month and year.
            date1.Value = CDate("01" & Mid(main.LblFecaja.Text, 3)) : date2.Value = CDate(main.LblFecaja.Text)
        Else
            tlwhere.Text = "Rango" : date1.Enabled = True : date2.Enabled = True : date1.Focus()
        End If


    End Sub
    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        ' The exit button fires the Salir menu item, so leaving the form follows the menu's own
        ' logic.
        SalirToolStripMenuItem.PerformClick()
    End Sub

End Class
