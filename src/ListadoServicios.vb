Imports MySql.Data.MySqlClient
''' <summary>
''' Service search (Búsqueda › Servicios): lists the servicios whose code or description contains
''' TextBox1. lblllamada names the caller ("General" only looks) and btnadd is the add button the
''' caller enables or not.
''' </summary>
Public Class ListadoServicios
    Inherits Form

    Friend lblllamada As New Label With {.Visible = False}
    Friend WithEvents TextBox1 As New TextBox With {.Dock = DockStyle.Top}
    Friend WithEvents btnadd As New Button With {.Dock = DockStyle.Bottom, .Text = "Agregar"}
    Friend WithEvents Db1 As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}

    Public Sub New()
        Name = "ListadoServicios" : Size = New Size(640, 420)
        Controls.AddRange({Db1, TextBox1, btnadd, lblllamada})
    End Sub

    Private Sub Buscar() Handles TextBox1.TextChanged, MyBase.Load
        Dim tabla As New DataTable
        Using cn As New MySqlConnection(CadenaConexion(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal)),
              da As New MySqlDataAdapter("SELECT scode AS Código, sdescribe AS Descripción, scosto AS Costo FROM servicios WHERE scode LIKE @t OR sdescribe LIKE @t ORDER BY sdescribe", cn)
            da.SelectCommand.Parameters.AddWithValue("@t", "%" & TextBox1.Text & "%")
            Try
                da.Fill(tabla)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, Text)
            End Try
        End Using
        Db1.DataSource = tabla
    End Sub
End Class
