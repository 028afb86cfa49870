''' <summary>
''' Purchase assistant: for the supplier in LblIdProveedor (all products when 0) lists each
''' product's stock, what left stock in the last 30 days (moveproducts) and the quantity to buy
''' so that stock covers the days until the next visit plus dispatch (LblFrecVisit.Tag +
''' Lblfrecdesp.Tag) at that daily rate. The caller fills the labels before Show.
''' </summary>
Public Class ComprasAnalist
    Inherits Form

    Friend WithEvents LblIdProveedor, LblAccion, Lblnameprovee, Lblfrecdesp, LblFrecVisit As Label
    Friend WithEvents dbanalisis As DataGridView
    Private Const DiasAnalisis As Integer = 30

    Public Sub New()
        Name = "ComprasAnalist" : Text = "Análisis y Recomendaciones de Compras"
        ClientSize = New Size(860, 480)
        LblIdProveedor = New Label With {.Text = "0", .Visible = False} : LblAccion = New Label With {.Text = "0", .Visible = False}
        Lblnameprovee = New Label With {.Location = New Point(12, 12), .AutoSize = True, .Font = New Font("Arial", 10, FontStyle.Bold)}
        LblFrecVisit = New Label With {.Location = New Point(250, 40), .AutoSize = True, .Tag = 0}
        Lblfrecdesp = New Label With {.Location = New Point(560, 40), .AutoSize = True, .Tag = 0}
        dbanalisis = New DataGridView With {.Location = New Point(12, 70), .Size = New Size(836, 398), .ReadOnly = True, .AllowUserToAddRows = False,
                                            .RowHeadersVisible = False, .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom}
        Controls.AddRange({LblIdProveedor, LblAccion, Lblnameprovee, LblFrecVisit, Lblfrecdesp, dbanalisis,
                           New Label With {.Text = "Frecuencia de visita:", .Location = New Point(12, 40), .AutoSize = True},
                           New Label With {.Text = "Frecuencia de despacho:", .Location = New Point(380, 40), .AutoSize = True}})
    End Sub

    Private Sub ComprasAnalist_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Analizar()
    End Sub

    ''' <summary>Fills the grid; a product with nothing to buy shows 0.</summary>
    Public Sub Analizar()
        Dim t As DataTable = ConsultarProv("SELECT p.pcode, p.pdescribe, p.pmedida, p.pexiste+p.pdeposito1+p.pdeposito2+p.pdeposito3+p.pdeposito4+p.pdeposito5+" &
                                           "p.pdeposito6+p.pdeposito7+p.pdeposito8+p.pdeposito9+p.pdeposito10 AS existe, COALESCE(SUM(m.mcantidad),0) AS salidas " &
                                           "FROM productos p LEFT JOIN moveproducts m ON m.mcode=p.pcode AND m.mlink=1 AND m.mprser=0 AND m.mdate>=@p0 " &
                                           "WHERE (@p1=0 OR p.pproid=@p1) GROUP BY p.pcode ORDER BY p.pdescribe", Today.AddDays(-DiasAnalisis).ToString("yyyy-MM-dd"), Val(LblIdProveedor.Text))
        Dim dias As Integer = Val(LblFrecVisit.Tag) + Val(Lblfrecdesp.Tag)
        dbanalisis.Columns.Clear()
        For Each c As String In {"Código", "Descripción", "Unidad", "Existencia", "Salidas " & DiasAnalisis & " días", "Promedio diario", "Sugerido comprar"}
            dbanalisis.Columns.Add(c, c)
        Next
        For Each r As DataRow In t.Rows
            Dim diario As Double = CDbl(r("salidas")) / DiasAnalisis
            dbanalisis.Rows.Add(r("pcode"), r("pdescribe"), r("pmedida"), My_Formati(CDbl(r("existe")), 3), My_Formati(CDbl(r("salidas")), 3),
                                My_Formati(diario, 3), My_Formati(CantidadSugerida(diario, dias, CDbl(r("existe"))), 3))
        Next
    End Sub

    ''' <summary>Quantity to buy so that stock lasts dias at the daily rate: never below 0.</summary>
    Public Shared Function CantidadSugerida(diario As Double, dias As Integer, existe As Double) As Double
        Return Math.Max(0, Math.Ceiling(diario * dias - existe))
    End Function
End Class
