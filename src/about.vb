' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class about
    Inherits Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "about"
        Text = "Acerca de.."
        ClientSize = New Size(360, 100)
        StartPosition = FormStartPosition.CenterScreen
        Controls.Add(New Label With {.Text = Application.ProductName & " " & Application.ProductVersion, .Location = New Point(12, 20), .AutoSize = True})
    End Sub
End Class
