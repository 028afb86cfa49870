' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class CajaInfp
    Inherits Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "CajaInfp"
        Text = "Estaciones y Operadores"
        ClientSize = New Size(640, 420)
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
