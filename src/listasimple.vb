Imports MySql.Data.MySqlClient
''' <summary>
''' Simple pick list: PrepararListados fills it (13 stations, 14 waiters/sellers); a double-click or
''' Enter writes the chosen name into the opener's criterion box (TxtCriterio) and closes.
''' </summary>
Public Class listasimple
    Inherits Form

    Private WithEvents Lista As New ListBox With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "Listado"
        ClientSize = New Size(300, 360)
        StartPosition = FormStartPosition.CenterParent
        Controls.Add(Lista)
    End Sub

    ''' <summary>Loads the list of the kind asked; True when it holds at least one name.</summary>
    Public Function PrepararListados(tipo As Integer) As Boolean
        Dim sql As String = If(tipo = 13, "select nequipo from stations order by nequipo", "select vnombre from mesoneros order by vnombre")
        Text = If(tipo = 13, "Equipos", MesoneroName.ToString)
        Lista.Items.Clear()
        Dim cs As New MySqlConnectionStringBuilder With {.Server = Ser_localHost, .Database = DBGlobal, .UserID = UserDordaBexRoot, .Password = PassDordaBexRoot}
        Try
            Using cn As New MySqlConnection(cs.ToString), cmd As New MySqlCommand(sql, cn)
                cn.Open()
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        Lista.Items.Add(r.GetString(0))
                    End While
                End Using
            End Using
        Catch ex As MySqlException
            Return False
        End Try
        Return Lista.Items.Count > 0
    End Function

    Private Sub Elegir() Handles Lista.DoubleClick
        If Lista.SelectedItem Is Nothing Or Owner Is Nothing Then Exit Sub
        ' The criterion box is a tool-strip item of the opener (RventasNew.TxtCriterio).
        For Each ts As ToolStrip In Owner.Controls.Find("ToolStrip3", True).OfType(Of ToolStrip)
            If ts.Items.ContainsKey("TxtCriterio") Then ts.Items("TxtCriterio").Text = Lista.SelectedItem.ToString
        Next
        Close()
    End Sub

    Private Sub Lista_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Lista.KeyPress
        If e.KeyChar = ChrW(13) Then Elegir()
    End Sub
End Class
