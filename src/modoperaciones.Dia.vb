''' <summary>
''' The business day: start (dailydat), the period counters of products and services, the
''' reports of the period left behind (kept in `informes`, one per period key, report and mode)
''' and the station checks main makes before working.
''' </summary>
Partial Public Module modoperaciones
    ''' <summary>Makes the date the business day and marks it started.</summary>
    Public Function StarDayInit(fecha As Date) As Boolean
        Try
            Consultar("INSERT INTO dailydat (ddecovi, dfecha1, destadodia) VALUES (10, @p0, 0) ON DUPLICATE KEY UPDATE dfecha1=@p0, destadodia=0", fecha.Date)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' Period keys: "MM-yyyy" (month), "dd-MM-yyyy" (day) or "Itempo" (the open business day) -> first and last date.
    Private Sub PeriodoDeClave(clave As String, ByRef desde As Date, ByRef hasta As Date)
        Dim p() As String = clave.Split("-"c)
        If Not IsNumeric(p(0)) Then
            desde = CDate(Consultar("SELECT dfecha1 FROM dailydat WHERE ddecovi=10")) : hasta = desde
        ElseIf p.Length = 2 Then
            desde = New Date(CInt(p(1)), CInt(p(0)), 1) : hasta = desde.AddMonths(1).AddDays(-1)
        Else
            desde = New Date(CInt(p(2)), CInt(p(1)), CInt(p(0))) : hasta = desde
        End If
    End Sub

    ' Keeps the rows of the query (tab-separated lines) as report `informe` of the period; False when there is nothing to keep.
    Private Function GuardarInforme(clave As String, informe As String, modo As Integer, sql As String, ParamArray valores() As Object) As Boolean
        Try
            Dim t As New DataTable
            Using cn As New MySql.Data.MySqlClient.MySqlConnection(CadenaConexion(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal)),
                  da As New MySql.Data.MySqlClient.MySqlDataAdapter(sql, cn)
                For i As Integer = 0 To valores.Length - 1
                    da.SelectCommand.Parameters.AddWithValue("@p" & i, valores(i))
                Next
                da.Fill(t)
            End Using
            If t.Rows.Count = 0 Then Return False
            Dim texto As New Text.StringBuilder(String.Join(vbTab, t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)) & vbLf)
            For Each r As DataRow In t.Rows
                texto.Append(String.Join(vbTab, r.ItemArray.Select(Function(v) v.ToString)) & vbLf)
            Next
            Consultar("REPLACE INTO informes (clave, informe, modo, generado, contenido) VALUES (@p0, @p1, @p2, NOW(), @p3)", clave, informe, modo, texto.ToString)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' Units and amounts sold (FCT) less returned (NCD) in the period, grouped by the given docventas column.
    Private Function VentasAgrupadas(clave As String, informe As String, modo As Integer, grupo As String, filtro As String) As Boolean
        Dim desde, hasta As Date
        PeriodoDeClave(clave, desde, hasta)
        Return GuardarInforme(clave, informe, modo, "SELECT " & grupo & " AS grupo, SUM(IF(dv_freenow=1,-1,1)*dv_qty) AS cantidad, SUM(IF(dv_freenow=1,-1,1)*dv_qty*dv_priceunit) AS monto, SUM(IF(dv_freenow=1,-1,1)*dv_qty*dv_costo) AS costo FROM docventas WHERE dv_dateseals BETWEEN @p0 AND @p1" & filtro & " GROUP BY " & grupo & " ORDER BY " & grupo, desde, hasta)
    End Function

    ''' <summary>Sales of the month by department (mode 0) or sub-department (mode 2).</summary>
    Public Function ReportePorDepartamento(clave As String, modo As Integer) As Boolean
        Return VentasAgrupadas(clave, "departamentos", modo, If(modo = 2, "dv_idsupdep", "dv_iddeparta"), "")
    End Function

    ''' <summary>Sales of the day by department (mode 0) or sub-department (mode 2).</summary>
    Public Function ReportePorDepartDiario(clave As String, modo As Integer) As Boolean
        Return ReportePorDepartamento(clave, modo)
    End Function

    Public Function ReportedeProductosVendidosDiario(clave As String) As Boolean
        Return VentasAgrupadas(clave, "productosvendidos", 0, "dv_code", " AND dv_code IN (SELECT pcode FROM productos) AND dv_freenow=0")
    End Function

    Public Function ReportedeServiciosVendidosDiario(clave As String) As Boolean
        Return VentasAgrupadas(clave, "serviciosvendidos", 0, "dv_code", " AND dv_code IN (SELECT scode FROM servicios) AND dv_freenow=0")
    End Function

    Public Function ReporteDevueltos_ProductosVendidosDiario(clave As String) As Boolean
        Return VentasAgrupadas(clave, "productosdevueltos", 0, "dv_code", " AND dv_code IN (SELECT pcode FROM productos) AND dv_freenow=1")
    End Function

    Public Function ReporteDevueltos_ServiciosVendidosDiario(clave As String) As Boolean
        Return VentasAgrupadas(clave, "serviciosdevueltos", 0, "dv_code", " AND dv_code IN (SELECT scode FROM servicios) AND dv_freenow=1")
    End Function

    ''' <summary>Sales of the services in the month.</summary>
    Public Function ReportedeServicios(clave As String) As Boolean
        Return VentasAgrupadas(clave, "servicios", 0, "dv_code", " AND dv_code IN (SELECT scode FROM servicios)")
    End Function

    ''' <summary>Documents of the day by place (mesa, barra…): the life of each place; credit notes subtract and voided documents are left out, as in the by-place report.</summary>
    Public Function ReporteCicloVidaPuestos(clave As String) As Boolean
        Dim desde, hasta As Date
        PeriodoDeClave(clave, desde, hasta)
        Return GuardarInforme(clave, "ciclopuestos", 0, "SELECT ftransporte AS puesto, COUNT(*) AS documentos, TIME_FORMAT(MIN(STR_TO_DATE(fhora,'%r')),'%r') AS desde, TIME_FORMAT(MAX(STR_TO_DATE(fhora,'%r')),'%r') AS hasta, SUM(IF(ftipo='NCD',-1,1)*ftotal) AS total FROM ventas WHERE fdate BETWEEN @p0 AND @p1 AND ftipo IN ('FCT','NDB','NCD','NTE') AND fclienten<>'ANULADO' GROUP BY ftransporte", desde, hasta)
    End Function

    ''' <summary>The month's inventory: start, entries, outflows, adjustments and stock of each product.</summary>
    Public Function ReportedeInventarios(clave As String, soloConExistencia As Boolean) As Boolean
        Return GuardarInforme(clave, "inventario", 0, "SELECT pcode, pdescribe, pinventarioinicial, pentradasx, psalidasx, pajustadox, pexiste, pcosto FROM productos" & If(soloConExistencia, " WHERE pexiste<>0", "") & " ORDER BY pcode")
    End Function

    Public Function ReportedeProduccionInventarios(clave As String) As Boolean
        Return GuardarInforme(clave, "produccion", 0, "SELECT pcode, pdescribe, pproducido, ptotalproducido FROM productos WHERE pproducido<>0 ORDER BY pcode")
    End Function

    ''' <summary>Management view of the month's inventory: value at cost and at price.</summary>
    Public Function ReporteGerencialInventarioAll(clave As String) As Boolean
        Return GuardarInforme(clave, "gerencial", 0, "SELECT pdepaid, SUM(pexiste*pcosto) AS costo, SUM(pexiste*pventa1) AS venta, SUM(ptotalsalidas) AS salidas, SUM(ptotalentradas) AS entradas FROM productos GROUP BY pdepaid ORDER BY pdepaid")
    End Function

    Public Function ReportedeTrasladosRecibido(clave As String) As Boolean
        Return GuardarInforme(clave, "traslados", 0, "SELECT pcode, pdescribe, ptrasladoenviado, ptrasladorecibido FROM productos WHERE ptrasladoenviado<>0 OR ptrasladorecibido<>0 ORDER BY pcode")
    End Function

    ''' <summary>The day's stock of every product, as it stands at the day change.</summary>
    Public Function ImageFlashInventoryToday(clave As String, soloConExistencia As Boolean) As Boolean
        Return GuardarInforme(clave, "inventariodiario", 0, "SELECT pcode, pdescribe, pexiste, phoy, pehoy FROM productos" & If(soloConExistencia, " WHERE pexiste<>0", "") & " ORDER BY pcode")
    End Function

    ''' <summary>A new month: the stock becomes the starting inventory and the month's movement counters go to zero.</summary>
    Public Function IniciarInventarioyServiciosMensual() As Boolean
        Try
            Consultar("UPDATE productos SET pinventarioinicial=pexiste, pentradasx=0, ptotalentradas=0, psalidasx=0, ptotalsalidas=0, pajustadox=0, ptotalajustado=0, pproducido=0, ptotalproducido=0")
            Consultar("UPDATE servicios SET ssalidasx=0, stotalsalidas=0")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function IniciarTrasladosRecibidosMensual() As Boolean
        Try
            Consultar("UPDATE productos SET ptrasladoenviado=0, ptrasladorecibido=0")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>A new day: the day's sold and returned counters of products and services go to zero.</summary>
    Public Function IniciarProductosyServiciosHoy() As Boolean
        Try
            Consultar("UPDATE productos SET phoy=0, ptotalhoy=0, pehoy=0, petotalhoy=0")
            Consultar("UPDATE servicios SET shoy=0, stotalhoy=0, sehoy=0, setotalhoy=0")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>The last tasks of the day (dotros "1c"): a copy of the database in the backup folder.</summary>
    Public Sub EjecutarTareasFinales()
        MakeAccionBackup(RutaBackup.ToString, DBGlobal, RifEmpresa.ToString)
    End Sub

    ''' <summary>True when this station can write in its folder and reach the database.</summary>
    Public Function VerificarPermisosdeRutasyRed() As Boolean
        Try
            Dim prueba As String = RutaLocal.ToString & "permiso.tmp"
            IO.File.WriteAllText(prueba, YoSoy)
            IO.File.Delete(prueba)
            Return Consultar("SELECT 1") IsNot Nothing
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Working on a remote company: True when this station's own server still answers.</summary>
    Public Function CheckRutaMaininRemote() As Boolean
        Dim ok As Boolean = ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal)
        CN_Close(CoN)
        Return ok
    End Function
    ''' <summary>Opens the day's statistics record (estadisticas) for the date given as yyyy-MM-dd.</summary>
    Public Sub Inst_InicializarEstadisticas(ymd As String)
        Consultar("INSERT IGNORE INTO estadisticas (efecha) VALUES (@p0)", ymd)
    End Sub

    ''' <summary>
    ''' At day end: the day's invoices, credit and debit notes (count and amount) go into its
    ''' statistics record, which is then signed with the SHA-256 of the sum of its fields 8, 9, 10,
    ''' 12, 14, 16, 18, 20 and 22, as Espreports checks it.
    ''' </summary>
    Public Sub FirmarEstadisticasDone(fecha As String)
        Dim dia As Date = EformatTime(fecha)
        Consultar("INSERT IGNORE INTO estadisticas (efecha) VALUES (@p0)", dia)
        Consultar("UPDATE estadisticas e SET " &
                  "e_facturas=(SELECT COUNT(*) FROM ventas WHERE fdate=@p0 AND ftipo='FCT'), e_montofacturas=(SELECT IFNULL(SUM(ftotal),0) FROM ventas WHERE fdate=@p0 AND ftipo='FCT'), " &
                  "e_ncredito=(SELECT COUNT(*) FROM ventas WHERE fdate=@p0 AND ftipo='NCD'), e_montoncredito=(SELECT IFNULL(SUM(ftotal),0) FROM ventas WHERE fdate=@p0 AND ftipo='NCD'), " &
                  "e_ndebito=(SELECT COUNT(*) FROM ventas WHERE fdate=@p0 AND ftipo='NDB'), e_montondebito=(SELECT IFNULL(SUM(ftotal),0) FROM ventas WHERE fdate=@p0 AND ftipo='NDB') " &
                  "WHERE efecha=@p0", dia)
        Dim suma As Double = CDbl(Consultar("SELECT e_montocierra+e_devol0+e_devol1+e_devol3+e_comandas+e_comandasanul+e_cortesimp+e_cortespant+e_facturas FROM estadisticas WHERE efecha=@p0", dia))
        Consultar("UPDATE estadisticas SET ehash=@p1 WHERE efecha=@p0", dia, New Correo().ObtenerHashSHA256(CStr(suma)))
    End Sub

    ''' <summary>
    ''' Before the day closes: documents of the period whose check (fdetallepago, the SHA-256 of
    ''' "fpedid_ftotal") no longer matches were altered outside the program; they are reported.
    ''' </summary>
    Public Sub ChcekMark_Abuse(fecha1 As String, fecha2 As String)
        Dim correo As New Correo, alterados As New List(Of String)
        Dim t As DataTable = ReportsAll.LeerTabla("SELECT ftipo, fnumero, fpedid, ftotal, fdetallepago FROM ventas WHERE fdate BETWEEN @p0 AND @p1", EformatTime(fecha1), EformatTime(fecha2))
        For Each r As DataRow In t.Rows
            If correo.ObtenerHashSHA256(r("fpedid").ToString & "_" & Replace(r("ftotal").ToString, ",", ".")) <> r("fdetallepago").ToString Then alterados.Add(r("ftipo") & " " & r("fnumero"))
        Next
        If alterados.Count > 0 Then MsgBox("¡Intrusión reconocida! Documentos alterados fuera del programa:" & vbCrLf & String.Join(", ", alterados), MsgBoxStyle.Critical, "Documentos alterados")
    End Sub

    ''' <summary>True when a place (table, bar…) in npide has had its account open (occupied or leaving) for more than 48 hours.</summary>
    Public Function PeriodoDeVidaPuestosToLock() As Boolean
        Return CLng(Consultar("SELECT COUNT(*) FROM npide WHERE ncuenta IN (1,2) AND nabierta < @p0", Now.AddHours(-48))) > 0
    End Function

    ''' <summary>Shows the help page RutaLocal\Help\{tema}.htm in the internal browser.</summary>
    Public Sub Showhelp1(tema As String, extra As String)
        Dim archivo As String = RutaLocal.ToString & "Help\" & tema & ".htm"
        If Not IO.File.Exists(archivo) Then
            MsgBox("¡No hay ayuda instalada para este tema!", MsgBoxStyle.Information, "Ayuda")
            Exit Sub
        End If
        web1.wbro1.Navigate(IO.Path.GetFullPath(archivo.Replace("\"c, IO.Path.DirectorySeparatorChar)))
        web1.Show()
    End Sub
End Module
