Imports System.IO
Public Class SettingsTests
    <Fact>
    Public Sub StartPathReadsStationFileChecksDbAndLoadsMainRow()
        ' A GUID-named folder with a trailing separator, because ArchivoInicio is appended to it
        ' directly.
        Dim carpeta As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(carpeta)
        ' RutaLocal and RutaMysqlS are shared globals, so they are saved here and restored in
        ' place by Finally.
        Dim antes As String = RutaLocal.ToString, antesMysql As String = RutaMysqlS.ToString
        Try
            RutaLocal.Length = 0 : RutaLocal.Append(carpeta)
            ' Without a station file, the read fails. With only two lines, it still fails.
            Assert.False(LeerInicio())
            File.WriteAllLines(carpeta & ArchivoInicio, {"x127.0.0.1", "xrestaurant_test"})
            Assert.False(LeerInicio())
            ' The first character of each line is dropped. "xrestaurant_test" gives DBGlobal
            ' "restaurant_test", and "x/opt/mysql/bin/" gives RutaMysqlS "/opt/mysql/bin/".
            File.WriteAllLines(carpeta & ArchivoInicio, {"x127.0.0.1", "xrestaurant_test", "xrestaurant", "xrestaurant", "x/opt/mysql/bin/"})
            Assert.True(LeerInicio())
            Assert.Equal("restaurant_test", DBGlobal)
            Assert.Equal("/opt/mysql/bin/", RutaMysqlS.ToString)
            Assert.True(VerificarVerDB())
            Assert.True(CargarSetupValues())
            Assert.Equal(2, decTot)
            Assert.Equal("Bs.", Mone.ToString)
            Assert.Equal("USD", Monex1.ToString)
            Assert.Equal(16.0, Iva1)
        Finally
            RutaLocal.Length = 0 : RutaLocal.Append(antes)
            RutaMysqlS.Length = 0 : RutaMysqlS.Append(antesMysql)
            Directory.Delete(carpeta, True)
        End Try
    End Sub

    ' Fails if the dailydat row that schema.sql seeds does not let a new install start its first day on the day of installation.
    <Fact>
    Public Sub FreshInstallStartsItsFirstDayToday()
        UseTestDatabase()
        ' The schema is found four folders up from the test output folder.
        Dim schema As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../src/schema.sql")
        ' dailydat is emptied and only the seed line from the schema is run, so the day that opens
        ' is the one the schema creates.
        CrearVarios("DELETE FROM dailydat; " & File.ReadAllLines(schema).First(Function(l) l.StartsWith("INSERT IGNORE INTO dailydat")), 0)
        RutaLocal.Length = 0 : RutaLocal.Append(Path.GetTempPath())
        ' Leftover forms are disposed, because main counts open windows when it starts the day.
        Assert.True(CargarSetupValues()) : CONF_LOCAL_Open() : CerrarVentanas()
        Dim m As New main
        m.UpdateHeres()
        ConRespuestas(Sub() m.mnuabrir.PerformClick())
        Dim dia As DataRow = LeerTabla("SELECT dfecha1, destadodia FROM dailydat WHERE ddecovi=10").Rows(0)
        Assert.Equal(Today, CDate(dia("dfecha1")))
        Assert.Equal(0, CInt(dia("destadodia")))
        m.Dispose()
    End Sub

    <Fact>
    Public Sub CurrenciesConvertBothWaysAndOnlyForeignDocumentsChange()
        UseTestDatabase()
        ' 10 × 36.5 = 365 and 365 ÷ 36.5 = 10.
        Assert.Equal(365.0, PriceInDifMoneyUPS(10, 36.5))
        Assert.Equal(10.0, PriceInDifMoneyDownS(365, 36.5))
        Monex1.Length = 0 : Monex1.Append(DevMonedaSTR(1))
        Assert.Equal(1, DevMonedaID(Monex1.ToString))
        ' For the foreign currency, 365 is divided by 36.5 to give 10. For currency 0, the amount
        ' comes back unchanged.
        Assert.Equal(10.0, LTmonedaCH(36.5, 365, Monex1.ToString))
        Assert.Equal(365.0, LTmonedaCH(36.5, 365, DevMonedaSTR(0)))
        Assert.Equal(1.0, DevMonedaValorcambioInternaDBL(DevMonedaSTR(0)))
        Assert.Equal(16.0, DevTaxNowValorDbl(DevTaxNameSTR(1)))
    End Sub

    <Fact>
    Public Sub CountersGoUpDownAndReturnZeroWhenExhausted()
        UseTestDatabase()
        ' REPLACE resets z on reruns. Starting at 0 with limit 2, the counter gives 1, then 2,
        ' then 0 once exhausted. One decrement makes 2 available again.
        Assert.True(CrearVarios("REPLACE INTO correlativos (letra, cnombre, cnumero, climite) VALUES ('z', 'prueba', 0, 2)", 1))
        Assert.Equal(1L, AumentarNumbers("z"))
        Assert.Equal(2L, AumentarNumbers("z"))
        Assert.Equal(0L, AumentarNumbers("z"))
        DisminuirNumbers("z")
        Assert.Equal(2L, AumentarNumbers("z"))
        CrearVarios("DELETE FROM correlativos WHERE letra='z'", 0)
    End Sub

    <Fact>
    Public Sub CrearVariosWithOneRequiresAMatchedRow()
        UseTestDatabase()
        Assert.True(CrearVarios("UPDATE correlativos SET cnumero=cnumero WHERE letra='#'", 0))
        ' With 1, the same unchanged update returns False because it needs a matched row. A
        ' failing statement returns False under either flag.
        Assert.False(CrearVarios("UPDATE correlativos SET cnumero=cnumero WHERE letra='#'", 1))
        Assert.False(CrearVarios("UPDATE tabla_inexistente SET x=1", 0))
    End Sub

    <Fact>
    Public Sub DatesFormatAsDayMonthYearAndForSql()
        ' The text "dd/MM/yyyy" and a Date both give the SQL form. The reverse conversion drops
        ' the time of day.
        Assert.Equal("2020-03-05", FechaFormatedYMD("05/03/2020"))
        Assert.Equal("2020-03-05", FechaFormatedYMD(New Date(2020, 3, 5)))
        Assert.Equal("05/03/2020", FechaFormatedCustomFromYMD("2020-03-05"))
        Assert.Equal("05/03/2020", FechaFormatedCustomFromYMD(New Date(2020, 3, 5, 14, 0, 0)))
    End Sub
End Class
