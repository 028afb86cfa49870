' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class Clientes
    Inherits Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "Clientes"
        Text = "Ficha de Clientes"
        ClientSize = New Size(640, 420)
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
