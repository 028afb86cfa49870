Imports MySql.Data.MySqlClient
''' <summary>
''' Department picker: IniciaLocal(0) lists the departments, IniciaLocal(1) the sub-departments
''' (table departamentos, dtipo). With lblllamada "7" (BalStreCon) the chosen id goes to
''' BalStreCon.Label6.Tag; closing without a choice leaves the caller's value.
''' </summary>
Public Class Departamentos
    Inherits Form

    ''' <summary>
    ''' Its Text names the caller; only "7" changes anything, and any other value just closes the
    ''' picker.
    ''' </summary>
    Friend lblllamada As New Label With {.Visible = False}
    Friend WithEvents Db1 As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Friend WithEvents BtnElegir As New Button With {.Text = "Seleccionar", .Dock = DockStyle.Bottom, .Height = 34}

    Public Sub New()
        Name = "Departamentos" : StartPosition = FormStartPosition.CenterParent : Size = New Size(420, 460)
        Controls.AddRange({Db1, BtnElegir, lblllamada})
    End Sub

    ''' <summary>
    ''' tipo goes straight into the dtipo filter: 0 lists departments and 1 sub-departments, while
    ''' any other value keeps the "Departamentos" title and lists whatever rows carry that dtipo.
    ''' </summary>
    Public Sub IniciaLocal(tipo As Integer)
        Text = If(tipo = 1, "Sub-Departamentos", "Departamentos")
        Dim tabla As New DataTable
        ' When the connection fails, the method returns before binding, so the grid keeps its
        ' earlier contents.
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Exit Sub
        Try
            Using cmd As New MySqlCommand("select did as ID, dnombre as Nombre from departamentos where dtipo=@tipo order by dnombre", CoN)
                cmd.Parameters.AddWithValue("@tipo", tipo)
                Call New MySqlDataAdapter(cmd).Fill(tabla)
            End Using
        Finally
            ' Finally closes the shared connection even when Fill throws; the exception still
            ' reaches the caller.
            CN_Close(CoN)
        End Try
        ' Binding the table makes column 0 the ID alias, which Elegir reads by index.
        Db1.DataSource = tabla
    End Sub

    Friend Sub Elegir() Handles BtnElegir.Click, Db1.CellDoubleClick
        If Db1.CurrentRow Is Nothing Then Exit Sub
        ' The did value is stored as it came from the table, and the picker closes for every
        ' caller.
        If lblllamada.Text = "7" Then BalStreCon.Label6.Tag = Db1.CurrentRow.Cells(0).Value
        Close()
    End Sub
End Class
