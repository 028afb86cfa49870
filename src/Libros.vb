' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class Libros
    Inherits Form

    Friend WithEvents date1 As DateTimePicker
    Friend WithEvents cmbmoving As ComboBox

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "Libros"
        Text = "Libros de Venta y Compra"
        ClientSize = New Size(640, 420)
        cmbmoving = New ComboBox With {.Location = New Point(12, 12), .Width = 120}
        date1 = New DateTimePicker With {.Location = New Point(150, 12), .Format = DateTimePickerFormat.Short, .Width = 120}
        Controls.AddRange({cmbmoving, date1})
    End Sub
End Class
