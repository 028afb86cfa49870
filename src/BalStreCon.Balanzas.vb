' The form keeps three grids in step: Db1 lists product codes with description and price fields,
' Dbhotkey lists codes and names for hot keys, and Db2 lists scales with name, address, location
' and two option columns. Refresh handlers fill rows from Get_datos_bycode and mark any code that
' returns nothing with "?". Chekerrors looks for that marker and blocks every send while one
' remains. Send and receive actions call Nf once per Db2 row and add up the returned counts to
' decide success. The scale list is stored per profile number, read from LblProfile.Tag, and most
' changes to Db1 and Dbhotkey end with Sumarproductos. Remove and edit handlers act on the row
' index in Slrow.
Partial Public Class BalStreCon
    Inherits Form

    ''' <summary>
    ''' Key release and mouse release on the scale grid both pass 1 to Seleccionar, so keyboard
    ''' navigation and clicks follow the same selection path.
    ''' </summary>
    Private Sub Db2_KeyUp(sender As Object, e As KeyEventArgs) Handles Db2.KeyUp
        Seleccionar(1)
    End Sub

    Private Sub Db2_MouseUp(sender As Object, e As MouseEventArgs) Handles Db2.MouseUp
        Seleccionar(1)
    End Sub

    ''' <summary>
    ''' The hot-key grid passes 3 to Seleccionar, in place of the 1 used for the scale grid.
    ''' </summary>
    Private Sub dbhotkey_KeyUp(sender As Object, e As KeyEventArgs) Handles Dbhotkey.KeyUp
        Seleccionar(3)
    End Sub

    Private Sub Dbhotkey_MouseUp(sender As Object, e As MouseEventArgs) Handles Dbhotkey.MouseUp
        Seleccionar(3)
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        ' Busqueda is set up with Tag "28" and its add button enabled, then shown modally.
        ' ShowDialog blocks, so Sumarproductos runs only after the dialog closes.
        Busqueda.Tag = "28" : Busqueda.lblllamada.Text = "Balanzas" : Busqueda.TlAdd.Enabled = True : Busqueda.ShowDialog()
        Sumarproductos()
    End Sub

    Private Sub Cmbbalanzanumber_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbbalanzanumber.SelectedIndexChanged
        ' The information label is refilled from Nf each time the selected scale entry changes.
        lblinforme.Text = Nf.NmensajedeFunciones(cmbbalanzanumber.Text)
    End Sub

    Private Sub Btndevol1_Click(sender As Object, e As EventArgs) Handles btndevol1.Click
        If Db1.RowCount = 0 Then Exit Sub
        ' Slrow is the last index recorded for the selection. The button is disabled afterwards,
        ' so another removal needs it re-enabled first.
        Db1.Rows.RemoveAt(Slrow)
        btndevol1.Enabled = False : Sumarproductos()
    End Sub

    Private Sub Btndevoltodos_Click(sender As Object, e As EventArgs) Handles btndevoltodos.Click
        If Db1.RowCount = 0 Then Exit Sub
        Db1.Rows.Clear() : Sumarproductos()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ' Close is followed by Dispose, which releases the form's resources at once.
        Me.Close() : Me.Dispose()
    End Sub

    Private Sub ToolStripDropDownButton1_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownButton1.Click
        ' The answer is held in a Short and compared only with No, so any other result goes on to
        ' clear the list.
        Dim resp As Short = MsgBox("¿Desea crear una Nueva Lista de Accesos (HotKey)?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Nuevo Listado") : If resp = MsgBoxResult.No Then Exit Sub
        Dbhotkey.Rows.Clear() : Sumarproductos()
    End Sub

    Private Sub Tlupateplu_Click(sender As Object, e As EventArgs) Handles tlupateplu.Click
        If Db1.Rows.Count = 0 Then Exit Sub
        ' The price header is relabelled with the current currency label before the values are
        ' refreshed.
        Db1.Columns(4).HeaderText = "Precio " & lblmoneda.Text
        For i = 0 To Db1.Rows.Count - 1
            If Db1.Item(0, i).Value = "" Then Continue For
            ' Row index and current description go to Get_datos_bycode along with the code. An
            ' empty result is treated as a product that no longer exists.
            Dim infor As String = Get_datos_bycode(Db1.Item(0, i).Value, i, Db1.Item(1, i).Value)
            If infor = "" Then
                ' A vanished product is flagged with "?" in the code cell, and its prices are
                ' zeroed. Chekerrors later finds that "?" and refuses to send the list.
                Db1.Item(0, i).Value = "?" : Db1.Item(1, i).Value = "¡Producto eliminado!" : Db1.Item(2, i).Value = "?" : Db1.Item(3, i).Value = "0" : Db1.Item(4, i).Value = "0" : Db1.Item(5, i).Value = "" : Db1.Item(6, i).Value = "" : Db1.Item(7, i).Value = (i + 1) : Continue For
            End If
            ' The result is split on "|". Fields 0 to 5 fill columns 1 to 6, and column 7 gets the
            ' 1-based position, so the row at i = 2 is numbered 3.
            Dim sprec() As String = Split(infor, "|") : Db1.Item(1, i).Value = sprec(0) : Db1.Item(2, i).Value = sprec(1) : Db1.Item(3, i).Value = sprec(2) : Db1.Item(4, i).Value = sprec(3) : Db1.Item(5, i).Value = sprec(4) : Db1.Item(6, i).Value = sprec(5) : Db1.Item(7, i).Value = (i + 1)
        Next : Sumarproductos()
    End Sub

    ''' <summary>
    ''' Works like the PLU refresh, but on the hot-key list, and only the name column is rewritten
    ''' from the first "|" field.
    ''' </summary>
    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles tlupdatecom.Click
        If Dbhotkey.Rows.Count = 0 Then Exit Sub
        For i = 0 To Dbhotkey.Rows.Count - 1
            ' CStr turns a Nothing cell into "", so blank rows are skipped rather than looked up.
            If CStr(Dbhotkey.Item(0, i).Value) = "" Then Continue For
            Dim infor As String = Get_datos_bycode(Dbhotkey.Item(0, i).Value, i, Dbhotkey.Item(1, i).Value)
            If infor = "" Then
                Dbhotkey.Item(0, i).Value = "?" : Dbhotkey.Item(1, i).Value = "¡Producto eliminado!" : Continue For
            End If
            Dim sprec() As String = Split(infor, "|") : Dbhotkey.Item(1, i).Value = sprec(0)
        Next : Sumarproductos()
    End Sub

    Private Sub Tlcrearacc_Click(sender As Object, e As EventArgs) Handles tlcrearacc.Click
        If Db1.Rows.Count = 0 Then Exit Sub
        If Db1.Item(0, Slrow).Value = "" Then Exit Sub
        ' Hot-key entries must have numeric codes; non-numeric codes are rejected before anything
        ' is added.
        If Not IsNumeric(Db1.Item(0, Slrow).Value) Then
            MsgBox("¡El Código no es Númerico!", MsgBoxStyle.Exclamation, "Código requerido Numérico") : Exit Sub
        End If
        ' Code and name of the selected PLU row are appended to the hot-key list.
        Dbhotkey.Rows.Add(Db1.Item(0, Slrow).Value, Db1.Item(1, Slrow).Value) : Sumarproductos()
        ' Val of the profile tag gives the profile number, and a non-numeric tag yields 0. On
        ' success the button is disabled, so the same row is not added twice through this path.
        If SaveHotKey(Val(LblProfile.Tag)) Then
            tlcrearacc.Enabled = False
        Else
            MsgBox("No se pudo agregar al listado de Accesos", MsgBoxStyle.Exclamation, "Accesos rápidos de balanza")
        End If
    End Sub

    ''' <summary>
    ''' Replaces the whole hot-key list with the code and name of every Db1 row. No numeric check is
    ''' made on the codes.
    ''' </summary>
    Private Sub AddAccesos()
        If Db1.Rows.Count = 0 Then Exit Sub
        Dbhotkey.Rows.Clear()
        For i = 0 To Db1.Rows.Count - 1 : Dbhotkey.Rows.Add(Db1.Item(0, i).Value, Db1.Item(1, i).Value)
        Next
    End Sub

    Private Sub Tlremove1_Click(sender As Object, e As EventArgs) Handles tlremove1.Click
        If Dbhotkey.RowCount = 0 Then Exit Sub
        Dbhotkey.Rows.RemoveAt(Slrow)
        tlremove1.Enabled = False : Sumarproductos()
    End Sub

    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        If Db1.RowCount = 0 Then MsgBox("¡No hay Listados de PLU para configurar!", MsgBoxStyle.Exclamation, "Listado sin Datos") : Exit Sub
        If Db2.RowCount = 0 Then MsgBox("¡No hay Listados de Balanzas!", MsgBoxStyle.Exclamation, "Listado de balanzas sin Datos") : Exit Sub
        ' Sending stops if any row still carries the "?" marker from a failed lookup.
        If Chekerrors(Db1) Then MsgBox("¡Existen algunos productos no Existentes en el listado a configurar en Balanzas!", MsgBoxStyle.Exclamation, "No existe el código") : Exit Sub
        Dim resp As Integer
        For i = 0 To Db2.Rows.Count - 1
            ' Each scale row supplies name, address and location, plus the Val of both option
            ' columns. Per-scale counts are summed, so a total above zero counts as success even
            ' if some scales returned 0.
            resp += Nf.EnviarListadosPlu(Db2.Item(0, i).Value, Db2.Item(1, i).Value, Db1, Db2.Item(2, i).Value, Val(Db2.Item(3, i).Value), Val(Db2.Item(4, i).Value))
        Next
        If resp > 0 Then
            ' The PLU list is written to the template file only after at least one scale accepted
            ' it.
            MsgBox("Datos enviados Satisfactoriamente a las Balanzas", MsgBoxStyle.Information, "Datos Enviados") : GuardarPlantilla(Val(LblProfile.Tag))
        Else
            MsgBox("No se ha podido enviar ninguna información", MsgBoxStyle.Exclamation, "No enviado")
        End If
    End Sub

    ''' <summary>
    ''' Returns True when any first-column cell equals "?". For codes "12", "?" and "40", conteo
    ''' becomes 1 and the result is True; an empty grid gives False.
    ''' </summary>
    Private Function Chekerrors(dbobject As DataGridView) As Boolean
        Dim conteo As Integer
        For i = 0 To dbobject.Rows.Count - 1
            If dbobject.Item(0, i).Value = "?" Then conteo += 1
        Next
        If conteo > 0 Then Return True
        Return False
    End Function

    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click
        If Dbhotkey.RowCount = 0 Then MsgBox("¡No hay Listado de Accesos para configurar en Balanza!", MsgBoxStyle.Exclamation, "Listado sin Datos") : Exit Sub
        If Db2.RowCount = 0 Then MsgBox("¡No hay Listados de Balanzas!", MsgBoxStyle.Exclamation, "Listado de balanzas sin Datos") : Exit Sub
        If Chekerrors(Dbhotkey) Then MsgBox("¡Existen algunos productos no Existentes en el listado de Accesos a configurar!", MsgBoxStyle.Exclamation, "No existe el código") : Exit Sub
        Dim resp As Integer
        For i = 0 To Db2.Rows.Count - 1
            ' Each scale gets only its name and address together with the hot-key grid, and the
            ' counts are summed as in the PLU send.
            resp += Nf.PredefinirHotKeys(Db2.Item(0, i).Value, Db2.Item(1, i).Value, Dbhotkey)
        Next
        If resp > 0 Then
            MsgBox("Datos de Acceso a PLU enviados Satisfactoriamente a la Balanza", MsgBoxStyle.Information, "Datos Enviados")
        Else
            MsgBox("No se ha podido enviar ninguna información a la Balanza", MsgBoxStyle.Exclamation, "No enviado")
        End If
    End Sub

    Private Sub Lgetaccesfrom_Click(sender As Object, e As EventArgs) Handles lgetaccesfrom.Click
        If Db2.RowCount = 0 Then MsgBox("¡No hay Listados de Balanzas!", MsgBoxStyle.Exclamation, "Listado de balanzas sin Datos") : Exit Sub
        ' lblbal1 must name a selected scale; its Text and Tag identify the device for the
        ' download.
        If lblbal1.Text = "Ninguna Balanza seleccionada" Then MsgBox("¡Debe haber al menos una balanza seleccionada!", MsgBoxStyle.Exclamation, "Listado de balanzas sin Datos") : Exit Sub
        Dim resp2 As Short = MsgBox("¿Seguro que desea Obtener los Accesos Directos Registrados en la Balanza?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Obtener Accesos desde Balanza")
        If resp2 = MsgBoxResult.No Then Exit Sub
        Dim resp As Integer = Nf.RecibirLoadHotKeys(lblbal1.Text, lblbal1.Tag, Dbhotkey)
        If resp > 0 Then
            ' After a successful download, PerformClick runs the hot-key refresh, which replaces
            ' names with local product descriptions and marks unknown codes with "?".
            MsgBox("Datos Recibidos Satisfactoriamente desde Balanza", MsgBoxStyle.Information, "Datos recibidos") : If Dbhotkey.Rows.Count > 0 Then tlupdatecom.PerformClick()
        Else
            MsgBox("No se ha Recibido ninguna información desde la Balanza", MsgBoxStyle.Exclamation, "Datos No recibidos")
        End If
    End Sub

    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        If Dbhotkey.Rows.Count = 0 Then Exit Sub
        Dbhotkey.Rows.Clear() : Sumarproductos()
    End Sub

    Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        If Dbhotkey.Rows.Count = 0 Then Exit Sub
        Dim savefile As New SaveFileDialog
        savefile.Title = "Exportar Listado de Accesos Directos " : savefile.Filter = "Archivo de Excel (*.csv) |*.csv| Archivo de texto delimitado por tabulaciones (*.txt) |*.txt"
        If savefile.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The tab delimiter is passed whichever filter the user picked.
            If ExportarReporteS(Dbhotkey, "Listado de Accesos directos en Balanza", savefile.FileName, "", vbTab, False) Then
                MsgBox("¡Exportado satisfactoriamente!", MsgBoxStyle.Information, "Exportar")
            Else
                MsgBox("Imposible Exportar archivo", MsgBoxStyle.Exclamation, "No Encontrado")
            End If
        End If
    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles tldopwnplu.Click
        If Db2.RowCount = 0 Then MsgBox("¡No hay Listados de Balanzas!", MsgBoxStyle.Exclamation, "Listado de balanzas sin Datos") : Exit Sub
        If lblbal1.Text = "Ninguna Balanza seleccionada" Then MsgBox("¡Debe haber al menos una balanza seleccionada!", MsgBoxStyle.Exclamation, "Listado de balanzas sin Datos") : Exit Sub
        Dim resp2 As Short = MsgBox("¿Seguro que desea Crear un archivo con los PLU Registrados en la Balanza?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Obtener Lista de PLU desde balanza")
        If resp2 = MsgBoxResult.No Then Exit Sub
        ' The Nf result is converted with CInt, and any nonzero value is reported as a created
        ' file.
        Dim resp As Integer = CInt(Nf.RecibirFromPlu(lblbal1.Text, lblbal1.Tag))
        If resp <> 0 Then
            MsgBox("Archivo Creado Satisfcatoriamente desde Balanza", MsgBoxStyle.Information, "Datos recibidos")
        Else
            MsgBox("No se ha Recibido ninguna información desde la Balanza", MsgBoxStyle.Exclamation, "Datos No recibidos")
        End If
    End Sub

    Private Sub ListadoSimpeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListadoSimpeToolStripMenuItem.Click
        If Db1.Rows.Count = 0 Then Exit Sub
        Dim savefile As New SaveFileDialog
        savefile.Title = "Exportar Listado de PLU en Balanza" : savefile.Filter = "Archivo de Excel (*.csv) |*.csv| Archivo de texto delimitado por tabulaciones (*.txt) |*.txt"
        If savefile.ShowDialog = Windows.Forms.DialogResult.OK Then

            If ExportarReporteS(Db1, "Exportar Listado de PLU en Balanza", savefile.FileName, "", vbTab, False) Then
                MsgBox("¡Exportado satisfactoriamente!", MsgBoxStyle.Information, "Exportar")
            Else
                MsgBox("Imposible Exportar archivo", MsgBoxStyle.Exclamation, "No Encontrado")
            End If

        End If
    End Sub

    Private Sub ListadoDePLUDetalladosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListadoDePLUDetalladosToolStripMenuItem.Click
        If Db1.RowCount = 0 Then MsgBox("¡No hay Listados de PLU para Exportar!", MsgBoxStyle.Exclamation, "Listado sin Datos") : Exit Sub
        If lblbal1.Text = "" Or lblbal1.Text = "Ninguna Balanza seleccionada" Then MsgBox("¡No ha seleccionado ninguna Balanza para exportar el Listado!", MsgBoxStyle.Exclamation, "Sin balanza seleccionada") : Exit Sub
        ' The scale name and the decimal setting from LdevoneINT are passed with the whole PLU
        ' grid.
        Dim resp As Boolean = Nf.ExportarListadosPlu(cmbbalanzanumber.Text, Db1, LdevoneINT(cmbdecimal.Text))
        If resp Then
            MsgBox("¡Exportado satisfactoriamente!", MsgBoxStyle.Information, "Exportar")
        Else
            MsgBox("Imposible Exportar archivo", MsgBoxStyle.Exclamation, "No Encontrado")
        End If
    End Sub

    Private Sub ToolStripDropDownButton2_Click(sender As Object, e As EventArgs) Handles tlnewbalanza.Click
        ' Starts a new scale entry with blank location and name "Ninguna". Detailed export stays
        ' disabled until the entry is saved or cancelled.
        grpbalanza.Enabled = True : cmbbalanzanumber.Text = "Ninguna" : cmbubicacion.Text = "" : tlsave.Enabled = True : tlcancelsave.Enabled = True : ListadoDePLUDetalladosToolStripMenuItem.Enabled = False : cmbbalanzanumber.Focus()
    End Sub

    Private Sub Tleditbal_Click(sender As Object, e As EventArgs) Handles tleditbal.Click
        If Db2.RowCount = 0 Then Exit Sub
        ' Cell 0 is the name, cell 2 the location and cell 1 the address.
        cmbbalanzanumber.Text = Db2.Item(0, Slrow).Value : cmbubicacion.Text = Db2.Item(2, Slrow).Value : txtipadd.Text = Db2.Item(1, Slrow).Value
        ' The row is removed before editing, so saving adds it back at the end of the list. Cancel
        ' reloads the file, and because nothing was saved, that restores the row in its old place.
        grpbalanza.Enabled = True : Db2.Rows.RemoveAt(Slrow) : tlsave.Enabled = True : tlcancelsave.Enabled = True : ListadoDePLUDetalladosToolStripMenuItem.Enabled = False : cmbbalanzanumber.Focus()
    End Sub

    Private Sub Tlkillbalanzas_Click(sender As Object, e As EventArgs) Handles tlkillbalanzas.Click
        If Db2.RowCount = 0 Then Exit Sub
        Dim resp As Integer = MsgBox("¿Desea eliminar el listado de balanzas?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Eliminar listados") : If resp = MsgBoxResult.No Then Exit Sub
        ' The emptied grid is written out at once, which leaves an empty list file for this
        ' profile.
        Db2.Rows.Clear() : Dim saved As Boolean = SaveListBal(Val(LblProfile.Tag)) : tlkillbalanzas.Enabled = False
        If saved Then MsgBox("¡Eliminado el listado de balanzas!", MsgBoxStyle.Exclamation, "Listado de Balanzas")
    End Sub

    Private Sub Tlsave_Click(sender As Object, e As EventArgs) Handles tlsave.Click
        If cmbubicacion.Text = "" Then MsgBox("¡Debe especificar una Ubicación!", MsgBoxStyle.Exclamation, "Datos incompletos") : Exit Sub
        ' When Nf accepts the chosen scale, an address is required and the connection must answer
        ' before the row is added. Otherwise location becomes "No Aplica" and the address "0".
        If Nf.CheckValidarCheckOptions(cmbbalanzanumber.Text) Then
            If txtipadd.Text = "" Then MsgBox("¡Debe especificar la dirección IP de la Balanza!", MsgBoxStyle.Exclamation, "Datos incompletos") : Exit Sub
            If Nf.VerificarConection(cmbbalanzanumber.Text, txtipadd.Text) Then
                MsgBox("Respuesta satisfactoria desde " & txtipadd.Text, MsgBoxStyle.Information, "Comunicando con Balanza")
            Else
                MsgBox("¡Sin respuesta de la Balanza " & cmbbalanzanumber.Text & "!", MsgBoxStyle.Exclamation, "Sin Respuesta") : Exit Sub
            End If
        Else
            cmbubicacion.Text = "No Aplica" : txtipadd.Text = "0"
        End If
        ' The decimal setting goes into Opcion A, and Opcion B starts at 0.
        Db2.Rows.Add(cmbbalanzanumber.Text, txtipadd.Text, cmbubicacion.Text, LdevoneINT(cmbdecimal.Text), 0)
        ' Saving and then reloading rebuilds the grid columns from the file, so the grid shows
        ' exactly what was written.
        Dim saved As Boolean = SaveListBal(Val(LblProfile.Tag)) : tleditbal.Enabled = False : tlsave.Enabled = False : tlcancelsave.Enabled = False : SetDefaultConfg()
        If saved Then OpenListBal(Val(LblProfile.Tag))
    End Sub

    Sub SetDefaultConfg()
        ' Resets every input to its default and locks the edit group until a new or edit action
        ' unlocks it.
        cmbubicacion.Text = "" : cmbbalanzanumber.Text = "Ninguna" : txtipadd.Text = "192.168.0.1" : grpbalanza.Enabled = False : cmbdecimal.Text = "Sin decimales"
    End Sub

    Private Sub Tlcancelsave_Click(sender As Object, e As EventArgs) Handles tlcancelsave.Click
        ' Reloading from the file discards unsaved edits, including a row removed by the edit
        ' handler.
        tlsave.Enabled = False : tlcancelsave.Enabled = False : tleditbal.Enabled = False : SetDefaultConfg() : OpenListBal(Val(LblProfile.Tag))
    End Sub

    Private Function SaveListBal(Nperfil As Short) As Boolean
        ' For profile 2 the path ends in "Servicios/BalList2.cfg".
        Dim Path As String = RutaMain.ToString & Empfolder & "Servicios/BalList" & Nperfil & ".cfg"
        Try
            ' File number 1 is shared with OpenListBal and GuardarPlantilla, so none of them may
            ' run while another still holds it open.
            FileOpen(1, Path, OpenMode.Output)
            For z As Integer = 0 To Db2.Rows.Count - 1
                Dim values As String = ""
                ' Every cell is followed by a tab, so a five-column row is written as five values,
                ' each ending in a tab.
                For y As Integer = 0 To Db2.Columns.Count - 1 : values = values & Db2.Item(y, z).Value & vbTab
                Next : PrintLine(1, values)
            Next : FileClose(1)
            Return True
        Catch ex As Exception
            ' The handle is closed before the message, so later calls can open file number 1
            ' again.
            FileClose(1)
            MsgBox("¡No se pudo guardar el listado de balanzas! " & ex.Message, MsgBoxStyle.Exclamation, "Listado de Balanzas")
            Return False
        End Try
    End Function

    Private Function OpenListBal(Nperfil As Short) As Boolean
        ' Columns are recreated on every load, which also discards any rows already in the grid.
        Db2.Columns.Clear() : Db2.Columns.Add(CStr(0), "Balanza") : Db2.Columns.Add(CStr(1), "IP Add") : Db2.Columns.Add(CStr(2), "Ubicación") : Db2.Columns.Add(CStr(3), "Opcion A") : Db2.Columns.Add(CStr(4), "Opcion B")
        Db2.Columns(0).Width = 200 : Db2.Columns(1).Width = 100 : Db2.Columns(2).Width = 150 : Db2.Columns(3).Width = 100 : Db2.Columns(4).Width = 100 : tlkillbalanzas.Enabled = False : ListadoDePLUDetalladosToolStripMenuItem.Enabled = False
        Dim sPath = RutaMain.ToString & Empfolder & "Servicios/BalList" & Nperfil & ".cfg" : Dim sPath2 As String = RutaMain.ToString & Empfolder & "Servicios/BalList.cfg" : Dim newfile As Boolean = False
        ' If the profile file is missing, the shared BalList.cfg is read instead. If that is
        ' missing too, the grid stays empty and the function exits.
        If Not My.Computer.FileSystem.FileExists(sPath) Then
            sPath = sPath2
            If Not My.Computer.FileSystem.FileExists(sPath) Then Exit Function
            newfile = True
        End If
        Try
            FileOpen(1, sPath, OpenMode.Input) : Dim StrLine() As String = New String(4) {}
            ' Two extra tabs are appended before splitting. A saved line "A⇥B⇥C⇥D⇥E⇥" becomes
            ' eight parts, and only the first five are used.
            Do While Not EOF(1) : StrLine = Split(LineInput(1) & vbTab & vbTab, vbTab) : Db2.Rows.Add(StrLine(0), StrLine(1), StrLine(2), StrLine(3), StrLine(4))
            Loop
            If Db2.RowCount > 0 Then
                tlkillbalanzas.Enabled = True
                If newfile Then
                    ' The fallback file must be closed first because SaveListBal opens file number
                    ' 1 itself. The shared file is deleted only after the profile copy is written,
                    ' which moves its contents to this profile.
                    FileClose(1)
                    If SaveListBal(Nperfil) Then My.Computer.FileSystem.DeleteFile(sPath2)
                End If
            End If
        Catch ex As Exception
            FileClose(1)
        Finally
            FileClose(1)
        End Try
    End Function

    Private Sub GuardarPlantilla(Nperfil As Short)
        ' The template path uses backslashes and the file name exactly as written, with the
        ' profile number inserted before ".dat".
        Dim sPath As String = RutaMain.ToString & Empfolder & "Servicios\ibalNous134" & Nperfil & ".dat"
        Try
            FileOpen(1, sPath, OpenMode.Output)
            For z As Integer = 0 To Db1.Rows.Count - 1
                Dim values As String = ""
                For y As Integer = 0 To Db1.Columns.Count - 1
                    values = values & Db1.Item(y, z).Value & vbTab
                Next : PrintLine(1, "ƒ" & values)
            Next : FileClose(1)
        Catch ex As Exception
            ' Write errors are dropped after closing the handle, so a failed template save gives
            ' no message.
            FileClose(1)
        End Try
    End Sub

End Class
