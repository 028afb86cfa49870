' Loads and saves the scale-registration lists for the active profile, whose number is kept in
' LblProfile.Tag and read through Val by every load and save call. Loading selects profile 1,
' reloads the scales, hotkeys and saved product list, fills the scale and decimal combos, and
' shows the currency labels. Closing saves the product grid back to that profile. Grid key and
' mouse events call Seleccionar, which enables the toolbar actions that fit the focused grid and,
' for the scale grid, copies the chosen row into the edit controls.
Partial Public Class BalStreCon
    Inherits System.Windows.Forms.Form

    Private Sub BalStreCon_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A grid with only one row is not saved.
        If (Db1.Rows.Count > 1) Then
            GuardarPlantilla(Val(LblProfile.Tag))
        End If
    End Sub

    Private Sub BalStreCon_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblProfile.BackColor = MyColorD3xD
        LblProfile.Text = "Perfil 1"
        LblProfile.Tag = 1
        ' Runs after Tag is set, because RecargarAll picks the profile from it.
        RecargarAll()
        Nf.Balanzas_listadas(cmbbalanzanumber)
        lblbal1.Text = "Ninguna Balanza seleccionada"
        cmbdecimal.Items.Clear()
        cmbdecimal.Items.Add("2 decimales")
        cmbdecimal.Items.Add("1 decimales")
        cmbdecimal.Items.Add("Sin decimales")
        cmbdecimal.Text = "2 decimales"
        Sumarproductos()
        tlmonea.Text = Mone.ToString
        lblmoneda.Text = Mone.ToString
        tlmoneb.Text = Monex1.ToString
        tlmonec.Text = Monex2.ToString
        ' Only tlmoneb is hidden on empty text; tlmonec stays visible either way.
        If Monex1.ToString = "" Then
            tlmoneb.Visible = False
        End If
    End Sub
    Public Sub RecargarAll()
        OpenListBal(Val(LblProfile.Tag))
        OpenHotKey(Val(LblProfile.Tag))
        Dim il = OpenPlantilla(Val(LblProfile.Tag))
        ' The price refresh is offered only when OpenPlantilla reports success and rows were
        ' loaded; Yes runs tlupateplu's click handler as if pressed.
        If il = True Then
            If Db1.RowCount > 0 Then
                Dim Rsp As Int16 = MsgBox("Se encontraron productos del ultimo Listado preparado previamente" & vbCrLf & "¿Desea actualizar los precios del listado?", MsgBoxStyle.Question + vbYesNo, "Listado anterior encontrado")
                If Rsp = vbYes Then
                    tlupateplu.PerformClick()
                End If
            End If

        End If
        Sumarproductos()
    End Sub
    ''' <summary>
    ''' Both headings are reset first and then replaced by counts, e.g. 12 product rows gives "12
    ''' Productos Listados para Registrar en Balanzas".
    ''' </summary>
    Public Sub Sumarproductos()

        Label6.Text = "Listado de Productos a Registrar en Balanza"
        Label7.Text = "Lista de Accesos Directos a Registrar en Balanzas"

        If Db1.RowCount > 0 Then
            Label6.Text = Db1.RowCount & " Productos Listados para Registrar en Balanzas"
        End If

        If Dbhotkey.RowCount > 0 Then
            Label7.Text = Dbhotkey.RowCount & " Accesos directos Listados para Registrar en Balanzas"
        End If
    End Sub
    Private Sub NuevoListadoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoListadoToolStripMenuItem.Click
        Dim Rsp As Int16 = MsgBox("¿Desea crear un Nuevo Listado personalizado?", MsgBoxStyle.Question + vbYesNo, "Nuevo Listado")
        If Rsp = vbNo Then Exit Sub
        ' Only the product grid is cleared; the hotkey grid keeps its rows.
        Db1.Rows.Clear()
        Sumarproductos()

    End Sub
    ''' <summary>
    ''' ilo 0 selects the product grid, 3 the hotkey grid, any other value the scale grid Db2; each
    ''' branch exits on an empty grid before reading CurrentRow, and Slrow holds the row index for
    ''' later actions.
    ''' </summary>
    Public Sub Seleccionar(ilo As Integer)

        If ilo = 0 Then
            If Db1.RowCount = 0 Then Exit Sub
            Slrow = Db1.CurrentRow.Index()
            btndevol1.Enabled = True
            tleditbal.Enabled = False
            tlcrearacc.Enabled = True
            tlremove1.Enabled = False
            tlcrearacc.Enabled = True

        ElseIf ilo = 3 Then
            If Dbhotkey.RowCount = 0 Then Exit Sub
            Slrow = Dbhotkey.CurrentRow.Index()
            tlremove1.Enabled = True
            btndevol1.Enabled = False
            btndevoltodos.Enabled = False
            tleditbal.Enabled = False
            tlcrearacc.Enabled = False
        Else
            If Db2.RowCount = 0 Then Exit Sub
            Slrow = Db2.CurrentRow.Index()
            btndevol1.Enabled = False
            btndevoltodos.Enabled = False
            tleditbal.Enabled = True
            tlremove1.Enabled = False
            tlcrearacc.Enabled = False
            lgetaccesfrom.Enabled = True
            ' Db2 columns are read by position: 0 fills the label and scale combo, 1 the label's
            ' Tag, 2 the location, 3 the decimal code.
            lblbal1.Text = Db2.Item(0, Slrow).Value
            cmbbalanzanumber.Text = Db2.Item(0, Slrow).Value
            lblbal1.Tag = Db2.Item(1, Slrow).Value
            cmbubicacion.Text = Db2.Item(2, Slrow).Value
            ' A non-numeric decimal cell is written back as 0, which LdevoneSTR shows as "2
            ' decimales".
            If Not IsNumeric(Db2.Item(3, Slrow).Value) Then Db2.Item(3, Slrow).Value = 0
            cmbdecimal.Text = LdevoneSTR(Val(Db2.Item(3, Slrow).Value))
            ListadoDePLUDetalladosToolStripMenuItem.Enabled = True


        End If

    End Sub

    ''' <summary>
    ''' Code 1 gives "Sin decimales", 2 gives "1 decimales", any other value "2 decimales";
    ''' LdevoneINT reverses this and returns 0 for unknown text.
    ''' </summary>
    Public Function LdevoneSTR(alty As Int32) As String
        If alty = 1 Then Return "Sin decimales"
        If alty = 2 Then Return "1 decimales"
        Return "2 decimales"
    End Function
    Public Function LdevoneINT(alty As String) As Int32
        If alty = "Sin decimales" Then Return 1
        If alty = "1 decimales" Then Return 2
        Return 0
    End Function


    ''' <summary>
    ''' Key and mouse release both re-run the selection so the buttons follow the current row.
    ''' </summary>
    Private Sub Db1_KeyUp(sender As Object, e As KeyEventArgs) Handles Db1.KeyUp

        Seleccionar(0)

    End Sub
    Private Sub Db1_MouseUp(sender As Object, e As MouseEventArgs) Handles Db1.MouseUp

        Seleccionar(0)

    End Sub

End Class
