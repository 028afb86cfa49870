Imports MySql.Data.MySqlClient
''' <summary>
''' Database access shared by the forms: the shared connections CoN (main server) and CoNsus
''' (branch server), and statements run on either server.
''' </summary>
Public Module Module1
    ''' <summary>Connection string for a server, in the house pattern (240 s timeout, no TLS on the local network).</summary>
    Friend Function CadenaConexion(host As String, user As String, pass As String, db As String) As String
        Dim cs As New MySqlConnectionStringBuilder With {.Server = host, .UserID = user, .Password = pass, .Database = db,
            .ConnectionTimeout = 240, .SslMode = MySqlSslMode.Disabled, .AllowPublicKeyRetrieval = True}
        Return cs.ToString
    End Function

    ''' <summary>Opens the shared CoN on the main server. False when it cannot connect.</summary>
    Public Function ConectaLe(host As String, user As String, pass As String, db As String) As Boolean
        Return Abrir(CoN, CadenaConexion(host, user, pass, db))
    End Function

    ''' <summary>Opens the shared CoNsus on the branch server. False when it cannot connect.</summary>
    Public Function ConectaLe3(host As String, user As String, pass As String, db As String) As Boolean
        Return Abrir(CoNsus, CadenaConexion(host, user, pass, db))
    End Function

    Public Sub CN_Close(conn As MySqlConnection)
        conn.Close()
    End Sub

    ''' <summary>
    ''' Runs a statement on the main database. n is the least number of rows it must match:
    ''' 0 = it only has to run, 1 = it must find its row. False on any error.
    ''' </summary>
    Public Function CrearVarios(sql As String, n As Integer) As Boolean
        Return Ejecutar(CadenaConexion(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal), sql, n)
    End Function

    ''' <summary>The same as CrearVarios, on another server (a branch or the head office).</summary>
    Public Function CrearVariosSuc(host As String, user As String, pass As String, db As String, sql As String, n As Integer) As Boolean
        Return Ejecutar(CadenaConexion(host, user, pass, db), sql, n)
    End Function

    ' A shared connection still open from an earlier caller is closed before it is pointed again.
    Private Function Abrir(conn As MySqlConnection, cadena As String) As Boolean
        Try
            If conn.State <> ConnectionState.Closed Then conn.Close()
            conn.ConnectionString = cadena
            conn.Open()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function Ejecutar(cadena As String, sql As String, n As Integer) As Boolean
        Try
            Using cn As New MySqlConnection(cadena), cmd As New MySqlCommand(sql, cn)
                cn.Open()
                Return cmd.ExecuteNonQuery() >= n
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function
End Module
