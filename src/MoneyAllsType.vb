' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class MoneyAllsType
    Inherits Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "MoneyAllsType"
        Text = "Definir Tasa de Cambio de Monedas"
        ClientSize = New Size(520, 300)
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    ''' <summary>Prepares the dialog before it is shown; main passes 0 (open from the menu), which needs nothing here.</summary>
    Friend Sub SeriedeAcciLocales(modo As Integer)
    End Sub
End Class
