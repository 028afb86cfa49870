' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class SucursalesMain
    Inherits Form

    Friend WithEvents lblopcione As Label

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "SucursalesMain"
        Text = "Listar Sucursales"
        ClientSize = New Size(640, 420)
        StartPosition = FormStartPosition.CenterScreen
        lblopcione = New Label With {.Location = New Point(12, 12), .AutoSize = True}
        Controls.Add(lblopcione)
    End Sub
End Class
