' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class FindInDocs
    Inherits Form

    Friend WithEvents lblestado As Label
    Friend WithEvents txtbusqueda As TextBox

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "FindInDocs"
        Text = "Busqueda de Productos y Servicios en Documentos"
        ClientSize = New Size(640, 420)
        txtbusqueda = New TextBox With {.Location = New Point(12, 12), .Width = 300}
        lblestado = New Label With {.Location = New Point(330, 15), .AutoSize = True}
        Controls.AddRange({txtbusqueda, lblestado})
    End Sub
End Class
