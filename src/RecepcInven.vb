' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class RecepcInven
    Inherits Form

    Friend WithEvents txtidprov, txtprov, txtrifprov As TextBox

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "RecepcInven"
        Text = "Recepción de Mercancía"
        ClientSize = New Size(520, 120)
        txtidprov = New TextBox : txtprov = New TextBox : txtrifprov = New TextBox
        Dim cap = {"Id Proveedor", "Proveedor", "RIF"}
        Dim ctl As Control() = {txtidprov, txtprov, txtrifprov}
        For i = 0 To ctl.Length - 1
            Controls.Add(New Label With {.Text = cap(i), .Location = New Point(12, 15 + i * 30), .AutoSize = True})
            ctl(i).SetBounds(130, 12 + i * 30, 370, 22)
            Controls.Add(ctl(i))
        Next
    End Sub
End Class
