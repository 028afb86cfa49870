' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class invent
    Inherits Form

    Friend WithEvents txtidprovee, txtprovee As TextBox

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "invent"
        Text = "Inventarios"
        ClientSize = New Size(520, 90)
        txtidprovee = New TextBox : txtprovee = New TextBox
        Dim cap = {"Id Proveedor", "Proveedor"}
        Dim ctl As Control() = {txtidprovee, txtprovee}
        For i = 0 To ctl.Length - 1
            Controls.Add(New Label With {.Text = cap(i), .Location = New Point(12, 15 + i * 30), .AutoSize = True})
            ctl(i).SetBounds(130, 12 + i * 30, 370, 22)
            Controls.Add(ctl(i))
        Next
    End Sub
End Class
