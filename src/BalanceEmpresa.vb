' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class BalanceEmpresa
    Inherits Form

    Friend WithEvents db1 As DataGridView
    Friend WithEvents lbla, lblb As Label

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "BalanceEmpresa"
        Text = "Reporte Administrativo"
        ClientSize = New Size(640, 420)
        db1 = New DataGridView With {.Location = New Point(12, 12), .Size = New Size(616, 360), .AllowUserToAddRows = False, .ReadOnly = True}
        db1.Columns.Add("desc", "Descripción")
        db1.Columns.Add("a", "Monto Valor A")
        db1.Columns.Add("b", "Monto Valor B")
        lbla = New Label With {.Location = New Point(300, 385), .AutoSize = True}
        lblb = New Label With {.Location = New Point(460, 385), .AutoSize = True}
        Controls.AddRange({db1, lbla, lblb})
    End Sub

    Private Sub BalanceEmpresa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        preparartodo()
    End Sub

    ''' <summary>The business day's (dailydat) figures: sales collected and credit sales still owed (credit
    ''' notes subtract, voided documents are left out), the day's supplier documents paid and still owed, and
    ''' expenses, as money out. A is in Mone (supplier documents in another currency at their own rate), B in
    ''' Monex1 at the day's rate (Vmonexa1); lbla and lblb hold the balance. Rows that come to 0 are left out.</summary>
    Friend Sub preparartodo()
        db1.Rows.Clear()
        Dim documentos As String = " from ventas where fdate=@p0 and ftipo in ('FCT','NDB','NCD','NTE') and fclienten<>'ANULADO'"
        Dim enMone As String = "if(lmonedeuda=0,1,ltasacambio)*"
        Dim t As DataTable = ReportsAll.LeerTabla("select 'Ventas cobradas' c, sum(if(ftipo='NCD',-1,1)*ftotal-fpco) a" & documentos &
            " union all select 'Ventas a crédito por cobrar', sum(fpco)" & documentos &
            " union all select 'Documentos de proveedores pagados', -sum(" & enMone & "ltotalpagado) from deudasupplierlist where lfecha=@p0 and lidtipodeuda=1" &
            " union all select 'Documentos de proveedores por pagar', -sum(" & enMone & "(ltotaldeuda-ltotalpagado)) from deudasupplierlist where lfecha=@p0 and lidtipodeuda=1" &
            " union all select 'Gastos', -sum(" & enMone & "ltotaldeuda) from deudasupplierlist where lfecha=@p0 and lidtipodeuda=2", Consultar("SELECT dfecha1 FROM dailydat WHERE ddecovi=10"))
        Dim a, b As Double
        If t IsNot Nothing Then
            For Each r As DataRow In t.Rows
                If IsDBNull(r("a")) OrElse r("a") = 0 Then Continue For
                Dim enB As Double = If(Vmonexa1 > 0, r("a") / Vmonexa1, 0)
                db1.Rows.Add(r("c"), My_Formati(r("a"), decTot, 1), My_Formati(enB, decTot, 1))
                a += r("a") : b += enB
            Next
        End If
        lbla.Text = My_Formati(a, decTot, 1)
        lblb.Text = My_Formati(b, decTot, 1)
    End Sub
End Class
