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
        ' The asserts below expect start day to turn this row, dated yesterday with destadodia 1,
        ' into today with destadodia 0, and to leave one estadisticas row for today.
        Sql("UPDATE dailydat SET dfecha1=CURDATE()-INTERVAL 1 DAY, destadodia=1 WHERE ddecovi=10")
        Dim m As main = PrepararMain()
        m.UpdateHeres()
        ConRespuestas(Sub() m.mnuabrir.PerformClick())
        Assert.Equal(Today, CDate(Sql("SELECT dfecha1 FROM dailydat WHERE ddecovi=10")))
        Assert.Equal(0, CInt(Sql("SELECT destadodia FROM dailydat WHERE ddecovi=10")))
        Assert.Equal("Iniciado", m.LblEstado.Text)
        ' Counts every estadisticas row dated today, so any row left by an earlier start of the
        ' same day also makes this fail.
        Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM estadisticas WHERE efecha=CURDATE()")))
        m.Dispose()
    End Sub

    ' Fails if the window that a finished print preview leaves hidden (Mono's print status dialog) keeps the day from
    ' starting, or if a report left open on screen no longer does.
    <Fact>
    Public Sub StartDayCountsOnlyTheWindowsOnScreen()
        Sql("UPDATE dailydat SET dfecha1=CURDATE()-INTERVAL 1 DAY, destadodia=1 WHERE ddecovi=10")
        Dim m As main = PrepararMain()
        m.UpdateHeres()
        Dim principal As New Form : principal.Show()   ' main's own window (its Load would open the notices)
        Dim lista As New DataGridView : lista.Columns.Add("0", "0") : lista.Rows.Add("x")
        Dim t As New Timer With {.Interval = 200}   ' closes the preview as a user would
        ' The call below returns only once its window is closed, and the timer keeps ticking
        ' meanwhile, so every 200 ms each modal form still open is closed.
        AddHandler t.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList.ForEach(Sub(w) w.Close())
        t.Start()
        Call New OpcionPrint().MadeReportPrinted(False, lista, 0, "Vista", "", 8, 8, False, {0}, {60}, {0}, {0}, {""}, {60}, 0, False)
        t.Stop()
        ' Proves a hidden form really exists before the day is started, so the next steps test it
        ' rather than an empty form list.
        Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) Not f.Visible)
        ' With a report shown, the click below must leave destadodia at 1. After the report
        ' closes, the same click must move it to 0, with the hidden preview window still present.
        Dim reporte As New RventasNew : reporte.Show()
        ConRespuestas(Sub() m.mnuabrir.PerformClick())
        Assert.Equal(1, CInt(Sql("SELECT destadodia FROM dailydat WHERE ddecovi=10")))
        reporte.Close()
        ConRespuestas(Sub() m.mnuabrir.PerformClick())
        Assert.Equal(0, CInt(Sql("SELECT destadodia FROM dailydat WHERE ddecovi=10")))
        principal.Dispose() : m.Dispose()
    End Sub

    <Fact>
    Public Sub EndDayClosesTheDayAndSignsItsStatistics()
        ' Today with destadodia 0 is the state that end day must move to 1.
        Sql("UPDATE dailydat SET dfecha1=CURDATE(), destadodia=0 WHERE ddecovi=10")
        Dim m As main = PrepararMain()
        m.UpdateHeres()
        ConRespuestas(Sub() m.mnucerrar.PerformClick())
        Assert.Equal(1, CInt(Sql("SELECT destadodia FROM dailydat WHERE ddecovi=10")))
        Assert.Equal("Finalizado", m.LblEstado.Text)
        ' Only the length of ehash is checked, not its value. No row makes ExecuteScalar return
        ' Nothing, so ToString throws. A NULL ehash comes back as DBNull, whose ToString gives an
        ' empty string that fails the length check.
        Assert.Equal(64, Sql("SELECT ehash FROM estadisticas WHERE efecha=CURDATE()").ToString.Length)
        m.Dispose()
    End Sub
End Class
