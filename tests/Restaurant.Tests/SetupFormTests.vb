Public Class SetupFormTests
    ' Falla si el formulario no se construye (InitializeComponent sin llamar, recursos ausentes) o si "Salir" no lo cierra.
    <Fact>
    Public Sub SetupFormOpensAndSalirClosesIt()
        UseTestDatabase() : CONF_LOCAL_Open()
        Dim f As New setup()
        f.Show()
        Assert.Equal(3, f.TabMain.TabPages.Count)
        f.tlexit.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub
End Class
