Imports MySql.Data.MySqlClient
''' <summary>
''' Product search: lists the productos whose code or description contains TextBox1 (price 1 in Mone).
''' TlAdd (or a double click) hands the chosen product to the caller named in lblllamada: "Balanzas"
''' adds it to the BalStreCon PLU list, "Pantalla" to pantalla.db1; "General" only looks.
''' </summary>
Public Class Busqueda
    Inherits Form

    Friend lblllamada As New Label With {.Visible = False}
    Friend WithEvents TextBox1 As New TextBox With {.Dock = DockStyle.Top}
    Friend WithEvents TlAdd As New ToolStripButton("Agregar")
    Friend WithEvents Db1 As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}

    Public Sub New()
        Name = "Busqueda" : Text = "Busqueda de Productos" : Size = New Size(700, 480)
        Dim barra As New ToolStrip
        barra.Items.Add(TlAdd)
        Controls.AddRange({Db1, TextBox1, barra, lblllamada})
        Db1.Columns.Add("0", "Código") : Db1.Columns.Add("1", "Descripción") : Db1.Columns.Add("2", "Precio") : Db1.Columns.Add("3", "Departamento")
    End Sub

    ''' <summary>Price 1 of a productos row in Mone: pventa1 converted from its currency (pmoneydif) at the internal rate, or at ptasac when SiTasaCambioxprod and ptasac > 0.</summary>
    Public Shared Function PrecioLocal(r As DataRow) As Double
        Dim tasa As Double = DevMonedaValorcambioInternaDBL(DevMonedaSTR(CInt(r("pmoneydif"))))
        If SiTasaCambioxprod And CDbl(r("ptasac")) > 0 Then tasa = CDbl(r("ptasac"))
        Return PriceInDifMoneyUPS(CDbl(r("pventa1")), tasa)
    End Function

    Private Sub Buscar() Handles TextBox1.TextChanged, MyBase.Load
        Db1.Columns(2).HeaderText = "Precio " & Mone.ToString
        Dim tabla As New DataTable
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Exit Sub
        Try
            Using cmd As New MySqlCommand("select pcode, pdescribe, pdepartamento, pventa1, pmoneydif, ptasac FROM productos where pcode like @texto or pdescribe like @texto order by pdescribe", CoN)
                cmd.Parameters.AddWithValue("@texto", "%" & TextBox1.Text & "%")
                Call New MySqlDataAdapter(cmd).Fill(tabla)
            End Using
        Finally
            CN_Close(CoN)
        End Try
        Db1.Rows.Clear()
        For Each r As DataRow In tabla.Rows
            Db1.Rows.Add(r("pcode"), r("pdescribe"), My_Formati(PrecioLocal(r), decTot, 1), r("pdepartamento"))
        Next
    End Sub

    Private Sub TlAdd_Click() Handles TlAdd.Click, Db1.CellDoubleClick
        If Not TlAdd.Enabled OrElse Db1.CurrentRow Is Nothing Then Exit Sub
        Dim f = Db1.CurrentRow
        If lblllamada.Text = "Balanzas" Then BalStreCon.BuscarProductoAqui(f.Cells(0).Value)
        If lblllamada.Text = "Pantalla" Then pantalla.db1.Rows.Add(f.Cells(0).Value, f.Cells(1).Value, f.Cells(2).Value, f.Cells(3).Value)
    End Sub
End Class
