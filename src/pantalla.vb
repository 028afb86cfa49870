''' <summary>
''' Manages an item-template grid. On load it rebuilds db1's four columns. bt1 asks for
''' confirmation, clears the rows and swaps its enabled state with bt4. bt2 opens Busqueda tagged
''' with "Pantalla", and bt5 closes the form through the menu item's handler.
''' </summary>
Public Class pantalla

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
        Me.Dispose()
    End Sub


    Private Sub bt1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt1.Click
        Dim resp As Short = 0
        resp = MsgBox("¿Desea crear una nueva plantilla de Items?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Plantilla de Items")
        ' Answering No leaves the rows and both buttons unchanged.
        If resp = vbNo Then
            Exit Sub
        End If
        ' Only the rows are cleared, so the columns built in Load stay in place.
        db1.Rows.Clear()
        bt4.Enabled = True
        bt1.Enabled = False
        bt2.Focus()

    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt5.Click
        SalirToolStripMenuItem.PerformClick()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btp1.Click
        pantalla_p.ShowDialog()
    End Sub

    Private Sub pantalla_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        db1.Columns.Clear()
        db1.Columns.Add(0, "Código")
        db1.Columns.Add(1, "Descripción")
        ' The header holds Mone's value as it was when the form loaded.
        db1.Columns.Add(2, "Precio " & Mone.ToString)
        db1.Columns.Add(3, "Departamento")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt2.Click
        Busqueda.lblllamada.Text = "Pantalla"
        Busqueda.TlAdd.Enabled = True
        Busqueda.TextBox1.Focus()
        ' Show is non-modal, so this form stays usable while Busqueda is open.
        Busqueda.Show()
    End Sub

    Private Sub bt4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt4.Click
        bt1.Enabled = True
        bt4.Enabled = False

    End Sub
End Class
