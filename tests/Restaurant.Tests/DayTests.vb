Imports MySql.Data.MySqlClient
''' <summary>Start day and end day through main's own menu items, against restaurant_test.</summary>
Public Class DayTests
    Private Shared Function Sql(texto As String) As Object
        UseTestDatabase()
        Using cn As New MySqlConnection(CadenaConexion(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal)), cmd As New MySqlCommand(texto, cn)
            cn.Open() : Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Function PrepararMain() As main
        UseTestDatabase()
        YoSoy = "PRUEBADIA"
        RutaLocal.Length = 0 : RutaLocal.Append(IO.Path.GetTempPath())
        Assert.True(CargarSetupValues())
        CONF_LOCAL_Open()
        CerrarVentanas()
        Dim m As New main
        Return m
    End Function

    <Fact>
    Public Sub StartDayMakesTodayTheOpenBusinessDay()
        Sql("UPDATE dailydat SET dfecha1=CURDATE()-INTERVAL 1 DAY, destadodia=1 WHERE ddecovi=10")
        Dim m As main = PrepararMain()
        m.UpdateHeres()
        ConRespuestas(Sub() m.mnuabrir.PerformClick())
        Assert.Equal(Today, CDate(Sql("SELECT dfecha1 FROM dailydat WHERE ddecovi=10")))
        Assert.Equal(0, CInt(Sql("SELECT destadodia FROM dailydat WHERE ddecovi=10")))
        Assert.Equal("Iniciado", m.LblEstado.Text)
        Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM estadisticas WHERE efecha=CURDATE()")))
        m.Dispose()
    End Sub

    <Fact>
    Public Sub EndDayClosesTheDayAndSignsItsStatistics()
        Sql("UPDATE dailydat SET dfecha1=CURDATE(), destadodia=0 WHERE ddecovi=10")
        Dim m As main = PrepararMain()
        m.UpdateHeres()
        ConRespuestas(Sub() m.mnucerrar.PerformClick())
        Assert.Equal(1, CInt(Sql("SELECT destadodia FROM dailydat WHERE ddecovi=10")))
        Assert.Equal("Finalizado", m.LblEstado.Text)
        Assert.Equal(64, Sql("SELECT ehash FROM estadisticas WHERE efecha=CURDATE()").ToString.Length)
        m.Dispose()
    End Sub
End Class
