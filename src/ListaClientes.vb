Imports MySql.Data.MySqlClient
''' <summary>A form that takes the customer picked in ListaClientes.</summary>
Public Interface IRecibeCliente
    Sub RecibirCliente(id As Integer, rif As String)
End Interface

''' <summary>
''' Customer picker: lists clientes whose name, RIF/ID or membership contains the text typed in TextBox1.
''' chkopcion's text says where the pick goes: "Agregar Resultados a Pagos" loads it in Pagos,
''' "Agregar Resultados a rventasnew" puts its RIF in the criterion of RventasNew; otherwise it is only a list.
''' </summary>
Public Class ListaClientes
    Inherits Form

    Friend chkopcion As New CheckBox With {.Dock = DockStyle.Top, .Checked = True, .Enabled = False}
    Friend WithEvents TextBox1 As New TextBox With {.Dock = DockStyle.Top}
    Friend WithEvents Db1 As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .ReadOnly = True,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .RowHeadersVisible = False}

    Public Sub New()
        Text = "Clientes"
        ClientSize = New Size(700, 420)
        StartPosition = FormStartPosition.CenterScreen
        Controls.AddRange({Db1, TextBox1, chkopcion})
    End Sub

    Private Sub ListaClientes_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Buscar()
        TextBox1.Focus()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Buscar()
    End Sub

    ''' <summary>Fills the grid with the customers matching TextBox1 (all when empty), by name.</summary>
    Friend Sub Buscar()
        Dim t As New DataTable
        Using cn As New MySqlConnection(CadenaConexion(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal)),
              da As New MySqlDataAdapter("select cid Id, crif `" & IDpais.ToString.Replace("`", "") & "`, cnombre Nombre, ctelefono `Teléfono`, cemail Email, cmembresia `Membresía` " &
                  "from clientes where concat(cnombre,' ',crif,' ',cmembresia) like @t order by cnombre", cn)
            da.SelectCommand.Parameters.AddWithValue("@t", "%" & TextBox1.Text & "%")
            da.Fill(t)
        End Using
        Db1.DataSource = t
    End Sub

    Private Sub Db1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Db1.CellDoubleClick
        If e.RowIndex >= 0 Then Elegir(e.RowIndex)
    End Sub

    Private Sub Db1_KeyDown(sender As Object, e As KeyEventArgs) Handles Db1.KeyDown
        If e.KeyCode = Keys.Enter And Db1.CurrentRow IsNot Nothing Then e.Handled = True : Elegir(Db1.CurrentRow.Index)
    End Sub

    ' Sends row i to the form chkopcion names and closes the list.
    Private Sub Elegir(i As Integer)
        Dim id As Integer = Db1.Rows(i).Cells(0).Value, rif As String = Db1.Rows(i).Cells(1).Value.ToString
        Select Case chkopcion.Text
            Case "Agregar Resultados a Pagos"
                Dim destino As IRecibeCliente = TryCast(Application.OpenForms("Pagos"), IRecibeCliente)
                If destino IsNot Nothing Then destino.RecibirCliente(id, rif)
            Case "Agregar Resultados a rventasnew"
                Dim f As RventasNew = Application.OpenForms("RventasNew")
                If f IsNot Nothing Then f.TxtCriterio.Text = rif
            Case Else
                Exit Sub
        End Select
        Close()
    End Sub
End Class
