' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class AvancedDB
    Inherits Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "AvancedDB"
        Text = "Funciones Avanzadas de Base de Datos"
        ClientSize = New Size(640, 420)
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
