' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class SorteoLocal
    Inherits Form

    Friend WithEvents lbltotalfilas As Label

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "SorteoLocal"
        Text = "Sorteo"
        ClientSize = New Size(400, 120)
        StartPosition = FormStartPosition.CenterScreen
        Controls.Add(New Label With {.Text = "Registros:", .Location = New Point(12, 15), .AutoSize = True})
        lbltotalfilas = New Label With {.Location = New Point(100, 15), .AutoSize = True}
        Controls.Add(lbltotalfilas)
    End Sub
End Class
