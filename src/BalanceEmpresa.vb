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

    ''' <summary>The balance itself is the larger program's report: here it leaves the grid and totals empty,
    ''' so Espreports' administrative section has no rows.</summary>
    Friend Sub preparartodo()
        db1.Rows.Clear()
        lbla.Text = ""
        lblb.Text = ""
    End Sub
End Class
