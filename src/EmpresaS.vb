' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class EmpresaS
    Inherits Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "EmpresaS"
        Text = "Selección de Empresa"
        ClientSize = New Size(640, 420)
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
