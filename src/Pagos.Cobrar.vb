' The charge step of the sales screen: it hands the sale to Pagos (kept with Pagos so both enter the build together).
Partial Public Class ventas
    Private Sub btncobrar_Click(sender As Object, e As EventArgs) Handles btncobrar.Click
        If dgvlineas.Rows.Count = 0 Then
            MsgBox("¡No hay productos en la venta!", MsgBoxStyle.Exclamation, "Cobrar") : Exit Sub
        End If
        Pagos.IClonInf()
        Pagos.ShowDialog()
    End Sub
End Class
