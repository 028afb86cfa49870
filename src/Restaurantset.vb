' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class Restaurantset
    Inherits Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "Restaurantset"
        Text = "Mesas, Barras y Delivery"
        ClientSize = New Size(640, 420)
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
