''' <summary>
''' Report display form: the reports of RventasNew and the ReportsAll loaders fill the grid Dbh,
''' the title lbltitulor, the layout code Label1 and the totals lbl1..lbl7 (captions) and lblp1..lblp7 (values).
''' </summary>
Public Class Lreports
    Inherits Form

    Friend WithEvents Dbh As DataGridView
    Friend lbltitulor, Label1, lblmor As Label
    Friend lbl1, lbl2, lbl3, lbl4, lbl5, lbl6, lbl7 As Label
    Friend lblp1, lblp2, lblp3, lblp4, lblp5, lblp6, lblp7 As Label

    Public Sub New()
        Text = "Reportes"
        ClientSize = New Size(1000, 560)
        lbltitulor = New Label With {.Dock = DockStyle.Top, .Height = 28, .Font = New Font(Font.FontFamily, 11, FontStyle.Bold), .TextAlign = ContentAlignment.MiddleLeft}
        Label1 = New Label With {.Visible = False}
        Dbh = New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .ReadOnly = True}
        Dim pie As New TableLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 64, .ColumnCount = 7, .RowCount = 3}
        Dim titulos(6), valores(6) As Label
        For i As Integer = 0 To 6
            titulos(i) = New Label With {.AutoSize = True}
            valores(i) = New Label With {.AutoSize = True, .Font = New Font(Font, FontStyle.Bold)}
            pie.Controls.Add(titulos(i), i, 0)
            pie.Controls.Add(valores(i), i, 1)
        Next
        lblmor = New Label With {.AutoSize = True}
        pie.Controls.Add(lblmor, 0, 2)
        pie.SetColumnSpan(lblmor, 7)
        lbl1 = titulos(0) : lbl2 = titulos(1) : lbl3 = titulos(2) : lbl4 = titulos(3) : lbl5 = titulos(4) : lbl6 = titulos(5) : lbl7 = titulos(6)
        lblp1 = valores(0) : lblp2 = valores(1) : lblp3 = valores(2) : lblp4 = valores(3) : lblp5 = valores(4) : lblp6 = valores(5) : lblp7 = valores(6)
        Controls.AddRange({Dbh, pie, lbltitulor, Label1})
    End Sub

    ''' <summary>Blanks the totals captions and values before a report writes its own.</summary>
    Public Sub BorrarAqui()
        For Each l As Label In {lbl1, lbl2, lbl3, lbl4, lbl5, lbl6, lbl7, lblp1, lblp2, lblp3, lblp4, lblp5, lblp6, lblp7}
            l.Text = ""
        Next
    End Sub
End Class
