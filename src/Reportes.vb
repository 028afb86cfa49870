' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class Reportes
    Inherits Form

    Private WithEvents date1, date2 As DateTimePicker
    Private WithEvents cmbmoving As ComboBox

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "Reportes"
        Text = "Reportes Históricos"
        ClientSize = New Size(640, 420)
        cmbmoving = New ComboBox With {.Location = New Point(12, 12), .Width = 120}
        date1 = New DateTimePicker With {.Location = New Point(150, 12), .Format = DateTimePickerFormat.Short, .Width = 120}
        date2 = New DateTimePicker With {.Location = New Point(290, 12), .Format = DateTimePickerFormat.Short, .Width = 120}
        Controls.AddRange({cmbmoving, date1, date2})
    End Sub

    ''' <summary>Shows the period it is given (dates as dd/MM/yyyy text, period name).</summary>
    Friend Sub PrepararEntorno(tipo As Integer, fecha1 As String, fecha2 As String, periodo As String)
        date1.Value = EformatTime(fecha1)
        date2.Value = EformatTime(fecha2)
        cmbmoving.Text = periodo
    End Sub
End Class
