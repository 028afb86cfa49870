Partial Public Class setup

    ' Salir sin guardar los cambios.
    Private Sub tlexit_Click(sender As Object, e As EventArgs) Handles tlexit.Click
        Me.Close()
    End Sub

End Class
