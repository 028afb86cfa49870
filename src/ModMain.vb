Imports System.Globalization
Imports System.Text
Imports MySql.Data.MySqlClient
''' <summary>
''' Company identity, settings loading, currencies, taxes and document counters; other files
''' name this module when they qualify these members (ModMain.RifEmpresa, ModMain.DevMonedaSTR...).
''' </summary>
Public Module ModMain
    Public RifEmpresa As New StringBuilder
    Public NombreEmpresa As New StringBuilder
    Public IDpais As New StringBuilder
    Public IVApais As New StringBuilder

    ' Current document numbers (filled by AumentarNumbers before a document is issued).
    Public NFacturaGeneral As String = "0"
    Public NCreditoGeneral As Long
    Public NDebitogeneral As Long
    Public NNotadeEntrega As Long
    Public NGuiaDespacho As Long

    ''' <summary>
    ''' Station file beside the exe (written by ConfRut): one value per line, each after a
    ''' 1-character prefix: server, database, user, password, MySQL tools folder (may be empty).
    ''' </summary>
    Public Const ArchivoInicio As String = "COVPG1SERVER.DAT"

#Region "Start-up and settings"
    ''' <summary>Reads the station file into the connection globals. False when it is missing or incomplete.</summary>
    Public Function LeerInicio() As Boolean
        Dim ruta As String = RutaLocal.ToString & ArchivoInicio
        If Not IO.File.Exists(ruta) Then Return False
        Dim v() As String = IO.File.ReadAllLines(ruta).Select(Function(l) Mid(l, 2)).ToArray
        If v.Length < 5 OrElse v(0) = "" OrElse v(1) = "" OrElse v(2) = "" Then Return False
        Ser_localHost = v(0)
        DBGlobal = v(1)
        UserDordaBexRoot = v(2)
        PassDordaBexRoot = v(3)
        ' An empty folder keeps the one found at start-up.
        If v(4) <> "" Then RutaMysqlS.Length = 0 : RutaMysqlS.Append(v(4))
        Return True
    End Function

    ''' <summary>True when the server answers and the database holds its version row.</summary>
    Public Function VerificarVerDB() As Boolean
        Try
            If CLng(LeerValor("SELECT COUNT(*) FROM versiondb")) > 0 Then Return True
            MsgBox("¡La base de datos " & DBGlobal & " no tiene registro de versión!", MsgBoxStyle.Critical, "Verifique la versión de la base de datos")
        Catch ex As Exception
            MsgBox("¡No hay conexión con la base de datos " & DBGlobal & " en " & Ser_localHost & "!" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Servidor de Base de Datos")
        End Try
        Return False
    End Function

    ''' <summary>Loads the main settings row (configuracion, idconf 1), the currencies and the taxes. False when missing or unreadable.</summary>
    Public Function CargarSetupValues() As Boolean
        Try
            Dim t As DataTable = LeerTabla("SELECT * FROM configuracion WHERE idconf=1")
            If t.Rows.Count = 0 Then Return False
            Dim r As DataRow = t.Rows(0)
            Poner(RifEmpresa, r("rifempresa")) : Poner(NombreEmpresa, r("nombreempresa")) : Poner(fantasia, r("fantasia"))
            Poner(DirEmpresa, r("dirempresa")) : Poner(IDpais, r("idpais")) : Poner(IVApais, r("ivapais"))
            Poner(MesoneroName, r("mesoneroname")) : MyCodeCountry = r("mycodecountry")
            decTot = r("dectot") : CuentasEnDivisasShort = r("cuentasendivisasshort")
            SiTasaCambioxprod = r("sitasacambioxprod") : PvpEnOtraMOneda = r("pvpenotramoneda")
            YesIva = r("yesiva") : IsContribuyente = r("iscontribuyente") : IsAgenteRetIva = r("isagenteretiva")
            LoclAllSystesms = r("loclallsystesms")
            SucurYes = r("sucuryes") : claveendday = r("claveendday") : impfindia = r("impfindia")
            EnvMail = r("envmail") : EnvMail1 = r("envmail1") : EnvMail2 = r("envmail2") : Poner(ParamEmailSends, r("paramemailsends"))
            Hbaldesglose = r("hbaldesglose") : hCodiBool = r("hcodibool") : TiendaVirtualYes = r("tiendavirtualyes")
            ParkCrlMdl = r("parkcrlmdl") : ModVpos = r("modvpos") : UsingDigInvoice = r("usingdiginvoice")
            VenderSinExiste = r("vendersinexiste") : PermiteNTE = r("permitente")
            ObligaMes = r("obligames") : LovenDen = r("lovenden") : ComandasSoloAlfacturar = r("comandassoloalfacturar")
            IlimiteCredit = r("ilimitecredit") : MdescU = r("mdescu") : Max_des = r("max_des")
            MaxMesas = r("maxmesas") : MaxBarras = r("maxbarras")
            YesMes = r("yesmes") : YesBar = r("yesbar") : YesDeliv = r("yesdeliv") : YesCupon = r("yescupon") : YesVpos = r("yesvpos")
            Poner(LosMediosCobros, r("losmedioscobros")) : MyColorDordaBex = Color.FromArgb(CInt(r("mycolordordabex")))
            Poner(MailServidor, r("mailservidor")) : MailPuerto = r("mailpuerto") : Poner(MailUsuario, r("mailusuario")) : Poner(MailClave, r("mailclave"))
            ' The sender is the mail account itself (setup shows it as the address that sends).
            MailSSL = r("mailssl") : Poner(MailDe, r("mailusuario")) : Poner(MailPara, r("mailpara"))

            ' Currency 0 is the local one, 1 and 2 the foreign ones (A and B) with their collecting rate.
            For Each m As DataRow In LeerTabla("SELECT idmoneda, mnombre, mcambiocobro FROM monedas WHERE idmoneda<=2").Rows
                Select Case CInt(m("idmoneda"))
                    Case 0 : Poner(Mone, m("mnombre"))
                    Case 1 : Poner(Monex1, m("mnombre")) : Vmonexa1 = m("mcambiocobro")
                    Case 2 : Poner(Monex2, m("mnombre")) : Vmonexa2 = m("mcambiocobro")
                End Select
            Next
            ' Taxes 1-3 are the general, reduced and additional rates; 4 is the other tax, shown by its name.
            For Each i As DataRow In LeerTabla("SELECT idimpuesto, inombre, ivalor FROM impuestos WHERE idimpuesto BETWEEN 1 AND 4").Rows
                Select Case CInt(i("idimpuesto"))
                    Case 1 : Iva1 = i("ivalor")
                    Case 2 : Iva2 = i("ivalor")
                    Case 3 : Iva3 = i("ivalor")
                    Case 4 : Iva4 = i("ivalor") : Poner(OtrImpuesto, i("inombre"))
                End Select
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Loads this station's settings (stations row of YoSoy); a new station gets a row with the defaults.</summary>
    Public Sub CONF_LOCAL_Open()
        ' The INSERT returns no rows, so the adapter fills the table from the SELECT.
        Dim r As DataRow = LeerTabla("INSERT IGNORE INTO stations (nequipo) VALUES (@p0); SELECT * FROM stations WHERE nequipo=@p0", YoSoy).Rows(0)
        Poner(ImpFact, r("impfact"))
        Poner(DisPuerto, r("dispuerto")) : Poner(DisTipo, r("distipo"))
        Poner(GavPuerto, r("gavpuerto")) : Poner(GavTipo, r("gavtipo"))
        Poner(BalPuerto, r("balpuerto")) : Poner(BalTipo, r("baltipo"))
        Poner(RutaBackup, r("rutabackup"))
        NBackYesHere1 = r("nbackyeshere1") : NBackFullYesHere1 = r("nbackfullyeshere1") : NBackTimeComp = r("nbacktimecomp")
        NroInstancias = r("nroinstancias")
        Poner(FisPuerto, r("fispuerto")) : Poner(FisIP, r("fisip")) : FisPuertoAbierto = r("fisabierto")
        claveBeginDay = r("clavebeginday") : StartEmpresa = r("startempresa") : NotAliniciar = r("notaliniciar") : exigecontrolN = r("exigecontroln")
    End Sub

    ''' <summary>
    ''' The folder that holds mysqldump, ending in a separator: the newest "version\bin" folder
    ''' under path (e.g. "…\MySQL\MySQL Server 8.0\bin\"), else a folder of the PATH (on Linux
    ''' "/usr/bin/"). "" when there is none.
    ''' </summary>
    Public Function ApropiateMysqlVersions(path As String) As String
        Dim exe As String = If(IO.Path.DirectorySeparatorChar = "\"c, "mysqldump.exe", "mysqldump")
        Dim carpetas As New List(Of String)
        If IO.Directory.Exists(path) Then carpetas.AddRange(IO.Directory.GetDirectories(path).OrderByDescending(Function(d) d).Select(Function(d) IO.Path.Combine(d, "bin")))
        carpetas.AddRange(Environment.GetEnvironmentVariable("PATH").Split(IO.Path.PathSeparator))
        For Each c As String In carpetas
            If c <> "" AndAlso IO.File.Exists(IO.Path.Combine(c, exe)) Then Return c.TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
        Next
        Return ""
    End Function
#End Region

#Region "Currencies and taxes"
    ''' <summary>Currency name by id (0 local, 1 Monex1, 2 Monex2); "" when unknown.</summary>
    Public Function DevMonedaSTR(id As Integer) As String
        Return If(LeerValor("SELECT mnombre FROM monedas WHERE idmoneda=@p0", id), "").ToString
    End Function

    ''' <summary>Currency id by name; 0 (the local currency) when unknown.</summary>
    Public Function DevMonedaID(nombre As String) As Integer
        Return CInt(If(LeerValor("SELECT idmoneda FROM monedas WHERE mnombre=@p0", nombre), 0))
    End Function

    ''' <summary>Rate used when collecting in that currency (local units per unit); 0 = not set.</summary>
    Public Function DevMonedaValorcambioDeCobroDBL(nombre As String) As Double
        Return CDbl(If(LeerValor("SELECT mcambiocobro FROM monedas WHERE mnombre=@p0", nombre), 0))
    End Function

    ''' <summary>Internal rate (prices and reports) of that currency; 0 = not set.</summary>
    Public Function DevMonedaValorcambioInternaDBL(nombre As String) As Double
        Return CDbl(If(LeerValor("SELECT mcambiointerno FROM monedas WHERE mnombre=@p0", nombre), 0))
    End Function

    ''' <summary>Foreign amount to local currency.</summary>
    Public Function PriceInDifMoneyUPS(monto As Double, tasa As Double) As Double
        Return monto * tasa
    End Function

    ''' <summary>Local amount to foreign currency.</summary>
    Public Function PriceInDifMoneyDownS(monto As Double, tasa As Double) As Double
        Return monto / tasa
    End Function

    ''' <summary>A local amount in the document's currency: divided by the rate for Monex1 or Monex2, unchanged otherwise.</summary>
    Public Function LTmonedaCH(tasa As Double, monto As Double, moneda As String) As Double
        If moneda = Monex1.ToString OrElse moneda = Monex2.ToString Then Return PriceInDifMoneyDownS(monto, tasa)
        Return monto
    End Function

    ''' <summary>Tax name by id (0 Exento, 1 General, 2 Reducido, 3 Adicional, 4 Sobretasa, 5 G16 Sobre).</summary>
    Public Function DevTaxNameSTR(id As Integer) As String
        Return If(LeerValor("SELECT inombre FROM impuestos WHERE idimpuesto=@p0", id), "").ToString
    End Function

    ''' <summary>Current percentage of a tax by name; 0 when unknown.</summary>
    Public Function DevTaxNowValorDbl(nombre As String) As Double
        Return CDbl(If(LeerValor("SELECT ivalor FROM impuestos WHERE inombre=@p0", nombre), 0))
    End Function

    ''' <summary>Flag n (1-based) of a payment-method profile such as LosMediosCobros: 1 shown, 0 hidden.</summary>
    Public Function DevuelveParametroCobroyPago(n As Integer, perfil As String) As Integer
        Return Val(Mid(perfil, n, 1))
    End Function

    ''' <summary>Flag n (1-7) of ParamEmailSends: 1 when that report goes in the daily e-mail.</summary>
    Public Function DevuelveParametroEmailstoSend(n As Integer, parametros As String) As Integer
        Return Val(Mid(parametros, n, 1))
    End Function
#End Region

#Region "Document counters"
    ''' <summary>
    ''' Takes the next number of a series (a factura, b nota de crédito, c nota de débito,
    ''' d nota de entrega / guía de despacho). 0 when the series is exhausted or unreachable.
    ''' </summary>
    Public Function AumentarNumbers(serie As String) As Long
        Try
            ' LAST_INSERT_ID(expr) hands the new value back on this connection, so two stations never share a number.
            Using cn As New MySqlConnection(CadenaConexion(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal)),
                  cmd As New MySqlCommand("UPDATE correlativos SET cnumero=LAST_INSERT_ID(cnumero+1) WHERE letra=@p0 AND cnumero<climite", cn)
                cmd.Parameters.AddWithValue("@p0", serie)
                cn.Open()
                If cmd.ExecuteNonQuery() = 0 Then Return 0
                Return cmd.LastInsertedId
            End Using
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>Gives back the last number taken from a series (the document was not issued).</summary>
    Public Sub DisminuirNumbers(serie As String)
        LeerTabla("UPDATE correlativos SET cnumero=cnumero-1 WHERE letra=@p0 AND cnumero>0", serie)
    End Sub
#End Region

#Region "Dates"
    ''' <summary>A date (Date, "dd/MM/yyyy" or "yyyy-MM-dd" text, or a DB value) as dd/MM/yyyy.</summary>
    Public Function FechaFormatedCustomFromYMD(fecha As Object) As String
        Return ComoFecha(fecha).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>A date as yyyy-MM-dd, for SQL.</summary>
    Public Function FechaFormatedYMD(fecha As Object) As String
        Return ComoFecha(fecha).ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
    End Function

    ' Text in the program's own formats is read exactly; anything else with the regional settings.
    Private ReadOnly FormatosFecha() As String = {"d/M/yyyy", "d/M/yyyy H:mm:ss", "yyyy-MM-dd", "yyyy-MM-dd H:mm:ss"}
    Private Function ComoFecha(fecha As Object) As Date
        If TypeOf fecha Is Date Then Return fecha
        Dim d As Date
        If Date.TryParseExact(CStr(fecha).Trim, FormatosFecha, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
        Return CDate(fecha)
    End Function
#End Region

    Friend Sub Poner(sb As StringBuilder, valor As Object)
        sb.Length = 0
        sb.Append(valor.ToString)
    End Sub

    ' Runs a statement on the main database with @p0, @p1, … and returns its rows.
    Friend Function LeerTabla(sql As String, ParamArray valores() As Object) As DataTable
        Dim t As New DataTable
        Using cn As New MySqlConnection(CadenaConexion(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal)),
              cmd As New MySqlCommand(sql, cn), da As New MySqlDataAdapter(cmd)
            For i As Integer = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            da.Fill(t)
        End Using
        Return t
    End Function

    ' First value of the first row; Nothing when there is no row.
    Private Function LeerValor(sql As String, ParamArray valores() As Object) As Object
        Dim t As DataTable = LeerTabla(sql, valores)
        Return If(t.Rows.Count > 0, t.Rows(0)(0), Nothing)
    End Function
End Module
