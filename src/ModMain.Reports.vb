''' <summary>Statistics of stations, kitchen orders, bill previews and fiscal documents (table estadisticas), and the demo line of the e-mail report.</summary>
Partial Public Module ModMain
    ''' <summary>
    ''' The days from fecha1 to fecha2 as records ended by "~", each of 29 "|" fields in the order of
    ''' the estadisticas columns; amounts in the current culture's format, field 28 the day's stored hash.
    ''' </summary>
    Public Function Get_GlobalEstadisticoGlobalProcesosyAcciones(fecha1 As String, fecha2 As String) As String
        Dim t As DataTable = LeerTabla("SELECT * FROM estadisticas WHERE efecha BETWEEN @p0 AND @p1 ORDER BY efecha", CDate(fecha1).Date, CDate(fecha2).Date)
        Return String.Concat(t.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Skip(1).Take(28).Select(Function(v) CStr(CDbl(v)))) & "|" & r("ehash") & "~"))
    End Function

    ''' <summary>The licence line of the daily e-mail for demo type tipo: 2 the free edition, others the 30-day demo.</summary>
    Public Function DemMensajeTipo(tipo As Integer) As String
        Return "Usted está usando este programa en versión " & If(tipo = 2, "LIMITADA para Emprendedores.", "DEMOSTRATIVA de 30 días.")
    End Function
End Module
