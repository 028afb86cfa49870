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
        Controls.AddRange({lblperiodo, Dbcaja, DbTotalMedios})
    End Sub

    ''' <summary>Shows the title and period it is given (dates as text). The movements themselves are
    ''' the larger program's report: Dbcaja and DbTotalMedios stay empty here. The criteria, counters
    ''' and flags callers pass ("", 0, True/False) have no use here.</summary>
    Friend Sub SetDatosIniciales(criterio1 As String, criterio2 As String, fecha1 As String, fecha2 As String, titulo As String,
                                 n1 As Integer, n2 As Integer, n3 As Integer, agrupado As Boolean, silencioso As Boolean)
        Text = titulo
        lblperiodo.Text = "Desde " & fecha1 & " Hasta " & fecha2
    End Sub
End Class
