' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class AutoPagoPedido
    Inherits Form

    Friend WithEvents lblTipoPlace, lblNroPlace, LblMesname As Label

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "AutoPagoPedido"
        Text = "Estación de AutoPago Cliente"
        ClientSize = New Size(640, 420)
        StartPosition = FormStartPosition.CenterScreen
        lblTipoPlace = New Label With {.Location = New Point(12, 12), .AutoSize = True}
        lblNroPlace = New Label With {.Location = New Point(160, 12), .AutoSize = True}
        LblMesname = New Label With {.Location = New Point(260, 12), .AutoSize = True}
        Controls.AddRange({lblTipoPlace, lblNroPlace, LblMesname})
    End Sub
End Class
