' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class AuditoriaFiscal
    Inherits Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "AuditoriaFiscal"
        Text = "Auditoría por Deberes Formales"
        ClientSize = New Size(640, 420)
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
