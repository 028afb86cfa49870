' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class Presupuestos
    Inherits Form

    Public Sub New()
        Name = "Presupuestos"
        Text = "Cotizaciones y Presupuestos"
        ClientSize = New Size(640, 420)
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
