' Screen of the larger program that this program only opens; it has only the members its callers use.
''' <summary>Base of the three retention-issuing screens: proveedor's picker hands over the supplier's RIF.</summary>
Public Class FormaRetencion
    Inherits Form

    Friend WithEvents txtrif As TextBox

    Protected Sub New(nombre As String, titulo As String)
        Name = nombre
        Text = titulo
        ClientSize = New Size(520, 60)
        txtrif = New TextBox With {.Location = New Point(130, 12), .Width = 200}
        Controls.Add(New Label With {.Text = "RIF Proveedor", .Location = New Point(12, 15), .AutoSize = True})
        Controls.Add(txtrif)
    End Sub

    ''' <summary>The supplier's RIF is shown in txtrif.</summary>
    Friend Sub BuscarProv(rif As String)
        txtrif.Text = rif
    End Sub
End Class
