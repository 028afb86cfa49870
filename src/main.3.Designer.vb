Partial Class main
    Inherits System.Windows.Forms.Form

End Class
