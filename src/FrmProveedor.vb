' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class FrmProveedor
    Inherits Form

    Friend WithEvents TxtRifProveedor As TextBox
    Friend WithEvents LblProveedorName, LblIdProveedor As Label

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "FrmProveedor"
        Text = "Formulario de proveedor"
        ClientSize = New Size(520, 90)
        TxtRifProveedor = New TextBox With {.Location = New Point(12, 12), .Width = 160}
        LblIdProveedor = New Label With {.Location = New Point(190, 15), .AutoSize = True}
        LblProveedorName = New Label With {.Location = New Point(12, 50), .AutoSize = True}
        Controls.AddRange({TxtRifProveedor, LblIdProveedor, LblProveedorName})
    End Sub

    ''' <summary>Proveedor's picker hands over the supplier id: it is kept in LblIdProveedor.Tag.</summary>
    Friend Sub FindProductosFromdistribuidor(idProveedor As Integer)
        LblIdProveedor.Tag = idProveedor
    End Sub
End Class
