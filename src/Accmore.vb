''' <summary>
''' Products of one supplier: proveedor's picker (lblaccion 5) writes the supplier id in
''' lbliddepart and calls Linkdeacciones with "id-name", which lists them.
''' </summary>
Public Class Accmore
    Inherits Form

    Friend WithEvents lbliddepart As Label
    Friend WithEvents lnkacciones As LinkLabel
    Friend WithEvents dbprod As DataGridView

    Public Sub New()
        Name = "Accmore" : Text = "Productos por Proveedor"
        ClientSize = New Size(640, 400)
        lbliddepart = New Label With {.Text = "0", .Visible = False}
        lnkacciones = New LinkLabel With {.Location = New Point(12, 12), .AutoSize = True, .Text = "Seleccionar proveedor"}
        dbprod = New DataGridView With {.Location = New Point(12, 40), .Size = New Size(616, 348), .ReadOnly = True, .AllowUserToAddRows = False,
                                        .RowHeadersVisible = False, .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom}
        Controls.AddRange({lbliddepart, lnkacciones, dbprod})
    End Sub

    ''' <summary>Shows texto on the link and lists the products of supplier lbliddepart.</summary>
    Public Sub Linkdeacciones(texto As String)
        lnkacciones.Text = texto
        Dim t As DataTable = ConsultarProv("SELECT pcode AS Código, pdescribe AS Descripción, pexiste AS Existencia, pcosto AS Costo FROM productos WHERE pproid=@p0 ORDER BY pdescribe", Val(lbliddepart.Text))
        dbprod.DataSource = t
    End Sub

    Private Sub lnkacciones_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkacciones.LinkClicked
        proveedor.lblaccion.Text = 5
        proveedor.MdiParent = MdiParent
        proveedor.Show()
    End Sub
End Class
