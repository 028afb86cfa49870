' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class ContarInventManual
    Inherits Form

    Private WithEvents lblperiodo As Label

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "ContarInventManual"
        Text = "Conteo Manual de existencias por ventas diarias"
        ClientSize = New Size(640, 420)
        lblperiodo = New Label With {.Location = New Point(12, 12), .AutoSize = True}
        Controls.Add(lblperiodo)
    End Sub

    ''' <summary>Shows the title and period it is given; main passes 0 as the kind, which has no use here.</summary>
    Friend Sub SetDatosIniciales(tipo As Integer, titulo As String, fecha1 As String, fecha2 As String)
        Text = titulo
        lblperiodo.Text = "Desde " & fecha1 & " Hasta " & fecha2
    End Sub
End Class
