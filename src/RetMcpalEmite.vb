' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class RetMcpalEmite
    Inherits Form

    Friend WithEvents txtrif As TextBox

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "RetMcpalEmite"
        Text = "Retenciones Municipales - Emisión"
        ClientSize = New Size(520, 60)
        txtrif = New TextBox With {.Location = New Point(130, 12), .Width = 200}
        Controls.Add(New Label With {.Text = "RIF Proveedor", .Location = New Point(12, 15), .AutoSize = True})
        Controls.Add(txtrif)
    End Sub

    ''' <summary>Proveedor's picker hands over the supplier's RIF: it is shown in txtrif.</summary>
    Friend Sub BuscarProv(rif As String)
        txtrif.Text = rif
    End Sub
End Class
