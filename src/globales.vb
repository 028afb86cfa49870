Imports System.Text
Imports MySql.Data.MySqlClient
''' <summary>
''' Program-wide values: connection, company, currencies, taxes, station devices and the flags
''' that CargarSetupValues and CONF_LOCAL_Open load. Text values are StringBuilders, as their
''' callers clear and refill them with .Length = 0 / .Append.
''' </summary>
Public Module globales
    ' Connection to the main server (station file) and to a branch (Suc_*).
    Public Ser_localHost As String = "127.0.0.1"
    Public DBGlobal As String = ""
    Public UserDordaBexRoot As String = ""
    Public PassDordaBexRoot As String = ""
    Public Suc_localHost As New StringBuilder
    Public Suc_Global As New StringBuilder
    ' Shared connection, command, adapter and result table; each query replaces MyData.
    Public CoN As New MySqlConnection
    Public CoNsus As New MySqlConnection
    Public MyCommand As New MySqlCommand
    Public MyCommandsUS As New MySqlCommand
    Public MyAdapter As New MySqlDataAdapter
    Public MyData As New DataTable

    ' Folders: the program's own (RutaLocal), the company data root (RutaMain & Empfolder),
    ' the MySQL tools and the backups.
    Public RutaLocal As New StringBuilder
    Public RutaMain As New StringBuilder
    Public Empfolder As String = ""
    Public RutaMysqlS As New StringBuilder
    Public RutaBackup As New StringBuilder
    Public YoSoy As String = ""
    Public UsuarioWin As String = ""

    ' Company (RifEmpresa, NombreEmpresa, IDpais, IVApais are in ModMain, where callers name them).
    Public fantasia As New StringBuilder
    Public DirEmpresa As New StringBuilder
    Public MyCodeCountry As Integer = 862
    Public MesoneroName As New StringBuilder("Mesonero")

    ' Currencies (local, first and second foreign) and their exchange rates; decimals shown.
    Public Mone As New StringBuilder
    Public Monex1 As New StringBuilder
    Public Monex2 As New StringBuilder
    Public Vmonexa1 As Double
    Public Vmonexa2 As Double
    Public CuentasEnDivisasShort As Short
    Public decTot As Integer = 2
    Public SiTasaCambioxprod As Boolean
    Public PvpEnOtraMOneda As Boolean

    ' Taxes.
    Public Iva1 As Double
    Public Iva2 As Double
    Public Iva3 As Double
    Public Iva4 As Double
    Public OtrImpuesto As New StringBuilder
    Public YesIva As Boolean
    Public IsContribuyente As Boolean
    Public IsAgenteRetIva As Boolean

    ' Licence state (set only by the licence check) and program modes.
    Public Ltrue As Boolean
    Public LdemoX As Integer
    Public ModoDeveloper As Boolean
    Public ModoRobot As Integer
    Public toton As Boolean
    Public HRespA As Boolean

    ' Settings of the main table.
    Public NroInstancias As Boolean
    Public LoclAllSystesms As Boolean
    Public StartEmpresa As Boolean
    Public NotAliniciar As Boolean
    Public WhereIam As Boolean
    Public soy_sucursal As Boolean
    Public SucurYes As Integer
    Public claveBeginDay As Boolean
    Public claveendday As Boolean
    Public impfindia As Boolean
    Public EnvMail As Boolean
    Public EnvMail1 As Boolean
    Public EnvMail2 As Boolean
    Public ParamEmailSends As New StringBuilder
    ' Outgoing mail server of setup's Internet tab (Correo): SMTP host, port, user, password, SSL, sender, recipients (comma-separated).
    Public MailServidor As New StringBuilder
    Public MailPuerto As Integer = 587
    Public MailUsuario As New StringBuilder
    Public MailClave As New StringBuilder
    Public MailSSL As Boolean
    Public MailDe As New StringBuilder
    Public MailPara As New StringBuilder
    Public NBackYesHere1 As Boolean
    Public NBackFullYesHere1 As Boolean
    Public NBackTimeComp As Byte
    Public Hbaldesglose As Boolean
    Public hCodiBool As Boolean
    Public TiendaVirtualYes As Boolean
    Public ParkCrlMdl As Boolean
    Public ModVpos As Integer
    Public UsingDigInvoice As Boolean
    Public VenderSinExiste As Boolean
    Public exigecontrolN As Boolean
    Public PermiteNTE As Boolean
    Public ObligaMes As Boolean
    Public LovenDen As Boolean
    Public ComandasSoloAlfacturar As Boolean
    Public IlimiteCredit As Integer
    Public MdescU As Boolean
    Public Max_des As Double
    Public MaxMesas As Integer
    Public MaxBarras As Integer
    Public YesMes As Boolean
    Public YesBar As Boolean
    Public YesDeliv As Boolean
    Public YesCupon As Boolean
    Public YesVpos As Integer
    Public LosMediosCobros As New StringBuilder
    Public MyColorDordaBex As Color = Color.SteelBlue

    ' This station (CONF_LOCAL_Open): fiscal printer and devices.
    Public ImpFact As New StringBuilder
    Public Pfiscal As Boolean
    Public DisPuerto As New StringBuilder
    Public DisTipo As New StringBuilder
    Public GavPuerto As New StringBuilder
    Public GavTipo As New StringBuilder
    Public BalPuerto As New StringBuilder
    Public BalTipo As New StringBuilder
    ' Fiscal printer link: port (COMx, "USB" or "IP"), its address for "IP" (host:port, port 9100 if
    ' left out) and whether the port stays open from start to exit.
    Public FisPuerto As New StringBuilder
    Public FisIP As New StringBuilder
    Public FisPuertoAbierto As Boolean
    ' Itemised-ticket database that the scales write (server "Default" means Ser_localHost).
    Public TicketServer As New StringBuilder("Default")
    Public TicketBase As New StringBuilder("Cas_Report")

    ''' <summary>Same value as UserDordaBexRoot, under the name other files use.</summary>
    Public ReadOnly Property UserD3xDRoot As String
        Get
            Return UserDordaBexRoot
        End Get
    End Property
    ''' <summary>Same value as PassDordaBexRoot.</summary>
    Public ReadOnly Property PassD3xDRoot As String
        Get
            Return PassDordaBexRoot
        End Get
    End Property
    ''' <summary>Same value as MyColorDordaBex.</summary>
    Public ReadOnly Property MyColorD3xD As Color
        Get
            Return MyColorDordaBex
        End Get
    End Property
End Module
