' Sends electronic invoices, credit and debit notes and dispatch guides to a remote JSON web
' service, and reads back control numbers and results. The user, password, series, option flags
' and base URL come from a "||"-separated local file loaded by AbrirConfLocal. A bearer token from
' the login call is cached with its expiry in a "|"-separated token file, so most methods call
' AbrirConfLocal first when UrlLink is empty and ObtenerTokenValid when UniToken is empty. Request
' bodies are built by string concatenation and posted through PostComProcesar, whose "status|body"
' reply is split on "|" and parsed with JavaScriptSerializer. Document numbers are taken from
' AumentarNumbers before the post, and DisminuirNumbers is called with the same letter when
' AdministraResultadoLoc rejects the reply.
Imports System.Net
Imports System.IO
Imports System.Text
''' <summary>
''' Configuration, token and last result live in instance fields, so a new instance starts empty and
''' reloads them from the two local files on first use, and all methods of one instance share these
''' values between calls.
''' </summary>
Public Class FctDig_Unidigital
    Dim RifEmisor As String = RifEmpresa.ToString
    ''' <summary>
    ''' UniToken and DateExpireToken start as Nothing, which the VB "=" operator treats as equal to
    ''' "", so the checks against "" trigger a load or a login on a fresh instance. DateExpireToken
    ''' holds local time as text in "yyyy-MM-dd HH:mm:ss", written by ObtenerTokenValid and read
    ''' back by ValidodoXfecha.
    ''' </summary>
    Dim UniToken, DateExpireToken, UserUnidig, PassUniDig As String
    ''' <summary>
    ''' strongIdSeries is the configured series name (the Val of config field 2). strongIdTemp is
    ''' the strongId of the login series whose name matches it, or the value restored from the token
    ''' file, and it is what requests send as the series.
    ''' </summary>
    Dim strongIdTemp, strongIdSeries As String
    ''' <summary>
    ''' plantillaIdTemp ends up holding the name of the last template in the login reply, and it is
    ''' saved to and restored from the token file.
    ''' </summary>
    Dim plantillaIdTemp As String, plantillaId As String
    ''' <summary>
    ''' AbrirConfLocal sets these to 1/True only when config fields 3, 4 and 5 equal exactly the
    ''' first option text that ListarConfOptions puts in each combo. Any other text gives 0/False.
    ''' </summary>
    Dim EnviarEmailconFct As Byte, EnviarSmsconFct As Byte, ItemsDeatails As Boolean
    ''' <summary>
    ''' Base URL from config field 19. Endpoint paths such as "user/login" are appended with no
    ''' separator, so the stored value must end with "/".
    ''' </summary>
    Dim UrlLink As String
    ''' <summary>
    ''' Fallback base URL handed to the configuration screen through GetLinkDefault. No request in
    ''' this class is built from it.
    ''' </summary>
    Dim llinkkDefault As String = "https://qa.unidigital.global/digitalinvoice-core/"
    ''' <summary>
    ''' Result text left by the last AdministraResultadoLoc call. AnularInvoice, ProcesaDocInvoice
    ''' and ProcesaGuiaDespacho read it right after that call to build their own reply, so nothing
    ''' may call AdministraResultadoLoc in between.
    ''' </summary>
    Dim LocalAnswer As String = ""

    ''' <summary>
    ''' Reuses a cached token whose expiry is still in the future and logs in only otherwise. So
    ''' True means a usable token is held, not that a request was just answered.
    ''' </summary>
    Public Function CheckConnectionion() As Boolean
        Return ObtenerTokenValid()
    End Function

    ''' <summary>
    ''' Asks the service for the control number of document ndoc of type ntipoDoc in the current
    ''' series. Returns the number as text, or "" when the reply is not a 200 response, lacks
    ''' "result.control" or cannot be converted.
    ''' </summary>
    Public Function ObtenerNroControl(ntipoDoc As String, ndoc As String) As String
        If UrlLink = "" Then AbrirConfLocal()

        Dim Resultatot As String = "199|Error no Identificado"
        Dim bodyjson As New StringBuilder
        bodyjson.Clear()

        If UniToken = "" Then ObtenerTokenValid()
        ' Every call waits one second after the token check before sending the request, whether or
        ' not a login was just performed.
        System.Threading.Thread.Sleep(1000)
        ' The series strong id, type and number go in as path segments without escaping. The
        ' request is sent through PostComProcesar with an empty body, so it is a POST, not a GET.
        Dim urladress As String = UrlLink & "documents/serie/" & strongIdTemp & "/type/" & ntipoDoc & "/number/" & ndoc & "/anulled/false"
        Dim Respuesta As String = PostComProcesar(urladress, "", UniToken)
        Dim numerocontrol As String = ""

        ' Appending "|" before splitting guarantees at least two elements, so index 1 exists even
        ' when the reply has no separator. Element 0 is the status, "201" for HTTP 200, and
        ' element 1 is the text up to the next "|".
        Dim MisRespuesta As String() = Split(Respuesta & "|", "|")

        Try
            If MisRespuesta(0) = "201" Then
                Dim SonJason As String = MisRespuesta(1)
                Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer()
                Dim jsonData As Dictionary(Of String, Object) = serializer.Deserialize(Of Dictionary(Of String, Object))(SonJason)

                If jsonData.ContainsKey("result") Then
                    Dim newResult As Dictionary(Of String, Object) = jsonData("result")
                    If newResult.ContainsKey("control") Then
                        ' Assigning the JSON value to an Integer converts it, so a control of
                        ' "00000123" or 123 both give 123 and then "123" as text. A value that
                        ' cannot be converted throws, and the Catch returns "".
                        Dim lax As Integer = newResult("control")
                        numerocontrol = lax
                    End If
                End If
            End If
            Return numerocontrol
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Sends a GET with a bearer header and returns the raw body only for status 200, with no
    ''' status prefix, unlike PostComProcesar. Any other status and any exception give "". Error
    ''' statuses make GetResponse throw a WebException, which lands in the Catch.
    ''' </summary>
    Friend Function GETComProcesar(laadressStr As String, TokenBearer As String) As String
        Try
            Dim laadress As String = laadressStr
            Dim servicePointer As Uri = New Uri(laadress)
            Dim mirta As New StringBuilder
            Dim request As WebRequest = WebRequest.Create(laadress)
            mirta.Clear()
            request.Method = "GET"
            request.ContentType = "application/json;charset=utf-8"
            request.Headers.Add("Authorization", "Bearer " & TokenBearer)
            Dim respuesta As String = ""
            ' conterr starts at 1 and only the 200 branch clears it, so a non-200 reply that did
            ' not throw still returns "".
            Dim conterr As Byte = 1

            Dim response As WebResponse = request.GetResponse()
            Dim respcodigo = CType(response, HttpWebResponse).StatusCode

            If respcodigo = 200 Then
                Dim dataStream As Stream = response.GetResponseStream()
                Dim reader As New StreamReader(dataStream)
                Dim responseFromServer As String = reader.ReadToEnd()

                respuesta = responseFromServer    'para activar cuando ya se tiene los datos safe
                conterr = 0
            End If

            If conterr = 1 Then
                respuesta = ""
            End If

            Return respuesta

        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Lists the series through "series/list" and shows the first entry's last control number and
    ''' strong id in a message box. Returns True only for a 200 reply whose result has at least one
    ''' entry. An empty list makes Item(0) throw, and the Catch returns False.
    ''' </summary>
    Private Function ObtenerCorrelativos() As Boolean
        If UrlLink = "" Then AbrirConfLocal()

        Dim Resultatot As String = "199|Error no Identificado"
        Dim bodyjson As New StringBuilder
        bodyjson.Clear()

        If UniToken = "" Then ObtenerTokenValid()
        Dim urladress As String = UrlLink & "series/list"
        Dim Respuesta As String = PostComProcesar(urladress, bodyjson.ToString, UniToken)
        Dim resultValue As Boolean = False
        Dim MisRespuesta As String() = Split(Respuesta & "|", "|")
        Try
            If MisRespuesta(0) = "201" Then
                Dim jsontexto = MisRespuesta(1)
                Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer()
                Dim myDeserializedClass As RootObject = serializer.Deserialize(Of RootObject)(jsontexto)

                Dim lay As Boolean = myDeserializedClass.hasErrors
                Dim strongId As String = myDeserializedClass.result.Item(0).strongId
                Dim nombre As String = myDeserializedClass.result.Item(0).name
                Dim calculadoacompany As Boolean = myDeserializedClass.result.Item(0).calculatedByCompany
                Dim control As String = myDeserializedClass.result.Item(0).lastControlNumberUsed

                ' The message box blocks the calling thread until the user closes it, and only
                ' then does True come back.
                MsgBox("Correlativo: " & control & vbNewLine & "Stronf ID: " & strongId, MsgBoxStyle.Information, "Respuesta Satisfactoria")
                resultValue = True
            End If
            Return resultValue
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Public entry point for the private ObtenerCorrelativos.
    ''' </summary>
    Public Function CheckCorrelativos() As Boolean
        Return ObtenerCorrelativos()
    End Function
    Public Function GetLinkDefault() As String
        Return llinkkDefault
    End Function


    ''' <summary>
    ''' Returns the whole configuration file as one string, or "" when the file does not exist or
    ''' cannot be read. It uses the fixed VB file number 1, as do Save_ConfDfacture and
    ''' Save_TokenLokal, so none of these may run while another has number 1 open.
    ''' </summary>
    Function OpenConfDfacture() As String
        Dim rutecm102 = RutaMain.ToString & Empfolder & "Servicios\confUNidiL_Key.dll"
        Try
            If My.Computer.FileSystem.FileExists(rutecm102) = False Then
                Return ""
            End If
            Dim toprest As String = ""
            FileOpen(1, rutecm102, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
            ' LineInput drops line breaks, so a record written over several lines is joined with
            ' nothing between the lines. The "||" separators must therefore be in the text itself,
            ' not implied by line ends.
            Do Until EOF(1)
                toprest += LineInput(1)
            Loop
            FileClose(1)
            Return toprest
        Catch ex As Exception
            FileClose(1)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Replaces the configuration file with toprint as a single line. AbrirConfLocal expects that
    ''' line to hold at least 20 fields separated by "||". Returns False when the file cannot be
    ''' written.
    ''' </summary>
    Function Save_ConfDfacture(toprint As String) As Boolean
        Dim rutecm102 = RutaMain.ToString & Empfolder & "Servicios\confUNidiL_Key.dll"
        Try
            FileOpen(1, rutecm102, OpenMode.Output)
            PrintLine(1, toprint)
            FileClose(1)
            Return True
        Catch ex As Exception
            FileClose(1)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills the labels and combo boxes of the Fact_digi_config form for this service. The first
    ''' item of CmbM1, CmbM2 and CmbM3 is the exact text AbrirConfLocal compares with fields 3, 4
    ''' and 5, so changing these strings changes how saved settings are read. CmbM4 is emptied and
    ''' given no items.
    ''' </summary>
    Public Sub ListarConfOptions()
        Fact_digi_config.Lbldet1.Text = "Usuario"
        Fact_digi_config.Lbldet2.Text = "Contraseña"
        Fact_digi_config.Lbldet3.Text = "Numero de Serie"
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
        Fact_digi_config.CmbM4.Items.Clear() 'Opçional
    End Sub

    Friend Function AnularInvoice(NroControl As String) As String  'para anular la factura
        Dim Resultat As String = "Error de proceso de facturaçión al recuperar el numero de Documento"
        If UniToken = "" Then AbrirConfLocal() 'obtener la configuracion local
        Dim Resultatot As String = "199|Error no Identificado"
        Dim bodyjson As New StringBuilder
        bodyjson.Clear()

        ' NroControl is placed inside the JSON string without escaping, so it must not contain a
        ' double quote or a backslash.
        bodyjson.Append("{""Control"":""" & NroControl & """}")
        Dim urladress As String = ""
        Dim Respuesta As String = PostComProcesar(urladress, bodyjson.ToString, UniToken)

        ' LocalAnswer already starts with its own "true"/"false" field, so a successful reply
        ' reads like "201|true|result|False|info|success|0".
        If AdministraResultadoLoc(Respuesta) = True Then
            Resultatot = "201|" & LocalAnswer
        Else
            Resultatot = "199|" & LocalAnswer
        End If

        Return Resultatot
    End Function

    ''' <summary>
    ''' Asks the service to notify the customer of the document by email. ntipodoc "NCD" maps to
    ''' "NC", "NDB" to "ND" and any other value to "FA", and the series is sent as "0". Returns
    ''' "message|true" only when the last "information" entry equals the exact queued text.
    ''' Otherwise it returns "Error el anviar correo|false", or "Error el enviar correo|false" after
    ''' an exception.
    ''' </summary>
    Friend Function EnviarEmailInvoice(ntipodoc As String, nnumber As String, emailstr As String) As String
        Dim Resultatot As String = "199|Error no Identificado"
        Dim tipofct As String
        If UrlLink = "" Then AbrirConfLocal()
        If UniToken = "" Then ObtenerTokenValid()

        tipofct = "FA"
        If ntipodoc = "NCD" Then tipofct = "NC"
        If ntipodoc = "NDB" Then tipofct = "ND"

        Dim bodyEmail As New StringBuilder
        bodyEmail.Clear()
        ' nnumber is inserted as a bare JSON number, so it must be numeric text such as "123" or
        ' the body is not valid JSON. emailstr becomes the only element of the "emails" array.
        bodyEmail.Append("{""serie"":""0"",""documenttype"":""" & tipofct & """,""number"":" & nnumber & ",""emails"":[""" & emailstr & """]}")
        Dim urladress As String = UrlLink & "documents/notified"
        Dim Respuesta As String = PostComProcesar(urladress, bodyEmail.ToString, UniToken)
        Dim MisRespuesta As String() = Split(Respuesta & "|", "|")
        Dim leerdata As String = ""
        Try
            If MisRespuesta(0) = "201" Then

                Dim jsontexto = MisRespuesta(1)
                Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer()
                Dim data As Dictionary(Of String, Object) = serializer.Deserialize(Of Dictionary(Of String, Object))(jsontexto)

                If data.ContainsKey("information") Then
                    Dim informationArray As ArrayList = data("information")
                    ' The loop keeps only the last entry. With information ["a", "Documento
                    ' encolado para notificación"] the check passes; with that text first and
                    ' another entry after it, the check fails.
                    For Each item As Object In informationArray
                        leerdata = item
                    Next
                End If

            End If
            Dim respuestaXX As String = "Error el anviar correo|false"
            If leerdata = "Documento encolado para notificación" Then respuestaXX = leerdata & "|true"
            Return respuestaXX
        Catch ex As Exception
            Return "Error el enviar correo|false"
        End Try
    End Function

    ''' <summary>
    ''' Reads the reply to a create or cancel request and leaves a "|"-separated summary in
    ''' LocalAnswer. Returns True only for a 200 reply whose hasErrors is False. An empty input
    ''' returns False with the default LocalAnswer and no message box. A reply that is not "201", or
    ''' that reports errors, shows an error box.
    ''' </summary>
    Friend Function AdministraResultadoLoc(errltexto As String) As Boolean 'permite estraer la informacion del Json recibido cuando se crea el documento de venta
        LocalAnswer = "199|Sin datos recibidos|0|0|0|0|0|0|0"
        If errltexto = "" Then Return False

        ' As in the other callers, the appended "|" makes index 1 exist; it holds the JSON up to
        ' the next "|".
        Dim Respuesta As String() = Split(errltexto & "|", "|")
        Dim LamatrizVal As String() = Split(Replace(Replace(Respuesta(1) & StrDup(8, ","), "{", ""), "}", ""), ",")

        ' HashErrs is set once and never changed, so every path that has not returned True reaches
        ' the error block at the end.
        Dim HashErrs As Boolean = True

        If Respuesta(0) = "201" Then

            Dim SonJason As String = Respuesta(1)
            Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer()
            ' No Try surrounds the parse, so a 200 reply whose body is not valid JSON raises an
            ' exception to the caller instead of returning False.
            Dim myDeserializedClass As RootObjectx = serializer.Deserialize(Of RootObjectx)(SonJason)

            Dim haserrorResp As Boolean = myDeserializedClass.hasErrors  'si hubo list de productos dev
            Dim ResultRespp As String = myDeserializedClass.result

            '==estraer vectors info ==
            Dim VectorInfo As String = ""
            If Not myDeserializedClass.information Is Nothing Then
                ' Entries are joined with nothing between them, so ["a","b"] becomes "ab".
                ' information and success must stay free of "|" to keep the summary fields
                ' aligned.
                For Each mitmm As String In myDeserializedClass.information
                    VectorInfo += mitmm
                Next
            End If

            Dim VectorSucc As String = ""
            If Not myDeserializedClass.success Is Nothing Then
                For Each mitmm As String In myDeserializedClass.success
                    VectorSucc += mitmm
                Next
            End If
            '==================controlar si retornan errores================================

            Dim ResultadosCurrects As String = "false"
            ' ResultadosCurrects is "true" only when there are no errors and result is not empty.
            ' A clean reply with an empty result still returns True, but with "false" as its first
            ' field.
            If (haserrorResp = False And ResultRespp <> "") Then ResultadosCurrects = "true"

            If haserrorResp = False Then
                ' Booleans concatenate as "False". So hasErrors False, result "X1", information
                ' ["ok"] and no success entries give "true|X1|False|ok||0".
                LocalAnswer = ResultadosCurrects & "|" & ResultRespp & "|" & haserrorResp & "|" & VectorInfo & "|" & VectorSucc & "|0"
                Return True
            End If
        End If
        ''============================================
        If HashErrs = True Then
            ' The failure summary keeps the same six-field shape as the success one, with fixed
            ' placeholder texts, so callers can split both the same way.
            LocalAnswer = "false||" & True & "|" & "error" & "|" & "sucesos" & "|0"
            MsgBox("Error ", MsgBoxStyle.Exclamation, "Resultado con Errores")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns piece number nint of alm split on ":", counting from 0. With "a:b", 1 gives "b", 2
    ''' gives "" from the appended ":", and 3 is out of range and gives "" through the Catch.
    ''' </summary>
    Friend Function DevStrSecond(alm As String, nint As Integer) As String
        Dim vct As String() = Split(alm & ":", ":")
        Try
            Return vct(nint)
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Posts paramSTR as JSON with a bearer header. Returns "201|body" for HTTP 200, the status
    ''' then "|" then the body for any other status that does not throw, and "199|number
    ''' description" when the request fails. Error statuses such as 401 or 500 throw a WebException
    ''' in GetResponse and so take the "199" path.
    ''' </summary>
    Private Function PostComProcesar(laadressStr As String, paramSTR As String, TokenBearer As String) As String
        Try
            Dim laadress As String = laadressStr
            Dim Request As WebRequest = WebRequest.Create(laadress)
            Request.Method = "POST"
            Request.ContentType = "application/json;charset=utf-8"
            Request.Headers.Add("Authorization", "Bearer " & TokenBearer)

            Dim Dato As String = New String(paramSTR)
            ' The body is encoded as UTF-8 to match the charset in the content type. An empty
            ' paramSTR still opens the request stream and writes zero bytes.
            Dim ascii As New System.Text.UTF8Encoding
            Dim bytestream As Byte() = ascii.GetBytes(Dato)
            Using newStream As Stream = Request.GetRequestStream()
                newStream.Write(bytestream, 0, bytestream.Length)
            End Using

            Using response As WebResponse = Request.GetResponse() 'get the response
            Dim Respuesta As String = ""
            Dim respcodigo = CType(response, HttpWebResponse).StatusCode 'ontener el codigo de estado

            ' The body is read before the status is checked, so it is returned for every status
            ' that does not throw.
            Dim reader As New StreamReader(response.GetResponseStream())
            Dim contenidobody As String = reader.ReadToEnd()
            If respcodigo = 200 Then
                Respuesta = "201|" & contenidobody  'en este tipo de respuesta, la pagina retorna html contenido
            Else
                Respuesta = respcodigo & "|" & contenidobody
            End If
            Return Respuesta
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
            ' Err holds the caught exception, so callers get "199|" plus its number and message.
            ' They compare element 0 with "201" and treat this as a failure.
            Return "199|" & Err.Number & " " & Err.Description
        End Try
    End Function

    ''' <summary>
    ''' Loads the user, password, series, URL and the three option flags from the configuration
    ''' record. Returns True whenever the record has at least 20 fields, whatever they contain.
    ''' Fields 6 to 18 are not read here.
    ''' </summary>
    Function AbrirConfLocal() As Boolean
        Try
            Dim DataSplit As String() = Split(OpenConfDfacture, "||")
            ' The URL is field 19, so a record of fewer than 20 fields (or no file) returns False.
            If UBound(DataSplit) < 19 Then
                Return False
            End If
            UserUnidig = DataSplit(0)
            PassUniDig = DataSplit(1)
            ' Val reads the leading number of field 2, and the Double is stored as text, so "07"
            ' becomes "7" and "A1" becomes "0". ObtenerTokenValid then matches series names
            ' against that text.
            strongIdSeries = Val(DataSplit(2))
            UrlLink = DataSplit(19)

            EnviarEmailconFct = 0
            If DataSplit(3) = "Enviar Email al cliente" Then EnviarEmailconFct = 1

            ItemsDeatails = False
            If DataSplit(4) = "Enviar Items del documento" Then ItemsDeatails = True

            EnviarSmsconFct = 0
            If DataSplit(5) = "Enviar SMS al cliente" Then EnviarSmsconFct = 1

            Return True
        Catch ex As Exception
            FileClose(1)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the first character of an identity number as its type letter, or "V" when that
    ''' character is a digit. "J301234" gives "J", "12345678" gives "V", and "" gives "".
    ''' </summary>
    Private Function GetTipoCedulaCustomer(ndato As String) As String
        Dim ndatto As String = Left(ndato, 1)
        If IsNumeric(ndatto) Then ndatto = "V"
        Return ndatto
    End Function

    ''' <summary>
    ''' Returns True when a usable token is held, logging in only when needed. A token is usable
    ''' when one is loaded, from memory or the token file, and its stored expiry is later than now.
    ''' Otherwise the method posts the user and encoded password to "user/login", reads accessToken,
    ''' the series strongId and the templates, sets a new expiry and saves everything to the token
    ''' file.
    ''' </summary>
    Private Function ObtenerTokenValid() As Boolean
        If UniToken = "" Then Open_TokenLokal()
        Dim ValidTokenRet As Boolean = False
        If UniToken <> "" Then
            If ValidodoXfecha(DateExpireToken) = True Then
                ValidTokenRet = True
            Else
                ValidTokenRet = False
            End If
        End If

        ' The configuration is loaded before the early return as well. The caller's next request
        ' is built from UrlLink, and the login below needs the user, password and series name.
        If UserUnidig = "" Then AbrirConfLocal()
        If ValidTokenRet = True Then Return True 'no realizar proceso de solicitud de token

        Dim micorreito As New Correo
        Dim bodyjson As New StringBuilder
        bodyjson.Clear()
        ' The password goes through Correo.CodificarSHA512 before sending. The user and the
        ' encoded password are inserted without escaping, so a double quote or backslash in the
        ' user name breaks the JSON.
        bodyjson.Append("{""UserName"":""" & UserUnidig & """,""Password"":""" & micorreito.CodificarSHA512(PassUniDig) & """}")
        Dim urladress As String = UrlLink & "user/login"
        ' The login carries an Authorization header of "Bearer " with nothing after it.
        Dim Respuesta As String = PostComProcesar(urladress, bodyjson.ToString, "")
        Dim MisRespuesta As String() = Split(Respuesta & "|", "|")
        Dim resultValue As Boolean = False
        Try
            If MisRespuesta(0) = "201" Then
                Dim JasonTxt = MisRespuesta(1).Trim()
                Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer()
                Dim jsonData As Dictionary(Of String, Object) = serializer.Deserialize(Of Dictionary(Of String, Object))(JasonTxt)
                ' Without accessToken, UniToken keeps whatever it held, while the expiry below is
                ' still renewed.
                If jsonData.ContainsKey("accessToken") Then
                    UniToken = jsonData("accessToken")
                End If
                ' Each series object is read into a SerieData, and only one whose name equals
                ' strongIdSeries sets strongIdTemp; when several match, the last one wins. If none
                ' matches, strongIdTemp keeps its earlier value, possibly one restored from the
                ' token file.
                If jsonData.ContainsKey("series") AndAlso TypeOf jsonData("series") Is ArrayList Then
                    Dim seriesData As ArrayList = jsonData("series")
                    For Each item As Object In seriesData
                        If TypeOf item Is Dictionary(Of String, Object) Then
                            Dim seriesItem As Dictionary(Of String, Object) = item
                            Dim series As New SerieData()

                            If seriesItem.ContainsKey("name") Then
                                series.Name = seriesItem("name")
                            End If
                            If seriesItem.ContainsKey("templateId") Then
                                series.TemplateId = seriesItem("templateId")
                            End If
                            If seriesItem.ContainsKey("strongId") Then
                                series.StrongId = seriesItem("strongId")
                            End If
                            If seriesItem.ContainsKey("lastControlNumberUsed") Then
                                series.LastControlNumberUsed = seriesItem("lastControlNumberUsed")
                            End If
                            If seriesItem.ContainsKey("calculatedByCompany") Then
                                series.CalculatedByCompany = seriesItem("calculatedByCompany")
                            End If
                            If seriesItem.ContainsKey("controlNumberAssignmentType") Then
                                series.ControlNumberAssignmentType = seriesItem("controlNumberAssignmentType")
                            End If
                            If series.Name = strongIdSeries Then strongIdTemp = series.StrongId

                        End If
                    Next
                End If

                ' Each template object overwrites plantillaIdTemp, so the name kept is that of the
                ' last template in the list.
                If jsonData.ContainsKey("templates") AndAlso TypeOf jsonData("templates") Is ArrayList Then
                    Dim templatesData As ArrayList = jsonData("templates")
                    For Each item As Object In templatesData
                        If TypeOf item Is Dictionary(Of String, Object) Then
                            Dim templateItem As Dictionary(Of String, Object) = item
                            Dim template As New TemplateData()

                            If templateItem.ContainsKey("name") Then
                                template.Name = templateItem("name")
                            End If
                            If templateItem.ContainsKey("description") Then
                                template.Description = templateItem("description")
                            End If
                            If templateItem.ContainsKey("isThird") Then
                                template.IsThird = templateItem("isThird")
                            End If
                            If templateItem.ContainsKey("created") Then
                                template.Created = templateItem("created")
                            End If
                            ' Asigna el nombre de la plantilla a la variable plantillaIdTemp
                            plantillaIdTemp = template.Name
                        End If
                    Next
                End If
                Dim FechaRRR As Date = Date.Now
                Dim HoraCambio As Integer = 8
                ' The expiry is set eight hours after the local time of this login and formatted
                ' so that ValidodoXfecha can parse it back. A login at 22:30 stores 06:30 of the
                ' next day.
                Dim NewDatfe As Date = FechaRRR.AddHours(HoraCambio)
                Dim eFormato As String = "yyyy-MM-dd HH:mm:ss"
                Dim Resulltato As String = NewDatfe.ToString(eFormato)
                DateExpireToken = Resulltato
                ' A failed save does not change the True result. The token stays usable in memory
                ' for this instance.
                Save_TokenLokal(UniToken, DateExpireToken, strongIdTemp, plantillaIdTemp)

                resultValue = True
            End If
            Return resultValue
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Writes "N|token|expiry|strongId|template" as one line under RutaLocal, a different base
    ''' folder from the configuration file. Open_TokenLokal reads the fields by position and skips
    ''' the leading "N".
    ''' </summary>
    Private Function Save_TokenLokal(toprint As String, Ndatel As String, NnombreStrongID As String, NamePLantilla As String) As Boolean
        Dim ruta As String = RutaLocal.ToString & Empfolder & "Servicios\LocltokUnidigit.dll"
        Try
            FileOpen(1, ruta, OpenMode.Output)
            PrintLine(1, "N|" & toprint & "|" & Ndatel & "|" & NnombreStrongID & "|" & NamePLantilla)
            FileClose(1)
            Return True
        Catch ex As Exception
            FileClose(1)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Restores the token, expiry, strong id and template name from the token file. Returns False
    ''' when the file is missing or cannot be read. Lines are joined without separators before
    ''' splitting on "|".
    ''' </summary>
    Private Function Open_TokenLokal() As Boolean
        Dim ruta As String = RutaLocal.ToString & Empfolder & "Servicios\LocltokUnidigit.dll"
        If My.Computer.FileSystem.FileExists(ruta) = False Then Return False  'not file exit
        Try
            Dim sr As New System.IO.StreamReader(ruta, System.Text.Encoding.UTF8)
            Dim line As String = ""
            Dim buffer As String = ""
            Do
                line = sr.ReadLine
                If Not line Is Nothing Then
                    buffer = buffer & line
                End If
            Loop Until line Is Nothing

            sr.Close()
            sr.Dispose()

            ' Appending "||" lets any record of at least three fields load: "N|t|e" becomes
            ' "N|t|e||", five elements, so strong id and template are "". A record with no "|"
            ' gives only three elements, so index 3 throws after UniToken and DateExpireToken were
            ' already set to "".
            Dim RespuestaResult As String() = Split(buffer & StrDup(2, "|"), "|")
            UniToken = RespuestaResult(1)
            DateExpireToken = RespuestaResult(2)
            strongIdTemp = RespuestaResult(3)
            plantillaIdTemp = RespuestaResult(4)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' True only when ndatel parses as a date strictly later than the current local time. "" and
    ''' text that CDate cannot parse give False.
    ''' </summary>
    Function ValidodoXfecha(ndatel As String) As Boolean
        Dim aaflg = True
        If ndatel = "" Then Return False
        Try
            Dim aafecha As Date = CDate(ndatel)
            Dim FechaHoy As Date = Date.Now
            If FechaHoy < aafecha Then Return True
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Entry point for sending a sales document. Idtipoc 3 and 4 go to ProcesaGuiaDespacho; every
    ''' other value goes to ProcesaDocInvoice, which treats 1 as a credit note, 2 as a debit note
    ''' and anything else as an invoice. Nserie is not passed on to either. The chosen method's
    ''' "status|summary" text is returned unchanged.
    ''' </summary>
    Public Function ProcesaInvoice(Idtipoc As Short, Nrft As String, NrofctAfectada As String, det_Pago As String,
               Nserie As String, Obji As Object, MontoTotalPropio As Double, MontoTotalThirds As Double,
               Nsubtotal As Double, prdes As Double, Tot_Desc As Double, prRec As Double, Tot_Recargo As Double,
               Cond_pago As Boolean, clinti As String, cii As String, Ndireccione As String,
               Ntelefcliente As String, Nemail As String, clintiTerceros As String, ciiTerceros As String,
               FechaEmite As String, FechaVence As String, vendedor As String, Transporte As String, CajasBul As String,
               MontosPagados() As Double, MontosPagadosDet() As String, Mipago1 As Double,
               MensajeNuevo As String, PedNum As Integer,
               BasesImpo() As Double, TaxAmount() As Double, BasesImpoThrids() As Double, TaxAmountThirds() As Double,
               NroCtrlDev As String, NmontoIGTF As Double, NtipoMOnedaX As String, ntasaCambioMoneda As Double) As String
        'este bloque permite diferir entre facturas y guias de despacho/nota de entrega
        Dim DocResult As String = ""
        If Idtipoc = 3 Or Idtipoc = 4 Then
            Dim vendedorGD As String = vendedor
            Dim Transporte_re As String = Transporte
            Dim CajasBul_re As String = CajasBul
            Dim Mensaje_re As String = MensajeNuevo
            Dim Motivo As String = "Tralado entre Ubicaciones"
            ' The guide's parameters are matched by position. So seller, transport, boxes, message
            ' and the fixed reason land in its origin name, origin address, destination name,
            ' destination address and reason, which it sends in the Extra block.
            DocResult = ProcesaGuiaDespacho(Idtipoc, Nrft, NrofctAfectada, det_Pago, Obji, MontoTotalPropio, MontoTotalThirds, Nsubtotal, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, Ndireccione, Ntelefcliente, Nemail, FechaEmite, FechaVence, vendedorGD, Transporte_re, CajasBul_re, Mensaje_re, Motivo, MontosPagados, MontosPagadosDet, Mipago1, MensajeNuevo, PedNum, BasesImpo, TaxAmount, BasesImpoThrids, TaxAmountThirds, NroCtrlDev, NmontoIGTF, NtipoMOnedaX, ntasaCambioMoneda)
            '=========== guia de despacho
        Else
            DocResult = ProcesaDocInvoice(Idtipoc, Nrft, NrofctAfectada, det_Pago, Obji, MontoTotalPropio, MontoTotalThirds, Nsubtotal, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, Ndireccione, Ntelefcliente, Nemail, clintiTerceros, ciiTerceros, FechaEmite, FechaVence, vendedor, Transporte, CajasBul, MontosPagados, MontosPagadosDet, Mipago1, MensajeNuevo, PedNum, BasesImpo, TaxAmount, BasesImpoThrids, TaxAmountThirds, NroCtrlDev, NmontoIGTF, NtipoMOnedaX, ntasaCambioMoneda)
            '============= para facturaçion
        End If
        Return DocResult
    End Function

    ''' <summary>
    ''' Builds and posts a new invoice ("FA"), credit note ("NC", Idtipoc 1) or debit note ("ND",
    ''' Idtipoc 2), and returns "201|" or "199|" plus LocalAnswer. The document number is taken
    ''' first from AumentarNumbers with "a", "b" or "c". It is handed back through DisminuirNumbers
    ''' with the same letter when the service rejects the document. Items come from the DataGridView
    ''' in Obji, and totals and tax bases come from the caller's arrays.
    ''' </summary>
    Friend Function ProcesaDocInvoice(Idtipoc As Short, Nrft As String, NrofctAfectada As String, det_Pago As String,
               Obji As Object, MontoTotalPropio As Double, MontoTotalThirds As Double,
               Nsubtotal As Double, prdes As Double, Tot_Desc As Double, prRec As Double, Tot_Recargo As Double,
               Cond_pago As Boolean, clinti As String, cii As String, Ndireccione As String,
               Ntelefcliente As String, Nemail As String, clintiTerceros As String, ciiTerceros As String,
               FechaEmite As String, FechaVence As String, vendedor As String, Transporte As String, CajasBul As String,
               MontosPagados() As Double, MontosPagadosDet() As String, Mipago1 As Double,
               MensajeNuevo As String, PedNum As Integer,
               BasesImpo() As Double, TaxAmount() As Double, BasesImpoThrids() As Double, TaxAmountThirds() As Double,
               NroCtrlDev As String, NmontoIGTF As Double, NtipoMOnedaX As String, ntasaCambioMoneda As Double) As String

        ' Only new documents are accepted: Nrft must be "0", and a customer email is required.
        If Nrft <> "0" Then Return "199|Reimpresión No valida para este documento"
        If Nemail = "" Then Return "199|Es necesario un correo válido"

        Dim Resultat As String = "Error de proceso de facturación al recuperar el numero de Documento"
        Dim DocNumber As String = ""
        Dim aliasnoc As String = ""
        ' An empty phone number is sent as "0".
        If Ntelefcliente = "" Then Ntelefcliente = "0"

        Dim tipofct As String = "FA"
        If UrlLink = "" Then AbrirConfLocal()
        If UniToken = "" Then ObtenerTokenValid()
        Dim AffectedDoc As String = ""
        If Idtipoc = 1 Then
            tipofct = "NC"
            If Nrft = "0" Then
                ' A zero from AumentarNumbers stops here. This return is the plain Resultat text
                ' with no "199|" prefix, unlike the other returns.
                NCreditoGeneral = AumentarNumbers("b")
                aliasnoc = NroCtrlDev
                If NCreditoGeneral = 0 Then Return Resultat
            Else
                NCreditoGeneral = Nrft
            End If
            DocNumber = NCreditoGeneral
            ' The fragment ends with a comma because it goes just before the third-party block and
            ' "Details" in the header body. Invoices leave it empty.
            AffectedDoc = """AffectedDocumentNumber"":""" & NrofctAfectada & ""","
        Else
            If Idtipoc = 2 Then
                tipofct = "ND"
                If Nrft = "0" Then
                    NDebitogeneral = AumentarNumbers("c")
                    aliasnoc = NroCtrlDev
                    If NDebitogeneral = 0 Then Return Resultat
                Else
                    NDebitogeneral = Nrft
                End If
                DocNumber = NDebitogeneral
                AffectedDoc = """AffectedDocumentNumber"":""" & NrofctAfectada & ""","
            Else
                tipofct = "FA"
                If Nrft = "0" Then
                    NFacturaGeneral = AumentarNumbers("a")
                    If NFacturaGeneral = "0" Then Return Resultat
                Else
                    NFacturaGeneral = Nrft
                End If
                DocNumber = NFacturaGeneral
            End If
        End If

        ' Numeric document numbers are padded with zeros to eight digits, so 123 becomes
        ' "00000123". Non-numeric text is sent as it is.
        If IsNumeric(DocNumber) = True Then
            DocNumber = Format(Val(DocNumber), "00000000")
        End If

        Dim TipoM As String = "VES"
        Dim indexM As Integer = 2
        Dim cH As Integer = 1
        ' The currency is "VES" unless NtipoMOnedaX equals Monex1 or Monex2, in which case the
        ' first three characters of that value are sent.
        If NtipoMOnedaX = Monex1.ToString Then
            cH = 2
            indexM = 4
            TipoM = Left(Monex1.ToString, 3)
        Else
            If NtipoMOnedaX = Monex2.ToString Then
                cH = 3
                indexM = 4
                TipoM = Left(Monex2.ToString, 3)
            End If
        End If

        '========================Armar el bloque Json para enviar al servidor===============
        Dim Resultatot As String = "199|Error no Identificado"
        Dim bodyjson As New StringBuilder
        Dim bodyDetail As New StringBuilder
        Dim bodyPagos As New StringBuilder
        Dim bodyTercerosTaxes As New StringBuilder
        Dim aliasex As String = ""
        '======Calcular igtf=========
        Dim IGTFaplicadoenXDoc As Double = 3
        ' MontoIGTF is 3 percent of NmontoIGTF and is not rounded here. A base of 200 gives 6,
        ' sent as IGTFAmount with IGTFPercentage 3.
        Dim MontoIGTF As Double = NmontoIGTF * IGTFaplicadoenXDoc / 100
        bodyjson.Length = 0
        bodyPagos.Length = 0
        bodyTercerosTaxes.Length = 0
        ' Prod_listados supplies the payment category labels by index through
        ' DevCategoriaMedioPagoSTR.
        Dim listadopagos As New Prod_listados
        Dim acumuladoDescItems As Double = 0
        ' controlcayComa becomes True after the first payment entry, so a comma goes before every
        ' later entry.
        Dim controlcayComa As Boolean = False
        'pagos ================
        If Cond_pago = True Then 'si es credito 
            If controlcayComa = True Then bodyPagos.Append(",")
            bodyPagos.Append("{""forma"":""" & listadopagos.DevCategoriaMedioPagoSTR(0) & """,""valor"":""" & PrepararMontosDBLparaDB(MontoTotalPropio) & """}")
            controlcayComa = True
        End If
        If MontosPagados(0) > 0 Then
            If controlcayComa = True Then bodyPagos.Append(",")
            bodyPagos.Append("{""forma"":""" & listadopagos.DevCategoriaMedioPagoSTR(1) & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(0)) & """}")
            controlcayComa = True
        End If
        If MontosPagados(1) > 0 Then
            If controlcayComa = True Then bodyPagos.Append(",")
            Dim detalles As String = ""
            ' A detail longer than one character is added in parentheses, so "Visa" turns the
            ' label into "label (Visa)". A single character or "" adds nothing.
            If MontosPagadosDet(1).Length > 1 Then detalles = " (" & MontosPagadosDet(1) & ")"
            bodyPagos.Append("{""forma"":""" & listadopagos.DevCategoriaMedioPagoSTR(2) & detalles & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(1)) & """}")
            controlcayComa = True
        End If
        If MontosPagados(2) > 0 Then
            If controlcayComa = True Then bodyPagos.Append(",")
            Dim detalles As String = ""
            If MontosPagadosDet(2).Length > 1 Then detalles = " (" & MontosPagadosDet(2) & ")"
            bodyPagos.Append("{""forma"":""" & listadopagos.DevCategoriaMedioPagoSTR(3) & detalles & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(2)) & """}")
            controlcayComa = True
        End If
        If MontosPagados(3) > 0 Then
            If controlcayComa = True Then bodyPagos.Append(",")
            Dim detalles As String = ""
            If MontosPagadosDet(3).Length > 1 Then detalles = " (" & MontosPagadosDet(3) & ")"
            bodyPagos.Append("{""forma"":""" & listadopagos.DevCategoriaMedioPagoSTR(4) & detalles & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(3)) & """}")
            controlcayComa = True
        End If
        If MontosPagados(4) > 0 Then
            If controlcayComa = True Then bodyPagos.Append(",")
            Dim detalles As String = ""
            If MontosPagadosDet(4).Length > 1 Then detalles = " (" & MontosPagadosDet(4) & ")"
            bodyPagos.Append("{""forma"":""" & listadopagos.DevCategoriaMedioPagoSTR(10) & detalles & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(4)) & """}")
            controlcayComa = True
        End If
        If MontosPagados(5) > 0 Then
            If controlcayComa = True Then bodyPagos.Append(",")
            Dim detalles As String = ""
            If MontosPagadosDet(5).Length > 1 Then detalles = " (" & MontosPagadosDet(5) & ")"
            bodyPagos.Append("{""forma"":""" & listadopagos.DevCategoriaMedioPagoSTR(6) & detalles & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(5)) & """}") 'zelle
            controlcayComa = True
        End If
        If MontosPagados(6) > 0 Then
            If controlcayComa = True Then bodyPagos.Append(",")
            Dim detalles As String = ""
            If MontosPagadosDet(6).Length > 1 Then detalles = " (" & MontosPagadosDet(6) & ")"
            bodyPagos.Append("{""forma"":""" & listadopagos.DevCategoriaMedioPagoSTR(5) & detalles & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(6)) & """}") 'biopago
            controlcayComa = True
        End If
        If MontosPagados(7) > 0 Then
            If controlcayComa = True Then bodyPagos.Append(",")
            Dim detalles As String = ""
            If MontosPagadosDet(7).Length > 1 Then detalles = " (" & MontosPagadosDet(7) & ")"
            bodyPagos.Append("{""forma"":""" & listadopagos.DevCategoriaMedioPagoSTR(7) & detalles & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(7)) & """}") 'usdt
            controlcayComa = True
        End If
        '9 otra moneda tdd ==9
        If MontosPagados(9) > 0 Then
            If controlcayComa = True Then bodyPagos.Append(",")
            Dim detalles As String = ""
            If MontosPagadosDet(9).Length > 1 Then detalles = " (" & MontosPagadosDet(9) & ")"
            bodyPagos.Append("{""forma"":""" & listadopagos.DevCategoriaMedioPagoSTR(4) & detalles & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(9)) & """}") 'monto de transferencia tdd en otra moneda
            controlcayComa = True
        End If
        If MontosPagados(10) > 0 Then
            If controlcayComa = True Then bodyPagos.Append(",")
            Dim detalles As String = ""
            If MontosPagadosDet(10).Length > 1 Then detalles = " (" & MontosPagadosDet(10) & ")"
            bodyPagos.Append("{""forma"":""" & listadopagos.DevCategoriaMedioPagoSTR(10) & detalles & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(10)) & """}") 'monto de transferencia tdd en otra moneda
            controlcayComa = True
        End If
        ' With no credit and no positive slot, a single category 0 entry for the whole total is
        ' used.
        If bodyPagos.Length = 0 Then
            If controlcayComa = True Then bodyPagos.Append(",")
            bodyPagos.Append("{""forma"":""" & listadopagos.DevCategoriaMedioPagoSTR(0) & """,""valor"":""" & PrepararMontosDBLparaDB(MontoTotalPropio) & """}") 'si es credito 
            controlcayComa = True
        End If
        '=======pagos======
        '==========================listar items============================
        Dim ObjGrid As DataGridView = CType(Obji, DataGridView)
        For i1 As Integer = 0 To ObjGrid.Rows.Count - 1    'iterador de productos de la base
            ' A comma goes before every item except the first, which keeps the Details array
            ' valid.
            If i1 > 0 Then bodyjson.Append(",")
            Dim impuestoXproducto As Double = DevTaxNowValorDbl(ObjGrid.Item(5, i1).Value)  'impuesto aplicado para este producto
            Dim NcodigoImp As Double = 0
            ' A non-numeric or empty column 16 counts as 0, so the line keeps its full amount.
            If IsNumeric(ObjGrid.Item(16, i1).Value) Then NcodigoImp = CDbl(ObjGrid.Item(16, i1).Value)
            Dim cantidadItem As Double = My_Formati(CDbl(ObjGrid.Item(0, i1).Value), 3, 0)
            Dim MontoTotalUnit As Double = My_Formati(CDbl(ObjGrid.Item(3, i1).Value), decTot, 0)
            Dim Montocantitt As Double = My_Formati(MontoTotalUnit * cantidadItem, decTot, 0)
            Dim DescMontoXItem As Double = My_Formati(Montocantitt * NcodigoImp / 100, decTot, 0)
            Dim MontoTotalItemNeto As Double = My_Formati(Montocantitt - DescMontoXItem, decTot, 0)
            Dim MtoDesc As Double = My_Formati(MontoTotalItemNeto * prdes / 100, decTot, 0)
            Dim Mtorecr As Double = My_Formati(MontoTotalItemNeto * prRec / 100, decTot, 0)
            ' The general discount is subtracted here and the surcharge added. Example
            ' with quantity 2, unit price 50, column 16 = 10, prdes 5, prRec 0 and a 16% tax: 100
            ' gross, 90 after the item percentage, 85.5 as Amount, tax 13.68, TotalAmount 99.18.
            ' My_Formati is applied at every step.
            MontoTotalItemNeto = My_Formati(MontoTotalItemNeto - MtoDesc + Mtorecr, decTot, 0)
            Dim TotalNeto As Double = My_Formati(DescMontoXItem + MtoDesc - Mtorecr, decTot, 0)
            acumuladoDescItems += MtoDesc

            ' Despite its name, DescuentoXitem holds the item's tax: the net amount times the tax
            ' percent from DevTaxNowValorDbl. A percent of 0 leaves it at 0 and marks the item
            ' exempt.
            Dim DescuentoXitem As Double = 0  'para calcul items descuentos
            Dim ItemExento As String = "true"
            If impuestoXproducto > 0 Then 'si es exento o gravable
                DescuentoXitem = My_Formati(MontoTotalItemNeto * impuestoXproducto / 100, decTot, 0)
                ItemExento = "false"
            End If

            Dim DetalleProdEX As String = "" 'cualquier nota para ese producto
            Dim IdproductoType As Integer = 1
            ' Both paths leave IdproductoType at 1, so every item is sent with ProductType 1.
            If Val(ObjGrid.Item(13, i1).Value) = 1 Or Val(ObjGrid.Item(13, i1).Value) = 5 Then
                IdproductoType = 1
            End If
            Dim CodeTaxItem As String = "G"
            ' The grid's tax label is compared with the labels DevTaxNameSTR returns for indexes 0
            ' to 5 and mapped to E, G, R, A, P and P. A label that matches none of them is sent as
            ' "G".
            Select Case ObjGrid.Item(5, i1).Value
                Case DevTaxNameSTR(0) ' "E"
                    CodeTaxItem = "E"
                Case DevTaxNameSTR(1) ' "G"
                    CodeTaxItem = "G"
                Case DevTaxNameSTR(2) ' "R"
                    CodeTaxItem = "R"
                Case DevTaxNameSTR(3) ' "A"
                    CodeTaxItem = "A"
                Case DevTaxNameSTR(4) ' "P"
                    CodeTaxItem = "P"
                Case DevTaxNameSTR(5) ' "P"
                    CodeTaxItem = "P"
            End Select
            ' Amount and AmountPlusDiscount both carry the net value after the item percentage,
            ' discount and surcharge, and TotalAmount is that net value plus the tax.
            Dim tmpn1 As Double = MontoTotalItemNeto
            Dim tmpn2 As Double = tmpn1 + DescuentoXitem

            ' Money values go through LTmonedaCH with the rate and currency before formatting,
            ' while Quantity and TaxPercent do not. Item numbers are sent as quoted strings,
            ' unlike the header amounts. Description and code go through ReemP; other texts are
            ' inserted as they are.
            bodyjson.Append("{""Description"":""" & ReemP(ObjGrid.Item(2, i1).Value) & " " & DetalleProdEX & """," &
                            """Quantity"":""" & PrepararMontosDBLparaDB(cantidadItem) & """," &
                            """UnitPrice"":""" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, MontoTotalUnit, NtipoMOnedaX)) & """," &
                            """Amount"":""" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, MontoTotalItemNeto, NtipoMOnedaX)) & """," &
                            """TaxCode"":""" & CodeTaxItem & """," &
                            """TaxAmount"":""" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, DescuentoXitem, NtipoMOnedaX)) & """," &
                            """AmountPlusDiscount"":""" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, tmpn1, NtipoMOnedaX)) & """," &
                            """TaxPercent"":""" & impuestoXproducto & """," &
                            """IsExempt"":""" & ItemExento & """," &
                            """OperationCode"":""" & ReemP(ObjGrid.Item(1, i1).Value) & """," &
                            """ProductType"":""" & IdproductoType & """," &
                            """TotalAmount"":""" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, tmpn2, NtipoMOnedaX)) & """" ' Para que termine sin coma'    
            )
            ' When the sale has a third party, every item gets the same third-party type letter,
            ' number and name.
            If MontoTotalThirds > 0 Then
                Dim CodeTaxThirdItem As String = GetTipoCedulaCustomer(ciiTerceros)
                Dim cliidtercer As String = ciiTerceros
                ' A leading letter is split off as the type. "J301234" is sent as code "J" and
                ' number "301234", while "301234" gives "V" and "301234".
                If cliidtercer <> "" AndAlso IsNumeric(cliidtercer.Substring(0, 1)) = False Then
                    cliidtercer = cliidtercer.Substring(1, cliidtercer.Length - 1)
                End If
                bodyjson.Append("," &
                            """FiscalRegistryThirdCode"":""" & CodeTaxThirdItem & """,""FiscalRegistryThird"":""" & cliidtercer & """,""NameThird"":""" & clintiTerceros & """"
            )
            End If

            bodyjson.Append("}")
        Next
        ' The third-party totals go once into the header, each as a converted amount and again as
        ' a raw "VES" amount. Index 4 of BasesImpoThrids is the exempt amount, index 0 the taxed
        ' base, and Iva1 the percent. The trailing comma lets "Details" follow.
        If MontoTotalThirds > 0 Then
            bodyTercerosTaxes.Length = 0 '"ExemptAmountThird":20000.00,"TaxAmountThird":3200.00,"TaxBaseThird":20000.00,"TaxPercentThird":16,"ExemptAmountThirdVES":21500,"TaxAmountThirdVES":17000,"TaxBaseThirdVES":60000,"TaxPercentThirdVES":16,"TotalThirdVES":80500,"IsThird":true,
            bodyTercerosTaxes.Append("""ExemptAmountThird"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, BasesImpoThrids(4), NtipoMOnedaX)) & "," &
                            """TaxAmountThird"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, TaxAmountThirds(0), NtipoMOnedaX)) & "," &
                            """TaxBaseThird"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, BasesImpoThrids(0), NtipoMOnedaX)) & "," &
                            """TaxPercentThird"":" & PrepararMontosDBLparaDB(Iva1) & "," &
                            """ExemptAmountThirdVES"":" & PrepararMontosDBLparaDB(BasesImpoThrids(4)) & "," &
                            """TaxAmountThirdVES"":" & PrepararMontosDBLparaDB(TaxAmountThirds(0)) & "," &
                            """TaxBaseThirdVES"":" & PrepararMontosDBLparaDB(BasesImpoThrids(0)) & "," &
                            """TaxPercentThirdVES"":" & PrepararMontosDBLparaDB(Iva1) & "," &
                            """TotalThirdVES"":" & PrepararMontosDBLparaDB(MontoTotalThirds) & "," &
                            """IsThird"":true,"
            )
        End If

        ' The customer's identity number is split the same way into FiscalRegistryCode and
        ' FiscalRegistry.
        Dim CodeTaxItemrlx = GetTipoCedulaCustomer(cii)
        Dim BuffIdCostoitem = cii
        If BuffIdCostoitem <> "" AndAlso IsNumeric(BuffIdCostoitem.Substring(0, 1)) = False Then
            BuffIdCostoitem = BuffIdCostoitem.Substring(1, BuffIdCostoitem.Length - 1)
        End If
        bodyDetail.Length = 0 '
        ' EmissionDateAndTime joins FechaEmite, "T" and the current clock time, so FechaEmite must
        ' already be a date in the form the service expects. Only the name and address are
        ' escaped, with JavaScriptStringEncode. BasesImpo 0, 1, 2 and 4 feed TaxBase,
        ' TaxBaseReduced, TaxBaseSumptuary and ExemptAmount, and TaxAmount 0 to 2 their taxes;
        ' each appears converted and again raw in the "VES" fields. Total and GrandTotal both use
        ' MontoTotalPropio.
        bodyDetail.Append("{""SerieStrongId"":""" & strongIdTemp & """,""DocumentType"":""" & tipofct & """,""Number"":""" & DocNumber & """,""EmissionDateAndTime"":""" & FechaEmite & "T" & Format(Now, "HH:mm:ss") & """," &
                             """Name"":""" & System.Web.HttpUtility.JavaScriptStringEncode(clinti) & """,""FiscalRegistryCode"":""" & CodeTaxItemrlx & """,""FiscalRegistry"":""" & BuffIdCostoitem & """,""Address"":""" & System.Web.HttpUtility.JavaScriptStringEncode(Ndireccione) & """,""Phone"":""" & Ntelefcliente & """,""EmailTo"":""" & Nemail & """," &
                             """PaymentType"":""" & det_Pago & """,""Currency"":""" & TipoM & """,""PreviousBalance"":" & 0 & "," &
                             """Discount"":" & 0 & "," &   'si aplica descuento items
                             """ExemptAmount"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, BasesImpo(4), NtipoMOnedaX)) & "," &
                             """TaxBase"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, BasesImpo(0), NtipoMOnedaX)) & "," &
                             """TaxAmount"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, TaxAmount(0), NtipoMOnedaX)) & "," &
                             """TaxPercent"":" & PrepararMontosDBLparaDB(Iva1) & "," &
                             """TaxPercentReduced"":" & PrepararMontosDBLparaDB(Iva2) & "," &
                             """TaxPercentSumptuary"":" & PrepararMontosDBLparaDB(Iva3) & "," &
                             """TaxBaseReduced"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, BasesImpo(1), NtipoMOnedaX)) & "," &
                             """TaxAmountReduced"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, TaxAmount(1), NtipoMOnedaX)) & "," &
                             """TaxBaseSumptuary"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, BasesImpo(2), NtipoMOnedaX)) & "," &
                             """TaxAmountSumptuary"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, TaxAmount(2), NtipoMOnedaX)) & "," &
                             """Total"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, MontoTotalPropio, NtipoMOnedaX)) & "," &
                             """IGTFBaseAmount"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, NmontoIGTF, NtipoMOnedaX)) & "," &
                             """IGTFAmount"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, MontoIGTF, NtipoMOnedaX)) & "," &
                             """IGTFPercentage"":" & PrepararMontosDBLparaDB(IGTFaplicadoenXDoc) & "," &
                             """GrandTotal"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, MontoTotalPropio, NtipoMOnedaX)) & "," &
                             """AmountLetters"":""" & Num2Text(LTmonedaCH(ntasaCambioMoneda, MontoTotalPropio, NtipoMOnedaX)) & """," &
                             """ConversionCurrency"":""" & "VES" & """," &
                             """PreviousBalanceVES"":" & 0 & "," &
                             """DiscountVES"":" & 0 & "," & 'si aplica descuento items
                             """ExemptAmountVES"":" & PrepararMontosDBLparaDB(BasesImpo(4)) & "," &
                             """TaxBaseVES"":" & PrepararMontosDBLparaDB(BasesImpo(0)) & "," &
                             """TaxAmountVES"":" & PrepararMontosDBLparaDB(TaxAmount(0)) & "," &
                             """TaxPercentVES"":" & PrepararMontosDBLparaDB(Iva1) & "," &
                             """TaxPercentReducedVES"":" & PrepararMontosDBLparaDB(Iva2) & "," &
                             """TaxBaseReducedVES"":" & PrepararMontosDBLparaDB(BasesImpo(1)) & "," &
                             """TaxAmountReducedVES"":" & PrepararMontosDBLparaDB(TaxAmount(1)) & "," &
                             """TotalVES"":" & PrepararMontosDBLparaDB(MontoTotalPropio) & "," &
                             """IGTFBaseAmountVES"":" & PrepararMontosDBLparaDB(NmontoIGTF) & "," &
                             """IGTFAmountVES"":" & PrepararMontosDBLparaDB(MontoIGTF) & "," &
                             """GrandTotalVES"":" & PrepararMontosDBLparaDB(MontoTotalPropio) & "," &
                             """AmountLettersVES"":""" & Num2Text(MontoTotalPropio) & """," &
                             """ExchangeRate"":" & PrepararMontosDBLparaDB(ntasaCambioMoneda) & "," &
                             """SystemReference"":""" & PedNum & """," &
                             """Note1"":""" & "" & """," &
                             """Note2"":""" & "" & """," &
                             """Note3"":""" & "" & """," &
                             """Extra"":" & "{}," & 'opcional
                             """ShippingAddress"":""" & "No addres" & """," & 'opcional
                             AffectedDoc &
                             bodyTercerosTaxes.ToString &
                             """Details"":" & "[" & bodyjson.ToString & "]" &
                             "}")
        ' Creates and approves the document in a single request.
        Dim urladress As String = UrlLink & "documents/createandapprove"
        '<============================enviar a servidor==================>
        Dim Respuesta As String = PostComProcesar(urladress, bodyDetail.ToString, UniToken)

        '========================= aqui viene la el json parse para obtener los valores
        If AdministraResultadoLoc(Respuesta) = True Then
            Resultatot = "201|" & LocalAnswer
        Else
            ' On rejection, the number drawn from AumentarNumbers is handed back by calling
            ' DisminuirNumbers with the same letter, but only when Nrft is "0".
            Resultatot = "199|" & LocalAnswer
            '===========================restaurar valores numericos
            If Idtipoc = 1 Then
                If Nrft = "0" Then DisminuirNumbers("b")
            Else
                If Idtipoc = 2 Then
                    If Nrft = "0" Then DisminuirNumbers("c")
                Else
                    If Nrft = "0" Then DisminuirNumbers("a")
                End If
            End If
        End If

        Return Resultatot
    End Function


    ''' <summary>
    ''' Builds and posts a dispatch guide. Idtipoc 3 and 4 are both sent as type "GD" and draw their
    ''' number from counter "d", stored in NNotadeEntrega for 3 and in NGuiaDespacho for 4. The
    ''' header has zero totals, exchange rate 1 and a fixed template name, and Extra carries origin,
    ''' destination and reason. Returns "201|" or "199|" plus LocalAnswer.
    ''' </summary>
    Friend Function ProcesaGuiaDespacho(Idtipoc As Short, Nrft As String, NrofctAfectada As String, det_Pago As String,
               Obji As Object, MontoTotalPropio As Double, MontoTotalThirds As Double,
               Nsubtotal As Double, prdes As Double, Tot_Desc As Double, prRec As Double, Tot_Recargo As Double,
               Cond_pago As Boolean, clinti As String, cii As String, Ndireccione As String,
               Ntelefcliente As String, Nemail As String,
               FechaEmite As String, FechaVence As String, norigen As String, norigenAddress As String, ndestino As String, ndestinoAddress As String, nMotivo As String,
               MontosPagados() As Double, MontosPagadosDet() As String, Mipago1 As Double,
               MensajeNuevo As String, PedNum As Integer,
               BasesImpo() As Double, TaxAmount() As Double, BasesImpoThrids() As Double, TaxAmountThirds() As Double,
               NroCtrlDev As String, NmontoIGTF As Double, NtipoMOnedaX As String, ntasaCambioMoneda As Double) As String

        ' Same entry checks as ProcesaDocInvoice: only new documents, and an email is required.
        If Nrft <> "0" Then Return "199|Reimpresión No valida para este documento"
        If Nemail = "" Then Return "199|Es necesario un correo válido"

        Dim Resultat As String = "Error de proceso de facturación al recuperar el numero de Documento"
        Dim DocNumber As String = ""
        Dim aliasnoc As String = ""
        If Ntelefcliente = "" Then Ntelefcliente = "0"

        Dim tipofct As String = "FA"
        If UrlLink = "" Then AbrirConfLocal()
        If UniToken = "" Then ObtenerTokenValid()
        Dim AffectedDoc As String = ""
        If Idtipoc = 3 Then
            tipofct = "GD"
            If Nrft = "0" Then
                NNotadeEntrega = AumentarNumbers("d")
                ' A zero number stops here with the plain Resultat text and no status prefix.
                If NNotadeEntrega = 0 Then Return Resultat
            Else
                NNotadeEntrega = Nrft
            End If
            DocNumber = NNotadeEntrega
        Else

            tipofct = "GD"
            If Nrft = "0" Then
                NGuiaDespacho = AumentarNumbers("d")
                If NGuiaDespacho = 0 Then Return Resultat
            Else
                NGuiaDespacho = Nrft
            End If
            DocNumber = NGuiaDespacho

        End If


        ' Numeric numbers are padded to eight digits, as for invoices.
        If IsNumeric(DocNumber) = True Then
            DocNumber = Format(Val(DocNumber), "00000000")
        End If

        Dim TipoM As String = "VES"
        Dim indexM As Integer = 2
        Dim cH As Integer = 1
        If NtipoMOnedaX = Monex1.ToString Then
            cH = 2
            indexM = 4
            TipoM = Left(Monex1.ToString, 3)
        Else
            If NtipoMOnedaX = Monex2.ToString Then
                cH = 3
                indexM = 4
                TipoM = Left(Monex2.ToString, 3)
            End If
        End If

        '========================Armar el bloque Json para enviar al servidor===============
        Dim Resultatot As String = "199|Error no Identificado"
        Dim bodyjson As New StringBuilder
        Dim bodyDetail As New StringBuilder
        Dim bodyPagos As New StringBuilder
        Dim aliasex As String = ""
        '======Calcular igtf=========
        Dim IGTFaplicadoenXDoc As Double = 3
        Dim MontoIGTF As Double = NmontoIGTF * IGTFaplicadoenXDoc / 100
        bodyjson.Length = 0
        bodyPagos.Length = 0
        Dim listadopagos As New Prod_listados
        Dim acumuladoDescItems As Double = 0
        '==========================listar items============================
        Dim ObjGrid As DataGridView = CType(Obji, DataGridView)
        For i1 As Integer = 0 To ObjGrid.Rows.Count - 1  'iterador de productos de la base
            If i1 > 0 Then bodyjson.Append(",")
            Dim impuestoXproducto As Double = DevTaxNowValorDbl(ObjGrid.Item(5, i1).Value)  'impuesto aplicado para este producto
            Dim NcodigoImp As Double = 0
            If IsNumeric(ObjGrid.Item(16, i1).Value) Then NcodigoImp = CDbl(ObjGrid.Item(16, i1).Value)
            Dim cantidadItem As Double = My_Formati(CDbl(ObjGrid.Item(0, i1).Value), 3, 0)
            Dim MontoTotalUnit As Double = My_Formati(CDbl(ObjGrid.Item(3, i1).Value), decTot, 0)
            Dim Montocantitt As Double = My_Formati(MontoTotalUnit * cantidadItem, decTot, 0)
            Dim DescMontoXItem As Double = My_Formati(Montocantitt * NcodigoImp / 100, decTot, 0)
            Dim MontoTotalItemNeto As Double = My_Formati(Montocantitt - DescMontoXItem, decTot, 0)
            Dim MtoDesc As Double = My_Formati(MontoTotalItemNeto * prdes / 100, decTot, 0)
            Dim Mtorecr As Double = My_Formati(MontoTotalItemNeto * prRec / 100, decTot, 0)
            MontoTotalItemNeto = My_Formati(MontoTotalItemNeto - MtoDesc + Mtorecr, decTot, 0)
            Dim TotalNeto As Double = My_Formati(DescMontoXItem + MtoDesc - Mtorecr, decTot, 0)
            acumuladoDescItems += MtoDesc

            Dim DescuentoXitem As Double = 0  'para calcul items descuentos
            Dim ItemExento As String = "true"
            If impuestoXproducto > 0 Then 'si es exento o gravable
                DescuentoXitem = My_Formati(MontoTotalItemNeto * impuestoXproducto / 100, decTot, 0)
                ItemExento = "false"
            End If

            Dim DetalleProdEX As String = "" 'cualquier nota para ese producto

            ' Each item sends its description, quantity and operation code from the grid, with
            ' every amount and percentage fixed at 0 and IsExempt set to "false".
            bodyjson.Append("{""Description"":""" & ReemP(ObjGrid.Item(2, i1).Value) & " " & DetalleProdEX & """," &
                            """Quantity"":""" & PrepararMontosDBLparaDB(cantidadItem) & """," &
                            """UnitPrice"":""" & 0 & """," &
                            """Amount"":""" & 0 & """," &
                            """TaxAmount"":""" & 0 & """," &
                            """TaxPercent"":""" & 0 & """," &
                            """IsExempt"":""" & "false" & """," &
                            """OperationCode"":""" & ReemP(ObjGrid.Item(1, i1).Value) & """," &
                            """TotalAmount"":""" & 0 & """" ' Para que termine sin coma'    
            )
            bodyjson.Append("}")
        Next
        'armar el json para enviar al servidor


        bodyDetail.Length = 0
        ' Unlike invoices, FiscalRegistry is the whole cii with no type letter split off, and no
        ' affected document or third-party block is added. Extra nests the origin and destination
        ' warehouse names and addresses with the reason, all inserted without escaping.
        bodyDetail.Append("{""SerieStrongId"":""" & strongIdTemp & """,""DocumentType"":""" & tipofct & """,""Number"":""" & DocNumber & """,""EmissionDateAndTime"":""" & FechaEmite & "T" & Format(Now, "HH:mm:ss") & """," &
                             """Name"":""" & System.Web.HttpUtility.JavaScriptStringEncode(clinti) & """,""FiscalRegistry"":""" & cii & """,""Address"":""" & System.Web.HttpUtility.JavaScriptStringEncode(Ndireccione) & """,""Phone"":""" & Ntelefcliente & """,""EmailTo"":""" & Nemail & """," &
                             """PaymentType"":""" & det_Pago & """,""TemplateName"":""" & "SandboxGD" & """,""Currency"":""" & TipoM & """," &
                             """ExemptAmount"":" & 0 & "," &
                             """TaxBase"":" & 0 & "," &
                             """TaxAmount"":" & 0 & "," &
                             """TaxPercent"":" & PrepararMontosDBLparaDB(Iva1) & "," &
                             """Total"":" & 0 & "," &
                             """ConversionCurrency"":""" & "VES" & """," &
                             """ExemptAmountVES"":" & 0 & "," &
                             """TaxBaseVES"":" & 0 & "," &
                             """TaxAmountVES"":" & 0 & "," &
                             """TaxPercentVES"":" & PrepararMontosDBLparaDB(Iva1) & "," &
                             """TotalVES"":" & 0 & "," &
                             """GrandTotalVES"":" & 0 & "," &
                             """ExchangeRate"":" & 1 & "," &
                             """Extra"":" & "{""OriginWarehouse"":{""Name"":""" & norigen & """,""Address"":""" & norigenAddress & """},""ReceivingWarehouse"":{""Name"":""" & ndestino & """,""Address"":""" & ndestinoAddress & """},""Reason"":""" & nMotivo & """}," & 'opcional                             
                             "" &
                             """Details"":" & "[" & bodyjson.ToString & "]" &
                             "}")
        Dim urladress As String = UrlLink & "documents/createandapprove"
        '<============================enviar a servidor==================>
        Dim Respuesta As String = PostComProcesar(urladress, bodyDetail.ToString, UniToken)

        '========================= aqui viene la el json parse para obtener los valores
        If AdministraResultadoLoc(Respuesta) = True Then
            ' Success and failure replies use the same "status|LocalAnswer" form as
            ' ProcesaDocInvoice.
            Resultatot = "201|" & LocalAnswer
        Else
            Resultatot = "199|" & LocalAnswer
            '===========================restaurar valores numericos
            ' Both guide types (3 and 4) took counter "d", so it is given back for either.
            If Nrft = "0" Then DisminuirNumbers("d")
        End If

        Return Resultatot
    End Function

End Class
