''' <summary>
''' Dialog opened modally from pantalla; its splitter-moved handler has an empty body.
''' </summary>
Public Class pantalla_p

    Private Sub SplitContainer1_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs)

    End Sub
End Class
