Imports MySql.Data.MySqlClient
''' <summary>
''' Itemised tickets that the scales write to their own database (TicketBase on TicketServer, with the
''' program's credentials; table tickets).
''' </summary>
Public Class TicketCasMy
    ''' <summary>Empties the scale's ticket history; True when the delete ran.</summary>
    Public Function PNDBAccess_DELETE_ALLTickets() As Boolean
        Dim servidor As String = If(TicketServer.ToString = "Default", Ser_localHost, TicketServer.ToString)
        Try
            Using cn As New MySqlConnection("server=" & servidor & ";database=" & TicketBase.ToString & ";user id=" & UserDordaBexRoot & ";password=" & PassDordaBexRoot & ";")
                cn.Open()
                Using cmd As New MySqlCommand("DELETE FROM tickets", cn)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Return True
        Catch ex As MySqlException
            Return False
        End Try
    End Function
End Class
