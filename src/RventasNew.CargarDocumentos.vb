' Loads sales documents from the ventas table into the Db1 grid of this form for a report. Rows
' are filtered by period, user, station, a search criterion, service place, document type and a
' time window. CargarRepDocs builds the WHERE clause from its arguments and form controls, and
' fills the shared MyData table through MyCommand and MyAdapter on the CoN connection. It then
' filters each row in memory, optionally converts its amounts into the currency Nmoneda, checks a
' SHA-256 seal, and appends one 38-value grid row. ConectaLe must open CoN before the query;
' CN_Close releases it on both the success and the error path, and Sumar_R1 runs last, once the
' grid is loaded.
Imports Restaurant.Estilos
Imports Restaurant.DataGridViewProgressColumn
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.Math
Imports MySql.Data.MySqlClient
Partial Public Class RventasNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the query returned at least one row, even if every row is then
    ''' filtered out in memory. It returns False when the connection fails, when the result is
    ''' empty, or when any exception is raised while filling or loading.
    ''' </summary>
    Friend Function CargarRepDocs(Myusurio As String, MyCajaEquipo As String, Fecha1 As String, Fecha2 As String, MyOpcion1 As String, MyCriterio1 As String, Hora1 As String, Hora2 As String, lugar As String, chavez As Boolean, ClearRows As Boolean, Nmoneda As String, Optional FiltroTipoDocumento As Byte = 0) As Boolean

        ' When ClearRows is False, the columns are rebuilt here and the rows are cleared further
        ' down. When it is True, the existing columns and rows stay, and new rows are appended
        ' after them.
        If ClearRows = False Then
            Db1.Columns.Clear()

            ' This Add overload takes a name and a header, so the columns are named "0" to "37".
            ' Their order must match, position by position, the 38 values passed to Db1.Rows.Add
            ' inside the loop.
            Db1.Columns.Add(0, "Fecha")
            Db1.Columns.Add(1, "Tipo")
            Db1.Columns.Add(2, "Pedido")
            Db1.Columns.Add(3, "N. Doc.")
            Db1.Columns.Add(4, "Hora")
            Db1.Columns.Add(5, "Razon Social")
            ' Several headers are built from shared values (IDpais, IVApais, Iva1 to Iva3, Mone,
            ' Monex1, MesoneroName), so the labels follow whatever those hold at call time.
            Db1.Columns.Add(6, IDpais.ToString)
            Db1.Columns.Add(7, "Condición")

            Db1.Columns.Add(8, "Total " & Nmoneda)

            Db1.Columns.Add(9, "Equipo ")
            Db1.Columns.Add(10, "Usuario ")

            Db1.Columns.Add(11, "Base Imp " & Iva1 & "% " & Nmoneda)
            Db1.Columns.Add(12, "Base Imp " & Iva2 & "% " & Nmoneda)
            Db1.Columns.Add(13, "Base Imp " & Iva3 & "% " & Nmoneda)
            Db1.Columns.Add(14, "Base Imp " & 0 & "% " & Nmoneda)

            Db1.Columns.Add(15, "T. Exento " & Nmoneda)

            Db1.Columns.Add(16, "T. " & IVApais.ToString & " " & Nmoneda)
            Db1.Columns.Add(17, "T. Otr Imp. " & Nmoneda)
            Db1.Columns.Add(18, "T. Costo " & Nmoneda)
            Db1.Columns.Add(19, "Por Cobrar " & Nmoneda)
            Db1.Columns.Add(20, "Cobros e Ingresos " & Nmoneda)
            Db1.Columns.Add(21, "Retenciones " & Nmoneda)

            Dim reecargos = "Tot. Recargos "
            If "3" = 3 Or "3" = 7 Then reecargos = "Servicios "
            Db1.Columns.Add(22, reecargos & Nmoneda)

            Db1.Columns.Add(23, "Retiro Efect " & Nmoneda)

            Db1.Columns.Add(24, "Propinas A " & Nmoneda)
            Db1.Columns.Add(25, MesoneroName.ToString)
            Db1.Columns.Add(26, "Detalles")
            Db1.Columns.Add(27, "Extras")
            Db1.Columns.Add(28, "Cufe/uuid")
            Db1.Columns.Add(29, "Representa")
            Db1.Columns.Add(30, "T.Cambio A " & Mone.ToString)
            Db1.Columns.Add(31, "T.Cambio B " & Mone.ToString)
            Db1.Columns.Add(32, "Base Imp " & DevTaxNameSTR(5) & " " & Nmoneda)
            Db1.Columns.Add(33, "% Dctos ")
            Db1.Columns.Add(34, "Total Dctos " & Nmoneda)
            Db1.Columns.Add(35, "Base Imp IGTF 3% " & Nmoneda)
            Db1.Columns.Add(36, "Propinas B " & Monex1.ToString)
            Db1.Columns.Add(37, "Validación")

            ' Column 37 receives the "OK"/"Alterado" seal result and, like column 31, stays
            ' hidden, though both are still filled.
            Db1.Columns(31).Visible = False
            Db1.Columns(37).Visible = False

            ' EF_fechas on Fecha1 decides whether the date column shows month first or day first.
            If EF_fechas(Fecha1) = True Then
                Db1.Columns(0).DefaultCellStyle.Format = "MM/dd/yyyy"
            Else
                Db1.Columns(0).DefaultCellStyle.Format = "dd/MM/yyyy"
            End If
            Db1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Db1.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Db1.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Db1.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Db1.Columns(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Db1.Columns(15).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Db1.Columns(16).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Db1.Columns(17).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Db1.Columns(18).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Db1.Columns(19).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Db1.Columns(20).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Db1.Columns(21).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Db1.Columns(22).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Db1.Columns(24).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


            Db1.Columns(30).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Db1.Columns(31).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Db1.Columns(32).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Db1.Columns(33).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Db1.Columns(34).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Db1.Columns(35).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Db1.Columns(36).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        End If

        If Lblmoneda.Text <> Nmoneda Then Lblmoneda.Text = Nmoneda

        Dim Fixed, Moneda1 As String

        If lblCriterio.Text = "" Then lblCriterio.Text = "Todos"

        ' CDate parses both bounds with the current culture. They feed the month/year ranges and,
        ' further down, the date part of the time-window limits.
        Dim MyDesde_Ok = CDate(Fecha1)
        Dim MyHasta_Ok = CDate(Fecha2)

        Dim MyDesdeMes, MyHastaMes As String
        Dim MyDesdeAno, MyHastaAno As String

        Dim MesQuery As String

        If MyOpcion1 = "MES ACTUAL" Or MyOpcion1 = "MES ANTERIOR" Or MyOpcion1 = "MES" Then
            ' Builds a day/month/year string for the first day of Fecha1's month and passes
            ' Fecha2's date through Fin_del_Mes. For example, 15/03/2024 to 20/04/2024 becomes
            ' 01/03/2024 to whatever Fin_del_Mes returns for 20/04/2024.
            MyDesdeMes = "01/" & Format(MyDesde_Ok.Month, "00") & "/" & MyDesde_Ok.Year
            MyHastaMes = Fin_del_Mes(Format(MyHasta_Ok.Day, "00") & "/" & Format(MyHasta_Ok.Month, "00") & "/" & MyHasta_Ok.Year)
            MesQuery = "fdate BETWEEN '" & FechaFormatedYMD(MyDesdeMes) & "' and '" & FechaFormatedYMD(MyHastaMes) & "'"
        ElseIf MyOpcion1 = "AÑO ACTUAL" Or MyOpcion1 = "AÑO ANTERIOR" Then
            ' Year options run from 1 January of Fecha1's year to Fin_del_Mes of 1 December of
            ' Fecha2's year.
            MyDesdeAno = "01/01/" & MyDesde_Ok.Year
            MyHastaAno = Fin_del_Mes("01/12/" & MyHasta_Ok.Year)
            MesQuery = "fdate BETWEEN '" & FechaFormatedYMD(MyDesdeAno) & "' and '" & FechaFormatedYMD(MyHastaAno) & "'"
        ElseIf MyOpcion1 = "POR RANGO" Then
            ' Any MyOpcion1 not matched above falls to the final branch, which filters on the
            ' single day Fecha1.
            MesQuery = "fdate BETWEEN '" & FechaFormatedYMD(Fecha1) & "' and '" & FechaFormatedYMD(Fecha2) & "'"
        Else
            MesQuery = "fdate='" & FechaFormatedYMD(Fecha1) & "'"
        End If

        Dim MyNumFunc As Double
        Select Case MyCriterio1
            ' Dashes and dots are stripped from both the stored tax id and the typed text, so
            ' "J-1234.5" matches "J12345". Each criterion string starts with " and" so it can be
            ' appended straight after MesQuery.
            Case "Cliente" : Fixed = " and replace(replace(fclienterif,'-',''),'.','') ='" & MySqlHelper.EscapeString(Trim(Replace(Replace(TxtCriterio.Text, "-", ""), ".", ""))) & "'"
            Case "Documento #" : Fixed = " and fnumero ='" & MySqlHelper.EscapeString(TxtCriterio.Text) & "'"
            Case "Documento Tipo" : Fixed = " and ftipo ='" & MySqlHelper.EscapeString(TxtCriterio.Text.ToUpper) & "'"
            ' The case value is read at run time from MesoneroName, so the seller filter only
            ' matches when the criterion text equals that value.
            Case MesoneroName.ToString : Fixed = " and fvende='" & MySqlHelper.EscapeString(TxtCriterio.Text) & "'"
            Case "Dirección" : Fixed = " and fclientedir Like'%" & MySqlHelper.EscapeString(TxtCriterio.Text) & "%'"
            Case "Monto Determinado"
                MyNumFunc = 0
                ' Non-numeric text leaves the amount at 0, which produces "ftotal>=0".
                If IsNumeric(TxtCriterio.Text) Then MyNumFunc = TxtCriterio.Text
                Fixed = " and ftotal>=" & PrepararMontosDBLparaDB(MyNumFunc)
            Case Else : Fixed = ""
        End Select

        Moneda1 = ""

        Dim Usuario As String = " and fuser='" & MySqlHelper.EscapeString(Myusurio) & "'"

        ' These three user values mean no user filter at all.
        If Myusurio = "No Aplica" Or Myusurio = "Todos" Or Myusurio = "" Then Usuario = ""

        Dim CajaEQ As String = ""

        If MyCajaEquipo <> "" Then
            If MyCajaEquipo <> "Todos" Then
                CajaEQ = " and fequipo='" & MySqlHelper.EscapeString(MyCajaEquipo) & "'"
            Else
                CajaEQ = ""
            End If
        End If

        Dim LugarX As String = ""

        Select Case lugar
            ' These fragments have no leading space, which is why a space is inserted when they
            ' are joined to Fixed below.
            Case "Solo en Mesas" : LugarX = "and ftransporte ='Mesa'"
            Case "Solo en Barras" : LugarX = "and ftransporte ='Barra'"
            Case "Solo por Delivery" : LugarX = "and ftransporte ='Delivery'"
            Case "Solo en Rapidas" : LugarX = "and ftransporte ='Rapida'"
            Case "Solo en Pedidos" : LugarX = "and ftransporte ='Pedido'"
            Case "Solo en QuickSales" : LugarX = "and ftransporte ='QuickSale'"
            Case Else : LugarX = ""
        End Select
        If LugarX <> "" Then
            Fixed = Fixed & " " & LugarX
        End If

        ' Widths are set on every call, so with ClearRows True the columns must already exist from
        ' an earlier call; otherwise this indexing fails.
        Db1.Columns(0).Width = 70
        Db1.Columns(1).Width = 50
        Db1.Columns(2).Width = 50
        Db1.Columns(3).Width = 50
        Db1.Columns(4).Width = 70
        Db1.Columns(5).Width = 200
        Db1.Columns(6).Width = 80
        Db1.Columns(7).Width = 70

        ' On connection failure the method returns before the query, and the grid is left
        ' untouched.
        If ConectaLe(Ser_localHost, UserD3xDRoot(), PassD3xDRoot(), DBGlobal) = False Then

            Return False

        End If

        MyData = New DataTable

        Dim R1 As String

        MyCommand.Connection = CoN

        ' The filters concatenate in this order. For example, "MES" with user "ana" gives: fdate
        ' BETWEEN '…' and '…' and fuser='ana' … Order By fdate Desc.
        MyCommand.CommandText = "select * from ventas where " & MesQuery & Usuario & CajaEQ & Fixed & " Order By fdate Desc;"

        If chavez = True Then


            ' With chavez set, the date pickers are synced to the requested range, and
            ' Seleccionar(False) runs before the query is executed.
            Date1.Value = Fecha1
            Date2.Value = Fecha2

            Seleccionar(False)

        End If

        Try

            MyAdapter.SelectCommand = MyCommand

            MyAdapter.Fill(MyData)

            ' Rows are cleared only together with the column rebuild, so an append call (ClearRows
            ' True) keeps the earlier rows.
            If ClearRows = False Then Db1.Rows.Clear()
            ' The counter is reset on every load and then counts only rows that pass every filter
            ' below and carry fuuid "contingencia1".
            Fctdicsindec = 0

            Dim Actualizar As Boolean = False

            If MyData.Rows.Count > 0 Then


                Dim Myfecha, Fecha_OK As String

                Dim MIHora, R2 As String

                Dim Fecha_Filtrada As Date

                For D1 As Integer = 0 To MyData.Rows.Count - 1

                    Myfecha = FechaFormatedCustomFromYMD(MyData.Rows(D1)("fdate").ToString)

                    MIHora = MyData.Rows(D1)("fhora").ToString

                    Dim Condicion3x As Boolean = False

                    ' FiltroTipoDocumento 1 keeps official type codes 0, 1 and 2, value 2 keeps
                    ' code 5, and any other value keeps every row.
                    Dim TipoDocOfi As Byte = DevTipoDocsOficialByte(MyData.Rows(D1)("ftipo").ToString)

                    If FiltroTipoDocumento = 1 Then

                        If TipoDocOfi = 0 Or TipoDocOfi = 1 Or TipoDocOfi = 2 Then Condicion3x = True

                    ElseIf FiltroTipoDocumento = 2 Then

                        If TipoDocOfi = 5 Then Condicion3x = True

                    Else

                        Condicion3x = True

                    End If

                    If Condicion3x = True Then

                        Dim Condicion2x As Boolean = True

                        ' The time window applies only when both Hora1 and Hora2 are filled;
                        ' otherwise Condicion2x stays True and every row passes.
                        If Hora1 <> "" And Hora2 <> "" Then

                            Condicion2x = False

                            Dim Desder As DateTime = MyDesde_Ok
                            Dim Hasta_Ok As DateTime = MyHasta_Ok

                            Dim Hora_Comp As DateTime = CDate(Myfecha)
                            ' Non-breaking spaces and dots are removed so "09:15 a.m." becomes
                            ' "09:15 am". Its last two letters give "AM", and the first five
                            ' characters give "09:15:00 AM". Without a suffix, the parsed hour
                            ' decides: above 11 means PM.
                            MIHora = Trim(Replace(MIHora, Chr(160), ""))
                            MIHora = Replace(MIHora, ".", "")
                            Dim phora1 As String = UCase(Microsoft.VisualBasic.Right(MIHora, 2))
                            If phora1 <> "AM" And phora1 <> "PM" Then
                                phora1 = "AM"
                                If CDate(MIHora).Hour > 11 Then phora1 = "PM"
                            End If
                            MIHora = Strings.Left(MIHora, 5) & ":00 " & phora1

                            Dim Hora_Comp_hora As DateTime = CDate(MIHora)
                            ' The start time takes its AM/PM suffix from lstam and the end time
                            ' from lstpm, so the two labels control how Hora1 and Hora2 are read.
                            Dim Hora_Desde_hora As DateTime = CDate(Hora1 & ":00 " & lstam.Text)
                            Dim Hora_Hasta_hora As DateTime = CDate(Hora2 & ":00 " & lstpm.Text)

                            ' The window is one continuous span from Fecha1 at Hora1 to Fecha2 at
                            ' Hora2, not a daily slot. With 01/03 08:00 AM to 02/03 06:00 PM, a
                            ' sale on 01/03 at 07:00 PM is kept.
                            Dim Hora_Comp_Ok As New DateTime(Hora_Comp.Year, Hora_Comp.Month, Hora_Comp.Day, Hora_Comp_hora.Hour, Hora_Comp_hora.Minute, 0)

                            Dim Desde_Ok As New DateTime(Desder.Year, Desder.Month, Desder.Day, Hora_Desde_hora.Hour, Hora_Desde_hora.Minute, 0)
                            Dim Hasta_Ok_hora As New DateTime(Hasta_Ok.Year, Hasta_Ok.Month, Hasta_Ok.Day, Hora_Hasta_hora.Hour, Hora_Hasta_hora.Minute, 0)

                            ' Verificamos si Hora_Comp_Ok está entre Desde_Ok y Hasta_Ok
                            If Hora_Comp_Ok >= Desde_Ok And Hora_Comp_Ok <= Hasta_Ok_hora Then
                                Condicion2x = True
                            End If

                        End If

                        If Condicion2x = True Then

                            Dim RefUuid As String = ""
                            ' When UsingDigInvoice is off, column 28 stays empty and no
                            ' contingency rows are counted.
                            If UsingDigInvoice Then
                                RefUuid = MyData.Rows(D1)("fuuid").ToString
                                If RefUuid = "contingencia1" Then Fctdicsindec += 1
                            End If

                            ' CDbl parses the stored text with the current culture, so each of
                            ' these columns must hold a numeric value or the whole load falls into
                            ' the Catch.
                            Dim FactorValorCambio As Double = CDbl(MyData.Rows(D1)("ftotal").ToString)

                            Dim FactorValorCambioK As Double = CDbl(MyData.Rows(D1)("fexento").ToString)
                            Dim FactorValorCambioL As Double = CDbl(MyData.Rows(D1)("fbase1").ToString)
                            Dim FactorValorCambioM As Double = CDbl(MyData.Rows(D1)("fbase2").ToString)
                            Dim FactorValorCambioN As Double = CDbl(MyData.Rows(D1)("fbase3").ToString)
                            Dim FactorValorCambioO As Double = CDbl(MyData.Rows(D1)("fbase4").ToString)
                            ' This amount starts at zero and is never read from the row, so column
                            ' 32 always shows a formatted zero.
                            Dim FactorValorCambioP As Double = 0


                            Dim FactorValorCambioAA As Double = CDbl(MyData.Rows(D1)("fotrimp").ToString)

                            Dim FactorValorCambioQ As Double = CDbl(MyData.Rows(D1)("fiva1").ToString)
                            Dim FactorValorCambioR As Double = CDbl(MyData.Rows(D1)("fiva2").ToString)
                            Dim FactorValorCambioS As Double = CDbl(MyData.Rows(D1)("fiva3").ToString)
                            Dim FactorValorCambioT As Double = CDbl(MyData.Rows(D1)("fbase1t").ToString)
                            Dim FactorValorCambioV As Double = CDbl(MyData.Rows(D1)("fcostot").ToString)
                            Dim FactorValorCambioW As Double = CDbl(MyData.Rows(D1)("fpco").ToString)
                            Dim FactorValorCambioX As Double = CDbl(MyData.Rows(D1)("fcobros").ToString)
                            Dim FactorValorCambioY As Double = CDbl(MyData.Rows(D1)("fretiva").ToString)
                            Dim FactorValorCambioZ As Double = CDbl(MyData.Rows(D1)("frecargo").ToString)
                            Dim FactorValorCambioBA As Double = CDbl(MyData.Rows(D1)("fbase3t").ToString)

                            Dim FactorValorCambioCA As Double = CDbl(MyData.Rows(D1)("facumul").ToString)

                            Dim FactorValorCambioEA As Double = CDbl(MyData.Rows(D1)("fpropina2").ToString)

                            Dim FactorValorCambioCB As Double = CDbl(MyData.Rows(D1)("fdescuento").ToString)
                            Dim FactorValorCambioDB As Double = CDbl(MyData.Rows(D1)("fespec").ToString)
                            Dim FactorValorCambioAB As Double = CDbl(MyData.Rows(D1)("fameri").ToString)
                            Dim FactorValorCambioBB As Double = CDbl(MyData.Rows(D1)("fempty2").ToString)
                            Dim FactorValorCambioCC As Double = CDbl(MyData.Rows(D1)("fpdesc").ToString)

                            Fecha_OK = ""

                            ' Conversion runs only when the requested currency differs from Mone.
                            ' For Monex1 the divisor is the row's own fameri value; for any other
                            ' currency it comes from DevMonedaValorcambioInternaDBL.
                            If Nmoneda <> Mone.ToString Then

                                Dim FactorValorCambioAB_XX As Double = FactorValorCambioAB

                                If Nmoneda = Monex1.ToString Then
                                    FactorValorCambioAB_XX = FactorValorCambioAB
                                Else
                                    FactorValorCambioAB_XX = DevMonedaValorcambioInternaDBL(Nmoneda)
                                End If

                                ' If the lookup yields zero, the row's fameri is used as the
                                ' divisor instead.
                                If FactorValorCambioAB_XX = 0 Then FactorValorCambioAB_XX = FactorValorCambioAB

                                ' Each amount is divided only when non-zero. For example, ftotal
                                ' 1000 with a divisor of 40 becomes 25 before My_Formati with
                                ' decTot. fameri, fempty2, fpdesc and fpropina2 are never divided
                                ' and appear in the stored currency.
                                Select Case FactorValorCambio
                                    Case <> 0 : FactorValorCambio = My_Formati(FactorValorCambio / FactorValorCambioAB_XX, decTot, 0)
                                End Select
                                Select Case FactorValorCambioK
                                    Case <> 0 : FactorValorCambioK = My_Formati(FactorValorCambioK / FactorValorCambioAB_XX, decTot, 0)
                                End Select
                                Select Case FactorValorCambioL
                                    Case <> 0 : FactorValorCambioL = My_Formati(FactorValorCambioL / FactorValorCambioAB_XX, decTot, 0)
                                End Select
                                Select Case FactorValorCambioM
                                    Case <> 0 : FactorValorCambioM = My_Formati(FactorValorCambioM / FactorValorCambioAB_XX, decTot, 0)
                                End Select
                                Select Case FactorValorCambioN
                                    Case <> 0 : FactorValorCambioN = My_Formati(FactorValorCambioN / FactorValorCambioAB_XX, decTot, 0)
                                End Select
                                Select Case FactorValorCambioO
                                    Case <> 0 : FactorValorCambioO = My_Formati(FactorValorCambioO / FactorValorCambioAB_XX, decTot, 0)
                                End Select
                                Select Case FactorValorCambioP
                                    Case <> 0 : FactorValorCambioP = My_Formati(FactorValorCambioP / FactorValorCambioAB_XX, decTot, 0)
                                End Select
                                Select Case FactorValorCambioAA
                                    Case <> 0 : FactorValorCambioAA = My_Formati(FactorValorCambioAA / FactorValorCambioAB_XX, decTot, 0)
                                End Select
                                Select Case FactorValorCambioQ
                                    Case <> 0 : FactorValorCambioQ = My_Formati(FactorValorCambioQ / FactorValorCambioAB_XX, decTot, 0)
                                End Select
                                Select Case FactorValorCambioR
                                    Case <> 0 : FactorValorCambioR = My_Formati(FactorValorCambioR / FactorValorCambioAB_XX, decTot, 0)
                                End Select
                                Select Case FactorValorCambioS
                                    Case <> 0 : FactorValorCambioS = My_Formati(FactorValorCambioS / FactorValorCambioAB_XX, decTot, 0)
                                End Select
                                Select Case FactorValorCambioT
                                    Case <> 0 : FactorValorCambioT = My_Formati(FactorValorCambioT / FactorValorCambioAB_XX, decTot, 0)
                                End Select
                                Select Case FactorValorCambioV
                                    Case <> 0 : FactorValorCambioV = My_Formati(FactorValorCambioV / FactorValorCambioAB_XX, decTot, 0)
                                End Select
                                Select Case FactorValorCambioW
                                    Case <> 0 : FactorValorCambioW = My_Formati(FactorValorCambioW / FactorValorCambioAB_XX, decTot, 0)
                                End Select
                                Select Case FactorValorCambioX
                                    Case <> 0 : FactorValorCambioX = My_Formati(FactorValorCambioX / FactorValorCambioAB_XX, decTot, 0)
                                End Select
                                Select Case FactorValorCambioY
                                    Case <> 0 : FactorValorCambioY = My_Formati(FactorValorCambioY / FactorValorCambioAB_XX, decTot, 0)
                                End Select
                                Select Case FactorValorCambioZ
                                    Case <> 0 : FactorValorCambioZ = My_Formati(FactorValorCambioZ / FactorValorCambioAB_XX, decTot, 0)
                                End Select
                                Select Case FactorValorCambioBA
                                    Case <> 0 : FactorValorCambioBA = My_Formati(FactorValorCambioBA / FactorValorCambioAB_XX, decTot, 0)
                                End Select

                                Select Case FactorValorCambioCA
                                    Case <> 0 : FactorValorCambioCA = My_Formati(FactorValorCambioCA / FactorValorCambioAB_XX, decTot, 0)
                                End Select

                                Select Case FactorValorCambioCB
                                    Case <> 0 : FactorValorCambioCB = My_Formati(FactorValorCambioCB / FactorValorCambioAB_XX, decTot, 0)
                                End Select
                                Select Case FactorValorCambioDB
                                    Case <> 0 : FactorValorCambioDB = My_Formati(FactorValorCambioDB / FactorValorCambioAB_XX, decTot, 0)
                                End Select

                            End If

                            ' The seal is the SHA-256 hash of "fpedid_ftotal" with any comma in
                            ' the total turned into a dot; for example, pedido 120 with total
                            ' "45,50" hashes "120_45.50". Any difference from the stored
                            ' fdetallepago marks the row "Alterado".
                            Dim migrado As String = "OK"
                            Dim myfcha3 As Integer = Val(MyData.Rows(D1)("fempty3").ToString)
                            Dim myfimprimir As String = MyData.Rows(D1)("fdetallepago").ToString
                            Dim FiscalEstructura As String = MyData.Rows(D1)("fpedid").ToString & "_" & Replace(MyData.Rows(D1)("ftotal").ToString, ",", ".")
                            Dim miCorreoELECTR As New Correo
                            Dim miDetalleImprimir As String = miCorreoELECTR.ObtenerHashSHA256(FiscalEstructura)

                            If miDetalleImprimir <> myfimprimir Then migrado = "Alterado"

                            ' Column 16 shows fiva1 + fiva2 + fiva3 + fbase1t added together,
                            ' column 23 shows fbase3t, column 29 shows Val of fche, and column 37
                            ' shows the seal result. The date goes in as a Date so that the column
                            ' format set above applies.
                            Db1.Rows.Add(CDate(FechaFormatedCustomFromYMD(MyData.Rows(D1)("fdate").ToString)), MyData.Rows(D1)("ftipo").ToString, MyData.Rows(D1)("fpedid").ToString, MyData.Rows(D1)("fnumero").ToString, MyData.Rows(D1)("fhora").ToString, MyData.Rows(D1)("fclienten").ToString, MyData.Rows(D1)("fclienterif").ToString, MyData.Rows(D1)("fcondicion").ToString, My_Formati(FactorValorCambio, decTot, 1), MyData.Rows(D1)("fequipo").ToString, MyData.Rows(D1)("fuser").ToString, My_Formati(FactorValorCambioL, decTot, 1), My_Formati(FactorValorCambioM, decTot, 1), My_Formati(FactorValorCambioN, decTot, 1), My_Formati(FactorValorCambioO, decTot, 1), My_Formati(FactorValorCambioK, decTot, 1), My_Formati(FactorValorCambioQ + FactorValorCambioR + FactorValorCambioS + FactorValorCambioT, decTot, 1), My_Formati(FactorValorCambioAA, decTot, 1), My_Formati(FactorValorCambioV, decTot, 1), My_Formati(FactorValorCambioW, decTot, 1), My_Formati(FactorValorCambioX, decTot, 1), My_Formati(FactorValorCambioY, decTot, 1), My_Formati(FactorValorCambioZ, decTot, 1), My_Formati(FactorValorCambioBA, decTot, 1), My_Formati(FactorValorCambioCA, decTot, 1), MyData.Rows(D1)("fvende").ToString, MyData.Rows(D1)("fmensaje").ToString, MyData.Rows(D1)("ftransporte").ToString, RefUuid, Val(MyData.Rows(D1)("fche").ToString), My_Formati(FactorValorCambioAB, decTot, 1), My_Formati(FactorValorCambioBB, decTot, 1), My_Formati(FactorValorCambioP, decTot, 1), My_Formati(FactorValorCambioCC, decTot, 1), My_Formati(FactorValorCambioCB, decTot, 1), My_Formati(FactorValorCambioDB, decTot, 1), My_Formati(FactorValorCambioEA, decTot, 1), migrado)

                        End If

                    End If

                Next

                ' Actualizar becomes True whenever the query returned rows, even if the in-memory
                ' filters added none to the grid.
                Grid_Autoscrolling(Db1)
                Actualizar = True

            End If

            Call CN_Close(CoN)

            ' Sumar_R1 runs on every successful load, including when no rows were returned.
            Sumar_R1()

            Return Actualizar

        Catch ex As Exception
            Call CN_Close(CoN)
            ' For an "Unknown column" error, the text after that 15-character prefix becomes part
            ' of the dialog title. Any other error returns False without a message.
            If Strings.Left(ex.Message, 14) = "Unknown column" Then
                MsgBox("¡Existe un problema con la estructura de tabla Reportes, Se intentara realizar un soporte de Reparación!", vbExclamation, "Error en Tabla (" & Mid(ex.Message, 16) & ")")
            End If
            Return False
        End Try

    End Function


End Class
