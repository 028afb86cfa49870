Imports System.Globalization
Imports MySql.Data.MySqlClient
''' <summary>
''' Report loaders: each query fills the Lreports grid (Dbh) and its totals, or returns text lines
''' (GetUser*) for the operator log. Reads ventas, docventas, ispagos, productos and the logs.
''' </summary>
Public Class ReportsAll

    ''' <summary>Adds one Lreports row per line of sale document pedido (date fecha) in the 22 columns the
    ''' caller set; returns the rows added. Prices go to moneda at the document's rate A (Monex1) or
    ''' B (Monex2), or the current rate when the document has none; return (NCD) lines count negative.</summary>
    Public Function Inf_ProductosAndServiciosVendidosInDoc(pedido As Integer, pdescGlobal As Double, tasaA As Double, tasaB As Double, moneda As String, fecha As String, cliente As String, vendedor As String, rif As String) As Integer
        Dim t As DataTable = LeerTabla("select dv_qty,dv_code,dv_details,dv_priceunit,dv_dctos,dv_taxvalue,dv_iddeparta,dv_medida,dv_cce,dv_freenow from docventas where dv_idpedido=@p0 and dv_dateseals=@p1", pedido, CDate(fecha).Date)
        If t Is Nothing Then Return 0
        Dim tasa As Double = 1
        If moneda <> Mone.ToString Then
            tasa = If(moneda = Monex2.ToString, tasaB, tasaA)
            If tasa = 0 Then tasa = DevMonedaValorcambioInternaDBL(moneda)
        End If
        For Each r As DataRow In t.Rows
            Dim cant As Double = r("dv_qty") * If(r("dv_freenow") = 1, -1, 1)
            Dim precio As Double = r("dv_priceunit") / tasa
            Dim dcto As Double = precio * r("dv_dctos") / 100
            Dim subtotal As Double = My_Formati((precio - dcto) * cant, decTot)
            Dim dglobal As Double = My_Formati(subtotal * pdescGlobal / 100, decTot)
            Dim iva As Double = My_Formati((subtotal - dglobal) * r("dv_taxvalue") / 100, decTot)
            Lreports.Dbh.Rows.Add(r("dv_code"), r("dv_details"), DevolverDepartayMarcaSTR(0, r("dv_iddeparta")), My_Formati(cant, 3, 1),
                My_Formati(precio, decTot, 1), My_Formati(r("dv_dctos"), 2, 1), My_Formati(dcto, decTot, 1), My_Formati(precio - dcto, decTot, 1),
                My_Formati(subtotal, decTot, 1), My_Formati(pdescGlobal, 2, 1), My_Formati(dglobal, decTot, 1), My_Formati(subtotal - dglobal, decTot, 1),
                My_Formati(r("dv_taxvalue"), 2, 1), My_Formati(iva, decTot, 1), My_Formati(subtotal - dglobal + iva, decTot, 1),
                DevUniMedidaStr(r("dv_medida")), DevTipoProdVendidoSTR(r("dv_cce")), pedido, fecha, cliente, rif, vendedor)
        Next
        Return t.Rows.Count
    End Function

    ''' <summary>Totals of the items report: items, quantity, sub-total, global discount, tax and total.</summary>
    Public Sub Suma_Inf_ProdVendidosEnRangoX2(moneda As String)
        Lreports.BorrarAqui()
        Lreports.lbl1.Text = "Items" : Lreports.lblp1.Text = Lreports.Dbh.RowCount
        Lreports.lbl2.Text = "Total Cantidades" : Lreports.lblp2.Text = FormatearTotalesenCantidades(SumaColumna(3))
        Lreports.lbl3.Text = "Sub-Total " & moneda : Lreports.lblp3.Text = My_Formati(SumaColumna(8), decTot, 1)
        Lreports.lbl4.Text = "Total Dcto Global " & moneda : Lreports.lblp4.Text = My_Formati(SumaColumna(10), decTot, 1)
        Lreports.lbl5.Text = "Total " & IVApais.ToString & " " & moneda : Lreports.lblp5.Text = My_Formati(SumaColumna(13), decTot, 1)
        Lreports.lbl6.Text = "Total " & moneda : Lreports.lblp6.Text = My_Formati(SumaColumna(14), decTot, 1)
    End Sub

    ''' <summary>Documents of the period with an IGTF base (fespec): base and 3 % IGTF, NCD negative, in moneda.</summary>
    Public Function Inf_ReporteDocsIGTF(fecha1 As String, fecha2 As String, moneda As String) As Boolean
        Dim t As DataTable = LeerTabla("select fdate,ftipo,fnumero,fclienten,fclienterif,ftotal,fespec,fameri,fempty2 from ventas where fdate between @p0 and @p1 and fespec<>0 order by fdate,fpedid", CDate(fecha1).Date, CDate(fecha2).Date)
        If t Is Nothing OrElse t.Rows.Count = 0 Then Return False
        NuevoReporte("Fecha", "Tipo", "Documento", "NOMBRE O RAZON SOCIAL", IDpais.ToString, "Total " & moneda, "Base IGTF " & moneda, "IGTF 3% " & moneda)
        For Each r As DataRow In t.Rows
            Dim tasa As Double = 1
            If moneda <> Mone.ToString Then
                tasa = If(moneda = Monex2.ToString, r("fempty2"), r("fameri"))
                If tasa = 0 Then tasa = DevMonedaValorcambioInternaDBL(moneda)
            End If
            Dim signo As Integer = If(r("ftipo") = "NCD", -1, 1)
            Dim baseIgtf As Double = signo * Math.Abs(r("fespec")) / tasa
            Lreports.Dbh.Rows.Add(r("fdate"), r("ftipo"), r("fnumero"), r("fclienten"), r("fclienterif"), My_Formati(signo * Math.Abs(r("ftotal")) / tasa, decTot, 1), My_Formati(baseIgtf, decTot, 1), My_Formati(baseIgtf * 0.03, decTot, 1))
        Next
        Lreports.lbl1.Text = "Documentos" : Lreports.lblp1.Text = t.Rows.Count
        Lreports.lbl2.Text = "Total Base IGTF " & moneda : Lreports.lblp2.Text = My_Formati(SumaColumna(6), decTot, 1)
        Lreports.lbl3.Text = "Total IGTF " & moneda : Lreports.lblp3.Text = My_Formati(SumaColumna(7), decTot, 1)
        Return True
    End Function

    ''' <summary>Sales of the business day (dailydat) by department: quantity, gross (after line and global discounts,
    ''' before tax) and cost; returns count negative. Lines without department (services) are left out.</summary>
    Public Function Inf_DepMarProv_diario(tipo As String, orden As Integer) As Boolean
        Dim t As DataTable = LeerTabla("select dv_iddeparta, sum(s*dv_qty) q, sum(s*dv_qty*dv_priceunit*(1-dv_dctos/100)*(1-g/100)) b, sum(s*dv_qty*dv_costo) c from " &
            "(select d.*, if(dv_freenow=1,-1,1) s, ifnull(v.fpdesc,0) g from docventas d left join ventas v on v.fpedid=d.dv_idpedido and v.fdate=d.dv_dateseals " &
            "and v.ftipo in ('FCT','NDB','NCD','NTE') and (v.ftipo='NCD')=(d.dv_freenow=1) where dv_dateseals=(select dfecha1 from dailydat where ddecovi=10) and dv_iddeparta>0) d group by dv_iddeparta order by dv_iddeparta")
        If t Is Nothing OrElse t.Rows.Count = 0 Then Return False
        NuevoReporte("ID", "Descripción", "Cantidades", "Total Bruto " & Mone.ToString, "Costo Salidas " & Mone.ToString)
        For Each r As DataRow In t.Rows
            Lreports.Dbh.Rows.Add(r("dv_iddeparta"), DevolverDepartayMarcaSTR(0, r("dv_iddeparta")), FormatearTotalesenCantidades(r("q")), My_Formati(r("b"), decTot, 1), My_Formati(r("c"), decTot, 1))
        Next
        Lreports.lblp1.Text = FormatearTotalesenCantidades(SumaColumna(2))
        Lreports.lblp2.Text = My_Formati(SumaColumna(3), decTot, 1)
        Lreports.lblp3.Text = My_Formati(SumaColumna(4), decTot, 1)
        Return True
    End Function

    ''' <summary>tipo 0: products at or under their minimum stock; 1: products expired or expiring within a month.</summary>
    Public Function Rep_Product_VenceAgota_list(tipo As Integer) As Boolean
        Dim donde As String = If(tipo = 0, "pexiste<=pminimo", "pfechav is not null and pfechav<=date_add(curdate(), interval 1 month)")
        Dim t As DataTable = LeerTabla("select pcode,pdescribe,pdepartamento,pexiste,pminimo,pfechav,pfechav<curdate() vencido from productos where " & donde & " order by pdescribe")
        If t Is Nothing OrElse t.Rows.Count = 0 Then Return False
        NuevoReporte("Código", "Descripción", "Departamento", "Existencia", "Existencia Mínima", "Fecha Vence", "Status Vence")
        For Each r As DataRow In t.Rows
            Dim fechaV As String = If(IsDBNull(r("pfechav")), "", CDate(r("pfechav")).ToShortDateString)
            Dim estado As String = If(IsDBNull(r("vencido")), "", If(r("vencido") = 1, "Vencido", "Por Vencer"))
            Lreports.Dbh.Rows.Add(r("pcode"), r("pdescribe"), r("pdepartamento"), FormatearTotalesenCantidades(r("pexiste")), FormatearTotalesenCantidades(r("pminimo")), fechaV, estado)
        Next
        Return True
    End Function

    ''' <summary>Credit documents with an amount to collect (fpco); tipo 1: only those past their due date.</summary>
    Public Function Rep_ClientesCtasPorCobrar_List(tipo As Integer) As Boolean
        Dim t As DataTable = LeerTabla("select fvence,fdate,fclienten,fpco,fnumero,fameri,fvence<curdate() vencido from ventas where fcondicion='CREDITO' and fpco>0" & If(tipo = 1, " and fvence<curdate()", "") & " order by fvence")
        If t Is Nothing OrElse t.Rows.Count = 0 Then Return False
        NuevoReporte("Vencimiento", "Emisión", "Cliente", "Total " & Mone.ToString, "Nro. Documento", "Total " & Monex1.ToString, "Tasa de Cambio", "Status")
        For Each r As DataRow In t.Rows
            Dim enOtra As Double = If(r("fameri") = 0, 0, r("fpco") / r("fameri"))
            Lreports.Dbh.Rows.Add(r("fvence"), r("fdate"), r("fclienten"), My_Formati(r("fpco"), decTot, 1), r("fnumero"), My_Formati(enOtra, decTot, 1), My_Formati(r("fameri"), decTot, 1), If(r("vencido") = 1, "Vencido", "Por Vencer"))
        Next
        Return True
    End Function

    ''' <summary>Supplier debts still unpaid (deudasupplierlist); tipo 1: only those past their due date.</summary>
    Public Function Rep_ProveedoresCtasPorPagar_list(tipo As Integer) As Boolean
        Dim t As DataTable = LeerTabla("select l.lfechavence,l.lfecha,p.snombre,l.ltotaldeuda-l.ltotalpagado saldo,l.ldocnumber from deudasupplierlist l left join proveedores p on p.sproid=l.lidcliente " &
            "where l.ltotaldeuda-l.ltotalpagado>0" & If(tipo = 1, " and l.lfechavence<curdate()", "") & " order by l.lfechavence")
        If t Is Nothing OrElse t.Rows.Count = 0 Then Return False
        NuevoReporte("Vencimiento", "Emisión", "Proveedor", "Total " & Mone.ToString, "Nro. Documento")
        For Each r As DataRow In t.Rows
            Lreports.Dbh.Rows.Add(r("lfechavence"), r("lfecha"), r("snombre"), My_Formati(r("saldo"), decTot, 1), r("ldocnumber"))
        Next
        Return True
    End Function

    ''' <summary>Security notices of day fecha (dd/MM/yyyy), of one user when usuario is given.
    ''' mesAnio (MMyyyy) names the same month and is not needed for the query.</summary>
    Public Function Inf_Seguridad(mesAnio As String, fecha As String, usuario As String) As Boolean
        Dim t As DataTable = LeerTabla("select sgfecha,sghora,sguser,sgequipo,sgdescribe from seguridad where sgfecha=@p0 and (@p1='' or sguser=@p1) order by sgid",
            DateTime.ParseExact(fecha, "dd/MM/yyyy", CultureInfo.InvariantCulture), usuario)
        If t Is Nothing OrElse t.Rows.Count = 0 Then Return False
        NuevoReporte("Fecha", "Hora", "Usuario", "Equipo", "Descripción")
        For Each r As DataRow In t.Rows
            Lreports.Dbh.Rows.Add(r.ItemArray)
        Next
        Return True
    End Function

    ''' <summary>Sales documents of the period by place (ftransporte): bases, exempt, gross, discounts,
    ''' surcharges, tax and total; credit notes subtract, voided documents are left out.</summary>
    Public Function Rep_PorLugares(fecha1 As String, fecha2 As String) As Boolean
        Dim t As DataTable = LeerTabla("select ftransporte, sum(s*(fbase1+fbase2+fbase3+fbase4)) bi, sum(s*fexento) ex, sum(s*(fbase1+fbase2+fbase3+fbase4+fexento)) br, sum(s*fdescuento) de, " &
            "sum(s*frecargo) re, sum(s*(fiva1+fiva2+fiva3)) iv, sum(s*ftotal) tt from (select *, if(ftipo='NCD',-1,1) s from ventas where fdate between @p0 and @p1 " &
            "and ftipo in ('FCT','NDB','NCD','NTE') and fclienten<>'ANULADO') v group by ftransporte order by ftransporte", CDate(fecha1).Date, CDate(fecha2).Date)
        If t Is Nothing OrElse t.Rows.Count = 0 Then Return False
        NuevoReporte("Puesto/Lugar", "Bases Imp.", "Exento", "Bruto", "Dctos.", "Recargos", IVApais.ToString, "Total")
        For Each r As DataRow In t.Rows
            Lreports.Dbh.Rows.Add(r("ftransporte"), My_Formati(r("bi"), decTot, 1), My_Formati(r("ex"), decTot, 1), My_Formati(r("br"), decTot, 1), My_Formati(r("de"), decTot, 1), My_Formati(r("re"), decTot, 1), My_Formati(r("iv"), decTot, 1), My_Formati(r("tt"), decTot, 1))
        Next
        Return True
    End Function

    ''' <summary>Documents of the operator and station (user &amp; station joined) on fecha, one line each:
    ''' "concept|currency|income|outflow"; credit notes and outflows (ADM) are outflows.</summary>
    Public Function GetUserTransSess(usuarioEquipo As String, fecha As String) As String
        Dim t As DataTable = LeerTabla("select concat(ftipo,' ',fnumero,' ',fclienten) c, ftotal, ftipo in ('NCD','ADM') sale from ventas where concat(fuser,fequipo)=@p0 and fdate=@p1 order by fid", usuarioEquipo, CDate(fecha).Date)
        If t Is Nothing Then Return ""
        Return String.Join(vbCrLf, t.Rows.Cast(Of DataRow).Select(Function(r) r("c") & "|" & Mone.ToString & "|" & If(r("sale") = 1, "0", r("ftotal").ToString) & "|" & If(r("sale") = 1, Math.Abs(r("ftotal")).ToString, "0")))
    End Function

    ''' <summary>The till count lines (x21 totals, x22 banknotes) the operator recorded on fecha.</summary>
    Public Function GetUserCuadreCaja(usuario As String, fecha As String) As String
        Dim t As DataTable = LeerTabla("select cdatos from cuadrecaja where cuser=@p0 and cfecha=@p1", usuario, CDate(fecha).Date)
        If t Is Nothing OrElse t.Rows.Count = 0 Then Return ""
        Return t.Rows(0)(0).ToString
    End Function

    ''' <summary>Payments of kind tipo (0 transfers, 1 cheques, 2 other currencies, 3 mobile payment: payment
    ''' categories 4, 8, 10 and 6) in the operator's documents of fecha, one 13-field line each: date, time,
    ''' operation, payment date, transaction, bank, reference, currency, amount, rate, converted, order,
    ''' description. mesAnio (MM-yyyy) names the cash month and is not needed for the query.</summary>
    Public Function GetUserOtherPay(usuario As String, mesAnio As String, fecha As String, tipo As Integer) As String
        Dim t As DataTable = LeerTabla("select v.fdate,v.fhora,v.ftipo,v.fnumero,s.* from ispagos s join ventas v on v.fpedid=s.sidped and s.stipodoc=if(v.ftipo='NCD',1,0) " &
            "where v.fuser=@p0 and v.fdate=@p1 and s.stipopago=@p2 order by s.sid", usuario, CDate(fecha).Date, {4, 8, 10, 6}(tipo))
        If t Is Nothing Then Return ""
        Return String.Join(vbCrLf, t.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", CDate(r("fdate")).ToShortDateString, r("fhora"), r("ftipo") & " " & r("fnumero"),
            If(IsDBNull(r("sdatepay")), "", CDate(r("sdatepay")).ToShortDateString), r("sdeta"), r("sbanco"), r("sref"), DevMonedaSTR(r("smoneda")), r("smontob"), r("stcambio"), r("smontoa"), r("sidped"), r("sdeta"))))
    End Function

    Private Shared Sub NuevoReporte(ParamArray titulos() As String)
        Lreports.Dbh.Columns.Clear()
        Lreports.Dbh.Rows.Clear()
        Lreports.BorrarAqui()
        For i As Integer = 0 To titulos.Length - 1
            Lreports.Dbh.Columns.Add(i.ToString, titulos(i))
        Next
    End Sub

    Private Shared Function SumaColumna(col As Integer) As Double
        Return Lreports.Dbh.Rows.Cast(Of DataGridViewRow).Where(Function(f) IsNumeric(f.Cells(col).Value)).Sum(Function(f) CDbl(f.Cells(col).Value))
    End Function

    ''' <summary>Rows of sql with values @p0, @p1...; Nothing when the query fails (missing table, no server).</summary>
    Friend Shared Function LeerTabla(sql As String, ParamArray valores() As Object) As DataTable
        Dim cs As New MySqlConnectionStringBuilder With {.Server = Ser_localHost, .Database = DBGlobal, .UserID = UserDordaBexRoot, .Password = PassDordaBexRoot}
        Try
            Using cn As New MySqlConnection(cs.ToString), cmd As New MySqlCommand(sql, cn), da As New MySqlDataAdapter(cmd)
                For i As Integer = 0 To valores.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, valores(i))
                Next
                Dim t As New DataTable
                da.Fill(t)
                Return t
            End Using
        Catch ex As MySqlException
            Return Nothing
        End Try
    End Function
End Class

Public Module DatosProducto
    ''' <summary>Product record "code|description|department|brand|unit|price 1|cost|stock|tax id|expiry|classification"; "" when not found.</summary>
    Public Function RellenarDatosProducto(codigo As String) As String
        Dim t As DataTable = ReportsAll.LeerTabla("select p.pcode,p.pdescribe,p.pdepartamento,ifnull(m.mnombre,''),p.pmedida,p.pventa1,p.pcosto,p.pexiste,p.piva,ifnull(p.pfechav,''),p.pclasifica " &
            "from productos p left join marcas m on m.mid=p.pmarcaid where p.pcode=@p0", codigo)
        If t Is Nothing OrElse t.Rows.Count = 0 Then Return ""
        Return String.Join("|", t.Rows(0).ItemArray)
    End Function
End Module
