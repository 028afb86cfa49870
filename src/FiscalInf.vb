' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class FiscalInf
    Inherits Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "FiscalInf"
        Text = "Consola de Control de Impresoras Fiscales"
        ClientSize = New Size(640, 420)
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
