' Keeps the product template grid Db1 and the hotkey grid Dbhotkey for the scale form. It loads
' and saves them as tab-separated files per profile, fills Db1 from the productos table, and
' prints hotkey labels. Files are looked up by profile number first. If only the shared file
' exists, it is copied under the profile and then deleted. Menu handlers choose the profile, the
' currency and the kind of listing, then call these methods, tlupateplu or RecargarAll. All file
' work uses VB file number 1 and all queries use the shared CoN, MyCommand, MyAdapter and MyData,
' so the steps run one after another and free the file or connection before the next one uses it.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Configuration.ConfigurationSettings
Imports Microsoft.Win32
Imports System.Drawing.Printing

Partial Public Class BalStreCon
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the eight Db1 columns, then reads rows from the profile's template file or the shared
    ''' one. Returns True only when at least one row was read. If neither file exists it leaves
    ''' before the Try and returns False, with only the headers shown.
    ''' </summary>
    Private Function OpenPlantilla(Nperfil As Int16) As Boolean
        'lee archivo plantilla
        Db1.Columns.Clear()
        Db1.Columns.Add(0, "Código")
        Db1.Columns.Add(1, "Producto")
        Db1.Columns.Add(2, "Departamento")
        Db1.Columns.Add(3, "ID Dep")
        Db1.Columns.Add(4, "Precio " & Mone.ToString)
        Db1.Columns.Add(5, "")
        Db1.Columns.Add(6, "Tipo")
        Db1.Columns.Add(7, "KeyAcces")
        Db1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Db1.Columns(0).Width = 100
        Db1.Columns(1).Width = 200
        Db1.Columns(2).Width = 150


        ' The profile number is appended as digits, so profile 1 reads "ibalNous1341.dat" and
        ' profile 3, whose Tag is 0, reads "ibalNous1340.dat".
        Dim namefile As String = RutaMain.ToString & Empfolder & "Servicios\ibalNous134" & Nperfil & ".dat"
        Dim namefile0 As String = RutaMain.ToString & Empfolder & "Servicios\ibalNous134.dat"
        Dim Cdelete As Boolean = False

        If My.Computer.FileSystem.FileExists(namefile) = False Then
            namefile = namefile0
            If My.Computer.FileSystem.FileExists(namefile) = False Then
                Exit Function
            Else
                ' Marks that the shared file was the source, so it is moved to the profile's name
                ' after a successful load.
                Cdelete = True

            End If

        End If

        Try
            ' SaveHotKey and OpenHotKey use the same file number 1, so this file must be closed
            ' before either of them opens theirs.
            FileOpen(1, namefile, OpenMode.Input, , )
            Dim line As String
            Dim dat() As String

            While Not EOF(1)

                line = LineInput(1)

                ' Only lines starting with the "ƒ" marker are rows and other lines are ignored.
                ' Mid drops the marker before the line is split on tabs.
                If Strings.Left(line, 1) = "ƒ" Then
                    dat = Split(Mid(line, 2), Chr(9), -1, CompareMethod.Binary)
                    ' The trailing tab of each saved line gives one field more than the columns (Mono throws on it).
                    Db1.Rows.Add(dat.Take(Db1.Columns.Count).ToArray)
                End If

            End While
            ' Closed before AddAccesos and the save step, which leaves number 1 free again.
            FileClose(1)

            If Db1.Rows.Count > 0 Then
                AddAccesos()

                If Cdelete Then
                    ' The shared file goes only once this profile's copy is written.
                    GuardarPlantilla(Nperfil)
                    My.Computer.FileSystem.DeleteFile(namefile0)
                End If
                Return True

            Else
                ' An empty read returns False and leaves the shared file in place, even when it
                ' was the source.
                Return False
            End If
        Catch ex As Exception
            ' Frees file number 1 on any failure so later opens of it can succeed. Rows already
            ' added stay in the grid.
            FileClose(1)
            Return False
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Writes each Dbhotkey row as one line to the profile's cfg file, with a tab after every cell.
    ''' Example: the row "123","PAN" is written as "123&lt;tab&gt;PAN&lt;tab&gt;", which OpenHotKey
    ''' splits into three fields and uses the first two. Returns True after the whole grid is
    ''' written and False on any exception.
    ''' </summary>
    Private Function SaveHotKey(Nperfil As Int16) As Boolean

        Dim namefile As String = RutaMain.ToString & Empfolder & "Servicios/Balhotkey1" & Nperfil & ".cfg"

        Try

            FileOpen(1, namefile, OpenMode.Output, , )
            Dim i As Integer
            Dim z As Integer

            For i = 0 To Dbhotkey.Rows.Count - 1
                Dim msg As String = ""
                For z = 0 To Dbhotkey.Columns.Count - 1
                    ' An empty cell (Nothing) concatenates as an empty string, so each line still
                    ' has one tab per column.
                    msg &= Dbhotkey.Item(z, i).Value & Chr(9)
                Next
                PrintLine(1, msg)
            Next

            FileClose(1)
            Return True

        Catch ex As Exception
            Return False
        Finally

        End Try

    End Function
    ''' <summary>
    ''' Rebuilds the two Dbhotkey columns and loads code and product pairs, trying the profile's
    ''' file before the shared one. The shared file is deleted only after SaveHotKey reports that
    ''' the profile copy was written.
    ''' </summary>
    Private Function OpenHotKey(Nperfil As Int16) As Boolean
        'lee archivo plantilla
        Dbhotkey.Columns.Clear()
        Dbhotkey.Columns.Add(0, "Codigo")
        Dbhotkey.Columns.Add(1, "Producto")
        Dbhotkey.Columns(0).Width = 100
        Dbhotkey.Columns(1).Width = 200

        Dim namefile As String = RutaMain.ToString & Empfolder & "Servicios/Balhotkey1" & Nperfil & ".cfg"
        Dim namefile0 As String = RutaMain.ToString & Empfolder & "Servicios/Balhotkey1.cfg"
        Dim Cdelete As Boolean = False

        If My.Computer.FileSystem.FileExists(namefile) = False Then
            namefile = namefile0
            If My.Computer.FileSystem.FileExists(namefile) = False Then
                Exit Function
            Else
                Cdelete = True

            End If
        End If

        Try
            FileOpen(1, namefile, OpenMode.Input, , )
            Dim line As String
            Dim dat(2) As String


            While Not EOF(1)

                line = LineInput(1)
                ' Here every line is a row, with no marker. A line without a tab has no dat(1), so
                ' it throws and the Catch ends the read, keeping the rows added before it.
                dat = Split(line, Chr(9), -1, CompareMethod.Binary)
                Dbhotkey.Rows.Add(dat(0), dat(1))
            End While
            FileClose(1)

            ' SaveHotKey opens file number 1 itself, which is why it runs only after the FileClose
            ' above.
            If Cdelete Then
                If SaveHotKey(Nperfil) Then My.Computer.FileSystem.DeleteFile(namefile0)
            End If
        Catch ex As Exception
            FileClose(1)
        Finally

        End Try

    End Function

    Private Sub UltimaPlantillaDeProductosEnviadosABalanzasToolStripMenuItem_Click(sender As Object,
                                                                                    e As EventArgs) Handles UltimaPlantillaDeProductosEnviadosABalanzasToolStripMenuItem.Click
        ' Reloads the saved template of the current profile and triggers tlupateplu only when rows
        ' were read.
        If OpenPlantilla(Val(LblProfile.Tag)) Then
            tlupateplu.PerformClick()
        End If
    End Sub

    Private Sub ListadoConTodosLosProductosEnKGYUNIToolStripMenuItem_Click(
                                                            sender As Object, e As EventArgs) _
                                                             Handles ListadoConTodosLosProductosEnKGYUNIToolStripMenuItem.Click
        Dim msgr As Int16

        ' After confirmation, clears Db1 and lists products of every unit (ntipo 0, no department
        ' filter).
        msgr = MsgBox("¿Desea crear un Nuevo Listado con todos los Productos del Inventario?", vbYesNo + vbQuestion, "Nuevo Listado")
        If msgr = vbNo Then
            Exit Sub
        End If

        Db1.Rows.Clear()

        BuscarTodos(0, 0, 0)
    End Sub

    Private Sub Tlmonea_Click(sender As Object, e As EventArgs) Handles tlmonea.Click
        ' lblmoneda is the currency that BuscarTodos and BuscarProductoAqui compare with Mone when
        ' converting prices. Clicking tlupateplu refreshes the grid with it.
        lblmoneda.Text = tlmonea.Text

        tlupateplu.PerformClick()

    End Sub

    Private Sub Tlmoneb_Click(sender As Object, e As EventArgs) Handles tlmoneb.Click
        lblmoneda.Text = tlmoneb.Text

        tlupateplu.PerformClick()
    End Sub

    Private Sub Tlmonec_Click(sender As Object, e As EventArgs) Handles tlmonec.Click
        lblmoneda.Text = tlmonec.Text

        tlupateplu.PerformClick()
    End Sub

    Private Sub PerfilDeDatos1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PerfilDeDatos1ToolStripMenuItem.Click
        ' The grid is saved under the old Tag before the Tag changes. Doing it the other way round
        ' would write this grid into the new profile's file.
        If Db1.Rows.Count > 1 Then
            GuardarPlantilla(Val(LblProfile.Tag))
        End If

        LblProfile.Text = "Perfil 1"
        LblProfile.Tag = 1
        RecargarAll()

    End Sub

    Private Sub PerfilDeDatos2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PerfilDeDatos2ToolStripMenuItem.Click
        If Db1.Rows.Count > 1 Then
            GuardarPlantilla(Val(LblProfile.Tag))
        End If

        LblProfile.Text = "Perfil 2"
        LblProfile.Tag = 2
        RecargarAll()
    End Sub

    Private Sub PerfilDeDatos3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PerfilDeDatos3ToolStripMenuItem.Click
        If Db1.Rows.Count > 1 Then
            GuardarPlantilla(Val(LblProfile.Tag))
        End If

        LblProfile.Text = "Perfil 3"
        ' Profile 3 is stored with Tag 0, so its template and hotkey files end in 0.
        LblProfile.Tag = 0

        RecargarAll()
    End Sub

    Private Sub TodosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TodosToolStripMenuItem.Click
        Dim msgr As Int16

        ' Lists only KG products (ntipo 1).
        msgr = MsgBox("¿Desea crear un Nuevo Listado con todos los Productos por KG?", vbYesNo + vbQuestion, "Nuevo Listado")
        If msgr = vbNo Then
            Exit Sub
        End If

        Db1.Rows.Clear()

        BuscarTodos(1, 0, 0)
    End Sub

    Private Sub TodosToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles TodosToolStripMenuItem1.Click
        Dim msgr As Int16

        ' Lists only UNI products (ntipo 2).
        msgr = MsgBox("¿Desea crear un Nuevo Listado con todos los Productos por UNI?", vbYesNo + vbQuestion, "Nuevo Listado")
        If msgr = vbNo Then
            Exit Sub
        End If

        Db1.Rows.Clear()

        BuscarTodos(2, 0, 0)
    End Sub

    Private Sub PorDepartamentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PorDepartamentoToolStripMenuItem.Click
        Dim msgr As Int16
        Dim ndpa As Integer

        msgr = MsgBox("¿Desea crear un Nuevo Listado con todos los Productos por KG clasificados por departamentos?", vbYesNo + vbQuestion, "Nuevo Listado por departamentos")
        If msgr = vbNo Then
            Exit Sub
        End If

        Db1.Rows.Clear()
        ' Label6.Tag is reset to 0 before the Departamentos dialog, and the value left in it
        ' afterwards is the filter id. If it is still 0, nothing is listed and Db1 stays cleared.
        Label6.Tag = 0
        Departamentos.lblllamada.Text = 7
        Departamentos.IniciaLocal(0)
        Departamentos.ShowDialog()

        ndpa = Val(Label6.Tag)

        If ndpa = 0 Then
            Exit Sub
        End If

        ' Filter mode 1 compares pdepaid.
        BuscarTodos(1, 1, ndpa)
    End Sub

    Private Sub PorSubDepartamentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PorSubDepartamentoToolStripMenuItem.Click
        Dim msgr As Int16
        Dim ndpa As Integer

        msgr = MsgBox("¿Desea crear un Nuevo Listado con todos los Productos por KG clasificados por departamentos?", vbYesNo + vbQuestion, "Nuevo Listado por departamentos")
        If msgr = vbNo Then
            Exit Sub
        End If

        Db1.Rows.Clear()
        Label6.Tag = 0
        Departamentos.lblllamada.Text = 7
        ' IniciaLocal(1) is paired with filter mode 2, which compares plinid.
        Departamentos.IniciaLocal(1)
        Departamentos.ShowDialog()

        ndpa = Val(Label6.Tag)

        If ndpa = 0 Then
            Exit Sub
        End If

        BuscarTodos(1, 2, ndpa)
    End Sub

    Private Sub PorDepartamentoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PorDepartamentoToolStripMenuItem1.Click
        Dim msgr As Int16
        Dim ndpa As Integer

        msgr = MsgBox("¿Desea crear un Nuevo Listado con todos los Productos por UNI clasificados por sub departamentos?", vbYesNo + vbQuestion, "Nuevo Listado por sub departamentos")
        If msgr = vbNo Then
            Exit Sub
        End If

        Db1.Rows.Clear()
        Label6.Tag = 0
        Departamentos.lblllamada.Text = 7
        Departamentos.IniciaLocal(0)
        Departamentos.ShowDialog()

        ndpa = Val(Label6.Tag)

        If ndpa = 0 Then
            Exit Sub
        End If

        ' Same dialog flow for UNI products, filtered by pdepaid (mode 1).
        BuscarTodos(2, 1, ndpa)
    End Sub

    Private Sub ProSubDepartamentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProSubDepartamentoToolStripMenuItem.Click
        Dim msgr As Int16
        Dim ndpa As Integer

        msgr = MsgBox("¿Desea crear un Nuevo Listado con todos los Productos por UNI clasificados por sub departamentos?", vbYesNo + vbQuestion, "Nuevo Listado por sub departamentos")
        If msgr = vbNo Then
            Exit Sub
        End If

        Db1.Rows.Clear()
        Label6.Tag = 0
        Departamentos.lblllamada.Text = 7
        Departamentos.IniciaLocal(1)
        Departamentos.ShowDialog()

        ndpa = Val(Label6.Tag)

        If ndpa = 0 Then
            Exit Sub
        End If

        ' UNI products filtered by plinid (mode 2).
        BuscarTodos(2, 2, ndpa)
    End Sub

    ''' <summary>
    ''' Asks for a printer and prints one landscape page of hotkey labels. ncol True picks the 224
    ''' layout and False the 112 layout. Each call creates a new PrintDocument, so only one
    ''' PrintPage handler is attached to it.
    ''' </summary>
    Private Sub ImprimirPlantilla(ncol As Boolean)
        Try

            Dim DocToPrint As New Printing.PrintDocument
            Dim pagesettings As New Printing.PageSettings

            Dim printDialog1 As New PrintDialog
            printDialog1.UseEXDialog = True

            DocToPrint.DefaultPageSettings = pagesettings
            'ESTABLECE LA PÁGINA LANDSCAPE
            DocToPrint.DefaultPageSettings.Landscape = True
            printDialog1.Document = DocToPrint
            Dim result As DialogResult = printDialog1.ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                If ncol Then
                    AddHandler DocToPrint.PrintPage, AddressOf Imprime_Plantilla224
                Else
                    AddHandler DocToPrint.PrintPage, AddressOf Imprime_Plantilla112
                End If
                ' StandardPrintController prints without the progress dialog that .NET shows by
                ' default.
                DocToPrint.PrintController = New System.Drawing.Printing.StandardPrintController()
                DocToPrint.Print()
            End If
        Catch ex As Exception
            ' Any printing error ends in this one message and is not rethrown.
            MsgBox("Ha ocurrido un error al imprimir", vbCritical, "Error de impresora")
        End Try


    End Sub

    ''' <summary>
    ''' Draws the product name of each Dbhotkey row, upper-cased and centred, into 60x45 cells, 14
    ''' to a line. sln counts the cells already on the line: the 14th cell (sln 13) sits at x = 15 +
    ''' 13*62 = 821, then x returns to 15 and y drops by 60. Drawing stops after index 112 and only
    ''' one page is printed.
    ''' </summary>
    Private Sub Imprime_Plantilla112(ByVal sender As System.Object,
                                        ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim printFont As New System.Drawing.Font("Arial", 8, FontStyle.Regular)
        ' Starts 70 units above the top margin to fit more lines of labels.
        Dim yPos As Single = ev.MarginBounds.Top - 70
        Dim leftMargin As Single = 15

        Dim fmt As New StringFormat()
        Dim fct As New StringFormat(StringFormatFlags.NoClip)
        fct.Alignment = StringAlignment.Center
        fmt.Alignment = StringAlignment.Far

        Dim wm As Integer = 60
        Dim hm As Integer = 45
        Dim rdraw As New Rectangle(CInt(leftMargin), CInt(yPos), wm, hm)
        Dim sln As Int16 = 0

        For i As Integer = 0 To Dbhotkey.RowCount - 1
            If i > 112 Then Exit For
            rdraw = New Rectangle(CInt(leftMargin), CInt(yPos), wm, hm)
            ev.Graphics.DrawString(Dbhotkey.Item(1, i).Value.ToString.ToUpper, printFont, Brushes.Blue, rdraw, fct)

            If sln = 13 Then
                yPos += hm + 15
                leftMargin = 15
                sln = 0
            Else
                leftMargin += wm + 2
                sln += 1
            End If
        Next

        ev.HasMorePages = False

    End Sub
    ''' <summary>
    ''' Same layout with 7-point text and 22-unit cells whose lines are 23 units apart. It stops
    ''' after index 226, giving a denser single page.
    ''' </summary>
    Private Sub Imprime_Plantilla224(ByVal sender As System.Object,
                                        ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim printFont As New System.Drawing.Font("Arial", 7, FontStyle.Regular)
        Dim yPos As Single = ev.MarginBounds.Top - 70
        Dim leftMargin As Single = 15

        Dim fmt As New StringFormat()
        Dim fct As New StringFormat(StringFormatFlags.NoClip)
        fct.Alignment = StringAlignment.Center
        fmt.Alignment = StringAlignment.Far

        Dim wm As Integer = 60
        Dim hm As Integer = 22
        Dim rdraw As New Rectangle(CInt(leftMargin), CInt(yPos), wm, hm)
        Dim sln As Int16 = 0

        For i As Integer = 0 To Dbhotkey.RowCount - 1
            If i > 226 Then Exit For
            rdraw = New Rectangle(CInt(leftMargin), CInt(yPos), wm, hm)
            ev.Graphics.DrawString(Dbhotkey.Item(1, i).Value.ToString.ToUpper, printFont, Brushes.Blue, rdraw, fct)

            If sln = 13 Then
                yPos += hm + 1
                leftMargin = 15
                sln = 0
            Else
                leftMargin += wm + 2
                sln += 1
            End If
        Next

        ev.HasMorePages = False

    End Sub

    Private Sub XToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles XToolStripMenuItem.Click
        ' Nothing prints when the hotkey grid is empty. This item uses the 112 layout and X16224
        ' uses the 224 layout.
        If Dbhotkey.RowCount = 0 Then Exit Sub

        ImprimirPlantilla(False)

    End Sub

    Private Sub X16224ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles X16224ToolStripMenuItem.Click
        If Dbhotkey.RowCount = 0 Then Exit Sub

        ImprimirPlantilla(True)

    End Sub


    ' Name and department of a listed product past the unlicensed copy's limit (the first five rows).
    Private Const ProductoSinActivar As String = "Debe activar el Producto", DepartamentoDemo As String = "Demo - Sistemas DordaBex - Restaurant "

    ''' <summary>
    ''' Queries productos by unit and an optional department or sub-department filter. Each price is
    ''' converted to the selected currency, tax is added when YesIva is off, and the rows are
    ''' appended to Db1. For ntipo, 1 means KG, 2 means UNI and any other value means no unit
    ''' filter.
    ''' </summary>
    Private Function BuscarTodos(ntipo As Int16, Noptpfiltro As Int16, nfiltro As Integer) As Boolean
        '' muestra todos los productos KG o UNI
        ''Noptpfiltro:    0 --ninguno    1 -- solo departamento   2-- solo subdepartamento

        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then

            Exit Function
        End If

        MsgBox("¡Ningún producto con codigo No Numérico sera incluido en el listado o cuyo Código supere los 6 digitos!", vbExclamation + vbOKOnly, "Solo Códigos numericos soportados")
        Dim msgfil As String = ""
        Dim i As Integer


        ' Example: ntipo 2, Noptpfiltro 1 and nfiltro 5 give " where pmedida ='UNI' and
        ' pdepaid=5", while ntipo 0, Noptpfiltro 2 and nfiltro 3 give " where plinid=3".
        If ntipo = 1 Then
            msgfil = " where pmedida ='KG'"
        ElseIf ntipo = 2 Then
            msgfil = " where pmedida ='UNI'"
        Else

        End If
        ' Acu joins the unit clause to the filter clause, and becomes " where " when there is no
        ' unit clause.
        Dim Acu As String = " and "

        If msgfil = "" Then
            Acu = " where "
        End If


        If Noptpfiltro = 1 Then
            msgfil = msgfil & Acu & "pdepaid=" & nfiltro
        ElseIf Noptpfiltro = 2 Then
            msgfil = msgfil & Acu & "plinid=" & nfiltro
        End If


        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select pcode, pdescribe, pdepartamento, pventa1, pdepaid, pmoneydif,pmedida,ptasac,piva FROM productos" & msgfil & ";"
        Try

            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)


            If MyData.Rows.Count > 0 Then

                For i = 0 To MyData.Rows.Count - 1
                    Dim nvalid As Boolean = False
                    Dim sc As String = MyData.Rows(i)("pcode").ToString
                    ' Codes longer than six characters or not numeric are skipped, as the warning
                    ' above tells the user.
                    If sc.Length <= 6 And IsNumeric(sc) Then nvalid = True
                    If nvalid Then
                        ' The product's currency id gives the base exchange rate. When
                        ' SiTasaCambioxprod is set, a positive per-product rate in ptasac replaces
                        ' it.
                        Dim LinAcu As Integer = Val(MyData.Rows(i)("pmoneydif").ToString)
                        Dim DifValINdbl As Double = DevMonedaValorcambioInternaDBL(DevMonedaSTR(LinAcu))
                        Dim Ptasac As Double = Reemplazardecimales(MyData.Rows(i)("ptasac").ToString)
                        If SiTasaCambioxprod And Ptasac > 0 Then DifValINdbl = Ptasac

                        Dim LinVentadbl As Double = Reemplazardecimales(MyData.Rows(i)("pventa1").ToString)
                        LinVentadbl = PriceInDifMoneyUPS(LinVentadbl, DifValINdbl)

                        ' When the selected currency is not the main one, the price is converted a
                        ' second time using that currency's rate.
                        If lblmoneda.Text <> Mone.ToString Then
                            Dim iDif As Integer = DevMonedaID(lblmoneda.Text)
                            LinVentadbl = PriceInDifMoneyDownS(LinVentadbl, DevMonedaValorcambioInternaDBL(DevMonedaSTR(iDif)))
                        End If

                        If Not YesIva Then
                            Dim valivd As Double = DevTaxNowValorDbl(DevTaxNameSTR(Val(MyData.Rows(i)("piva").ToString)))
                            ' Builds the tax multiplier from text. A rate of 16 formats as
                            ' "16.00", or as "16,00" whose comma is removed to give "1600". After
                            ' "1." is put in front, Val reads "1.16.00" up to the second point, or
                            ' all of "1.1600", and both give 1.16.
                            LinVentadbl = My_Formati((LinVentadbl * Val("1." & Replace(Format(valivd, "00.00"), ",", "", 1, -1, CompareMethod.Binary))), decTot, 0)
                        End If

                        ' The limit counts query rows, including those dropped by the code check.
                        ' With LdemoX 2 the later rows are left out; otherwise they are listed
                        ' with placeholder text and a red department cell.
                        If Not Ltrue And i > 4 Then
                            If LdemoX = 2 Then Continue For
                            ' The last column gets the row count before the add plus one, so on an
                            ' empty grid the rows are numbered from 1.
                            Db1.Rows.Add(MyData.Rows(i)("pcode").ToString, ProductoSinActivar, DepartamentoDemo,
                         MyData.Rows(i)("pdepaid").ToString, My_Formati(LinVentadbl, decTot, 1), "", MyData.Rows(i)("pmedida").ToString, Db1.Rows.Count + 1)
                            Db1.Item(2, Db1.Rows.Count - 1).Style.ForeColor = System.Drawing.Color.Red
                            Continue For
                        End If


                        Db1.Rows.Add(MyData.Rows(i)("pcode").ToString, MyData.Rows(i)("pdescribe").ToString, MyData.Rows(i)("pdepartamento").ToString,
                                     MyData.Rows(i)("pdepaid").ToString, My_Formati(LinVentadbl, decTot, 1), "", MyData.Rows(i)("pmedida").ToString, Db1.Rows.Count + 1)

                    End If
                Next

            End If
            ' After the loop i equals the number of query rows, so AddAccesos runs whenever the
            ' query returned anything, even if every code was skipped.
            If i > 0 Then
                AddAccesos()
            End If

            Sumarproductos()

            CN_Close(CoN)
        Catch ex As Exception
            ' The connection is also closed on failure, and rows already added stay in Db1.
            CN_Close(CoN)

        End Try
    End Function

    ''' <summary>
    ''' Looks up one product by code with a bound parameter. The first match is appended to Db1
    ''' after the same currency and tax steps as in BuscarTodos.
    ''' </summary>
    Friend Function BuscarProductoAqui(bfind As String) As Boolean
        ''busca producto y si existe lo agrega en la dba

        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then

            Exit Function
        End If

        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select pcode, pdescribe, pdepartamento, pventa1, pdepaid, pmoneydif,pmedida,ptasac,piva FROM productos where pcode=@pcode;"
        ' MyCommand is shared, so any earlier parameters are removed before @pcode is bound.
        MyCommand.Parameters.Clear()
        MyCommand.Parameters.AddWithValue("@pcode", bfind)
        Try

            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            Dim nex As Boolean = False
            Dim i As Integer = 0

            If MyData.Rows.Count > 0 Then

                ' Only the first returned row is used and any further matches are ignored.
                Dim LinAcu As Integer = Val(MyData.Rows(i)("pmoneydif").ToString)
                Dim DifValINdbl As Double = DevMonedaValorcambioInternaDBL(DevMonedaSTR(LinAcu))
                Dim Ptasac As Double = Reemplazardecimales(MyData.Rows(0)("ptasac").ToString)
                If SiTasaCambioxprod And Ptasac > 0 Then DifValINdbl = Ptasac

                Dim LinVentadbl As Double = Reemplazardecimales(MyData.Rows(i)("pventa1").ToString)
                LinVentadbl = PriceInDifMoneyUPS(LinVentadbl, DifValINdbl)

                If lblmoneda.Text <> Mone.ToString Then
                    Dim iDif As Integer = DevMonedaID(lblmoneda.Text)
                    LinVentadbl = PriceInDifMoneyDownS(LinVentadbl, DevMonedaValorcambioInternaDBL(DevMonedaSTR(iDif)))
                End If

                If Not YesIva Then
                    Dim valivd As Double = DevTaxNowValorDbl(DevTaxNameSTR(Val(MyData.Rows(0)("piva").ToString)))
                    LinVentadbl = My_Formati((LinVentadbl * Val("1." & Replace(Format(valivd, "00.00"), ",", "", 1, -1, CompareMethod.Binary))), decTot, 0)
                End If

                If (Not Ltrue) And i > 5 Then
                    If LdemoX <> 2 Then
                        Db1.Rows.Add(MyData.Rows(i)("pcode").ToString, "Debe activar el Producto", "Demo ",
                            MyData.Rows(i)("pdepartamento").ToString, MyData.Rows(i)("pdepaid").ToString, My_Formati(LinVentadbl, decTot, 1), "", MyData.Rows(i)("pmedida").ToString, Db1.Rows.Count + 1)
                        Db1.Item(2, i).Style.ForeColor = System.Drawing.Color.Red
                    End If
                Else
                    Db1.Rows.Add(MyData.Rows(i)("pcode").ToString, MyData.Rows(i)("pdescribe").ToString, MyData.Rows(i)("pdepartamento").ToString,
                                 MyData.Rows(i)("pdepaid").ToString, My_Formati(LinVentadbl, decTot, 1), "", MyData.Rows(i)("pmedida").ToString, Db1.Rows.Count + 1)
                End If

            End If
            CN_Close(CoN)
            Return nex
        Catch ex As Exception

            CN_Close(CoN)
            Return False
        End Try
    End Function


End Class
