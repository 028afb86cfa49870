Imports MySql.Data.MySqlClient
' Pagos area (issue 10): charging a quick sale in Pagos, against restaurant_test.
Public Class PagosTests
    Private Shared Function Valor(sql As String) As Object
        Using cn As New MySqlConnection(CadenaConexion(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal)), cmd As New MySqlCommand(sql, cn)
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' Two products (10 at 16 % x2, 5 exempt x1 = 28.20) on a quick sale, charged in Pagos.
    Private Shared Sub VentaDePrueba()
        TestDb.UseTestDatabase()
        Iva1 = 16 : Iva4 = 0 : decTot = 2 : MyCodeCountry = 862 : IsAgenteRetIva = True : LosMediosCobros.Length = 0 : LosMediosCobros.Append("111111111111")
        CrearVarios("replace into productos (pcode,pdescribe,pventa1,piva,pcosto,pexiste) values ('TP1','Uno',10,1,4,5),('TP2','Dos',5,0,2,5)", 0)
        CrearVarios("update monedas set mcambiocobro=40 where idmoneda=1", 0)
        Restaurant.My.MyProject.Forms.main.LblFecaja.Text = Format(Today, "dd/MM/yyyy")
        AbrirCuentaPLace(True, DevTiposPuestosINT("R"), 0, 0)
        Restaurant.My.MyProject.Forms.ventas.AgregarProducto("TP1", 2) : Restaurant.My.MyProject.Forms.ventas.AgregarProducto("TP2", 1)
        Restaurant.My.MyProject.Forms.Pagos.IClonInf()
        Restaurant.My.MyProject.Forms.Pagos.Show()
        Restaurant.My.MyProject.Forms.Pagos.txtrifcaja.Text = "V-7777" : Restaurant.My.MyProject.Forms.Pagos.txtnombrecaja.Text = "Cliente Prueba"
    End Sub

    ' Fails if the issued invoice does not come back as RventasNew reads it: same total, valid check,
    ' lines and payments adding up to it, customer created, stock down.
    <Fact>
    Public Sub FacturaEmitidaSeLeeComoEnRventasNew()
        VentaDePrueba()
        Dim p = Restaurant.My.MyProject.Forms.Pagos
        p.rbmultiple.Checked = True
        p.lblcash.Text = My_Formati(14.1, 2, 1) : p.lbltdebit.Text = My_Formati(14.1, 2, 1) : p.SumaPagos()
        Assert.Equal(28.2, CDbl(p.lblfinal.Text))
        p.FacturarLegal(0)
        Dim pedido As Integer = Valor("select max(fpedid) from ventas where ftipo='FCT'")
        Assert.Equal(28.2D, CDec(Valor("select ftotal from ventas where fpedid=" & pedido)))
        Assert.Equal(New Correo().ObtenerHashSHA256(pedido & "_28.20"), Valor("select fdetallepago from ventas where fpedid=" & pedido))
        Assert.Equal(28.2D, CDec(Valor("select sum(round(dv_qty*dv_priceunit*(1-dv_dctos/100)*(1+dv_taxvalue/100),2)) from docventas where dv_idpedido=" & pedido)))
        Assert.Equal(28.2D, CDec(Valor("select sum(if(sdebehaber,-1,1)*smontoa) from ispagos where sidped=" & pedido & " and stipodoc=0")))
        Assert.Equal(2L, CLng(Valor("select count(*) from ispagos where sidped=" & pedido)))
        Assert.Equal(3D, CDec(Valor("select pexiste from productos where pcode='TP1'")))
        Assert.NotEqual("", ObtenerDatosdeClientes("V7777", 1))
    End Sub

    ' Fails if the 3 % IGTF is not taken on the foreign-currency part of a split payment (capped at the sale)
    ' or on the whole sale when paid exactly, or if it reaches the stored document (fespec base, ftotal).
    <Fact>
    Public Sub IgtfSobreElPagoEnDivisas()
        VentaDePrueba()
        Dim p = Restaurant.My.MyProject.Forms.Pagos
        p.rbmultiple.Checked = True
        p.lblespecial.Text = My_Formati(10, 2, 1) : p.CheckIGTF()
        Assert.Equal(0.3, CDbl(p.lbltotigtf.Text))
        Assert.Equal(28.5, CDbl(p.lblfinal.Text))
        p.lblespecial.Text = My_Formati(100, 2, 1) : p.CheckIGTF()
        Assert.Equal(0.85, CDbl(p.lbltotigtf.Text))
        p.rbexacto.Checked = True : p.CheckIGTF()
        Assert.Equal(0.85, CDbl(p.lbltotigtf.Text))
        p.lblespecial.Text = p.lblfinal.Text : p.lblespecial1.Text = My_Formati(0.73, 2, 1) : p.SumaPagos()
        p.FacturarLegal(0)
        Dim pedido As Integer = Valor("select max(fpedid) from ventas where ftipo='FCT'")
        Assert.Equal(29.05D, CDec(Valor("select ftotal from ventas where fpedid=" & pedido)))
        Assert.Equal(28.2D, CDec(Valor("select fespec from ventas where fpedid=" & pedido)))
    End Sub

    ' Fails if exact mode does not put the whole amount due on the chosen method (clearing the other one),
    ' or if several methods do not show as multiple with what is still missing.
    <Fact>
    Public Sub PagoExactoYMultiple()
        VentaDePrueba()
        Dim p = Restaurant.My.MyProject.Forms.Pagos
        p.rbmultiple.Checked = True
        p.lblcash.Text = My_Formati(10, 2, 1) : p.lbltdebit.Text = My_Formati(5, 2, 1) : p.SumaPagos()
        Assert.Equal("Múltiples Medios de Pago", p.lblpgo.Text)
        Assert.StartsWith("Falta", p.lbldetcambio.Text)
        p.rbexacto.Checked = True : p.LblUltimoPago.Tag = 1
        p.btncash.PerformClick()
        Assert.Equal(28.2, CDbl(p.lblcash.Text))
        Assert.Equal(0.0, CDbl(p.lbltdebit.Text))
        Assert.StartsWith("Sin Cambio", p.lbldetcambio.Text)
    End Sub
End Class
