' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class MerchantOtp
    Inherits Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "MerchantOtp"
        Text = "Funciones Merchant"
        ClientSize = New Size(640, 420)
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
