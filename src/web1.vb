''' <summary>
''' Internal browser (an MDI child of main) that shows the report pages of RutaLocal\Update and the
''' product news page: the address bar (Tlt1) shows the page loaded and Enter there opens what is typed.
''' </summary>
Public Class web1
    Inherits Form

    Friend WithEvents Barra As ToolStrip
    Friend WithEvents Tlt1 As ToolStripTextBox
    Friend WithEvents wbro1 As WebBrowser

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Barra = New ToolStrip
        Tlt1 = New ToolStripTextBox With {.AutoSize = False, .Width = 600}
        wbro1 = New WebBrowser With {.Dock = DockStyle.Fill}
        Barra.Items.Add(Tlt1)
        Controls.Add(wbro1)
        Controls.Add(Barra)
        Name = "web1"
        Text = "Navegador"
        ClientSize = New Size(900, 600)
    End Sub

    ''' <summary>Hides the address bar when True.</summary>
    Public Sub EsconderBarra(esconder As Boolean)
        Barra.Visible = Not esconder
    End Sub

    Private Sub wbro1_Navigated(sender As Object, e As WebBrowserNavigatedEventArgs) Handles wbro1.Navigated
        Tlt1.Text = e.Url.ToString
    End Sub

    Private Sub Tlt1_KeyDown(sender As Object, e As KeyEventArgs) Handles Tlt1.KeyDown
        If e.KeyCode = Keys.Enter Then wbro1.Navigate(Tlt1.Text)
    End Sub
End Class
