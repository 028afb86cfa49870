' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class PaqueteProd
    Inherits Form

    Friend WithEvents LblLlamada As Label

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "PaqueteProd"
        Text = "Paquetes y combos"
        ClientSize = New Size(640, 420)
        StartPosition = FormStartPosition.CenterScreen
        LblLlamada = New Label With {.Location = New Point(12, 12), .AutoSize = True, .Visible = False}
        Controls.Add(LblLlamada)
    End Sub
End Class
