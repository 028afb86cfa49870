' Fills the payment form from the open sales form: IClonInf copies its totals into local labels,
' formatting amounts with My_Formati and decTot, while menu handlers open the client list or call
' FacturarLegal. The final total adds the cash advance to the sale total.
Imports System.Drawing.Printing
Partial Public Class Pagos
    Inherits System.Windows.Forms.Form

#Region ""

    Private Sub SeleccionarClienteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SeleccionarClienteToolStripMenuItem.Click
        ListaClientes.chkopcion.Text = "Agregar Resultados a Pagos"
        ListaClientes.TextBox1.Focus()
        ListaClientes.Show()
    End Sub
    Sub IClonInf()
        lblsub.Text = My_Formati(ventas.lblsub.Text, decTot, 1)
        lblprd.Text = ventas.Lblprd.Text
        lbldesc1.Text = ventas.LblDesc1.Text
        lblrper.Text = My_Formati(ventas.lblporser.Text, decTot, 1)
        lblrecar.Text = My_Formati(ventas.lblserv1.Text, decTot, 1)

        If IsContribuyente = False Then
            Label2.Text = IVApais.ToString & " Exonerado"
            lblpiva.Text = 0
        Else
            Label2.Text = IVApais.ToString & " %"
            ' A non-numeric tag is reset to 0 on the sales form itself, so the formatting below
            ' always receives a number.
            If Not IsNumeric(ventas.lbldescribeiva.Tag) Then
                ventas.lbldescribeiva.Tag = 0
            End If
            lblpiva.Text = My_Formati(ventas.lbldescribeiva.Tag, decTot, 1)
        End If

        lbliva.Text = My_Formati(ventas.lblIva1.Text, decTot, 1)
        Label8.Text = OtrImpuesto.ToString & " %"
        lblotriva.Text = Format(CDbl(Iva4), "0.00")
        lbliva4.Text = My_Formati(ventas.lblotroimp.Text, decTot, 1)
        lblavanceef.Text = My_Formati(ventas.lblretiroefec.Text, decTot, 1)
        ' Reads lblavanceef only after it was set above, so that order matters; a sale total of
        ' 100 with an advance of 20 shows 120.
        lblfinal.Text = My_Formati(CDbl(ventas.lbltotalVenta.Text) + CDbl(lblavanceef.Text), decTot, 1)
    End Sub

    Private Sub FacturarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FacturarToolStripMenuItem.Click
        FacturarLegal(0)
    End Sub

#End Region
End Class
