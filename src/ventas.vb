Imports MySql.Data.MySqlClient
''' <summary>
''' Sales screen: the lines of the open sale (products by code from productos) and its totals, which
''' Pagos copies when the sale is charged. AbrirCuentaPLace (puntodeventa) prepares it for a place.
''' </summary>
Public Class ventas
    Inherits Form

    Friend WithEvents MenuStrip1 As New MenuStrip
    Friend WithEvents EnMonedaAToolStripMenuItem As New ToolStripMenuItem With {.CheckOnClick = True}
    Friend WithEvents EnMonedaBToolStripMenuItem As New ToolStripMenuItem With {.CheckOnClick = True}
    Friend lbltipo As New Label With {.Location = New Point(10, 32), .Size = New Size(80, 20), .Font = New Font("Segoe UI", 10, FontStyle.Bold)}
    Friend lblTipoPlace As New Label With {.Location = New Point(95, 32), .Size = New Size(70, 20), .Visible = False}
    Friend lblNroPlace As New Label With {.Location = New Point(170, 32), .Size = New Size(40, 20), .Text = "0"}
    Friend LblMesname As New Label With {.Location = New Point(215, 32), .Size = New Size(200, 20)}
    Friend WithEvents txtcodigo As New TextBox With {.Location = New Point(10, 58), .Width = 200}
    Friend Nucant As New NumericUpDown With {.Location = New Point(215, 58), .Width = 70, .DecimalPlaces = 3, .Minimum = 0.001D, .Maximum = 100000, .Value = 1}
    Friend WithEvents dgvlineas As New DataGridView With {.Location = New Point(10, 88), .Size = New Size(640, 360), .AllowUserToAddRows = False,
        .ReadOnly = True, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .RowHeadersVisible = False}
    ' Totals (AutosumaFac); the percentages Lblprd and lblporser are set from Pagos (FrmDesc).
    Friend lblsub As Label = Total(0), Lblprd As Label = Total(1), LblDesc1 As Label = Total(2), lblporser As Label = Total(3)
    Friend lblserv1 As Label = Total(4), lbldescribeiva As Label = Total(5), lblIva1 As Label = Total(6), lblotroimp As Label = Total(7)
    Friend lbligtf As Label = Total(8), lblretiroefec As Label = Total(9), lbltotalVenta As Label = Total(10), lblTotalOtra As Label = Total(11)
    Friend WithEvents btncobrar As New Button With {.Text = "Cobrar", .Location = New Point(660, 400), .Size = New Size(200, 48)}

    ' Taxable base and tax by tax id (0 exempt, 1-3 Iva1-Iva3) and the cost of the lines, for the document.
    Friend Bases(3) As Double
    Friend Impuestos(3) As Double
    Friend CostoTotal As Double

    Public Sub New()
        Text = "Ventas"
        ClientSize = New Size(880, 460)
        StartPosition = FormStartPosition.CenterScreen
        KeyPreview = True
        Dim moneda As New ToolStripMenuItem("Moneda del Documento")
        moneda.DropDownItems.AddRange({EnMonedaAToolStripMenuItem, EnMonedaBToolStripMenuItem})
        MenuStrip1.Items.Add(moneda)
        MainMenuStrip = MenuStrip1
        For Each c As String() In {({"codigo", "Código"}), ({"descripcion", "Descripción"}), ({"cantidad", "Cantidad"}), ({"precio", "Precio"}),
                ({"taxid", "Imp."}), ({"tasa", "%"}), ({"costo", "Costo"}), ({"depa", "Dep."}), ({"subdep", "Sub."}), ({"medida", "Med."}),
                ({"tipo", "Tipo"}), ({"total", "Total"}), ({"enviado", "Comanda"})}
            dgvlineas.Columns.Add(c(0), c(1))
        Next
        For Each c As String In {"taxid", "costo", "depa", "subdep", "medida", "tipo"}
            dgvlineas.Columns(c).Visible = False
        Next
        dgvlineas.Columns("descripcion").Width = 240
        Dim titulos() As String = {"Sub-Total", "% Descuento", "Descuento", "% Servicio", "Servicio", "", "Impuesto", "Otro Impuesto", "IGTF", "Avance Efectivo", "TOTAL", ""}
        For i As Integer = 0 To 11
            Controls.Add(New Label With {.Text = titulos(i), .Location = New Point(660, 88 + i * 24), .Size = New Size(100, 20)})
        Next
        Controls.AddRange({MenuStrip1, lbltipo, lblTipoPlace, lblNroPlace, LblMesname, txtcodigo, Nucant, dgvlineas, lblsub, Lblprd, LblDesc1, lblporser,
            lblserv1, lbldescribeiva, lblIva1, lblotroimp, lbligtf, lblretiroefec, lbltotalVenta, lblTotalOtra, btncobrar})
        Controls.Add(New Label With {.Text = "Código (Enter)", .Location = New Point(290, 61), .AutoSize = True})
        LimpiarCuenta()
    End Sub

    Private Shared Function Total(i As Integer) As Label
        Return New Label With {.Text = "0", .Location = New Point(760, 88 + i * 24), .Size = New Size(100, 20), .TextAlign = ContentAlignment.MiddleRight}
    End Function

    Private Sub ventas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        EnMonedaAToolStripMenuItem.Text = "En " & Monex1.ToString
        EnMonedaBToolStripMenuItem.Text = "En " & Monex2.ToString
        txtcodigo.Focus()
    End Sub

    ''' <summary>Empties the sale: no lines, no discount, service or IGTF.</summary>
    Friend Sub LimpiarCuenta()
        dgvlineas.Rows.Clear()
        Lblprd.Text = 0 : lblporser.Text = 0 : lbligtf.Text = 0 : lblretiroefec.Text = 0
        AutosumaFac()
    End Sub

    ' A product code typed and Enter adds a line with the quantity beside it.
    Private Sub txtcodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtcodigo.KeyPress
        If e.KeyChar <> ChrW(Keys.Enter) Or Trim(txtcodigo.Text) = "" Then Exit Sub
        e.Handled = True
        If AgregarProducto(Trim(txtcodigo.Text), Nucant.Value) Then
            txtcodigo.Clear() : Nucant.Value = 1
        Else
            MsgBox("¡Producto no encontrado!", MsgBoxStyle.Exclamation, "Ventas")
        End If
    End Sub

    ''' <summary>Adds cantidad of product code at its first price and tax; False when there is no such product.</summary>
    Friend Function AgregarProducto(code As String, cantidad As Double) As Boolean
        Dim t As New DataTable
        Using cn As New MySqlConnection(CadenaConexion(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal)),
              da As New MySqlDataAdapter("select pcode,pdescribe,pventa1,piva,pcosto,pdepaid,plinid,pmedida from productos where pcode=@c", cn)
            da.SelectCommand.Parameters.AddWithValue("@c", code)
            da.Fill(t)
        End Using
        If t.Rows.Count = 0 Then Return False
        Dim r As DataRow = t.Rows(0)
        Dim taxid As Integer = r("piva")
        Dim precio As Double = r("pventa1")
        dgvlineas.Rows.Add(r("pcode"), r("pdescribe"), cantidad, precio, taxid, TasaImpuesto(taxid), r("pcosto"), r("pdepaid"), r("plinid"),
            Math.Max(Array.IndexOf({"UNI", "KG"}, r("pmedida").ToString.ToUpper), 0), 0, My_Formati(cantidad * precio, decTot), False)
        AutosumaFac()
        Return True
    End Function

    ' Rate of tax id 1-3 (Iva1-Iva3); 0 exempt.
    Private Shared Function TasaImpuesto(taxid As Integer) As Double
        Select Case taxid
            Case 1 : Return Iva1
            Case 2 : Return Iva2
            Case 3 : Return Iva3
        End Select
        Return 0
    End Function

    Private Sub dgvlineas_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvlineas.KeyDown
        If e.KeyCode = Keys.Delete And dgvlineas.CurrentRow IsNot Nothing Then
            dgvlineas.Rows.Remove(dgvlineas.CurrentRow)
            AutosumaFac()
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the totals from the lines: discount (Lblprd %) on the sub-total, service (lblporser %) on
    ''' the discounted sub-total, each line's tax on its discounted amount, the other tax (Iva4 %), and the IGTF
    ''' pushed from Pagos. lbldescribeiva.Tag holds the general rate. E.g. 100 at 16 %, 10 % discount: 90 + 14.40.
    ''' </summary>
    Friend Sub AutosumaFac()
        Array.Clear(Bases, 0, 4) : Array.Clear(Impuestos, 0, 4) : CostoTotal = 0
        Dim subt As Double = 0
        Dim pdesc As Double = CDbl(Lblprd.Text)
        For Each f As DataGridViewRow In dgvlineas.Rows
            Dim linea As Double = f.Cells("total").Value
            Dim neto As Double = My_Formati(linea * (1 - pdesc / 100), decTot)
            Dim id As Integer = f.Cells("taxid").Value
            If id < 0 Or id > 3 Then id = 0
            subt += linea
            Bases(id) += neto
            Impuestos(id) += My_Formati(neto * f.Cells("tasa").Value / 100, decTot)
            CostoTotal += f.Cells("costo").Value * f.Cells("cantidad").Value
        Next
        Dim desc As Double = My_Formati(subt * pdesc / 100, decTot)
        Dim serv As Double = My_Formati((subt - desc) * CDbl(lblporser.Text) / 100, decTot)
        Dim iva As Double = Impuestos.Sum
        Dim otro As Double = My_Formati((subt - desc) * Iva4 / 100, decTot)
        Dim total As Double = subt - desc + serv + iva + otro + CDbl(lbligtf.Text)
        lblsub.Text = My_Formati(subt, decTot, 1)
        LblDesc1.Text = My_Formati(desc, decTot, 1)
        lblserv1.Text = My_Formati(serv, decTot, 1)
        lbldescribeiva.Text = IVApais.ToString & " " & Iva1 & "%"
        lbldescribeiva.Tag = Iva1
        lblIva1.Text = My_Formati(iva, decTot, 1)
        lblotroimp.Text = My_Formati(otro, decTot, 1)
        lbltotalVenta.Text = My_Formati(total, decTot, 1)
        lblTotalOtra.Text = ""
        Dim moneda As String = If(EnMonedaAToolStripMenuItem.Checked, Monex1.ToString, If(EnMonedaBToolStripMenuItem.Checked, Monex2.ToString, ""))
        If moneda <> "" AndAlso DevMonedaValorcambioDeCobroDBL(moneda) > 0 Then
            lblTotalOtra.Text = moneda & " " & My_Formati(total / DevMonedaValorcambioDeCobroDBL(moneda), decTot, 1)
        End If
    End Sub

    ' The document currency is one of the two foreign currencies, or the local one when neither is checked.
    Private Sub EnMonedaAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnMonedaAToolStripMenuItem.Click
        If EnMonedaAToolStripMenuItem.Checked Then EnMonedaBToolStripMenuItem.Checked = False
        AutosumaFac()
    End Sub

    Private Sub EnMonedaBToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnMonedaBToolStripMenuItem.Click
        If EnMonedaBToolStripMenuItem.Checked Then EnMonedaAToolStripMenuItem.Checked = False
        AutosumaFac()
    End Sub

    ''' <summary>Marks the lines not yet sent to the kitchen as sent (order pedido; table/bar or other place).</summary>
    Friend Sub EstructuraComanda(EsMesaoBarra As Boolean, pedido As Integer)
        For Each f As DataGridViewRow In dgvlineas.Rows
            f.Cells("enviado").Value = True
        Next
    End Sub
End Class
