Imports MySql.Data.MySqlClient
''' <summary>
''' Checks permission codes and station shifts against the test database, using the helpers the
''' screens call.
''' </summary>
Public Class PermissionTests
    ''' <summary>
    ''' Points to the test database and runs a statement whose result is not needed.
    ''' </summary>
    Private Shared Sub Sql(texto As String)
        UseTestDatabase()
        Using cn As New MySqlConnection(CadenaConexion(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal)), cmd As New MySqlCommand(texto, cn)
            cn.Open() : cmd.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub PermissionIsGrantedOnlyWithPasswordAndCode()
        ' The old permission rows are deleted first so the INSERT stays repeatable. The password
        ' is stored as SHA2('c1',256) while the caller passes plain "c1".
        Sql("DELETE FROM usuarios_permisos WHERE user='cajero_t'; REPLACE INTO usuarios (user, clave, administrador) VALUES ('cajero_t', SHA2('c1',256), 0); INSERT INTO usuarios_permisos VALUES ('cajero_t', 25);")
        Assert.True(PermisoConcedido("cajero_t", "c1", 25))
        Assert.False(PermisoConcedido("cajero_t", "c1", 1))       ' code not granted
        Assert.False(PermisoConcedido("cajero_t", "mala", 25))    ' wrong password
        ' Code 1 is granted to admin even though no usuarios_permisos row was inserted for it.
        Assert.True(PermisoConcedido("admin", "admin", 1))        ' administrador holds every code
        Assert.False(PermisoConcedido("admin", "", 1))
        Assert.False(PermisoConcedido("nadie_t", "c1", 25))
    End Sub

    <Fact>
    Public Sub OperatorIsOnShiftUntilTheDayStartPausesIt()
        ' Starts from a station with no shift rows.
        Sql("DELETE FROM turnos WHERE nequipo='EST_T'")
        Assert.Equal("", OperadorEnTurno("EST_T"))
        ' A wrong password leaves the station without an operator.
        Assert.False(IniciarTurno("admin", "mala", "EST_T"))
        Assert.Equal("", OperadorEnTurno("EST_T"))
        Assert.True(IniciarTurno("admin", "admin", "EST_T"))
        Assert.Equal("admin", OperadorEnTurno("EST_T"))
        ' Pausing clears the operator here even though the call names no station.
        PausarTodosLosOperadores()
        Assert.Equal("", OperadorEnTurno("EST_T"))
        Assert.True(IniciarTurno("admin", "admin", "EST_T"))      ' resumes the paused shift
        Assert.Equal("admin", OperadorEnTurno("EST_T"))
    End Sub
End Class
