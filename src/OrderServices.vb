' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class OrderServices
    Inherits Form

    ''' <summary>
    ''' Eight boxes, stacked 30 pixels apart in declaration order.
    ''' </summary>
    Friend WithEvents txtidprov, txtprov, txtrifprov, txttelef, txtdir, txtmail, txtpersoncont, txtreferencia1 As TextBox

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "OrderServices"
        Text = "Ordenes de Servicio"
        ClientSize = New Size(520, 270)
        txtidprov = New TextBox : txtprov = New TextBox : txtrifprov = New TextBox : txttelef = New TextBox
        txtdir = New TextBox : txtmail = New TextBox : txtpersoncont = New TextBox : txtreferencia1 = New TextBox
        Dim cap = {"Id Proveedor", "Proveedor", "RIF", "Teléfono", "Dirección", "Correo", "Persona Contacto", "Referencia"}
        Dim ctl As Control() = {txtidprov, txtprov, txtrifprov, txttelef, txtdir, txtmail, txtpersoncont, txtreferencia1}
        For i = 0 To ctl.Length - 1
            Controls.Add(New Label With {.Text = cap(i), .Location = New Point(12, 15 + i * 30), .AutoSize = True})
            ctl(i).SetBounds(130, 12 + i * 30, 370, 22)
            Controls.Add(ctl(i))
        Next
    End Sub
End Class
