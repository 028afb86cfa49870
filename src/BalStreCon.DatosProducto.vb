Imports MySql.Data.MySqlClient
Partial Public Class BalStreCon
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A list row's product data: "name|department|dept id|price|(blank)|unit", the price in lblmoneda
    ''' with tax when YesIva is off, as BuscarTodos prices it; "" when the code is not in productos. On the
    ''' unlicensed copy row fila past the first five, and a row that already shows BuscarTodos' notice (nombre),
    ''' gets that notice for name and department.
    ''' </summary>
    Private Function Get_datos_bycode(codigo As String, fila As Integer, nombre As Object) As String
        Dim tabla As New DataTable
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return ""
        Try
            Using cmd As New MySqlCommand("select pdescribe, pdepartamento, pdepaid, pventa1, pmoneydif, ptasac, piva, pmedida FROM productos where pcode=@pcode", CoN)
                cmd.Parameters.AddWithValue("@pcode", codigo)
                Call New MySqlDataAdapter(cmd).Fill(tabla)
            End Using
        Finally
            CN_Close(CoN)
        End Try
        If tabla.Rows.Count = 0 Then Return ""
        Dim r As DataRow = tabla.Rows(0)
        Dim precio As Double = Busqueda.PrecioLocal(r)
        If lblmoneda.Text <> Mone.ToString Then precio = PriceInDifMoneyDownS(precio, DevMonedaValorcambioInternaDBL(DevMonedaSTR(DevMonedaID(lblmoneda.Text))))
        If Not YesIva Then precio = My_Formati(precio * (1 + DevTaxNowValorDbl(DevTaxNameSTR(CInt(r("piva")))) / 100), decTot, 0)
        Dim aviso As Boolean = Not Ltrue And (fila > 4 Or ProductoSinActivar.Equals(nombre))
        Return String.Join("|", If(aviso, ProductoSinActivar, r("pdescribe")), If(aviso, DepartamentoDemo, r("pdepartamento")), r("pdepaid"), My_Formati(precio, decTot, 1), "", r("pmedida"))
    End Function
End Class
