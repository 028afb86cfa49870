Imports MySql.Data.MySqlClient
' Pagos area: charging a quick sale in Pagos, against restaurant_test.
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
        Iva1 = 16 : Iva4 = 0 : decTot = 2 : MyCodeCountry = 862 : IsAgenteRetIva = True : LosMediosCobros.Length = 0 : LosMediosCobros.Append("111111111111") : Monex1.Length = 0 : Monex1.Append("USD")
        CrearVarios("replace into productos (pcode,pdescribe,pventa1,piva,pcosto,pexiste) values ('TP1','Uno',10,1,4,5),('TP2','Dos',5,0,2,5)", 0)
        CrearVarios("update monedas set mcambiocobro=40 where idmoneda=1", 0)
        Restaurant.My.MyProject.Forms.main.LblFecaja.Text = Format(Today, "dd/MM/yyyy")
        AbrirCuentaPLace(True, DevTiposPuestosINT("R"), 0, 0)
        Restaurant.My.MyProject.Forms.ventas.AgregarProducto("TP1", 2) : Restaurant.My.MyProject.Forms.ventas.AgregarProducto("TP2", 1)
        Restaurant.My.MyProject.Forms.Pagos.IClonInf()
        Restaurant.My.MyProject.Forms.Pagos.Show()
        Restaurant.My.MyProject.Forms.Pagos.txtrifcaja.Text = "V-7777" : Restaurant.My.MyProject.Forms.Pagos.txtnombrecaja.Text = "Cliente Prueba"
    End Sub

    ' Clicks a payment button and answers the dialog it opens as the cashier does: the amounts of the currencies
    ' offered (none: as offered), then the bank/detail and the reference.
    Private Shared Sub Pagar(boton As Button, montos() As Decimal, ParamArray textos() As String)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Modal AndAlso (TypeOf x Is MedioDePago OrElse TypeOf x Is checkpaid))
                               If f Is Nothing Then Exit Sub
                               t.Stop()
                               Dim c = f.Controls.Cast(Of Control).SelectMany(Function(x) x.Controls.Cast(Of Control).Prepend(x)).ToList
                               Dim n = c.OfType(Of NumericUpDown).ToList, s = c.OfType(Of TextBox).ToList
                               For i = 0 To montos.Length - 1 : n(i).Value = montos(i) : Next
                               For i = 0 To textos.Length - 1 : s(i).Text = textos(i) : Next
                               c.OfType(Of Button).First.PerformClick()
                           End Sub
        t.Start()
        boton.PerformClick()
        t.Stop()
    End Sub

    ' Fails if the issued invoice does not come back as RventasNew reads it: same total, valid check,
    ' lines and payments adding up to it, customer created, stock down.
    <Fact>
    Public Sub FacturaEmitidaSeLeeComoEnRventasNew()
        VentaDePrueba()
        Dim p = Restaurant.My.MyProject.Forms.Pagos
        p.rbmultiple.Checked = True
        Pagar(p.btncash, {14.1D}) : Pagar(p.btnothers, {14.1D, 0D}, "Mercantil", "T-55")
        Assert.Equal(28.2, CDbl(p.lblfinal.Text))
        p.FacturarLegal(0)
        Dim pedido As Integer = Valor("select max(fpedid) from ventas where ftipo='FCT'")
        Assert.Equal(28.2D, CDec(Valor("select ftotal from ventas where fpedid=" & pedido)))
        Assert.Equal(New Correo().ObtenerHashSHA256(pedido & "_28.20"), Valor("select fdetallepago from ventas where fpedid=" & pedido))
        Assert.Equal(28.2D, CDec(Valor("select sum(round(dv_qty*dv_priceunit*(1-dv_dctos/100)*(1+dv_taxvalue/100),2)) from docventas where dv_idpedido=" & pedido)))
        Assert.Equal(28.2D, CDec(Valor("select sum(if(sdebehaber,-1,1)*smontoa) from ispagos where sidped=" & pedido & " and stipodoc=0")))
        Assert.Equal(2L, CLng(Valor("select count(*) from ispagos where sidped=" & pedido)))
        Assert.Equal("Transferencia Mercantil T-55", Valor("select concat_ws(' ',sdeta,sbanco,sref) from ispagos where stipopago=4 and sidped=" & pedido))
        Assert.Equal(3D, CDec(Valor("select pexiste from productos where pcode='TP1'")))
        Assert.NotEqual("", ObtenerDatosdeClientes("V7777", 1))
    End Sub

    ' Fails if the 3 % IGTF is not taken on the foreign-currency part of a split payment (capped at the sale)
    ' or on the whole sale when paid exactly, or if the stored document (fespec base, ftotal) or
    ' ispagos (the USD part paid) miss it.
    <Fact>
    Public Sub IgtfSobreElPagoEnDivisas()
        VentaDePrueba()
        Dim p = Restaurant.My.MyProject.Forms.Pagos
        p.rbmultiple.Checked = True
        Pagar(p.btnespecial, {0.25D, 0D})
        Assert.Equal(0.3, CDbl(p.lbltotigtf.Text))
        Assert.Equal(28.5, CDbl(p.lblfinal.Text))
        Pagar(p.btnespecial, {2.5D, 0D})
        Assert.Equal(0.85, CDbl(p.lbltotigtf.Text))
        p.rbexacto.Checked = True : p.CheckIGTF()
        Assert.Equal(0.85, CDbl(p.lbltotigtf.Text))
        Pagar(p.btnespecial, {})
        p.FacturarLegal(0)
        Dim pedido As Integer = Valor("select max(fpedid) from ventas where ftipo='FCT'")
        Assert.Equal(29.05D, CDec(Valor("select ftotal from ventas where fpedid=" & pedido)))
        Assert.Equal(28.2D, CDec(Valor("select fespec from ventas where fpedid=" & pedido)))
        Assert.Equal("1 29.05 0.73", Valor("select concat_ws(' ',smoneda,smontoa,smontob) from ispagos where sidped=" & pedido))
    End Sub

    ' Fails if a sale paid part by debit card (bank, reference) and part in USD does not keep each method with
    ' its currency, bank and reference in ispagos, the change out, adding up to the total with the IGTF.
    <Fact>
    Public Sub TarjetaYDivisasQuedanEnIspagos()
        VentaDePrueba()
        Dim p = Restaurant.My.MyProject.Forms.Pagos
        p.rbmultiple.Checked = True
        Pagar(p.btndebit, {14.1D, 0D}, "Banesco", "0001") : Pagar(p.btnespecial, {0.4D, 0D})
        p.FacturarLegal(0)
        Dim pedido As Integer = Valor("select max(fpedid) from ventas where ftipo='FCT'")
        Assert.Equal(28.68D, CDec(Valor("select ftotal from ventas where fpedid=" & pedido)))
        Assert.Equal("Tarjeta de Débito 0 14.10 14.10 1.0000 Banesco 0001;Otras Monedas 1 16.00 0.40 40.0000  ;Cambio 0 1.42 1.42 1.0000  ",
            Valor("select group_concat(concat_ws(' ',sdeta,smoneda,smontoa,smontob,stcambio,sbanco,sref) order by sid separator ';') from ispagos where sidped=" & pedido))
        Assert.Equal(28.68D, CDec(Valor("select sum(if(sdebehaber,-1,1)*smontoa) from ispagos where sidped=" & pedido)))
    End Sub

    ' Fails if a credit sale (credit available) to a new customer typed with dashes does not count as that customer's debt.
    <Fact>
    Public Sub CreditoAClienteConGuionesEsSuDeuda()
        VentaDePrueba()
        Dim p = Restaurant.My.MyProject.Forms.Pagos, rif As String = "V-" & Now.ToString("HHmmssfff") & "-1"
        p.txtrifcaja.Text = rif : p.txtlimite.Text = "1000"
        p.ClickEnBotton(0) : p.FacturarLegal(0)
        Assert.Equal(28.2, CDbl(Split(ObtenerDatosdeClientes(rif, 1), "|")(6)))
    End Sub

    ' Fails if an exact payment dialog closed without Aceptar (its close box), after an earlier Aceptar, still counts
    ' as paid, in any of the dialogs that share MedioDePago, or if Facturar then issues the document.
    <Fact>
    Public Sub DialogoCerradoSinAceptarNoPaga()
        VentaDePrueba()
        Dim p = Restaurant.My.MyProject.Forms.Pagos
        p.rbmultiple.Checked = True
        Pagar(p.btnespecial, {0.25D, 0D}) : Pagar(p.btndebit, {1D, 0D}) : Pagar(p.btnpmovil, {1D, 0D})
        p.rbexacto.Checked = True
        For Each b In {p.btnespecial, p.btndebit, p.btnpmovil}
            Dim t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   Dim f = Application.OpenForms.OfType(Of MedioDePago).FirstOrDefault(Function(x) x.Modal)
                                   If f IsNot Nothing Then t.Stop() : f.Close()
                               End Sub
            t.Start() : b.PerformClick() : t.Stop()
            Assert.Equal(0.0, CDbl(p.lblpagado.Text))
        Next
        Dim antes = Valor("select count(*) from ventas")
        ConRespuestas(Sub() p.FacturarLegal(0))
        Assert.Equal(antes, Valor("select count(*) from ventas"))
    End Sub

    ' Fails if exact mode does not put the whole amount due on the chosen method (clearing the other one),
    ' or if several methods do not show as multiple with what is still missing.
    <Fact>
    Public Sub PagoExactoYMultiple()
        VentaDePrueba()
        Dim p = Restaurant.My.MyProject.Forms.Pagos
        p.rbmultiple.Checked = True
        Pagar(p.btncash, {10D}) : Pagar(p.btndebit, {5D, 0D})
        Assert.Equal("Múltiples Medios de Pago", p.lblpgo.Text)
        Assert.StartsWith("Falta", p.lbldetcambio.Text)
        p.rbexacto.Checked = True : p.LblUltimoPago.Tag = 1
        p.btncash.PerformClick()
        Assert.Equal(28.2, CDbl(p.lblcash.Text))
        Assert.Equal(0.0, CDbl(p.lbltdebit.Text))
        Assert.StartsWith("Sin Cambio", p.lbldetcambio.Text)
    End Sub
End Class
