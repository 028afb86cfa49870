' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class Rfinanciero
    Inherits Form

    Friend WithEvents Dbcaja, DbTotalMedios As DataGridView
    Private WithEvents lblperiodo As Label

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "Rfinanciero"
        Text = "Reporte Financiero"
        ClientSize = New Size(800, 500)
        StartPosition = FormStartPosition.CenterScreen
        lblperiodo = New Label With {.Location = New Point(12, 12), .AutoSize = True}
        Dbcaja = New DataGridView With {.Location = New Point(12, 40), .Size = New Size(776, 260), .AllowUserToAddRows = False, .ReadOnly = True}
        DbTotalMedios = New DataGridView With {.Location = New Point(12, 310), .Size = New Size(776, 180), .AllowUserToAddRows = False, .ReadOnly = True}
        ' Callers read Dbcaja's columns 1, 2, 3, 9 and 20 and DbTotalMedios' 1-3 by index.
        For Each c As String In {"Fecha", "Medio de Pago", "Moneda", "Monto Medio", "Tasa de Cambio", "Documento", "Cliente", "Hora", "Operador", "Total " & Mone.ToString,
                                 "Equipo", "Categoría", "Banco / Detalle", "Fecha de Pago", "Nro. Pedido", "Movimiento", "Condición", "Lugar", IDpais.ToString, "Vendedor", "Referencia"}
            Dbcaja.Columns.Add(c, c)
        Next
        For Each c As String In {"Moneda", "Medio de Pago", "Total Medio", "Total " & Mone.ToString}
            DbTotalMedios.Columns.Add(c, c)
        Next
        Controls.AddRange({lblperiodo, Dbcaja, DbTotalMedios})
    End Sub

    ''' <summary>Shows the title and period it is given (dates as text) with the period's payments as
    ''' FacturarLegal records them (ispagos): each payment line in Dbcaja (by document when agrupado) and
    ''' the totals by payment method and currency in DbTotalMedios. Credit entries (change, cash advance)
    ''' and the payments of credit notes count as money out; voided documents are left out. The criteria,
    ''' counters and silencioso flag callers pass ("", 0, True/False) have no use here.</summary>
    Friend Sub SetDatosIniciales(criterio1 As String, criterio2 As String, fecha1 As String, fecha2 As String, titulo As String,
                                 n1 As Integer, n2 As Integer, n3 As Integer, agrupado As Boolean, silencioso As Boolean)
        Text = titulo
        lblperiodo.Text = "Desde " & fecha1 & " Hasta " & fecha2
        Dbcaja.Rows.Clear()
        DbTotalMedios.Rows.Clear()
        Dim desde As String = " from ispagos s join ventas v on v.fpedid=s.sidped and s.stipodoc=if(v.ftipo='NCD',1,0) left join monedas m on m.idmoneda=s.smoneda where v.fdate between @p0 and @p1 and v.fclienten<>'ANULADO'"
        Dim signo As String = "if(v.ftipo='NCD',-1,1)*if(s.sdebehaber=1,-1,1)"
        Dim t As DataTable = ReportsAll.LeerTabla("select v.*, s.*, ifnull(m.mnombre,'') moneda, " & signo & " signo" & desde & " order by " & If(agrupado, "v.fpedid, ", "") & "s.sid", CDate(fecha1).Date, CDate(fecha2).Date)
        If t Is Nothing Then Exit Sub
        Dim medios As New Prod_listados
        For Each r As DataRow In t.Rows
            Dim pagado As String = If(IsDBNull(r("sdatepay")), "", CDate(r("sdatepay")).ToShortDateString)
            Dbcaja.Rows.Add(CDate(r("fdate")).ToShortDateString, r("sdeta"), r("moneda"), My_Formati(r("signo") * r("smontob"), decTot, 1), My_Formati(r("stcambio"), decTot, 1),
                            r("ftipo") & " " & r("fnumero"), r("fclienten"), r("fhora"), r("fuser"), My_Formati(r("signo") * r("smontoa"), decTot, 1), r("fequipo"),
                            medios.DevCategoriaMedioPagoSTR(r("stipopago")), r("sbanco"), pagado, r("sidped"), If(r("signo") < 0, "Egreso", "Ingreso"), r("fcondicion"),
                            r("ftransporte"), r("fclienterif"), r("fvende"), r("sref"))
        Next
        t = ReportsAll.LeerTabla("select ifnull(m.mnombre,'') moneda, s.sdeta, sum(" & signo & "*s.smontob) b, sum(" & signo & "*s.smontoa) a" & desde &
                                 " group by s.sdeta, s.smoneda order by s.sdeta, s.smoneda", CDate(fecha1).Date, CDate(fecha2).Date)
        For Each r As DataRow In t.Rows
            DbTotalMedios.Rows.Add(r("moneda"), r("sdeta") & " " & r("moneda"), My_Formati(r("b"), decTot, 1), My_Formati(r("a"), decTot, 1))
        Next
    End Sub
End Class
