' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class EgresoGastoExt
    Inherits Form

    Private WithEvents lblfecha, lblmoneda As Label

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "EgresoGastoExt"
        Text = "Reporte de Egresos"
        ClientSize = New Size(640, 420)
        lblfecha = New Label With {.Location = New Point(12, 12), .AutoSize = True}
        lblmoneda = New Label With {.Location = New Point(200, 12), .AutoSize = True}
        Controls.AddRange({lblfecha, lblmoneda})
    End Sub

    ''' <summary>Shows the date and currency it is given; main passes (True, "", "", business date, Mone),
    ''' and the flag and the two empty criteria have no use here.</summary>
    Friend Sub SetDatosIniciales(todos As Boolean, criterio1 As String, criterio2 As String, fecha As String, moneda As String)
        lblfecha.Text = fecha
        lblmoneda.Text = moneda
    End Sub
End Class
