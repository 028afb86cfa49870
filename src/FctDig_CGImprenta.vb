' Talks to a JSON web service for electronic invoicing. It logs in for a bearer token, reads
' control numbers and series, asks for e-mail notification, and builds and posts invoices, credit
' and debit notes and dispatch guides. Settings come from a local file that AbrirConfLocal splits
' on "||". The token and its expiry are cached in a second file, so ObtenerTokenValid logs in only
' when the cached token is missing or expired. Every POST goes through PostComProcesar, which
' turns the reply into "status|body" text that callers split on "|". Document creation hands that
' text to AdministraResultadoLoc, whose verdict is left in the shared LocalAnswer field for the
' caller to prefix with 201 or 199.
Imports System.IO
Imports System.Text

Public Class FctDig_CGImprenta

    Private RifEmisor As String = RifEmpresa.ToString()
    ''' <summary>
    ''' Bearer token and its expiry, kept as text in "yyyy-MM-dd HH:mm:ss" form. Both are filled
    ''' from the token cache file or by a login. An empty UniToken is what makes most public methods
    ''' try to obtain a token before calling the service.
    ''' </summary>
    Private UniToken, DateExpireToken As String
    ''' <summary>
    ''' Login user and password, taken from fields 0 and 1 of the configuration record by
    ''' AbrirConfLocal. ObtenerTokenValid reloads the configuration when the user is still empty.
    ''' </summary>
    Private UserUnidig, PassUniDig As String
    ''' <summary>
    ''' Series identifier from field 2 of the configuration. It is sent as SerieStrongId in created
    ''' documents and placed in the path that asks for a control number.
    ''' </summary>
    Private strongIdTemp As String
    ''' <summary>
    ''' Flags set by AbrirConfLocal. Each is 1 (or True) only when the stored option text equals the
    ''' matching combo entry written by ListarConfOptions.
    ''' </summary>
    Private EnviarEmailconFct As Byte
    Private EnviarSmsconFct As Byte
    Private ItemsDeatails As Boolean
    ''' <summary>
    ''' Service base address from field 19 of the configuration. Routes are appended to it directly,
    ''' as in UrlLink &amp; "user/login", so it must end with its separator. An empty value is what
    ''' makes callers load the configuration first.
    ''' </summary>
    Private UrlLink As String
    ''' <summary>
    ''' Read only by GetLinkDefault, for the configuration screen to offer as a starting value.
    ''' </summary>
    Private llinkkDefault As String = "https://qa.unidigital.global/digitalinvoice-core/"
    ''' <summary>
    ''' Result text written by AdministraResultadoLoc and read by AnularInvoice, ProcesaDocInvoice
    ''' and ProcesaGuiaDespacho right after that call. Each new call overwrites it, so it must be
    ''' read before the next call.
    ''' </summary>
    Private LocalAnswer As String = ""
    Public Function CheckConnectionion() As Boolean
        ' Reports whether a usable token exists. It may log in and rewrite the token cache as a
        ' side effect.
        Return ObtenerTokenValid()
    End Function
    Public Function ObtenerNroControl(ntipoDoc As String, ndoc As String) As String
        ' The configuration is loaded first, because the route below needs UrlLink and
        ' strongIdTemp.
        If UrlLink = "" Then AbrirConfLocal()

        Dim salida As String
        Dim errltexto As String = "199|Error no Identificado"
        Dim NmensajenotPF As New StringBuilder
        NmensajenotPF.Clear()
        If UniToken = "" Then ObtenerTokenValid()
        ' Blocks the calling thread for one second before every request, so each call takes at
        ' least that long.
        System.Threading.Thread.Sleep(1000)
        ' The document type and number go into the path itself, so the body posted below is empty.
        ' For example, type FA and number 15 give ".../type/FA/number/15/anulled/false".
        Dim Ruta As String = UrlLink & "documents/serie/" & strongIdTemp & "/type/" & ntipoDoc & "/number/" & ndoc & "/anulled/false"
        Dim NcontenidoPost As String = PostComProcesar(Ruta, "", UniToken)
        Dim Nfiscalnumber As String = ""
        ' A trailing "|" is appended so retList always has at least two entries. A reply with no
        ' pipe still yields retList(1) as an empty string instead of an index error.
        Dim retList() As String = Split(NcontenidoPost & "|", "|")
        Try
            If retList(0) = "201" Then
                Dim parame1 As String = retList(1)
                Dim jss_resul As New System.Web.Script.Serialization.JavaScriptSerializer
                Dim dict_result = jss_resul.Deserialize(Of Dictionary(Of String, Object))(parame1)
                If dict_result.ContainsKey("result") Then
                    Dim NdictResults As Dictionary(Of String, Object) = dict_result("result")
                    If NdictResults.ContainsKey("control") Then
                        ' The reply must look like {"result":{"control":123}}, which returns
                        ' "123". A missing key leaves the result empty. A value the serializer
                        ' does not give back as an Integer throws, and the Catch returns "".
                        Dim cont As Integer = DirectCast(NdictResults("control"), Integer)
                        Nfiscalnumber = cont
                    End If
                End If

            End If
            ' Any status other than "201" (PostComProcesar's marker for HTTP 200) returns the
            ' empty string.
            salida = Nfiscalnumber
        Catch ex As Exception
            salida = ""
        End Try
        Return salida
    End Function

    ''' <summary>
    ''' Plain GET counterpart of PostComProcesar. It returns the raw body only on HTTP 200. Any
    ''' other status or any exception gives "", with no status prefix.
    ''' </summary>
    Friend Function GETComProcesar(laadressStr As String, TokenBearer As String) As String
        Try
            Dim Laaddress As String = laadressStr
            Dim NmensajenotPF As New StringBuilder
            NmensajenotPF.Clear()
            Dim request As system.Net.WebRequest = system.Net.WebRequest.Create(Laaddress)
            request.Method = "GET"
            request.ContentType = "application/json;charset=utf-8"
            request.Headers.Add("Authorization", "Bearer " & TokenBearer)
            Dim salidaStr As String = ""
            Dim banderasalida As Byte = 1
            Dim response As system.Net.WebResponse = request.GetResponse()
            ' The StatusCode enum converts implicitly to its number, so 200 is compared
            ' numerically.
            Dim statusCode As Integer = (TryCast(response, system.Net.HttpWebResponse)).StatusCode
            If statusCode = 200 Then
                Dim reader As New StreamReader(response.GetResponseStream())
                Dim resu As String = reader.ReadToEnd()
                salidaStr = resu
                banderasalida = 0
            End If
            ' banderasalida stays 1 when the status was not 200, which forces the empty result.
            If banderasalida = 1 Then
                salidaStr = ""
            End If
            Return salidaStr
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Posts to "series/list", deserializes the reply into RootObject and shows the first series'
    ''' last control number and strongId in a message box. It returns True only when that box was
    ''' shown.
    ''' </summary>
    Private Function ObtenerCorrelativos() As Boolean
        If UrlLink = "" Then AbrirConfLocal()
        Dim salida As Boolean
        Dim errltexto As String = "199|Error no Identificado"
        Dim NmensajenotPF As New StringBuilder
        NmensajenotPF.Clear()
        If UniToken = "" Then ObtenerTokenValid()

        Dim Ruta As String = UrlLink & "series/list"
        Dim NcontenidoPost As String = PostComProcesar(Ruta, NmensajenotPF.ToString(), UniToken)
        Dim salidaOK As Boolean = False
        Dim retList() As String = Split(NcontenidoPost & "|", "|")
        Try
            If retList(0) = "201" Then
                Dim parame1 As String = retList(1)
                Dim jss_resul As New System.Web.Script.Serialization.JavaScriptSerializer
                ' parame1 is only the text up to the next "|" in the reply body, so a body
                ' containing that character would not deserialize whole.
                Dim dict_result = jss_resul.Deserialize(Of RootObject)(parame1)

                Dim hasErrors As Boolean = dict_result.hasErrors
                ' Reading result(0) throws when the service returns no series. The Catch then
                ' returns False without showing anything.
                Dim Nstrongid As String = dict_result.result(0).strongId
                Dim Nname As String = dict_result.result(0).name
                Dim calculatedByCompany As Boolean = dict_result.result(0).calculatedByCompany
                Dim lastControlNumberUsed As String = dict_result.result(0).lastControlNumberUsed
                MsgBox("Correlativo: " & lastControlNumberUsed & vbCrLf & "Stronf ID: " & Nstrongid, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Respuesta Satisfactoria")
                salidaOK = True
            End If
            salida = salidaOK
        Catch ex As Exception
            salida = False
        End Try
        Return salida
    End Function
    Public Function CheckCorrelativos() As Boolean
        Return ObtenerCorrelativos()
    End Function

    Public Function GetLinkDefault() As String
        Return llinkkDefault
    End Function
    'Configuracion de tablas
    Public Function OpenConfDfacture() As String
        ' Reads the configuration record, joining all lines of the file with no separator. A
        ' missing file or any read error gives "", which AbrirConfLocal treats as "no
        ' configuration".
        Dim strfilename As Object = RutaMain.ToString() & Empfolder & "Servicios\confUNidiL_Key.dll"
        Try
            If (My.Computer.FileSystem.FileExists(strfilename)) = False Then
                Return ""
            End If

            Dim msgg As String = ""
            ' Legacy file number 1 is used. It is closed on both the success and error paths, so
            ' the number is free again for the next read or write in this class.
            FileOpen(1, strfilename, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
            While EOF(1) = False
                msgg &= LineInput(1)
            End While
            FileClose(1)

            Return msgg
        Catch ex As Exception
            FileClose(1)
            Return ""
        End Try

    End Function

    Public Function Save_ConfDfacture(toprint As String) As Boolean
        ' Writes the whole record as a single line to the same file OpenConfDfacture reads. The
        ' Output mode replaces any earlier contents.
        Dim strfilename As Object = RutaMain.ToString() & Empfolder & "Servicios\confUNidiL_Key.dll"
        Try
            FileOpen(1, strfilename, OpenMode.Output)
            PrintLine(1, toprint)
            FileClose(1)
            Return True
        Catch ex As Exception
            FileClose(1)
            Return False
        End Try
    End Function

    Public Sub ListarConfOptions()
        ' Fills the captions and choices of the Fact_digi_config form. The combo texts added here
        ' are compared verbatim in AbrirConfLocal, so a change to either side must be made on
        ' both.
        Fact_digi_config.Lbldet1.Text = "Usuario"
        Fact_digi_config.Lbldet2.Text = "Contraseña"
        Fact_digi_config.Lbldet3.Text = "StrongId Serie"
        Fact_digi_config.Lbldet3Ext.Text = "Dirección Sucursal"
        Fact_digi_config.Lbldet4Ext.Text = "URL del Servicio"
        Fact_digi_config.Lbldet4.Text = "Opciones de Envío Email"
        Fact_digi_config.CmbM1.Items.Clear()
        Fact_digi_config.CmbM1.Items.Add("Enviar Email al cliente")
        Fact_digi_config.CmbM1.Items.Add("No Enviar Email al cliente")

        Fact_digi_config.Lbldet5.Text = "Detalle de Items"
        Fact_digi_config.CmbM2.Items.Clear()
        Fact_digi_config.CmbM2.Items.Add("Enviar Items del documento")
        Fact_digi_config.CmbM2.Items.Add("No Enviar Items del documento")

        Fact_digi_config.Lbldet6.Text = "Opciones de Envío SMS"
        Fact_digi_config.CmbM3.Items.Clear()
        Fact_digi_config.CmbM3.Items.Add("Enviar SMS al cliente")
        Fact_digi_config.CmbM3.Items.Add("No Enviar SMS al cliente")
        Fact_digi_config.Lbldet7.Text = "No definido"
        Fact_digi_config.CmbM4.Items.Clear()
    End Sub


    ''' <summary>
    ''' Posts the control number as {"Control":"..."} and reports the outcome as "201|" or "199|"
    ''' followed by the LocalAnswer that AdministraResultadoLoc leaves behind.
    ''' </summary>
    Friend Function AnularInvoice(NroControl As String) As String
        Dim salidaStr As String
        salidaStr = "Error de proceso de facturaçión al recuperar el numero de Documento"
        If UniToken = "" Then AbrirConfLocal()
        Dim errltexto As String = "199|Error no Identificado"
        Dim NmensajenotPF As New StringBuilder
        NmensajenotPF.Clear()
        NmensajenotPF.Append("{""Control"":""" & NroControl & """}")
        Dim Ruta As String = ""
        Dim NcontenidoPost As String = PostComProcesar(Ruta, NmensajenotPF.ToString(), UniToken)

        If AdministraResultadoLoc(NcontenidoPost) Then
            errltexto = "201|" & LocalAnswer
        Else
            errltexto = "199|" & LocalAnswer
        End If
        Return errltexto
    End Function

    ''' <summary>
    ''' Asks the service to notify a document by e-mail. It returns "message|true" only when the
    ''' last information entry equals the queued-notification text the service sends back, and
    ''' "message|false" otherwise.
    ''' </summary>
    Friend Function EnviarEmailInvoice(ntipodoc As String, nnumber As String, emailstr As String) As String
        Dim errltexto As String = "199|Error no Identificado"

        If UrlLink = "" Then AbrirConfLocal()
        If UniToken = "" Then ObtenerTokenValid()
        Dim tipoDoc As String = "FA"
        ' Internal type codes are mapped to service codes: NCD becomes NC, NDB becomes ND, and
        ' anything else is sent as FA.
        If ntipodoc = "NCD" Then
            tipoDoc = "NC"
        ElseIf ntipodoc = "NDB" Then
            tipoDoc = "ND"
        End If
        Dim NmensajenotPF As New StringBuilder
        NmensajenotPF.Clear()
        ' The number is inserted without quotes, so it must already be numeric text for the body
        ' to be valid JSON. The address is inserted as given, inside a one-element array.
        NmensajenotPF.Append("{""serie"":""" & "0" & """,""documenttype"":""" & tipoDoc & """,""number"":" & nnumber & ",""emails"":[""" & emailstr & """]" & "}")
        Dim Ruta As String = UrlLink & "documents/notified"
        Dim NcontenidoPost As String = PostComProcesar(Ruta, NmensajenotPF.ToString(), UniToken)
        Dim retList() As String = Split(NcontenidoPost & "|", "|")
        Dim datex As String = ""
        Try
            If retList(0) = "201" Then
                Dim parame1 As String = retList(1)
                Dim jss_resul As New System.Web.Script.Serialization.JavaScriptSerializer
                Dim dict_result = jss_resul.Deserialize(Of Dictionary(Of String, Object))(parame1)

                If dict_result.ContainsKey("information") Then
                    Dim ObjectI As ArrayList = dict_result("information")
                    ' Only the last entry of the information array is kept. For example,
                    ' ["a","Documento encolado para notificación"] counts as success, but the same
                    ' two entries in reverse order do not.
                    For Each value As String In ObjectI
                        datex = value
                    Next

                End If

            End If
            Dim retorna As String = "Error el anviar correo|false"

            If datex = "Documento encolado para notificación" Then retorna = datex & "|true"

            Return retorna
        Catch ex As Exception
            Return "Error el enviar correo|false"
        End Try

    End Function

    ''' <summary>
    ''' Interprets a "status|body" reply from PostComProcesar. It returns True only for status 201
    ''' with hasErrors False. LocalAnswer then becomes "answer|result|False|information|success|0",
    ''' where answer is "true" when result is non-empty and "false" when it is empty. Every other
    ''' reply sets the fixed error text, shows a message box and returns False.
    ''' </summary>
    Friend Function AdministraResultadoLoc(errltexto As String) As Boolean

        LocalAnswer = "199|Sin datos recibidos|0|0|0|0|0|0|0"
        ' An empty reply returns False without a message box, leaving the "Sin datos recibidos"
        ' text set just above.
        If errltexto = "" Then Return False
        Dim retList() As String = Split(errltexto & "|", "|")
        Dim parame As String = Replace(Replace(retList(1) & StrDup(8, ","), "{", ""), "}", "")
        Dim retMontos() As String = Split(parame, ",")
        Dim banderadir As Boolean = True
        If retList(0) = "201" Then
            Dim parame1 As String = retList(1)

            Dim jss_resul As New System.Web.Script.Serialization.JavaScriptSerializer
            Dim dict_result = jss_resul.Deserialize(Of RootObjectx)(parame1)

            Dim hasErrors As Boolean = dict_result.hasErrors
            Dim result As String = dict_result.result

            Dim strinformation As String = ""
            ' The information and success arrays are concatenated with no separator. For example,
            ' ["a","b"] becomes "ab". A missing array gives "".
            If dict_result.information IsNot Nothing Then
                For Each value As String In dict_result.information
                    strinformation &= value
                Next
            End If
            Dim strsucces As String = ""
            If dict_result.success IsNot Nothing Then
                For Each value As String In dict_result.success
                    strsucces &= value
                Next
            End If

            Dim NTAnswer As String = "false"
            ' A reply without errors but with an empty result still returns True, only with
            ' "false" as the first field of LocalAnswer.
            If hasErrors = False And result <> "" Then
                NTAnswer = "true"
            End If
            If hasErrors = False Then

                LocalAnswer = NTAnswer & "|" & result & "|" & hasErrors & "|" & strinformation & "|" & strsucces & "|0"
                Return True
            End If
        End If

        If banderadir Then
            ' True is concatenated as text, so this field reads "True".
            LocalAnswer = "false||" & True & "|error|sucesos|0"
            MsgBox("Error ", MsgBoxStyle.Exclamation, "Resultado con Errores")
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns the field at index nint of a ":"-separated string, or "" when there is none. For
    ''' "a:b", index 1 gives "b". Index 2 gives "" because of the appended colon. Index 3 is out of
    ''' range and is caught, also giving "".
    ''' </summary>
    Friend Function DevStrSecond(alm As String, nint As Integer) As String
        Dim retval As String
        Dim comp2() As String = Split(alm & ":", ":")
        Try
            retval = comp2(nint)
        Catch ex As Exception
            retval = ""
        End Try
        Return retval
    End Function

    ''' <summary>
    ''' Posts paramSTR as UTF-8 JSON with a bearer header. It returns "201|body" for HTTP 200 and
    ''' "status|body" for other statuses that reach the Using block. Failures come back as "199|"
    ''' plus the runtime error number and description, and the status codes that raise a
    ''' WebException take that path. An empty TokenBearer still sends the "Bearer " header.
    ''' </summary>
    Private Function PostComProcesar(laadressStr As String, paramSTR As String, TokenBearer As String) As String
        Try
            Dim Laaddress As String = laadressStr
            Dim request As system.Net.WebRequest = system.Net.WebRequest.Create(Laaddress)
            request.Method = "POST"
            request.ContentType = "application/json;charset=utf-8"
            request.Headers.Add("Authorization", "Bearer " & TokenBearer)
            Dim loDatos As New String(paramSTR)
            Dim UTF8 As New UTF8Encoding
            ' The body is encoded as UTF-8 to match the charset declared in ContentType, so
            ' accented names reach the service intact.
            Dim byteData() As Byte = UTF8.GetBytes(loDatos)
            Using postStream As Stream = request.GetRequestStream()
                postStream.Write(byteData, 0, byteData.Length)
            End Using

            Using response As system.Net.WebResponse = request.GetResponse()
            Dim Rtn As String = ""
            Dim statusCode As Integer = (TryCast(response, system.Net.HttpWebResponse)).StatusCode
            Dim reader As New StreamReader(response.GetResponseStream())
            Dim resull As String = reader.ReadToEnd()
            ' 200 is re-labelled "201", the success marker every caller in this class checks for.
            If statusCode = 200 Then
                Rtn = "201|" & resull
            Else
                Rtn = statusCode & "|" & resull
            End If
            Return Rtn
            End Using

        Catch ex As Exception
            ' A rejected token (HTTP 401, whatever the runtime's language) logs in again once. The
            ' expiry is cleared so ObtenerTokenValid really asks for a new token. Never for the login
            ' itself (it carries no token), so this cannot recurse. The request is not repeated, and
            ' the caller still gets "199".
            Dim rechazo As System.Net.HttpWebResponse = TryCast(TryCast(ex, System.Net.WebException)?.Response, System.Net.HttpWebResponse)
            If TokenBearer <> "" AndAlso rechazo IsNot Nothing AndAlso rechazo.StatusCode = System.Net.HttpStatusCode.Unauthorized Then
                DateExpireToken = ""
                ObtenerTokenValid()
            End If
            Return "199|" & Err().Number & " " & Err().Description
        End Try
    End Function

    ''' <summary>
    ''' Loads the configuration record into the fields. The record is split on "||": field 0 is the
    ''' user, 1 the password, 2 the series id, 3 to 5 the e-mail, item and SMS option texts, and 19
    ''' the base address.
    ''' </summary>
    Public Function AbrirConfLocal() As Boolean
        Try
            Dim Ninfo() As String
            Ninfo = Split(OpenConfDfacture(), "||")
            ' The URL is field 19, so a record of fewer than 20 fields (or no file) returns False and
            ' leaves every field unchanged.
            If UBound(Ninfo) < 19 Then
                Return False
            End If
            UserUnidig = Ninfo(0)
            PassUniDig = Ninfo(1)
            strongIdTemp = Ninfo(2)
            UrlLink = Ninfo(19)

            ' The flags are reset before each comparison, so reloading a record whose option is
            ' now the "No ..." text clears the earlier choice.
            EnviarEmailconFct = 0
            If Ninfo(3) = "Enviar Email al cliente" Then EnviarEmailconFct = 1
            ItemsDeatails = False
            If Ninfo(4) = "Enviar Items del documento" Then ItemsDeatails = True
            EnviarSmsconFct = 0
            If Ninfo(5) = "Enviar SMS al cliente" Then EnviarSmsconFct = 1

            Return True
        Catch ex As Exception
            FileClose(1)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Classifies a fiscal id after removing dashes, dots and spaces. "P1234567890" gives 2, and
    ''' "V123456789" (ten characters, first not a digit) gives 3. "12345678", or any id of nine
    ''' characters or fewer, gives 1. An empty id becomes "0" and also gives 1.
    ''' </summary>
    Private Function GetTipoCedulaCustomer(ndato As String) As Byte
        Dim retval As String
        Dim retval1 As String
        retval = ndato
        retval1 = ndato
        If retval1 = "" Then retval1 = "0"
        retval1 = Replace(retval1, "-", "")
        retval1 = Replace(retval1, ".", "")
        retval1 = Trim(retval1)
        retval1 = Replace(retval1, " ", "")
        Dim Tpdocum As String
        Dim rdoc As Byte = 1
        If retval1 = "" Then
        Else
            Tpdocum = Left(retval1, 1)
            If IsNumeric(Tpdocum) = False Then
                If retval1.Length > 9 Then
                    rdoc = 3
                    If Tpdocum = "P" Then rdoc = 2
                End If
            End If
        End If
        Return rdoc
    End Function

    ''' <summary>
    ''' Returns True at once when a cached token exists and its expiry is still in the future.
    ''' Otherwise it logs in with the configured user and sets an eight-hour expiry. The new token
    ''' is stored both in the fields and in the cache file. A failed login returns False and leaves
    ''' any previous token in place.
    ''' </summary>
    Private Function ObtenerTokenValid() As Boolean
        ' The cache file is consulted only while no token is held in memory, so a token read once
        ' is reused until it expires.
        If UniToken = "" Then Open_TokenLokal()
        Dim BanderaDto As Boolean = False

        If UniToken <> "" Then
            If ValidodoXfecha(DateExpireToken) Then
                BanderaDto = True
            Else
                BanderaDto = False
            End If
        End If
        ' The configuration is loaded before the login body is built, because that body needs
        ' UserUnidig, PassUniDig and UrlLink.
        If UserUnidig = "" Then AbrirConfLocal()
        If BanderaDto Then
            Return True
        End If
        Dim Crreos As New Correo
        Dim NmensajenotPF As New StringBuilder
        NmensajenotPF.Clear()
        ' The password is sent after passing through Crreos.CodificarSHA512, never as stored. The
        ' user name is inserted without JSON escaping.
        NmensajenotPF.Append("{""UserName"":""" & UserUnidig & """,""Password"":""" & Crreos.CodificarSHA512(PassUniDig) & """}")
        Dim Ruta As String = UrlLink & "user/login"
        ' An empty token is passed, so the 401 handling in PostComProcesar never runs for this
        ' request.
        Dim NcontenidoPost As String = PostComProcesar(Ruta, NmensajenotPF.ToString(), "")
        Dim retList() As String = Split(NcontenidoPost & "|", "|")
        Dim salidaOK As Boolean = False
        Try
            If retList(0) = "201" Then
                Dim parame1 As String = retList(1).Trim()
                Dim jss_resul As New System.Web.Script.Serialization.JavaScriptSerializer
                Dim dict_result = jss_resul.Deserialize(Of Dictionary(Of String, Object))(parame1)
                ' A reply without accessToken throws here, and the Catch returns False before any
                ' expiry is set.
                UniToken = dict_result("accessToken")
                Dim Rdate As DateTime
                Dim nminutos As Integer = 8
                ' The offset is eight hours, not minutes. A login at 10:00 is treated as valid
                ' until 18:00 by ValidodoXfecha.
                Rdate = DateTime.Now.AddHours(nminutos)
                Dim ndates As String
                Dim formatos As String = "yyyy-MM-dd HH:mm:ss"
                ndates = Rdate.ToString(formatos)
                DateExpireToken = ndates
                Save_TokenLokal(UniToken, DateExpireToken)
                salidaOK = True
            End If
            Return salidaOK
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Writes the cache as one line, "N|token|expiry". Open_TokenLokal reads it back by position,
    ''' so the leading field keeps the token at index 1 and the expiry at index 2.
    ''' </summary>
    Private Function Save_TokenLokal(toprint As String, Ndatel As String) As Boolean
        Dim strfilename As String = RutaLocal.ToString() & Empfolder & "Servicios\LocltokUnidigit.dll"
        Try
            FileOpen(1, strfilename, OpenMode.Output)
            PrintLine(1, "N" & "|" & toprint & "|" & Ndatel)
            FileClose(1)
            Return True
        Catch ex As Exception
            FileClose(1)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the token cache into UniToken and DateExpireToken. A missing file returns False and
    ''' changes nothing.
    ''' </summary>
    Private Function Open_TokenLokal() As Boolean
        Dim dirfile As String
        dirfile = RutaLocal.ToString() & Empfolder & "Servicios\LocltokUnidigit.dll"
        If My.Computer.FileSystem.FileExists(dirfile) = False Then
            Return False
        End If
        Try
            Dim Arcx As System.IO.StreamReader
            Arcx = New System.IO.StreamReader(dirfile, System.Text.Encoding.UTF8)
            Dim arcTexto As String = ""
            Dim NnuevoTexto As String = ""
            ' All lines are joined without separators, so a cache written on one line comes back
            ' unchanged.
            Do
                arcTexto = Arcx.ReadLine
                If arcTexto IsNot Nothing Then
                    NnuevoTexto &= arcTexto
                End If
            Loop While arcTexto IsNot Nothing
            Arcx.Close()
            Arcx.Dispose()

            ' Two extra pipes guarantee indexes 1 and 2 exist. An empty file gives an empty token
            ' and expiry, which ObtenerTokenValid treats as "log in again".
            Dim retList() As String = Split(NnuevoTexto & StrDup(2, "|"), "|")
            UniToken = retList(1)
            DateExpireToken = retList(2)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' True only when the stored expiry parses as a date and lies strictly after the current local
    ''' time. Empty or unparseable text counts as expired.
    ''' </summary>
    Public Function ValidodoXfecha(ndatel As String) As Boolean
        Dim retBandera As Boolean = True
        If ndatel = "" Then Return False
        Dim dato1 As DateTime
        Try
            ' The implicit String-to-DateTime conversion follows the current culture. The
            ' "yyyy-MM-dd HH:mm:ss" text written by ObtenerTokenValid is what is expected here.
            dato1 = ndatel
            Dim dato2 As DateTime
            dato2 = DateTime.Now
            If dato2 < dato1 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Routes a document to the right builder by Idtipoc. Types 3 and 4 go to ProcesaGuiaDespacho;
    ''' any other value goes to ProcesaDocInvoice. The result text is passed back unchanged.
    ''' </summary>
    Public Function ProcesaInvoice(Idtipoc As Short, Nrft As String, NrofctAfectada As String, det_Pago As String, Nserie As String, Obji As Object, MontoTotalPropio As Double, MontoTotalThirds As Double, Nsubtotal As Double, prdes As Double, Tot_Desc As Double,
                                   prRec As Double,
                                   Tot_Recargo As Double, Cond_pago As Boolean, clinti As String, cii As String, Ndireccione As String, Ntelefcliente As String, Nemail As String, clintiTerceros As String, ciiTerceros As String, FechaEmite As String, FechaVence As String,
                                   vendedor As String,
                                   Transporte As String, CajasBul As String, MontosPagados() As Double, MontosPagadosDet() As String, Mipago1 As Double, MensajeNuevo As String, PedNum As Integer, BasesImpo() As Double, TaxAmount() As Double, BasesImpoThrids() As Double, TaxAmountThirds() As Double, NroCtrlDev As String,
                                   NmontoIGTF As Double, NtipoMOnedaX As String, ntasaCambioMoneda As Double) As String

        Dim RetValor As String = ""
        ' The guide builder's parameters are positional. vendedor arrives as the origin name,
        ' Transporte as the origin address, CajasBul as the destination name, MensajeNuevo as the
        ' destination address, and the fixed text as the reason.
        If Idtipoc = 3 Or Idtipoc = 4 Then 'Guia de despacho normal o de Consugnacion
            Dim ndetalledespacho As String = vendedor 'norigen 
            Dim Notrans As String = Transporte 'ndestino 
            Dim NNcajaBul As String = CajasBul 'nMotivo 
            Dim mensahelperx As String = MensajeNuevo
            Dim NMotivo As String = "Tralado entre Ubicaciones" 'Valor por Default

            RetValor = ProcesaGuiaDespacho(Idtipoc, Nrft, NrofctAfectada, det_Pago, Obji, MontoTotalPropio, MontoTotalThirds, Nsubtotal, prdes, Tot_Desc, prRec, Tot_Recargo,
                                   Cond_pago, clinti, cii, Ndireccione, Ntelefcliente, Nemail, FechaEmite, FechaVence, ndetalledespacho, Notrans, NNcajaBul,
                                   mensahelperx,
                                   NMotivo, MontosPagados, MontosPagadosDet, Mipago1, MensajeNuevo, PedNum, BasesImpo, TaxAmount, BasesImpoThrids, TaxAmountThirds, NroCtrlDev, NmontoIGTF, NtipoMOnedaX, ntasaCambioMoneda)
        Else
            RetValor = ProcesaDocInvoice(Idtipoc, Nrft, NrofctAfectada, det_Pago, Obji, MontoTotalPropio, MontoTotalThirds, Nsubtotal, prdes, Tot_Desc, prRec, Tot_Recargo,
                                   Cond_pago, clinti, cii, Ndireccione, Ntelefcliente, Nemail, clintiTerceros, ciiTerceros, FechaEmite, FechaVence,
                                   vendedor,
                                   Transporte, CajasBul, MontosPagados, MontosPagadosDet, Mipago1, MensajeNuevo, PedNum, BasesImpo, TaxAmount, BasesImpoThrids, TaxAmountThirds, NroCtrlDev, NmontoIGTF, NtipoMOnedaX, ntasaCambioMoneda)
        End If
        Return RetValor
    End Function

    ''' <summary>
    ''' Builds and posts an invoice, credit note or debit note. Only new documents (Nrft "0") that
    ''' have an e-mail address are accepted. A number is taken from the matching counter, the row
    ''' and header JSON is assembled with amounts converted by LTmonedaCH, and the document is
    ''' posted to createandapprove. The counter is given back when the service rejects it.
    ''' </summary>
    Friend Function ProcesaDocInvoice(Idtipoc As Short, Nrft As String, NrofctAfectada As String, det_Pago As String, Obji As Object, MontoTotalPropio As Double, MontoTotalThirds As Double, Nsubtotal As Double, prdes As Double, Tot_Desc As Double,
                                   prRec As Double,
                                   Tot_Recargo As Double, Cond_pago As Boolean, clinti As String, cii As String, Ndireccione As String, Ntelefcliente As String, Nemail As String, clintiTerceros As String, ciiTerceros As String, FechaEmite As String, FechaVence As String,
                                   vendedor As String,
                                   Transporte As String, CajasBul As String, MontosPagados() As Double, MontosPagadosDet() As String, Mipago1 As Double, MensajeNuevo As String, PedNum As Integer, BasesImpo() As Double, TaxAmount() As Double, BasesImpoThrids() As Double, TaxAmountThirds() As Double, NroCtrlDev As String,
                                   NmontoIGTF As Double, NtipoMOnedaX As String, ntasaCambioMoneda As Double) As String
        ' Any other value of Nrft is refused here, so the later branches that copy Nrft into the
        ' document number only run with "0".
        If Not Nrft = "0" Then
            Return "199|" & "Reimpresión No valida para este documento"
        End If
        If Nemail = "" Then
            Return "199|" & "Es necesario un correo válido"
        End If
        Dim salidaStr As String
        salidaStr = "Error de proceso de facturación al recuperar el numero de Documento"
        Dim tipocedulastr As Byte = GetTipoCedulaCustomer(cii)
        Dim Fiscalnumber As String = ""
        Dim NroControl As String = ""
        ' An empty phone is sent as "0" rather than as an empty string.
        If Ntelefcliente = "" Then Ntelefcliente = "0"
        Dim taxetd As String = "FA"
        If UrlLink = "" Then AbrirConfLocal()
        If UniToken = "" Then ObtenerTokenValid()
        Dim DocoNrebatdo As String = ""
        ' Idtipoc 1 is a credit note using counter "b", and 2 a debit note using "c". Every other
        ' value is an invoice using "a". Notes also carry AffectedDocumentNumber with the invoice
        ' they modify.
        If Idtipoc = 1 Then
            taxetd = "NC"
            If Nrft = "0" Then
                NCreditoGeneral = AumentarNumbers("b")
                NroControl = NroCtrlDev
                ' A zero from the counter aborts with the plain error text, which carries no
                ' "199|" prefix, and nothing is posted.
                If NCreditoGeneral = 0 Then Return salidaStr
            Else
                NCreditoGeneral = Nrft
            End If
            Fiscalnumber = NCreditoGeneral
            'Buscar Detalle de Factura afectada
            DocoNrebatdo = """AffectedDocumentNumber"":""" & NrofctAfectada & ""","
        ElseIf Idtipoc = 2 Then
            taxetd = "ND"
            If Nrft = "0" Then
                NDebitogeneral = AumentarNumbers("c")
                NroControl = NroCtrlDev
                If NDebitogeneral = 0 Then Return salidaStr
            Else
                NDebitogeneral = Nrft
            End If
            Fiscalnumber = NDebitogeneral
            DocoNrebatdo = """AffectedDocumentNumber"":""" & NrofctAfectada & ""","
        Else
            taxetd = "FA"
            If Nrft = "0" Then
                NFacturaGeneral = AumentarNumbers("a")
                If NFacturaGeneral = "0" Then Return salidaStr
            Else
                NFacturaGeneral = Nrft
            End If
            Fiscalnumber = NFacturaGeneral
        End If
        'Configuracion de Itms o productos del fcatura

        If IsNumeric(Fiscalnumber) Then Fiscalnumber = Format(Val(Fiscalnumber), "00000000")

        ' The number has already been padded to eight digits when numeric, so 123 becomes
        ' "00000123". The currency stays VES unless NtipoMOnedaX equals Monex1 or Monex2 as text,
        ' in which case its first three characters are used.
        Dim TipoMoneda As String = "VES"
        Dim Ntp_mony As Integer = 2
        Dim NtipoMonedaNO As Integer = 1
        If NtipoMOnedaX = Monex1.ToString() Then
            NtipoMonedaNO = 2
            Ntp_mony = 4
            TipoMoneda = Left(Monex1.ToString(), 3)
        ElseIf NtipoMOnedaX = Monex2.ToString() Then
            NtipoMonedaNO = 3
            Ntp_mony = 4
            TipoMoneda = Left(Monex2.ToString(), 3)
        End If
        Dim errltexto As String = "199|Error no Identificado"
        Dim msgdato As String = ""
        Dim porce As Double = 3
        ' The IGTF amount is 3 percent of NmontoIGTF. A base of 1000 gives 30.
        Dim MontoIGTF As Double = (NmontoIGTF * porce) / 100
        Dim NmensajenotPF As New StringBuilder
        Dim NRenglones As New StringBuilder
        Dim NmensajePayments As New StringBuilder
        Dim Nnotas As New StringBuilder
        NRenglones.Length = 0
        NmensajePayments.Length = 0
        Nnotas.Length = 0
        Dim lis As New Prod_listados
        'Numero de items en el Pedido
        Dim MontoDctoforItm As Double = 0
        Dim rdbm As Boolean = False
        ' rdbm records whether an entry was already appended, so a comma is written before every
        ' entry except the first.
        If Cond_pago Then
            'condicion de pago de contado
            If rdbm Then NmensajePayments.Append(",")
            NmensajePayments.Append("{""forma"":""" & lis.DevCategoriaMedioPagoSTR(0) & """,""valor"":""" & PrepararMontosDBLparaDB(MontoTotalPropio) & """}")
            rdbm = True
        End If
        If MontosPagados(0) > 0 Then
            If rdbm Then NmensajePayments.Append(",")
            NmensajePayments.Append("{""forma"":""" & lis.DevCategoriaMedioPagoSTR(1) & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(0)) & """}")
            rdbm = True
        End If
        If MontosPagados(1) > 0 Then
            If rdbm Then NmensajePayments.Append(",")
            Dim nexdets As String = ""
            If MontosPagadosDet(1).Length > 1 Then nexdets = " (" & MontosPagadosDet(1) & ")"
            NmensajePayments.Append("{""forma"":""" & lis.DevCategoriaMedioPagoSTR(2) & nexdets & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(1)) & """}")
            rdbm = True
        End If
        If MontosPagados(2) > 0 Then
            If rdbm Then NmensajePayments.Append(",")
            Dim nexdets As String = ""
            If MontosPagadosDet(2).Length > 1 Then nexdets = " (" & MontosPagadosDet(2) & ")"
            NmensajePayments.Append("{""forma"":""" & lis.DevCategoriaMedioPagoSTR(3) & nexdets & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(2)) & """}")
            rdbm = True
        End If
        If MontosPagados(3) > 0 Then
            If rdbm Then NmensajePayments.Append(",")
            Dim nexdets As String = ""
            If MontosPagadosDet(3).Length > 1 Then nexdets = " (" & MontosPagadosDet(3) & ")"
            NmensajePayments.Append("{""forma"":""" & lis.DevCategoriaMedioPagoSTR(4) & nexdets & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(3)) & """}")
            rdbm = True
        End If
        If MontosPagados(4) > 0 Then
            If rdbm Then NmensajePayments.Append(",")
            Dim nexdets As String = ""
            If MontosPagadosDet(4).Length > 1 Then nexdets = " (" & MontosPagadosDet(4) & ")"
            ' The category index does not follow the array position. Positions 0 to 3 use
            ' categories 1 to 4, 4 uses 10, 5 uses 6, 6 uses 5, 7 uses 7, 9 uses 4 and 10 uses 10.
            ' Position 8 is not read.
            NmensajePayments.Append("{""forma"":""" & lis.DevCategoriaMedioPagoSTR(10) & nexdets & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(4)) & """}")
            rdbm = True
        End If
        If MontosPagados(5) > 0 Then 'Disponible para Cta Cte
            If rdbm Then NmensajePayments.Append(",")
            Dim nexdets As String = ""
            ' A detail text is added in parentheses only when it is longer than one character.
            ' "Ref 55" gives " (Ref 55)", while "" or "x" adds nothing.
            If MontosPagadosDet(5).Length > 1 Then nexdets = " (" & MontosPagadosDet(5) & ")"
            NmensajePayments.Append("{""forma"":""" & lis.DevCategoriaMedioPagoSTR(6) & nexdets & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(5)) & """}")
            rdbm = True
        End If
        If MontosPagados(6) > 0 Then 'Disponible para Cta Cte
            If rdbm Then NmensajePayments.Append(",")
            Dim nexdets As String = ""
            If MontosPagadosDet(6).Length > 1 Then nexdets = " (" & MontosPagadosDet(6) & ")"
            NmensajePayments.Append("{""forma"":""" & lis.DevCategoriaMedioPagoSTR(5) & nexdets & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(6)) & """}")
            rdbm = True
        End If
        If MontosPagados(7) > 0 Then 'Disponible para Cta Cte
            If rdbm Then NmensajePayments.Append(",")
            Dim nexdets As String = ""
            If MontosPagadosDet(7).Length > 1 Then nexdets = " (" & MontosPagadosDet(7) & ")"
            NmensajePayments.Append("{""forma"":""" & lis.DevCategoriaMedioPagoSTR(7) & nexdets & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(7)) & """}")
            rdbm = True
        End If

        If MontosPagados(9) > 0 Then 'Disponible Senderito
            If rdbm Then NmensajePayments.Append(",")
            Dim nexdets As String = ""
            If MontosPagadosDet(9).Length > 1 Then nexdets = " (" & MontosPagadosDet(9) & ")"
            NmensajePayments.Append("{""forma"":""" & lis.DevCategoriaMedioPagoSTR(4) & nexdets & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(9)) & """}")
            rdbm = True
        End If
        If MontosPagados(10) > 0 Then 'Disponible Senderito
            If rdbm Then NmensajePayments.Append(",")
            Dim nexdets As String = ""
            If MontosPagadosDet(10).Length > 1 Then nexdets = " (" & MontosPagadosDet(10) & ")"
            NmensajePayments.Append("{""forma"":""" & lis.DevCategoriaMedioPagoSTR(10) & nexdets & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(10)) & """}")
            rdbm = True
        End If

        ' When no amount matched, one category-0 entry for the full total is written. The rdbm
        ' check here never adds a comma, because the builder is empty.
        If NmensajePayments.Length = 0 Then
            If rdbm Then NmensajePayments.Append(",")
            NmensajePayments.Append("{""forma"":""" & lis.DevCategoriaMedioPagoSTR(0) & """,""valor"":""" & PrepararMontosDBLparaDB(MontoTotalPropio) & """}")
            rdbm = True
        End If
        Dim griddet2a As DataGridView
        ' The rows come from a DataGridView. Column 0 is the quantity, 1 the operation code, 2 the
        ' description, 3 the unit price, 5 the tax code and 16 a percentage taken off the line
        ' amount.
        griddet2a = Obji
        For i = 0 To griddet2a.Rows.Count - 1
            If i > 0 Then NRenglones.Append(",")
            ' The tax code is turned into a rate by DevTaxNowValorDbl. A rate of 0 marks the line
            ' exempt, with no tax.
            Dim tasai As Double = DevTaxNowValorDbl(griddet2a.Item(5, i).Value)
            Dim tasaiRec As Double
            If IsNumeric(griddet2a.Item(16, i).Value) Then
                tasaiRec = griddet2a.Item(16, i).Value
            Else
                tasaiRec = 0
            End If

            ' Example with decTot 2: qty 2 and price 50 give 100. A 10 in column 16 takes away 10,
            ' leaving 90. A prdes of 5 takes away 4.5, leaving 85.5. A 16 percent rate then gives
            ' a tax of 13.68. prdes reduces the net and prRec adds to it.
            Dim qty As Double = My_Formati(CDbl(griddet2a(0, i).Value), 3, 0)
            Dim Precio As Double = My_Formati(CDbl(griddet2a(3, i).Value), decTot, 0)
            Dim montoNx As Double = My_Formati(Precio * qty, decTot, 0)
            Dim NRecargototalsaux As Double = My_Formati((montoNx * tasaiRec) / 100, decTot, 0)
            Dim netoArtx As Double = My_Formati(montoNx - NRecargototalsaux, decTot, 0)
            Dim auxDesc As Double = My_Formati(netoArtx * prdes / 100, decTot, 0)
            Dim auxRec As Double = My_Formati(netoArtx * prRec / 100, decTot, 0)
            netoArtx = My_Formati(netoArtx - auxDesc + auxRec, decTot, 0)
            Dim NmontoIVA As Double = My_Formati(NRecargototalsaux + auxDesc - auxRec, decTot, 0)
            MontoDctoforItm += auxDesc
            Dim impuestoArt As Double = 0
            Dim banderaARtExento As String = "true"
            If tasai > 0 Then
                impuestoArt = My_Formati((netoArtx * tasai) / 100, decTot, 0)
                banderaARtExento = "false"
            End If
            Dim strmsg As String = ""
            ' Line amounts are sent as quoted strings, while header amounts below are unquoted
            ' numbers. Description and operation code go through ReemP rather than JSON escaping.
            NRenglones.Append("{""Description"":""" & ReemP(griddet2a(2, i).Value) & " " & strmsg & """,""Quantity"":""" & PrepararMontosDBLparaDB(qty) & """,""UnitPrice"":""" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, Precio, NtipoMOnedaX)) & """,""Amount"":""" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, netoArtx, NtipoMOnedaX)) &
                               """,""TaxAmount"":""" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, impuestoArt, NtipoMOnedaX)) & """,""TaxPercent"":""" & tasai & """,""IsExempt"":""" & banderaARtExento &
                               """,""OperationCode"":""" & ReemP(griddet2a(1, i).Value) & """,""TotalAmount"":""" & 0 & """")
            ' When a third-party total exists, every line is tagged with the third party's fiscal
            ' id and name.
            If MontoTotalThirds > 0 Then
                NRenglones.Append(",""FiscalRegistryThird"":""" & ciiTerceros & """,""NameThird"":""" & clintiTerceros & """")
            End If
            NRenglones.Append("}")
        Next i
        ' The third-party block ends with a comma because it is spliced into the header just
        ' before "Details". BasesImpoThrids(4) is the exempt amount, BasesImpoThrids(0) the
        ' taxable base, and TaxAmountThirds(0) the tax.
        If MontoTotalThirds > 0 Then
            Nnotas.Length = 0
            ' Preparar Montos de Tercerosss
            Nnotas.Append("""ExemptAmountThird"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, BasesImpoThrids(4), NtipoMOnedaX)) &
                                ",""TaxAmountThird"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, TaxAmountThirds(0), NtipoMOnedaX)) &
                                ",""TaxBaseThird"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, BasesImpoThrids(0), NtipoMOnedaX)) &
                                ",""TaxPercentThird"":" & PrepararMontosDBLparaDB(Iva1) &
                                ",""ExemptAmountThirdVES"":" & PrepararMontosDBLparaDB(BasesImpoThrids(4)) &
                                ",""TaxAmountThirdVES"":" & PrepararMontosDBLparaDB(TaxAmountThirds(0)) &
                                ",""TaxBaseThirdVES"":" & PrepararMontosDBLparaDB(BasesImpoThrids(0)) &
                                ",""TaxPercentThirdVES"":" & PrepararMontosDBLparaDB(Iva1) &
                                ",""TotalThirdVES"":" & PrepararMontosDBLparaDB(MontoTotalThirds) &
                            ",""IsThird"":" & "true" & ",")
        End If

        NmensajenotPF.Length = 0
        ' Each amount is sent twice: converted through LTmonedaCH in the document currency, and
        ' raw with a VES suffix. In BasesImpo, index 4 is exempt, 0 the general base and 1 the
        ' reduced base; TaxAmount(0) and (1) are the matching taxes. Only the name and address are
        ' JSON-escaped, and the emission time is the current clock time.
        NmensajenotPF.Append("{" & """SerieStrongId"":""" & strongIdTemp & """" & ",""DocumentType"":""" & taxetd & """" &
                             ",""Number"":""" & Fiscalnumber & """" & ",""EmissionDateAndTime"":""" & FechaEmite & "T" & Format(Now, "HH:mm:ss") & """" &
                             ",""Name"":""" & System.Web.HttpUtility.JavaScriptStringEncode(clinti) & """" & ",""FiscalRegistry"":""" & cii & """" &
                             ",""Address"":""" & System.Web.HttpUtility.JavaScriptStringEncode(Ndireccione) & """" & ",""Phone"":""" & Ntelefcliente & """" & ",""EmailTo"":""" & Nemail & """" &
                             ",""PaymentType"":""" & det_Pago & """" & ",""Currency"":""" & TipoMoneda & """" &
                             ",""PreviousBalance"":" & 0 & ",""Discount"":" & 0 & ",""ExemptAmount"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, BasesImpo(4), NtipoMOnedaX)) &
                             ",""TaxBase"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, BasesImpo(0), NtipoMOnedaX)) & ",""TaxAmount"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, TaxAmount(0), NtipoMOnedaX)) & ",""TaxPercent"":" & PrepararMontosDBLparaDB(Iva1) &
                             ",""TaxPercentReduced"":" & PrepararMontosDBLparaDB(Iva2) & ",""TaxBaseReduced"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, BasesImpo(1), NtipoMOnedaX)) & ",""TaxAmountReduced"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, TaxAmount(1), NtipoMOnedaX)) & ",""Total"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, MontoTotalPropio, NtipoMOnedaX)) & ",""IGTFBaseAmount"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, NmontoIGTF, NtipoMOnedaX)) & ",""IGTFAmount"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, MontoIGTF, NtipoMOnedaX)) & ",""IGTFPercentage"":" & PrepararMontosDBLparaDB(porce) &
                             ",""GrandTotal"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, MontoTotalPropio, NtipoMOnedaX)) & ",""AmountLetters"":""" & Num2Text(LTmonedaCH(ntasaCambioMoneda, MontoTotalPropio, NtipoMOnedaX)) & """" & ",""ConversionCurrency"":""VES""" &
                             ",""PreviousBalanceVES"":" & "0" & ",""DiscountVES"":" & "0" & ",""ExemptAmountVES"":" & PrepararMontosDBLparaDB(BasesImpo(4)) &
                             ",""TaxBaseVES"":" & PrepararMontosDBLparaDB(BasesImpo(0)) & ",""TaxAmountVES"":" & PrepararMontosDBLparaDB(TaxAmount(0)) & ",""TaxPercentVES"":" & PrepararMontosDBLparaDB(Iva1) &
                             ",""TaxPercentReducedVES"":" & PrepararMontosDBLparaDB(Iva2) & ",""TaxBaseReducedVES"":" & PrepararMontosDBLparaDB(BasesImpo(1)) & ",""TaxAmountReducedVES"":" & PrepararMontosDBLparaDB(TaxAmount(1)) & ",""TotalVES"":" & PrepararMontosDBLparaDB(MontoTotalPropio) & ",""IGTFBaseAmountVES"":" & PrepararMontosDBLparaDB(NmontoIGTF) & ",""IGTFAmountVES"":" & PrepararMontosDBLparaDB(MontoIGTF) & ",""GrandTotalVES"":" & PrepararMontosDBLparaDB(MontoTotalPropio) & ",""AmountLettersVES"":""" & Num2Text(MontoTotalPropio) & """" & ",""ExchangeRate"":" & PrepararMontosDBLparaDB(ntasaCambioMoneda) &
                             ",""SystemReference"":""" & PedNum & """" &
                             ",""Note1"":""" & "" & """" & ",""Note2"":""" & "" & """" & ",""Note3"":""" & "" & """" & ",""Extra"":{},""ShippingAddress"":""No addres""," & DocoNrebatdo & Nnotas.ToString() & """Details"":[" & NRenglones.ToString() & "]}")

        Dim Ruta As String = UrlLink & "documents/createandapprove"

        Dim NcontenidoPost As String = PostComProcesar(Ruta, NmensajenotPF.ToString(), UniToken)

        ' The reply sets LocalAnswer, which is returned after "201|" or "199|".
        If AdministraResultadoLoc(NcontenidoPost) Then
            errltexto = "201|" & LocalAnswer
        Else
            errltexto = "199|" & LocalAnswer
            ' On rejection the counter taken above is given back, using the same letter that was
            ' incremented for this type.
            If Idtipoc = 1 Then 'Nota credito
                If Nrft = "0" Then DisminuirNumbers("b")
            ElseIf Idtipoc = 2 Then 'Nota debito
                If Nrft = "0" Then DisminuirNumbers("c")

            Else 'Factura
                If Nrft = "0" Then DisminuirNumbers("a")
            End If
        End If
        Return errltexto
    End Function

    ''' <summary>
    ''' Builds and posts a dispatch guide. It has the same entry checks as ProcesaDocInvoice, but
    ''' every amount is sent as zero. The goods lines carry only quantity, description and operation
    ''' code, and the origin, destination and reason go in "Extra".
    ''' </summary>
    Friend Function ProcesaGuiaDespacho(Idtipoc As Short, Nrft As String, NrofctAfectada As String, det_Pago As String, Obji As Object, MontoTotalPropio As Double, MontoTotalThirds As Double, Nsubtotal As Double, prdes As Double, Tot_Desc As Double,
                                   prRec As Double,
                                   Tot_Recargo As Double, Cond_pago As Boolean, clinti As String, cii As String, Ndireccione As String, Ntelefcliente As String, Nemail As String, FechaEmite As String, FechaVence As String,
                                   norigen As String,
                                   norigenAddress As String, ndestino As String, ndestinoAddress As String, nMotivo As String, MontosPagados() As Double, MontosPagadosDet() As String, Mipago1 As Double, MensajeNuevo As String, PedNum As Integer, BasesImpo() As Double, TaxAmount() As Double, BasesImpoThrids() As Double, TaxAmountThirds() As Double, NroCtrlDev As String, NmontoIGTF As Double, NtipoMOnedaX As String, ntasaCambioMoneda As Double) As String
        If Not Nrft = "0" Then
            Return "199|" & "Reimpresión No valida para este documento"
        End If
        If Nemail = "" Then
            Return "199|" & "Es necesario un correo válido"
        End If
        Dim salidaStr As String
        salidaStr = "Error de proceso de facturación al recuperar el numero de Documento"
        Dim tipocedulastr As Byte = GetTipoCedulaCustomer(cii)
        Dim Fiscalnumber As String = ""
        Dim NroControl As String = ""
        If Ntelefcliente = "" Then Ntelefcliente = "0"
        Dim taxetd As String = "FA"
        If UrlLink = "" Then AbrirConfLocal()
        If UniToken = "" Then ObtenerTokenValid()
        Dim DocoNrebatdo As String = ""
        ' Both types are sent as "GD" and draw from counter "d". Type 3 keeps the number in
        ' NNotadeEntrega and type 4 in NGuiaDespacho.
        If Idtipoc = 3 Then 'Guia de Despacho NotadeEntrega
            taxetd = "GD"
            If Nrft = "0" Then
                NNotadeEntrega = AumentarNumbers("d")
                If NNotadeEntrega = 0 Then Return salidaStr
            Else
                NNotadeEntrega = Nrft
            End If
            Fiscalnumber = NNotadeEntrega
        Else
            taxetd = "GD"
            If Nrft = "0" Then
                NGuiaDespacho = AumentarNumbers("d")
                If NGuiaDespacho = 0 Then Return salidaStr
            Else
                NGuiaDespacho = Nrft
            End If
            Fiscalnumber = NGuiaDespacho
        End If
        'Configuracion de Itms o productos del fcatura

        If IsNumeric(Fiscalnumber) Then Fiscalnumber = Format(Val(Fiscalnumber), "00000000")

        Dim TipoMoneda As String = "VES"
        Dim Ntp_mony As Integer = 2
        Dim NtipoMonedaNO As Integer = 1
        If NtipoMOnedaX = Monex1.ToString() Then
            NtipoMonedaNO = 2
            Ntp_mony = 4
            TipoMoneda = Left(Monex1.ToString(), 3)
        ElseIf NtipoMOnedaX = Monex2.ToString() Then
            NtipoMonedaNO = 3
            Ntp_mony = 4
            TipoMoneda = Left(Monex2.ToString(), 3)
        End If
        Dim errltexto As String = "199|Error no Identificado"
        Dim msgdato As String = ""
        Dim porce As Double = 3
        Dim MontoIGTF As Double = (NmontoIGTF * porce) / 100
        Dim NmensajenotPF As New StringBuilder
        Dim NRenglones As New StringBuilder
        Dim NmensajePayments As New StringBuilder
        NRenglones.Length = 0
        NmensajePayments.Length = 0
        Dim lis As New Prod_listados
        'Numero de items en el Pedido
        Dim MontoDctoforItm As Double = 0

        Dim griddet2a As DataGridView
        griddet2a = Obji
        ' The grid is read with the same column layout as in ProcesaDocInvoice. The computed line
        ' totals are not placed in the guide lines, which carry zeros.
        For i = 0 To griddet2a.Rows.Count - 1
            If i > 0 Then NRenglones.Append(",")
            Dim tasai As Double = DevTaxNowValorDbl(griddet2a.Item(5, i).Value)
            Dim tasaiRec As Double
            If IsNumeric(griddet2a.Item(16, i).Value) Then
                tasaiRec = griddet2a.Item(16, i).Value
            Else
                tasaiRec = 0
            End If
            Dim qty As Double = My_Formati(CDbl(griddet2a(0, i).Value), 3, 0)
            Dim Precio As Double = My_Formati(CDbl(griddet2a(3, i).Value), decTot, 0)
            Dim montoNx As Double = My_Formati(Precio * qty, decTot, 0)
            Dim NRecargototalsaux As Double = My_Formati((montoNx * tasaiRec) / 100, decTot, 0)
            Dim netoArtx As Double = My_Formati(montoNx - NRecargototalsaux, decTot, 0)
            Dim auxDesc As Double = My_Formati(netoArtx * prdes / 100, decTot, 0)
            Dim auxRec As Double = My_Formati(netoArtx * prRec / 100, decTot, 0)
            netoArtx = My_Formati(netoArtx - auxDesc + auxRec, decTot, 0)
            Dim NmontoIVA As Double = My_Formati(NRecargototalsaux + auxDesc - auxRec, decTot, 0)
            MontoDctoforItm += auxDesc
            Dim impuestoArt As Double = 0
            Dim banderaARtExento As String = "true"
            If tasai > 0 Then
                impuestoArt = My_Formati((netoArtx * tasai) / 100, decTot, 0)
                banderaARtExento = "false"
            End If
            Dim strmsg As String = ""
            NRenglones.Append("{""Description"":""" & ReemP(griddet2a(2, i).Value) & " " & strmsg & """,""Quantity"":""" & PrepararMontosDBLparaDB(qty) & """,""UnitPrice"":""" & 0 & """,""Amount"":""" & 0 &
                               """,""TaxAmount"":""" & 0 & """,""TaxPercent"":""" & 0 & """,""IsExempt"":""" & "false" &
                               """,""OperationCode"":""" & ReemP(griddet2a(1, i).Value) & """,""TotalAmount"":""" & 0 & """}")
        Next i
        NmensajenotPF.Length = 0
        ' The template name is fixed, and the exchange rate is sent as 1 whatever
        ' ntasaCambioMoneda holds. Origin, destination and reason are inserted without JSON
        ' escaping.
        NmensajenotPF.Append("{" & """SerieStrongId"":""" & strongIdTemp & """" & ",""DocumentType"":""" & taxetd & """" &
                             ",""Number"":""" & Fiscalnumber & """" & ",""EmissionDateAndTime"":""" & FechaEmite & "T" & Format(Now, "HH:mm:ss") & """" &
                             ",""Name"":""" & System.Web.HttpUtility.JavaScriptStringEncode(clinti) & """" & ",""FiscalRegistry"":""" & cii & """" &
                             ",""Address"":""" & System.Web.HttpUtility.JavaScriptStringEncode(Ndireccione) & """" & ",""Phone"":""" & Ntelefcliente & """" & ",""EmailTo"":""" & Nemail & """" &
                             ",""PaymentType"":""" & det_Pago & """" &
                             ",""TemplateName"":""" & "SandboxGD" & """" &
                             ",""Currency"":""" & TipoMoneda & """" &
                             ",""ExemptAmount"":" & 0 & ",""TaxBase"":" & 0 & ",""TaxAmount"":" & 0 & ",""TaxPercent"":" & PrepararMontosDBLparaDB(Iva1) &
                             ",""Total"":" & 0 & ",""ConversionCurrency"":" & """VES""" &
                             ",""ExemptAmountVES"":" & 0 & ",""TaxBaseVES"":" & 0 & ",""TaxAmountVES"":" & 0 & ",""TaxPercentVES"":" & PrepararMontosDBLparaDB(Iva1) &
                             ",""TotalVES"":" & 0 & ",""GrandTotalVES"":" & 0 & ",""ExchangeRate"":" & 1 & ",""Extra"":{" & """OriginWarehouse"":{" & """Name"":""" & norigen & """,""Address"":""" & norigenAddress & """}," & """ReceivingWarehouse"":{" & """Name"":""" & ndestino & """,""Address"":""" & ndestinoAddress & """}," & """Reason"":""" & nMotivo & """}" & ",""Details"":[" & NRenglones.ToString() & "]}")
        Dim Ruta As String = UrlLink & "documents/createandapprove"
        Dim NcontenidoPost As String = PostComProcesar(Ruta, NmensajenotPF.ToString(), UniToken)

        ' The reply sets LocalAnswer, and the returned text is "201|" or "199|" followed by it.
        If AdministraResultadoLoc(NcontenidoPost) Then
            errltexto = "201|" & LocalAnswer
        Else
            errltexto = "199|" & LocalAnswer
            ' Both guide types (3 and 4) took counter "d", so it is given back for either.
            If Nrft = "0" Then DisminuirNumbers("d")
        End If
        Return errltexto
    End Function
End Class
