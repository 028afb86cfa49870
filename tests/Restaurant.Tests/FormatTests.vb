Imports System.Globalization
Imports System.Threading
Imports MySql.Data.MySqlClient
''' <summary>
''' Groups the xUnit facts for the shared formatting, parsing, lookup and date helpers. Several
''' facts wrap their checks in EnCultura because these helpers read the thread's current culture.
''' The same value then gives different text under es-VE and under the invariant culture.
''' </summary>
Public Class FormatTests
    ''' <summary>Runs accion under culture (es-VE: "," decimals, "." thousands; or invariant).</summary>
    Private Shared Sub EnCultura(nombre As String, accion As Action)
        ' The previous culture is kept so that the Finally block can put it back even when an
        ' assertion inside accion throws. Without this, a failed fact would leave es-VE on the
        ' thread and change what later tests on that thread see.
        Dim antes As CultureInfo = Thread.CurrentThread.CurrentCulture
        ' New CultureInfo("") is the invariant culture, so EnCultura("") gives "." decimals and
        ' "," thousands.
        Thread.CurrentThread.CurrentCulture = New CultureInfo(nombre)
        Try
            accion()
        Finally
            Thread.CurrentThread.CurrentCulture = antes
        End Try
    End Sub

    <Fact>
    Public Sub DisplayFormatGroupsThousandsWithTheCultureSeparators()
        EnCultura("es-VE", Sub()
                               ' With a third argument of 1, My_Formati returns display text. Here
                               ' 1234.5 at 2 decimals becomes "1.234,50": the second decimal is
                               ' padded and the thousands are grouped.
                               Assert.Equal("1.234,50", My_Formati(1234.5, 2, 1))
                               Assert.Equal("1.234,568", My_Formati(1234.5678, 3, 1))
                               ' At 0 decimals, 1234.5 rounds up to 1235, and grouping still
                               ' applies, giving "1.235".
                               Assert.Equal("1.235", My_Formati(1234.5, 0, 1))
                           End Sub)
        ' The same call under the invariant culture swaps both separators.
        EnCultura("", Sub() Assert.Equal("1,234.50", My_Formati(1234.5, 2, 1)))
    End Sub

    <Fact>
    Public Sub ValueFormatRoundsHalfAwayFromZeroToTheDecimals()
        ' Without the display flag, My_Formati returns a number rounded half away from zero. For
        ' example, 1.005 gives 1.01 rather than the banker's 1.00.
        Assert.Equal(1.01, My_Formati(1.005, 2, 0))
        ' Negatives round away from zero too, so -2.345 gives -2.35.
        Assert.Equal(-2.35, My_Formati(-2.345, 2))
        ' Rounding 9.9996 to 3 decimals carries through every digit, up to 10.
        Assert.Equal(10.0, My_Formati(9.9996, 3))
        Dim suma = My_Formati(0.1, 2, 0) + My_Formati(0.2, 2, 0)      ' a number, not text joined
        ' The precision of 10 decimals absorbs binary floating-point error, since 0.1 + 0.2 is not
        ' exactly 0.3 as a Double.
        Assert.Equal(0.3, CDbl(suma), 10)
    End Sub

    <Fact>
    Public Sub DbAmountsAlwaysUseAPoint()
        EnCultura("es-VE", Sub()
                               ' Even under es-VE the database text uses a point and no grouping.
                               Assert.Equal("1234.56", PrepararMontosDBLparaDB(1234.56))
                               ' Rounding first matters: 1234.5649 becomes 1234.56, so the text
                               ' has exactly two decimals.
                               Assert.Equal("1234.56", PrepararMontosDBLparaDB(My_Formati(1234.5649, 2)))
                           End Sub)
        ' The sign is kept and no trailing zero is added: -0.5 gives "-0.5".
        EnCultura("", Sub() Assert.Equal("-0.5", PrepararMontosDBLparaDB(-0.5)))
    End Sub

    <Fact>
    Public Sub DbTextReadsWithEitherSeparator()
        EnCultura("es-VE", Sub()
                               Assert.Equal(12.5, CDbl(Reemplazardecimales("12.5")))
                               ' Reemplazardecimales accepts either separator, and its result
                               ' converts to 12.5 under the es-VE culture.
                               Assert.Equal(12.5, CDbl(Reemplazardecimales("12,5")))
                               Assert.False(IsNumeric(Reemplazardecimales("")))
                               Assert.Equal(AscW(","c), Cambiadecimales("."c))
                           End Sub)
        EnCultura("", Sub()
                          Assert.Equal(12.5, CDbl(Reemplazardecimales("12,5")))
                          Assert.Equal(AscW("."c), Cambiadecimales(","c))
                      End Sub)
    End Sub

    <Fact>
    Public Sub QuantityTotalsShowOnlyTheirDecimals()
        EnCultura("es-VE", Sub()
                               ' Zero decimals are dropped. Under es-VE the "." in "1.234" is the
                               ' thousands separator, so this reads as one thousand two hundred
                               ' thirty-four.
                               Assert.Equal("1.234", FormatearTotalesenCantidades(My_Formati(1234.0, 3)))
                               ' Trailing zeros are trimmed: 2.5 at 3 decimals shows "2,5", not
                               ' "2,500".
                               Assert.Equal("2,5", FormatearTotalesenCantidades(My_Formati(2.5, 3)))
                           End Sub)
        ' DevFormatoUnidadINT gives the decimal count for a unit code: 0 for "UNI" and 3 for "KG".
        Assert.Equal(0, DevFormatoUnidadINT("UNI"))
        Assert.Equal(3, DevFormatoUnidadINT("KG"))
    End Sub

    <Fact>
    Public Sub AmountInWords()
        ' The integer part is spelled out in upper-case Spanish, and the cents are appended as
        ' "CON nn/100".
        Assert.Equal("MIL DOSCIENTOS TREINTA Y CUATRO CON 56/100", Num2Text(1234.56))
        Assert.Equal("CIEN CON 00/100", Num2Text(100))
        ' Cents always take two digits, so .05 gives "05/100".
        Assert.Equal("UN MILLON VEINTIUNO CON 05/100", Num2Text(1000021.05))
        ' A zero integer part is spelled "CERO".
        Assert.Equal("CERO CON 50/100", Num2Text(0.5))
    End Sub

    <Fact>
    Public Sub MonthAndYearBounds()
        ' The year 2024 is a leap year, and the time of day is dropped by the bounds below.
        Dim d As New Date(2024, 2, 17, 15, 30, 0)
        Assert.Equal(New Date(2024, 2, 1), Inicio_del_Mes(d))
        Assert.Equal(New Date(2024, 2, 29), Fin_del_Mes(d))
        ' In the non-leap year 2023, February ends on the 28th.
        Assert.Equal(New Date(2023, 2, 28), Fin_del_Mes(New Date(2023, 2, 1)))
        Assert.Equal(New Date(2024, 1, 1), Inicio_del_Año(d))
        Assert.Equal(New Date(2024, 12, 31), Fin_del_Año(d))
        Assert.Equal("Diciembre", Dev_Mes(12))
        EnCultura("en-US", Sub()
                               ' Under en-US the text is still read day-first: 28 cannot be a
                               ' month.
                               Assert.Equal(New Date(2013, 1, 28), EformatTime("28/01/2013"))
                               Assert.True(EF_fechas("28/01/2013"))
                           End Sub)
        ' EF_fechas gives True for this text under en-US and False under es-VE, so its result
        ' depends on the current culture.
        EnCultura("es-VE", Sub() Assert.False(EF_fechas("28/01/2013")))
    End Sub

    <Fact>
    Public Sub LookupsRoundTripBetweenCodeAndText()
        Dim l As New Prod_listados
        ' Only the listed payment-method codes are round-tripped: 11 and 13 to 19 are not.
        For Each i In {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 12, 20}
            Assert.Equal(i, l.DevMedioPagpINT(l.DevMedioPagoSTR(i)))
        Next
        Assert.Equal(1, l.DevjuridicoINT(DevJuridicoSTR(1)))
        ' MyCodeCountry is a global, so it is set before each country-dependent lookup pair. It is
        ' left at 862 afterwards.
        MyCodeCountry = 32
        Assert.Equal(3, l.DevContribuyeINT(DevContribuyeSTR(3)))
        MyCodeCountry = 862
        Assert.Equal(2, l.DevIdentificaINT(DevIdentificaSTR(2)))
        ' A Byte loop variable matches the Byte that DevTipoDocsOficialByte returns.
        For b As Byte = 0 To 5
            Assert.Equal(b, DevTipoDocsOficialByte(DevTipoDocsOficialSTR(b)))
        Next
        Assert.Equal(2, DevTiposPuestosINT("D"c))
        Assert.Equal(1, DevTipoDocumentoSoloPagosByte("NCD"))
        Assert.Equal(0, DevTipoDocumentoSoloPagosByte("FCT"))
    End Sub

    <Fact>
    Public Sub CostsAndNamesComeFromTheDatabase()
        ' Runs before the connection is built from DBGlobal, so the rows go to the database that
        ' the helpers read.
        UseTestDatabase()
        ' REPLACE overwrites a row with the same key instead of failing, so reruns find the same
        ' values.
        Using cn As New MySqlConnection(CadenaConexion(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal)),
              cmd As New MySqlCommand("REPLACE INTO productos (pcode, pcosto) VALUES ('FT1', 12.75); REPLACE INTO servicios (scode, scosto) VALUES ('FTS', 3.5); REPLACE INTO departamentos (did, dnombre) VALUES (901, 'Bebidas')", cn)
            ' A single ExecuteNonQuery runs all three ";"-separated statements.
            cn.Open() : cmd.ExecuteNonQuery()
        End Using
        Assert.Equal(12.75, DevPcostoProducto("FT1"))
        Assert.Equal(3.5, DevPcostoServicio("FTS"))
        ' An unknown product code gives 0, not an error.
        Assert.Equal(0.0, DevPcostoProducto("NO-EXISTE"))
        Assert.Equal("Bebidas", DevolverDepartayMarcaSTR(0, 901))
        ' A department id with no row gives an empty string.
        Assert.Equal("", DevolverDepartayMarcaSTR(0, 902))
    End Sub
End Class
