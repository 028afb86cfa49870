' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class EmpresasFilialesMain
    Inherits Form

    Friend WithEvents lblcambioprocess As Label

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "EmpresasFilialesMain"
        Text = "Listar Empresas Filiales"
        ClientSize = New Size(640, 420)
        StartPosition = FormStartPosition.CenterScreen
        lblcambioprocess = New Label With {.Location = New Point(12, 12), .AutoSize = True}
        Controls.Add(lblcambioprocess)
    End Sub
End Class
