' Sends digital fiscal documents to a remote JSON web service and keeps the session that service
' needs. AbrirConfLocal fills the credentials, series, send options and base URL from a
' "||"-separated record. ObtenerTokenValid reuses a token cached in a local pipe-separated file
' until its eight-hour expiry, and otherwise logs in and records the series strongId and template.
' Each POST goes through PostComProcesar, whose "201|body" or "code|text" result callers split on
' "|"; AdministraResultadoLoc turns replies into the shared LocalAnswer. ProcesaInvoice sends
' types 3 and 4 to the dispatch-guide builder and the rest to the invoice builder, and each takes
' a sequence number before sending and gives it back on rejection.
Imports System.Net
Imports System.Text
Imports System.IO

Public Class FctDig_Serdimpre
    Dim RifEmisor As String = RifEmpresa.ToString()
    ''' <summary>
    ''' Filled either from the local cache by Open_TokenLokal or by a successful login, and sent as
    ''' the bearer token on every POST except the login itself; callers treat an empty value as "not
    ''' logged in yet".
    ''' </summary>
    Dim UniToken As String 'Token actual registrado en Doc
    ''' <summary>
    ''' Expiry as "yyyy-MM-dd HH:mm:ss" text, eight hours after the last login. It is cleared when a
    ''' request is rejected with 401, so that the next ObtenerTokenValid cannot accept the old token
    ''' and logs in again.
    ''' </summary>
    Dim DateExpireToken As String 'Caducidad del token

    Dim UserUnidig As String 'Usuario del servicio
    Dim PassUniDig As String 'Contraseña del servicio
    ''' <summary>
    ''' Set at login to the strongId of the series whose name equals strongIdSeries, or read back
    ''' from the token cache; it is sent as SerieStrongId in every document and forms part of the
    ''' ObtenerNroControl path.
    ''' </summary>
    Dim strongIdTemp As String 'Numero de Serie por defecto
    ''' <summary>
    ''' Comes from Val of configuration field 2, so leading zeros are dropped: "007" is stored as
    ''' "7", and only a series whose name is exactly "7" will match at login.
    ''' </summary>
    Dim strongIdSeries As String
    ''' <summary>
    ''' Holds the name of the last template listed in the login reply, because each template
    ''' overwrites it; it is saved to and restored from the token cache.
    ''' </summary>
    Dim plantillaIdTemp As String 'Codigo predeterminado para las plantilla

    Dim plantillaId As String

    ''' <summary>
    ''' Set to 1 by AbrirConfLocal only when the stored option text matches the combo entry exactly;
    ''' any other text leaves 0.
    ''' </summary>
    Dim EnviarEmailconFct As Byte 'Enviar correo al cliente
    Dim EnviarSmsconFct As Byte 'Enviar Sms al cliente
    ''' <summary>
    ''' True only when the stored option is exactly "Enviar Items del documento"; any other text
    ''' gives False.
    ''' </summary>
    Dim ItemsDeatails As Boolean 'Detallar todos los items

    ''' <summary>
    ''' Empty until AbrirConfLocal reads configuration field 19, and several methods use that
    ''' emptiness to decide whether to load the configuration. Request paths such as "user/login"
    ''' are appended with no separator, so the stored URL has to end with "/".
    ''' </summary>
    Dim UrlLink As String 'Link default para el servicio

    ''' <summary>
    ''' Returned only by GetLinkDefault, for callers that need a starting value for the service URL;
    ''' requests themselves always use UrlLink.
    ''' </summary>
    Dim llinkkDefault As String = "https://qa.unidigital.global/digitalinvoice-core/"
    ''' <summary>
    ''' Written by AdministraResultadoLoc on every call and read by its callers right after it
    ''' returns, so its contents belong to the latest reply. Between calls the shape is
    ''' pipe-separated fields ending in "|0".
    ''' </summary>
    Dim LocalAnswer As String = ""

    ''' <summary>
    ''' True when a cached token is still within its expiry or a fresh login succeeds; a failed
    ''' login returns False and leaves the old token in place.
    ''' </summary>
    Public Function CheckConnectionion() As Boolean 'Verificar y  conectar
        Return ObtenerTokenValid() 'Retorna true si esta activo
    End Function

    'TEST 
    Public Function ObtenerNroControl(ByVal ntipoDoc As String, ByVal ndoc As String) As String
        ' Loads the configuration and a token on first use, so this can be called before any other
        ' method of the class.
        If UrlLink = "" Then
            AbrirConfLocal()
        End If
        Dim rptastr As String = "199|Error no Identificado"

        Dim bodymessage As New StringBuilder
        Dim authstr As String
        bodymessage.Clear()
        If UniToken = "" Then
            ObtenerTokenValid()
        End If
        ' Blocks the calling thread for one second before the request is sent; when called from a
        ' form, the window does not respond during that time.
        System.Threading.Thread.Sleep(1000)
        ' The path carries the series strongId, the document type and the number, and is posted
        ' with an empty body. If strongIdTemp has not been set by a login or by the cache, that
        ' segment of the path is empty.
        Dim strPath As String = UrlLink & "documents/serie/" & strongIdTemp & "/type/" & ntipoDoc & "/number/" & ndoc & "/anulled/false"

        Dim strResultado As String = PostComProcesar(strPath, "", UniToken)
        Dim nCtrlNumber As String = ""
        ' The extra "|" makes sure element 1 exists. An empty result gives "" & "|" = "|", which
        ' splits into two empty strings, so the status test simply fails instead of indexing past
        ' the end.
        Dim vRtaWeb = Split(strResultado & "|", "|")
        Try
            ' Only a reply that PostComProcesar marked "201" (HTTP 200) is parsed; every other
            ' outcome returns "".
            If vRtaWeb(0) = "201" Then
                Dim jsontext As String = vRtaWeb(1)

                Dim json As New System.Web.Script.Serialization.JavaScriptSerializer
                Dim obj = json.Deserialize(Of Dictionary(Of String, Object))(jsontext)
                If obj.ContainsKey("result") Then
                    Dim objX = DirectCast(obj("result"), Dictionary(Of String, Object))
                    If objX.ContainsKey("control") Then
                        ' The serializer produces an Integer only for whole numbers within Integer
                        ' range; any other shape of "control" makes the cast throw, and the Catch
                        ' then returns "".
                        Dim objF = DirectCast(objX("control"), Integer)
                        ' The Integer is converted to text here, so a control number of 57 is
                        ' returned as "57" with no zero padding.
                        nCtrlNumber = objF
                    End If
                End If
            End If
            Return nCtrlNumber
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Returns the response body only for HTTP 200 and "" for everything else, so an empty body and
    ''' a failure look the same to the caller.
    ''' </summary>
    Friend Function GETComProcesar(ByVal laadressStr As String, ByVal TokenBearer As String) As String
        Try
            Dim strPath As String = laadressStr

            Dim amount As New StringBuilder
            Dim headermessage As New StringBuilder
            Dim bodymessage As New StringBuilder

            bodymessage.Clear()

            Dim WebR As WebRequest = WebRequest.Create(strPath)
            WebR.Method = "GET"
            WebR.ContentType = "application/json;charset=utf-8"


            ' The token goes in as a standard bearer Authorization header; an empty token still
            ' sends "Bearer " with nothing after it.
            WebR.Headers.Add("Authorization", "Bearer " & TokenBearer)

            Dim srtRetorno As String = ""
            Dim nerror = 1 'Variable de control de errores
            ' GetResponse raises WebException for 4xx and 5xx statuses, so those end in the Catch;
            ' the Case Else only sees other non-error statuses, such as 204.
            Dim rta As WebResponse = WebR.GetResponse()
            Select Case CType(rta, System.Net.HttpWebResponse).StatusCode
                Case 200
                    Dim ans As StreamReader = New StreamReader(rta.GetResponseStream)
                    Dim MyCaptura As String = ans.ReadToEnd
                    srtRetorno = MyCaptura
                    nerror = 0

                Case Else
            End Select
            If nerror = 1 Then
                srtRetorno = "" 'Error al conectar 
            End If
            Return srtRetorno
        Catch ex As Exception
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Posts an empty body to series/list and reads the first series of the reply through the
    ''' RootObject shape. On success it shows that series' last control number and strongId in a
    ''' message box and returns True; if the result list is empty, indexing element 0 throws and the
    ''' method returns False.
    ''' </summary>
    Private Function ObtenerCorrelativos() As Boolean
        If UrlLink = "" Then
            AbrirConfLocal()
        End If

        Dim rptastr As String = "199|Error no Identificado"

        Dim bodymessage As New StringBuilder
        Dim authstr As String

        bodymessage.Clear()
        If UniToken = "" Then
            ObtenerTokenValid()
        End If
        Dim path As String = UrlLink & "series/list"

        Dim strResultado As String = PostComProcesar(path, bodymessage.ToString, UniToken)
        Dim nObok As Boolean = False
        Dim vRtaWeb = Split(strResultado & "|", "|")
        Try
            ' Any reply other than "201" returns False with no message shown; the caller has to
            ' report that case.
            If vRtaWeb(0) = "201" Then
                Dim jsontext As String = vRtaWeb(1)

                Dim json As New System.Web.Script.Serialization.JavaScriptSerializer
                Dim root As RootObject = json.Deserialize(Of RootObject)(jsontext)
                Dim nError As Boolean = root.hasErrors
                Dim nstrongId As String = root.result(0).strongId
                Dim nname As String = root.result(0).name
                Dim nCalculado As Boolean = root.result(0).calculatedByCompany
                Dim nuultnumber As String = root.result(0).lastControlNumberUsed
                ' This message box blocks until the user closes it, so the method is only suitable
                ' where a user is present.
                MsgBox("Correlativo: " & nuultnumber & vbCrLf & "Stronf ID: " & nstrongId, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Respuesta Satisfactoria")

                nObok = True
            End If
            Return nObok
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Public wrapper for the series check; it loads the configuration and a token first when they
    ''' are missing.
    ''' </summary>
    Public Function CheckCorrelativos() As Boolean ' Verificar y  conectar
        Return ObtenerCorrelativos() 'Retorna true si esta activo
    End Function

    Public Function GetLinkDefault() As String 'Obtener el link por defecto
        Return llinkkDefault
    End Function

    ''' <summary>
    ''' Reads the whole configuration file with fixed file number 1 and joins the lines with no
    ''' separator, so a record wrapped over two lines reads back as one string. A missing file, or
    ''' any read error, returns "", which AbrirConfLocal then rejects as too short. No other file
    ''' may be open on number 1 while this runs.
    ''' </summary>
    Public Function OpenConfDfacture() As String
        Dim fileNameMarcas = RutaMain.ToString & Empfolder & "Servicios\confSerdinpre_Key.dll"
        Try
            If My.Computer.FileSystem.FileExists(fileNameMarcas) = False Then
                Return ""
            End If

            Dim oneString As String = ""
            FileOpen(1, fileNameMarcas, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
            Do Until EOF(1)
                ' LineInput drops the line break, so the trailing newline written by PrintLine in
                ' Save_ConfDfacture does not end up in the record.
                oneString = oneString & LineInput(1)
            Loop

            FileClose(1)

            Return oneString
        Catch ex As Exception
            FileClose(1)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Overwrites the configuration file with the single record given; OpenMode.Output truncates
    ''' any earlier contents. The caller has to build the record in the "||" layout that
    ''' AbrirConfLocal expects, with the URL as field 19.
    ''' </summary>
    Public Function Save_ConfDfacture(ByVal toprint As String) As Boolean
        Dim fileNameMarcas = RutaMain.ToString & Empfolder & "Servicios\confSerdinpre_Key.dll"
        Try
            FileOpen(1, fileNameMarcas, OpenMode.Output)
            PrintLine(1, toprint)
            FileClose(1)

            Return True
        Catch ex As Exception
            ' Releases file number 1 even when the open failed part way through, so that later
            ' FileOpen(1, ...) calls are not blocked.
            FileClose(1)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Fills the labels and combos of the configuration form. The option texts added here are the
    ''' exact strings that AbrirConfLocal compares against fields 3 to 5, so changing one wording
    ''' here without changing the other switches that option off.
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
        ' The fourth combo is only cleared and stays empty for this service.
        Fact_digi_config.CmbM4.Items.Clear()

    End Sub
    Friend Function AnularInvoice(ByVal NroControl As String) As String
        Dim nerrorstr = "Error de proceso de facturaçión al recuperar el numero de Documento"

        If UniToken = "" Then
            AbrirConfLocal()
        End If
        Dim rptastr As String = "199|Error no Identificado"

        Dim bodymessage As New StringBuilder
        Dim authstr As String

        bodymessage.Clear()

        ' The control number is placed between quotes exactly as it arrives, with no escaping.
        bodymessage.Append("{""Control"":""" & NroControl & """}")

        Dim strPath As String = ""

        Dim strResultado As String = PostComProcesar(strPath, bodymessage.ToString, UniToken)
        ' The result is "201|" or "199|" followed by LocalAnswer, so the caller gets the outcome
        ' first and then the fields built by AdministraResultadoLoc.
        If AdministraResultadoLoc(strResultado) = True Then
            rptastr = "201|" & LocalAnswer
        Else
            rptastr = "199|" & LocalAnswer
        End If

        Return rptastr
    End Function
    ''' <summary>
    ''' Asks the service to e-mail an issued document to one address. The result puts the message
    ''' first and a "true" or "false" flag after it, which is the reverse of the "code|text" order
    ''' used elsewhere in this class.
    ''' </summary>
    Friend Function EnviarEmailInvoice(ByVal ntipodoc As String, ByVal nnumber As String, ByVal emailstr As String) As String
        Dim rptastr = "199|Error no Identificado"
        If UrlLink = "" Then
            AbrirConfLocal()
        End If
        If UniToken = "" Then
            ObtenerTokenValid()
        End If

        'tipo documento 
        Dim StrTipo = "FA"
        ' "NCD" maps to "NC", "NDB" maps to "ND", and every other value, including an empty one,
        ' is sent as an invoice "FA".
        If ntipodoc = "NCD" Then
            StrTipo = "NC"
        ElseIf ntipodoc = "NDB" Then
            StrTipo = "ND"
        End If
        Dim bodymessage As New StringBuilder
        bodymessage.Clear()
        ' The serie is always "0" and the number is inserted with no quotes, so nnumber must be
        ' numeric text or the body is not valid JSON; only one address goes into the emails array.
        bodymessage.Append("{""serie"":""0"",""documenttype"":""" & StrTipo & """,""number"":" & nnumber & ",""emails"":[""" & emailstr & """]}")
        Dim path As String = UrlLink & "documents/notified"
        Dim strResultado As String = PostComProcesar(path, bodymessage.ToString, UniToken)
        Dim vRtaWeb = Split(strResultado & "|", "|")

        '{"information":["Documento encolado para notificación"],
        ' "result":null,
        ' "success":[],
        ' "hasErrors":false,
        ' "statution":null,
        ' "login":null}
        Dim nError_Mssg As String = ""
        Try
            If vRtaWeb(0) = "201" Then
                Dim jsontext As String = vRtaWeb(1)
                Dim json As New System.Web.Script.Serialization.JavaScriptSerializer
                Dim obj = json.Deserialize(Of Dictionary(Of String, Object))(jsontext)
                If obj.ContainsKey("information") Then
                    Dim listObject As ArrayList = DirectCast(obj("information"), ArrayList)
                    ' Only the last entry of "information" is kept; with two messages, the first
                    ' is discarded.
                    For Each valor In listObject
                        nError_Mssg = valor
                    Next
                End If
            End If
            Dim nrptas As String = "Error el anviar correo|false"
            ' Success depends on this exact text. A reply of ["Documento encolado para
            ' notificación"] gives "Documento encolado para notificación|true"; any other wording
            ' gives "Error el anviar correo|false".
            If nError_Mssg = "Documento encolado para notificación" Then
                nrptas = nError_Mssg & "|true"
            End If
            Return nrptas
        Catch ex As Exception
            Return "Error el enviar correo|false"
        End Try
    End Function


    ''' <summary>
    ''' Turns a PostComProcesar result into True or False and fills LocalAnswer as
    ''' "flag|result|hasErrors|information|success|0". For a 201 reply with hasErrors false, result
    ''' "abc", information ["ok"] and success [], LocalAnswer becomes "true|abc|False|ok||0" and the
    ''' method returns True.
    ''' </summary>
    Friend Function AdministraResultadoLoc(ByVal errltexto As String) As Boolean
        ' This default only survives when the input is empty; every other path overwrites it
        ' below.
        LocalAnswer = "199|Sin datos recibidos|0|0|0|0|0|0|0" 'False|NAN|True|nERROR|nSuceso
        ' An empty string means the request produced no text at all, so it fails here without
        ' showing a message box.
        If errltexto = "" Then ' Error en la data  
            Return False
        End If

        Dim vRtaWeb = Split(errltexto & "|", "|")

        Dim nDatosx As String() = Split(Replace(Replace(vRtaWeb(1) & StrDup(8, ","), "{", ""), "}", ""), ",")
        Dim nErrorLb As Boolean = True

        If vRtaWeb(0) = "201" Then

            Dim strRespuesta As String = vRtaWeb(1)
            Dim json As New System.Web.Script.Serialization.JavaScriptSerializer
            ' There is no Try in this method, so a body that is not valid JSON raises the
            ' exception to the caller instead of returning False.
            Dim obj As RootObjectx = json.Deserialize(Of RootObjectx)(strRespuesta)
            Dim hasErrors As Boolean = obj.hasErrors
            Dim nresult As String = obj.result
            Dim nSuceso As String = ""
            If obj.information IsNot Nothing Then
                ' All information messages are joined with no separator, so ["a","b"] becomes
                ' "ab"; the same happens to success below.
                For Each Suceso As String In obj.information
                    nSuceso += Suceso
                Next
            End If

            Dim nSuceso2 As String = ""
            If obj.success IsNot Nothing Then
                For Each Suceso As String In obj.success
                    nSuceso2 += Suceso
                Next
            End If

            Dim tablaerror = "false"
            ' The first field is "true" only when there are no errors and a non-empty result; with
            ' a successful reply but an empty result it stays "false" while the method still
            ' returns True.
            If hasErrors = False And nresult <> "" Then
                tablaerror = "true"
            End If

            If hasErrors = False Then
                LocalAnswer = tablaerror & "|" & nresult & "|" & hasErrors & "|" & nSuceso & "|" & nSuceso2 & "|0"
                Return True 'True|NAN|True|nERROR|nSuceso
            End If

        End If

        ' Every reply that is not a 201 with hasErrors false ends here: LocalAnswer gets fixed
        ' placeholder fields instead of the server's messages, and a message box is shown.
        If nErrorLb = True Then
            LocalAnswer = "false||" & True & "|error|sucesos|0"
            MsgBox("Error ", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Resultado con Errores")
            Return False
        Else

        End If

    End Function


    ''' <summary>
    ''' Returns the field at position nint of a colon-separated string, or "" when there is none.
    ''' For "a:b", 1 gives "b"; 2 gives "" because of the appended ":"; 3 gives "" through the
    ''' Catch.
    ''' </summary>
    Friend Function DevStrSecond(ByVal alm As String, ByVal nint As Integer) As String
        Dim nrpt As String
        Dim nDatos As String() = Split(alm & ":", ":")
        Try
            nrpt = nDatos(nint)
        Catch ex As Exception
            nrpt = ""
        End Try

        Return nrpt
    End Function
    ''' <summary>
    ''' Sends paramSTR as a UTF-8 JSON body with a bearer header and returns "201|" plus the body
    ''' for HTTP 200, another status followed by "|" and the body, or "199|" plus the error text
    ''' when the request throws. Callers test only for "201".
    ''' </summary>
    Private Function PostComProcesar(ByVal laadressStr As String, ByVal paramSTR As String, ByVal TokenBearer As String) As String
        Try
            Dim strPath As String = laadressStr

            Dim WebR As WebRequest = WebRequest.Create(strPath)

            WebR.Method = "POST"

            WebR.ContentType = "application/json;charset=utf-8"
            WebR.Headers.Add("Authorization", "Bearer " & TokenBearer)

            Dim mivara As New String(paramSTR)
            Dim encoding As New UTF8Encoding
            ' GetBytes writes no byte-order mark, so the body starts directly with the JSON text.
            Dim postByte As Byte() = encoding.GetBytes(mivara)

            ' The body is written and the stream closed before GetResponse, because the request is
            ' only sent once the request stream is closed.
            Dim requestStream As Stream = WebR.GetRequestStream()
            requestStream.Write(postByte, 0, postByte.Length)
            requestStream.Close()

            Using rta As WebResponse = WebR.GetResponse()
            Dim srtRetorno As String = ""
            Dim status = CType(rta, System.Net.HttpWebResponse).StatusCode
            Dim ans As New StreamReader(rta.GetResponseStream)
            Dim MyCaptura As String = ans.ReadToEnd

            ' HTTP 200 is labelled "201" on purpose: every caller in this class tests for "201" as
            ' its success marker.
            If status = 200 Then
                srtRetorno = "201|" & MyCaptura ' 201 creado
            Else
                srtRetorno = "" & status & "|" & MyCaptura

            End If

            Return srtRetorno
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
            ' Any failure, including the HTTP error statuses that GetResponse raises, returns
            ' "199|" plus the error number and description, so the server's reply body is never
            ' passed on in those cases.
            Return "199|" & Err.Number & " " & Err.Description

        End Try
    End Function

    ''' <summary>
    ''' Loads the configuration record into the fields and returns True when it has at least 20
    ''' fields. A missing file gives "", which splits into a single field and returns False without
    ''' changing any field.
    ''' </summary>
    Public Function AbrirConfLocal() As Boolean
        Dim errpsri As String()
        Try
            errpsri = Split(OpenConfDfacture(), "||")
            ' The URL is field 19, so a record of fewer than 20 fields (or no file) returns False.
            If UBound(errpsri) < 19 Then
                Return False
            End If

            ' Only fields 0 to 5 and 19 are read here; fields 6 to 18 are not used by this class.
            UserUnidig = errpsri(0) 'USER
            PassUniDig = errpsri(1) 'PASS
            strongIdSeries = Val(errpsri(2)) '(NUMERO DE SERIE)
            UrlLink = errpsri(19) 'URL 
            EnviarEmailconFct = 0
            ' These exact comparisons pair with the combo texts set by ListarConfOptions; a record
            ' saved with different wording switches the option off.
            If errpsri(3) = "Enviar Email al cliente" Then
                EnviarEmailconFct = 1
            End If
            ItemsDeatails = False
            If errpsri(4) = "Enviar Items del documento" Then
                ItemsDeatails = True
            End If
            EnviarSmsconFct = 0
            If errpsri(5) = "Enviar SMS al cliente" Then
                EnviarSmsconFct = 1
            End If


            Return True

        Catch ex As Exception
            FileClose(1)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Returns the first character when it is not a digit, and otherwise "V". For example,
    ''' "J401234" gives "J" and "12345678" gives "V"; an empty string gives "", because
    ''' IsNumeric("") is False.
    ''' </summary>
    Private Function GetTipoCedulaCustomer(ByVal ndato As String) As String
        Dim cinot = Left(ndato, 1)
        If IsNumeric(cinot) = False Then
        Else
            cinot = "V"
        End If
        Return cinot
    End Function

    ''' <summary>
    ''' Returns True without a network call when a token is present and its expiry lies in the
    ''' future. Otherwise it logs in with the configured user and password, stores the new token,
    ''' series strongId and template, advances the expiry, and writes the cache. A failed login
    ''' returns False and leaves UniToken as it was.
    ''' </summary>
    Private Function ObtenerTokenValid() As Boolean

        If UniToken = "" Then
            ' The cache is read only when no token is in memory yet, so an expired token that is
            ' already in memory is not replaced from disk.
            Open_TokenLokal()
        End If
        Dim validodox As Boolean = False ' Validar Retorna true si ya esta validado
        If UniToken <> "" Then 'Verifica si el token se guardo local
            If ValidodoXfecha(DateExpireToken) = True Then 'Validar si está vigente true,false
                validodox = True
            Else
                validodox = False
            End If
        End If

        ' The configuration is loaded even when the token is still valid, so UrlLink and the
        ' options are ready for whatever request the caller makes next.
        If UserUnidig = "" Then
            AbrirConfLocal() ' así qun se ingreso la URL
        End If

        If validodox = True Then
            Return True
        End If
        Dim Corre As New Correo
        Dim bodymessage As New StringBuilder
        Dim authstr As String

        bodymessage.Clear()
        ' The password is passed through Correo.CodificarSHA512 before it is placed in the body;
        ' the plain value is not sent.
        bodymessage.Append("{""UserName"":""" & UserUnidig & """,""Password"":""" & Corre.CodificarSHA512(PassUniDig) & """}")
        Dim path As String = UrlLink & "user/login"

        ' The login is sent with an empty token, so a 401 reply here does not lead PostComProcesar
        ' back into ObtenerTokenValid.
        Dim strResultado As String = PostComProcesar(path, bodymessage.ToString, "")
        Dim nObok As Boolean = False
        Dim vRtaWeb = Split(strResultado & "|", "|")
        Try
            ' Any reply other than "201" skips the parsing below and returns False, leaving the
            ' cache untouched.
            If vRtaWeb(0) = "201" Then

                Dim jsontext As String = vRtaWeb(1).Trim()
                Dim json As New System.Web.Script.Serialization.JavaScriptSerializer
                Dim obj = json.Deserialize(Of Dictionary(Of String, Object))(jsontext)

                If obj.ContainsKey("accessToken") Then
                    ' If "accessToken" is missing, UniToken keeps its previous value, and that
                    ' value is still saved below with a new expiry.
                    UniToken = CStr(obj("accessToken"))
                End If

                'Verifica las series difirentes
                If obj.ContainsKey("series") AndAlso TypeOf obj("series") Is ArrayList Then
                    Dim seriesList As ArrayList = DirectCast(obj("series"), ArrayList)

                    For Each item In seriesList
                        If TypeOf item Is Dictionary(Of String, Object) Then
                            Dim seriesDict As Dictionary(Of String, Object) = DirectCast(item, Dictionary(Of String, Object))
                            Dim newSerie As New SerieData()

                            If seriesDict.ContainsKey("name") Then
                                newSerie.Name = CStr(seriesDict("name"))
                            End If
                            If seriesDict.ContainsKey("templateId") Then
                                newSerie.TemplateId = CInt(seriesDict("templateId"))
                            End If
                            If seriesDict.ContainsKey("strongId") Then
                                newSerie.StrongId = CStr(seriesDict("strongId"))
                            End If
                            If seriesDict.ContainsKey("lastControlNumberUsed") Then
                                newSerie.LastControlNumberUsed = CInt(seriesDict("lastControlNumberUsed"))
                            End If
                            If seriesDict.ContainsKey("calculatedByCompany") Then
                                newSerie.CalculatedByCompany = CBool(seriesDict("calculatedByCompany"))
                            End If
                            If seriesDict.ContainsKey("controlNumberAssignmentType") Then
                                newSerie.ControlNumberAssignmentType = CInt(seriesDict("controlNumberAssignmentType"))
                            End If
                            ' If no series name matches strongIdSeries, strongIdTemp keeps
                            ' whatever it held before, for example the value read from the cache.
                            If newSerie.Name = strongIdSeries Then
                                strongIdTemp = newSerie.StrongId
                            End If

                        End If
                    Next
                End If

                'Verifica las plandllas difirentes
                If obj.ContainsKey("templates") AndAlso TypeOf obj("templates") Is ArrayList Then
                    Dim templatesList As ArrayList = DirectCast(obj("templates"), ArrayList)

                    For Each item In templatesList
                        If TypeOf item Is Dictionary(Of String, Object) Then
                            Dim templateDict As Dictionary(Of String, Object) = DirectCast(item, Dictionary(Of String, Object))
                            Dim newTemplate As New TemplateData

                            If templateDict.ContainsKey("name") Then
                                newTemplate.Name = CStr(templateDict("name"))
                            End If
                            If templateDict.ContainsKey("description") Then
                                newTemplate.Description = CStr(templateDict("description"))
                            End If
                            If templateDict.ContainsKey("isThird") Then
                                newTemplate.IsThird = CBool(templateDict("isThird"))
                            End If
                            If templateDict.ContainsKey("created") Then
                                newTemplate.Created = CStr(templateDict("created"))
                            End If
                            ' Each template overwrites this value, so only the name of the last
                            ' template in the list is kept.
                            plantillaIdTemp = newTemplate.Name
                        End If
                    Next
                End If

                ' Guardar el token y avanzar la fecha de caducidad 8 horas
                Dim dateavance As DateTime = DateTime.Now
                ' The expiry follows the local clock: a login at 22:30:00 stores 06:30:00 of the
                ' next day.
                Dim addHouras As Integer = 8
                Dim nfechanew As DateTime = dateavance.AddHours(addHouras)
                Dim format As String = "yyyy-MM-dd HH:mm:ss"
                Dim nfechaTexto As String = nfechanew.ToString(format)
                DateExpireToken = nfechaTexto
                Save_TokenLokal(UniToken, DateExpireToken, strongIdTemp, plantillaIdTemp)
                nObok = True
            End If
            Return nObok
        Catch ex As Exception
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Overwrites the token cache with one line, "N|token|expiry|strongId|template".
    ''' Open_TokenLokal reads these fields back by position, so their order must not change. The
    ''' cache uses RutaLocal, while the configuration file uses RutaMain.
    ''' </summary>
    Private Function Save_TokenLokal(ByVal toprint As String, ByVal Ndatel As String, ByVal NnombreStrongID As String,
                                      ByVal NamePLantilla As String) As Boolean

        Dim fileNameMarcas = RutaLocal.ToString & Empfolder & "Servicios\LocltokUnidigit.dll"


        Try
            FileOpen(1, fileNameMarcas, OpenMode.Output)
            PrintLine(1, "N|" + toprint + "|" + Ndatel + "|" + NnombreStrongID + "|" + NamePLantilla)
            FileClose(1)

            Return True
        Catch ex As Exception
            FileClose(1)
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Restores the token, expiry, strongId and template from the cache and returns True, or
    ''' returns False when the file is missing or cannot be parsed.
    ''' </summary>
    Private Function Open_TokenLokal() As Boolean
        Dim fileNameMarcas = RutaLocal.ToString & Empfolder & "Servicios\LocltokUnidigit.dll"
        If My.Computer.FileSystem.FileExists(fileNameMarcas) = False Then
            Return False
        End If

        Try
            Dim objReader As New System.IO.StreamReader(fileNameMarcas, System.Text.Encoding.UTF8)

            Dim sLine As String = ""
            Dim arrText As String = ""


            Do
                sLine = objReader.ReadLine()
                If Not sLine Is Nothing Then
                    ' Lines are joined with no separator, so a cache written on one line by
                    ' Save_TokenLokal reads back unchanged.
                    arrText &= sLine
                End If
            Loop Until sLine Is Nothing
            objReader.Close()
            objReader.Dispose()

            ' Two "|" are appended so that fields 3 and 4 exist even in a shorter record:
            ' "N|tok|exp" becomes "N|tok|exp||", which gives two empty trailing fields. An empty
            ' file gives only three fields, so reading marelx(3) throws after UniToken and
            ' DateExpireToken have already been set to "".
            Dim marelx As String() = Split(arrText & StrDup(2, "|"), "|")

            UniToken = marelx(1)

            DateExpireToken = marelx(2)
            strongIdTemp = marelx(3)
            plantillaIdTemp = marelx(4)

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' True only when the text parses as a date strictly later than now. Empty or unparseable text
    ''' gives False, which makes ObtenerTokenValid log in again.
    ''' </summary>
    Public Function ValidodoXfecha(ByVal ndatel As String) As Boolean
        Dim validodo_Fech As Boolean = True
        If ndatel = "" Then
            Return False

        End If
        Try
            Dim dateString As DateTime = CDate(ndatel)
            Dim dateActual As DateTime = Date.Now
            If dateActual < dateString Then
                Return True 'AQui valido, así que no hace falta conectar con el servicio
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Dispatches on the document type: 3 and 4 go to ProcesaGuiaDespacho, and every other value
    ''' goes to ProcesaDocInvoice. The result is passed back unchanged.
    ''' </summary>
    Public Function ProcesaInvoice(ByVal Idtipoc As Int16, ByVal Nrft As String, ByVal NrofctAfectada As String,
                                        ByVal det_Pago As String, ByVal Nserie As String, ByVal Obji As Object,
                                        ByVal MontoTotalPropio As Double, ByVal MontoTotalThirds As Double,
                                        ByVal Nsubtotal As Double, ByVal prdes As Double, ByVal Tot_Desc As Double, ByVal prRec As Double, ByVal Tot_Recargo As Double,
                                        ByVal Cond_pago As Boolean, ByVal clinti As String, ByVal cii As String, ByVal Ndireccione As String,
                                        ByVal Ntelefcliente As String, ByVal Nemail As String, ByVal clintiTerceros As String, ByVal ciiTerceros As String,
                                        ByVal FechaEmite As String, ByVal FechaVence As String,
                                        ByVal vendedor As String, ByVal Transporte As String, ByVal CajasBul As String,
                                        ByVal MontosPagados As Double(), ByVal MontosPagadosDet As String(),
                                        ByVal Mipago1 As Double, ByVal MensajeNuevo As String, ByVal PedNum As Integer,
                                        ByVal BasesImpo As Double(), ByVal TaxAmount As Double(),
                                        ByVal BasesImpoThrids As Double(), ByVal TaxAmountThirds As Double(),
                                        ByVal NroCtrlDev As String, ByVal NmontoIGTF As Double, ByVal NtipoMOnedaX As String, ByVal ntasaCambioMoneda As Double) As String
        Dim NstrErr = ""
        If Idtipoc = 3 Or Idtipoc = 4 Then
            Dim NvendedorX = vendedor
            Dim NTransporte = Transporte
            Dim NCajasBul = CajasBul
            Dim NMensajeNuevo = MensajeNuevo
            Dim motivo = "Tralado entre Ubicaciones"

            ' For guides, vendedor, Transporte, CajasBul and MensajeNuevo are reused as the origin
            ' name, origin address, destination name and destination address, and the reason is
            ' fixed text. The third-party customer name and id are not passed on to guides.
            NstrErr = ProcesaGuiaDespacho(Idtipoc, Nrft, NrofctAfectada, det_Pago, Obji, MontoTotalPropio, MontoTotalThirds,
                                                Nsubtotal, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, Ndireccione,
                                                Ntelefcliente, Nemail, FechaEmite, FechaVence, NvendedorX, NTransporte, NCajasBul, NMensajeNuevo, motivo,
                                                 MontosPagados, MontosPagadosDet, Mipago1, MensajeNuevo, PedNum, BasesImpo, TaxAmount,
                                                 BasesImpoThrids, TaxAmountThirds, NroCtrlDev, NmontoIGTF, NtipoMOnedaX, ntasaCambioMoneda)

        Else
            NstrErr = ProcesaDocInvoice(Idtipoc, Nrft, NrofctAfectada, det_Pago, Obji, MontoTotalPropio, MontoTotalThirds,
                                        Nsubtotal, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, Ndireccione,
                                                    Ntelefcliente, Nemail, clintiTerceros, ciiTerceros, FechaEmite, FechaVence,
                                                    vendedor, Transporte, CajasBul, MontosPagados, MontosPagadosDet, Mipago1,
                                                    MensajeNuevo, PedNum, BasesImpo, TaxAmount,
                                                    BasesImpoThrids, TaxAmountThirds, NroCtrlDev, NmontoIGTF, NtipoMOnedaX, ntasaCambioMoneda)
        End If

        Return NstrErr
    End Function

    ''' <summary>
    ''' Builds the JSON for an invoice, credit note or debit note from the grid rows and the totals,
    ''' posts it to documents/createandapprove and returns "201|" or "199|" followed by LocalAnswer.
    ''' A new sequence number is taken before sending and given back when the service rejects the
    ''' document.
    ''' </summary>
    Friend Function ProcesaDocInvoice(ByVal Idtipoc As Int16, ByVal Nrft As String, ByVal NrofctAfectada As String,
                                       ByVal det_Pago As String, ByVal Obji As Object,
                                       ByVal MontoTotalPropio As Double, ByVal MontoTotalThirds As Double,
                                       ByVal Nsubtotal As Double, ByVal prdes As Double, ByVal Tot_Desc As Double, ByVal prRec As Double, ByVal Tot_Recargo As Double,
                                       ByVal Cond_pago As Boolean, ByVal clinti As String, ByVal cii As String, ByVal Ndireccione As String,
                                       ByVal Ntelefcliente As String, ByVal Nemail As String, ByVal clintiTerceros As String, ByVal ciiTerceros As String,
                                       ByVal FechaEmite As String, ByVal FechaVence As String,
                                       ByVal vendedor As String, ByVal Transporte As String, ByVal CajasBul As String,
                                       ByVal MontosPagados As Double(), ByVal MontosPagadosDet As String(),
                                       ByVal Mipago1 As Double, ByVal MensajeNuevo As String, ByVal PedNum As Integer,
                                        ByVal BasesImpo As Double(), ByVal TaxAmount As Double(),
                                        ByVal BasesImpoThrids As Double(), ByVal TaxAmountThirds As Double(),
                                       ByVal NroCtrlDev As String, ByVal NmontoIGTF As Double, ByVal NtipoMOnedaX As String, ByVal ntasaCambioMoneda As Double) As String


        ' Only new documents, with Nrft equal to "0", get past this point; reprints are refused
        ' before any number is taken.
        If Nrft <> "0" Then 'En caso de reimprimir la factura
            Return "199|Reimpresión No valida para este documento" 'No envio correo. 
        End If
        If Nemail = "" Then
            Return "199|Es necesario un correo válido" 'No envio correo. 
        End If
        Dim nerrorstr = "Error de proceso de facturación al recuperar el numero de Documento"
        Dim nCtrlNum As String = ""
        Dim nCtrlNumSTR As String = ""
        ' An empty phone is sent as "0" rather than as an empty string.
        If Ntelefcliente = "" Then
            Ntelefcliente = "0"
        End If
        Dim StrTipo = "FA"
        If UrlLink = "" Then
            AbrirConfLocal()
        End If
        If UniToken = "" Then
            ObtenerTokenValid()
        End If

        Dim StrMontoRefun = "" 'Refund

        ' Type 1 takes counter "b" as a credit note, type 2 takes counter "c" as a debit note, and
        ' any other type takes counter "a" as an invoice; a returned 0 aborts before anything is
        ' sent.
        If Idtipoc = 1 Then 'NC
            StrTipo = "NC"
            If Nrft = "0" Then
                NCreditoGeneral = AumentarNumbers("b")
                nCtrlNumSTR = NroCtrlDev
                If NCreditoGeneral = 0 Then 'Se agotó la serie. Invalidad
                    Return nerrorstr
                End If
            Else
                NCreditoGeneral = Nrft
            End If
            nCtrlNum = NCreditoGeneral

            ' This fragment ends with a comma because it is placed in the body directly before the
            ' thirds block and "Details".
            StrMontoRefun = """AffectedDocumentNumber"":""" & NrofctAfectada & ""","
        ElseIf Idtipoc = 2 Then
            StrTipo = "ND" ''NDebitoGeneral
            If Nrft = "0" Then
                NDebitogeneral = AumentarNumbers("c")
                nCtrlNumSTR = NroCtrlDev
                If NDebitogeneral = 0 Then 'Se agotó la serie. Invalidad
                    Return nerrorstr
                End If
            Else
                NDebitogeneral = Nrft
            End If
            nCtrlNum = NDebitogeneral
            StrMontoRefun = """AffectedDocumentNumber"":""" & NrofctAfectada & ""","
        Else 'FA'''
            StrTipo = "FA"
            If Nrft = "0" Then
                NFacturaGeneral = AumentarNumbers("a")
                If NFacturaGeneral = "0" Then 'Se agotó la serie. Invalidad
                    Return nerrorstr
                End If
            Else
                NFacturaGeneral = Nrft
            End If
            nCtrlNum = NFacturaGeneral
        End If

        ' Numeric numbers are padded to eight digits, so 1234 is sent as "00001234"; non-numeric
        ' text is sent as it is.
        If IsNumeric(nCtrlNum) = True Then
            nCtrlNum = Format(Val(nCtrlNum), "00000000")
        End If


        'CurrencyCode
        Dim nCurr_Code As String = "VES"
        Dim ndecimalMax As Integer = 2
        Dim ntipomonedancax = 1 'Moneda Base Sistema
        ' When the document currency matches Monex1 or Monex2, its first three characters become
        ' the currency code; otherwise the code stays "VES".
        If NtipoMOnedaX = Monex1.ToString Then
            ntipomonedancax = 2
            ndecimalMax = 4
            nCurr_Code = Left(Monex1.ToString, 3)
        ElseIf NtipoMOnedaX = Monex2.ToString Then
            ntipomonedancax = 3
            ndecimalMax = 4
            nCurr_Code = Left(Monex2.ToString, 3)
        End If

        Dim strResultado As String = "199|Error no Identificado"
        Dim nSerieNew As String = ""


        Dim nigtfPorce As Double = 3 'tasa default
        ' The IGTF amount is always three percent of the base passed in: a base of 100.00 gives
        ' 3.00.
        Dim MontoIgft As Double = NmontoIGTF * nigtfPorce / 100

        Dim amount As New StringBuilder '
        Dim itemsmessage As New StringBuilder '
        Dim paymensg As New StringBuilder ' 
        Dim thirdsmessage As New StringBuilder
        itemsmessage.Length = 0
        paymensg.Length = 0
        thirdsmessage.Length = 0

        Dim objprod As New Prod_listados
        Dim Mdescuento_total As Double = 0
        Dim nofirstElem As Boolean = False
        ' Each payment slot with a positive amount adds one "forma"/"valor" object, with a comma
        ' before every object after the first. Slots map to payment categories as 0→1, 1→2, 2→3,
        ' 3→4, 4→10, 5→6, 6→5, 7→7, 9→4 and 10→10; slot 8 is never read.
        If Cond_pago = True Then
            If nofirstElem Then
                paymensg.Append(",")
            End If
            Dim cind = 0
            paymensg.Append("{""forma"":""" & objprod.DevCategoriaMedioPagoSTR(cind) & """,""valor"":""" & PrepararMontosDBLparaDB(MontoTotalPropio) & """}")
            nofirstElem = True
        End If
        ' MontosPagados and MontosPagadosDet need at least 11 entries, because slots up to 10 are
        ' indexed with no bounds check.
        If MontosPagados(0) > 0 Then 'Efectivo Bs
            If nofirstElem Then
                paymensg.Append(",")
            End If
            Dim cind = 1
            paymensg.Append("{""forma"":""" & objprod.DevCategoriaMedioPagoSTR(cind) & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(0)) & """}")
            nofirstElem = True
        End If
        If MontosPagados(1) > 0 Then
            If nofirstElem Then
                paymensg.Append(",")
            End If
            Dim cind = 2
            Dim ndet As String = ""
            ' The detail is added in parentheses only when it is longer than one character, so a
            ' single-character detail is dropped.
            If MontosPagadosDet(1).Length > 1 Then ndet = " (" & MontosPagadosDet(1) & ")"

            paymensg.Append("{""forma"":""" & objprod.DevCategoriaMedioPagoSTR(cind) & ndet & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(1)) & """}")
            nofirstElem = True
        End If

        If MontosPagados(2) > 0 Then 'Efectivo Bs
            If nofirstElem Then
                paymensg.Append(",")
            End If

            Dim cind = 3
            Dim ndet As String = ""
            If MontosPagadosDet(2).Length > 1 Then ndet = " (" & MontosPagadosDet(2) & ")"

            paymensg.Append("{""forma"":""" & objprod.DevCategoriaMedioPagoSTR(cind) & ndet & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(2)) & """}")
            nofirstElem = True
        End If
        If MontosPagados(3) > 0 Then
            If nofirstElem Then
                paymensg.Append(",")
            End If
            Dim cind = 4
            Dim ndet As String = ""
            If MontosPagadosDet(3).Length > 1 Then ndet = " (" & MontosPagadosDet(3) & ")"
            paymensg.Append("{""forma"":""" & objprod.DevCategoriaMedioPagoSTR(cind) & ndet & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(3)) & """}")
            nofirstElem = True
        End If
        If MontosPagados(4) > 0 Then
            If nofirstElem Then
                paymensg.Append(",")
            End If

            Dim cind = 10
            Dim ndet As String = ""
            If MontosPagadosDet(4).Length > 1 Then ndet = " (" & MontosPagadosDet(4) & ")"

            paymensg.Append("{""forma"":""" & objprod.DevCategoriaMedioPagoSTR(cind) & ndet & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(4)) & """}")
            nofirstElem = True
        End If

        If MontosPagados(5) > 0 Then
            If nofirstElem Then
                paymensg.Append(",")
            End If

            Dim cind = 6
            Dim ndet As String = ""
            If MontosPagadosDet(5).Length > 1 Then ndet = " (" & MontosPagadosDet(5) & ")"

            paymensg.Append("{""forma"":""" & objprod.DevCategoriaMedioPagoSTR(cind) & ndet & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(5)) & """}")
            nofirstElem = True
        End If
        If MontosPagados(6) > 0 Then
            If nofirstElem Then
                paymensg.Append(",")
            End If

            Dim cind = 5
            Dim ndet As String = ""
            If MontosPagadosDet(6).Length > 1 Then ndet = " (" & MontosPagadosDet(6) & ")"

            paymensg.Append("{""forma"":""" & objprod.DevCategoriaMedioPagoSTR(cind) & ndet & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(6)) & """}")
            nofirstElem = True
        End If

        If MontosPagados(7) > 0 Then
            If nofirstElem Then
                paymensg.Append(",")
            End If

            Dim cind = 7
            Dim ndet As String = ""
            If MontosPagadosDet(7).Length > 1 Then ndet = " (" & MontosPagadosDet(7) & ")"

            paymensg.Append("{""forma"":""" & objprod.DevCategoriaMedioPagoSTR(cind) & ndet & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(7)) & """}")
            nofirstElem = True
        End If

        If MontosPagados(9) > 0 Then ' Divisa 
            If nofirstElem Then
                paymensg.Append(",")
            End If
            Dim cind = 4 'Zelle
            Dim ndet As String = ""

            If MontosPagadosDet(9).Length > 1 Then ndet = " (" & MontosPagadosDet(9) & ")"

            paymensg.Append("{""forma"":""" & objprod.DevCategoriaMedioPagoSTR(cind) & ndet & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(9)) & """}")
            nofirstElem = True
        End If

        If MontosPagados(10) > 0 Then ' Divisa - efectovo
            If nofirstElem Then
                paymensg.Append(",")
            End If
            Dim cind = 10 'Efectivo 
            Dim ndet As String = ""

            If MontosPagadosDet(10).Length > 1 Then ndet = " (" & MontosPagadosDet(10) & ")"

            paymensg.Append("{""forma"":""" & objprod.DevCategoriaMedioPagoSTR(cind) & ndet & """,""valor"":""" & PrepararMontosDBLparaDB(MontosPagados(10)) & """}")
            nofirstElem = True
        End If

        ' When no slot had an amount, a single category 0 entry carrying the whole total is added,
        ' so the list is never empty.
        If paymensg.Length = 0 Then '
            If nofirstElem Then
                paymensg.Append(",")
            End If
            Dim cind = 0
            paymensg.Append("{""forma"":""" & objprod.DevCategoriaMedioPagoSTR(cind) & """,""valor"":""" & PrepararMontosDBLparaDB(MontoTotalPropio) & """}")
            nofirstElem = True
        End If

        'Fin Pagos

        'Detalleproducto
        Dim DGV As DataGridView = Obji

        ' Each grid row becomes one item object. Column 0 holds the quantity, 1 the code, 2 the
        ' description, 3 the unit price, 5 the tax name and 16 the line discount percent; Obji
        ' must be a DataGridView, or the assignment above throws.
        For i = 0 To DGV.Rows.Count - 1

            If i > 0 Then
                itemsmessage.Append(",")
            End If
            Dim ntaxper As Double = DevTaxNowValorDbl(DGV.Item(5, i).Value) 'Manejar Ivas

            Dim ndesdtoi As Double = 0
            ' A non-numeric discount cell counts as no discount.
            If IsNumeric(DGV.Item(16, i).Value) Then ndesdtoi = DGV.Item(16, i).Value 'Manejar Descuento

            Dim cantx As Double = My_Formati(DGV.Item(0, i).Value, 3, 0) ' CANTIDAD CORRECTA 
            Dim preciounit As Double = My_Formati(DGV.Item(3, i).Value, decTot, 0) 'Precio Unitario 
            ' The quantity is rounded to 3 decimals and the price to decTot before they are
            ' multiplied, and the product is rounded to decTot again.
            Dim montbruto As Double = My_Formati((preciounit * cantx), decTot, 0)

            Dim mMontoDesc = My_Formati((montbruto * ndesdtoi / 100), decTot, 0) '
            Dim mMontoBase = My_Formati((montbruto - mMontoDesc), decTot, 0) '

            ' The general discount prdes and the surcharge prRec are both taken from the base
            ' after the line discount; the first is subtracted and the second added. Example: 2 × 10.00 with a
            ' 10% line discount and prdes 5 gives 20.00, less 2.00 is 18.00, less 0.90 is 17.10.
            ' At 16% the tax is 2.736 before My_Formati.
            Dim mMontoDesc_Gral = My_Formati((mMontoBase * prdes / 100), decTot, 0) '
            Dim mMontoDesc_Recargo = My_Formati((mMontoBase * prRec / 100), decTot, 0) '
            mMontoBase = My_Formati((mMontoBase - mMontoDesc_Gral + mMontoDesc_Recargo), decTot, 0) '

            Dim mMontoTotal = My_Formati((mMontoDesc + mMontoDesc_Gral - mMontoDesc_Recargo), decTot, 0) '

            Mdescuento_total += mMontoDesc_Gral

            Dim montoImpuesto As Double = 0
            Dim descpTax = "true"

            ' Tax is charged only for a percent above zero; zero leaves a tax of 0 and IsExempt
            ' "true".
            If ntaxper > 0 Then 'Exento
                montoImpuesto = My_Formati(mMontoBase * ntaxper / 100, decTot, 0) '
                descpTax = "false"
            End If

            Dim complemento = ""
            Dim typeitemproduct = 1 'Detalle 
            ' ProductType ends up 1 whatever column 13 holds.
            If Val(DGV.Item(13, i).Value) = 1 Or Val(DGV.Item(13, i).Value) = 5 Then
                typeitemproduct = 1 'Detalle 
            End If

            Dim OpstrAppx As String = "G"
            ' The tax name in column 5 is matched against DevTaxNameSTR(0) to DevTaxNameSTR(5); a
            ' name that matches none of them is sent with code "G", and indices 4 and 5 both give
            ' "P".
            Select Case DGV.Item(5, i).Value 'Add por monto
                Case DevTaxNameSTR(0) : OpstrAppx = "E" 'Exento
                Case DevTaxNameSTR(1) : OpstrAppx = "G" 'General16
                Case DevTaxNameSTR(2) : OpstrAppx = "R" 'Reducido
                Case DevTaxNameSTR(3) : OpstrAppx = "A" 'Adicional
                Case DevTaxNameSTR(4) : OpstrAppx = "P" ' Sobretasa
                Case DevTaxNameSTR(5) : OpstrAppx = "P" ' G16Sobre
            End Select

            ' Amount and AmountPlusDiscount are both the base after line discount, general
            ' discount and surcharge; only TotalAmount adds the tax.
            Dim nmonto = mMontoBase
            Dim ntotal = nmonto + montoImpuesto

            '{"Description":"CARNE COCHINA RES COMUN BOLSA","Quantity":"0.02","UnitPrice":"377.16","Amount":"7.54","TaxCode":"E",
            '"TaxAmount":"0","AmountPlusDiscount":"7.54","TaxPercent":"0","IsExempt":"true","OperationCode":"77900",
            '"ProductType":"0","TotalAmount":"7.54",


            itemsmessage.Append("{""Description"":""" & ReemP(DGV.Item(2, i).Value) & " " & complemento & """,""Quantity"":""" & PrepararMontosDBLparaDB(cantx) & """,""UnitPrice"":""" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, preciounit, NtipoMOnedaX)) & """,""Amount"":""" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, mMontoBase, NtipoMOnedaX)) & """,""TaxCode"":""" & OpstrAppx & """,""TaxAmount"":""" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, montoImpuesto, NtipoMOnedaX)) & """,""AmountPlusDiscount"":""" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, nmonto, NtipoMOnedaX)) & """,""TaxPercent"":""" & ntaxper & """,""IsExempt"":""" & descpTax & """,""OperationCode"":""" & ReemP(DGV.Item(1, i).Value) & """,""ProductType"":""" & typeitemproduct & """,""TotalAmount"":""" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, ntotal, NtipoMOnedaX)) & """")

            ' When there is a third-party amount, each line also carries that party's id: "J40123"
            ' is sent as code "J" and registry "40123", while "12345" is sent as "V" and "12345".
            If MontoTotalThirds > 0 Then
                Dim typeCedulathir = GetTipoCedulaCustomer(ciiTerceros)
                Dim ciithirstr As String = ciiTerceros
                If ciithirstr <> "" AndAlso IsNumeric(ciithirstr.Substring(0, 1)) = False Then
                    ciithirstr = ciithirstr.Substring(1, ciithirstr.Length - 1)
                End If
                itemsmessage.Append(",""FiscalRegistryThirdCode"":""" & typeCedulathir & """,""FiscalRegistryThird"":""" & ciithirstr & """,""NameThird"":""" & clintiTerceros & """")
            End If
            itemsmessage.Append("}")


        Next
        ' The third-party totals use BasesImpoThrids(4) as the exempt amount, BasesImpoThrids(0)
        ' as the base and TaxAmountThirds(0) as the tax, each sent both converted and in VES. The
        ' fragment ends with a comma so that "Details" can follow it.
        If MontoTotalThirds > 0 Then 'clintiTerceros
            thirdsmessage.Length = 0
            thirdsmessage.Append("""ExemptAmountThird"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, BasesImpoThrids(4), NtipoMOnedaX)) &
                ",""TaxAmountThird"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, TaxAmountThirds(0), NtipoMOnedaX)) &
                ",""TaxBaseThird"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, BasesImpoThrids(0), NtipoMOnedaX)) &
                ",""TaxPercentThird"":" & PrepararMontosDBLparaDB(Iva1) &
                ",""ExemptAmountThirdVES"":" & PrepararMontosDBLparaDB(BasesImpoThrids(4)) &
                ",""TaxAmountThirdVES"":" & PrepararMontosDBLparaDB(TaxAmountThirds(0)) &
                ",""TaxBaseThirdVES"":" & PrepararMontosDBLparaDB(BasesImpoThrids(0)) &
                ",""TaxPercentThirdVES"":" & PrepararMontosDBLparaDB(Iva1) &
                ",""TotalThirdVES"":" & PrepararMontosDBLparaDB(MontoTotalThirds) &
                ",""IsThird"":true,")
        End If


        'Cliente 
        Dim Cli_codex1 = GetTipoCedulaCustomer(cii) '"V"
        ' The customer id is split the same way as the third-party id: a leading letter becomes
        ' FiscalRegistryCode and the rest FiscalRegistry.
        Dim Cli_codex2 As String = cii 'Controlar el Formato V500256
        If Cli_codex2 <> "" AndAlso IsNumeric(Cli_codex2.Substring(0, 1)) = False Then
            Cli_codex2 = Cli_codex2.Substring(1, Cli_codex2.Length - 1)
        End If
        amount.Length = 0

        ' Only Name and Address are JSON-escaped; every other text is inserted as it is. The
        ' emission time is FechaEmite plus "T" plus the current clock time. Both Total and
        ' GrandTotal are MontoTotalPropio. BasesImpo indices 0, 1, 2 and 4 are the general,
        ' reduced, sumptuary and exempt bases, each sent converted and again in VES.
        amount.Append("{""SerieStrongId"":""" & strongIdTemp & """,""DocumentType"":""" & StrTipo & """,""Number"":""" & nCtrlNum & """,""EmissionDateAndTime"":""" & FechaEmite & "T" & Format(Now, "HH:mm:ss") & """,""Name"":""" & System.Web.HttpUtility.JavaScriptStringEncode(clinti) & """,""FiscalRegistryCode"":""" & Cli_codex1 & """,""FiscalRegistry"":""" & Cli_codex2 & """,""Address"":""" & System.Web.HttpUtility.JavaScriptStringEncode(Ndireccione) & """,""Phone"":""" & Ntelefcliente & """,""EmailTo"":""" & Nemail & """,""PaymentType"":""" & det_Pago & """,""Currency"":""" & nCurr_Code & """,""PreviousBalance"":" & 0 & ",""Discount"":" & 0 & ",""ExemptAmount"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, BasesImpo(4), NtipoMOnedaX)) & ",""TaxBase"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, BasesImpo(0), NtipoMOnedaX)) & ",""TaxAmount"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, TaxAmount(0), NtipoMOnedaX)) & ",""TaxPercent"":" & PrepararMontosDBLparaDB(Iva1) & ",""TaxPercentReduced"":" & PrepararMontosDBLparaDB(Iva2) & ",""TaxPercentSumptuary"":" & PrepararMontosDBLparaDB(Iva3) & ",""TaxBaseReduced"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, BasesImpo(1), NtipoMOnedaX)) & ",""TaxAmountReduced"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, TaxAmount(1), NtipoMOnedaX)) & ",""TaxBaseSumptuary"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, BasesImpo(2), NtipoMOnedaX)) & ",""TaxAmountSumptuary"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, TaxAmount(2), NtipoMOnedaX)) & ",""Total"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, MontoTotalPropio, NtipoMOnedaX)) & ",""IGTFBaseAmount"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, NmontoIGTF, NtipoMOnedaX)) & ",""IGTFAmount"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, MontoIgft, NtipoMOnedaX)) & ",""IGTFPercentage"":" & PrepararMontosDBLparaDB(nigtfPorce) & ",""GrandTotal"":" & PrepararMontosDBLparaDB(LTmonedaCH(ntasaCambioMoneda, MontoTotalPropio, NtipoMOnedaX)) & ",""AmountLetters"":""" & Num2Text(LTmonedaCH(ntasaCambioMoneda, MontoTotalPropio, NtipoMOnedaX)) & """,""ConversionCurrency"":""VES"",""PreviousBalanceVES"":0,""DiscountVES"":0,""ExemptAmountVES"":" & PrepararMontosDBLparaDB(BasesImpo(4)) & ",""TaxBaseVES"":" & PrepararMontosDBLparaDB(BasesImpo(0)) & ",""TaxAmountVES"":" & PrepararMontosDBLparaDB(TaxAmount(0)) & ",""TaxPercentVES"":" & PrepararMontosDBLparaDB(Iva1) & ",""TaxPercentReducedVES"":" & PrepararMontosDBLparaDB(Iva2) & ",""TaxBaseReducedVES"":" & PrepararMontosDBLparaDB(BasesImpo(1)) & ",""TaxAmountReducedVES"":" & PrepararMontosDBLparaDB(TaxAmount(1)) & ",""TotalVES"":" & PrepararMontosDBLparaDB(MontoTotalPropio) & ",""IGTFBaseAmountVES"":" & PrepararMontosDBLparaDB(NmontoIGTF) & ",""IGTFAmountVES"":" & PrepararMontosDBLparaDB(MontoIgft) & ",""GrandTotalVES"":" & PrepararMontosDBLparaDB(MontoTotalPropio) & ",""AmountLettersVES"":""" & Num2Text(MontoTotalPropio) & """,""ExchangeRate"":" & PrepararMontosDBLparaDB(ntasaCambioMoneda) & ",""SystemReference"":""" & PedNum & """,""Note1"":""" & "" & """,""Note2"":""" & "" & """,""Note3"":""" & "" & """,""Extra"":{},""ShippingAddress"":""No addres""," & StrMontoRefun & thirdsmessage.ToString & """Details"":[" & itemsmessage.ToString & "]}")

        Dim path As String = UrlLink & "documents/createandapprove"

        Dim strRespuesta As String = PostComProcesar(path, amount.ToString, UniToken)

        ' On rejection, the counter taken above is given back through DisminuirNumbers with the
        ' same letter, "b", "c" or "a", so the next document reuses the number.
        If AdministraResultadoLoc(strRespuesta) = True Then
            strResultado = "201|" & LocalAnswer '  True|NAN|True|nERROR|nSuceso
        Else
            strResultado = "199|" & LocalAnswer
            If Idtipoc = 1 Then 'NC
                If Nrft = "0" Then
                    DisminuirNumbers("b")
                End If
            ElseIf Idtipoc = 2 Then 'ND
                If Nrft = "0" Then
                    DisminuirNumbers("c")
                End If
            Else 'FA
                If Nrft = "0" Then
                    DisminuirNumbers("a")
                End If
            End If
        End If
        Return strResultado

    End Function

    ''' <summary>
    ''' Builds and posts a dispatch guide with the same guards and the same number handling as
    ''' ProcesaDocInvoice. Both types 3 and 4 are sent as "GD" and take counter "d"; type 3 keeps
    ''' the number in ModMain.NNotadeEntrega and type 4 in NGuiaDespacho.
    ''' </summary>
    Friend Function ProcesaGuiaDespacho(ByVal Idtipoc As Int16, ByVal Nrft As String, ByVal NrofctAfectada As String,
                                       ByVal det_Pago As String,
                                       ByVal Obji As Object,
                                       ByVal MontoTotalPropio As Double, ByVal MontoTotalThirds As Double,
                                       ByVal Nsubtotal As Double, ByVal prdes As Double, ByVal Tot_Desc As Double, ByVal prRec As Double, ByVal Tot_Recargo As Double,
                                       ByVal Cond_pago As Boolean, ByVal clinti As String, ByVal cii As String, ByVal Ndireccione As String,
                                       ByVal Ntelefcliente As String, ByVal Nemail As String, ByVal FechaEmite As String, ByVal FechaVence As String, ByVal norigen As String, ByVal norigenAddress As String, ByVal ndestino As String, ByVal ndestinoAddress As String, ByVal nMotivo As String,
                                       ByVal MontosPagados As Double(), ByVal MontosPagadosDet As String(),
                                       ByVal Mipago1 As Double, ByVal MensajeNuevo As String, ByVal PedNum As Integer,
                                        ByVal BasesImpo As Double(), ByVal TaxAmount As Double(),
                                        ByVal BasesImpoThrids As Double(), ByVal TaxAmountThirds As Double(),
                                       ByVal NroCtrlDev As String, ByVal NmontoIGTF As Double, ByVal NtipoMOnedaX As String, ByVal ntasaCambioMoneda As Double) As String


        If Nrft <> "0" Then 'En caso de reimprimir la factura
            Return "199|Reimpresión No valida para este documento" 'No envio correo. 
        End If
        If Nemail = "" Then
            Return "199|Es necesario un correo válido" 'No envio correo. 
        End If
        Dim nerrorstr = "Error de proceso de facturación al recuperar el numero de Documento"
        Dim nCtrlNum As String = ""
        Dim nCtrlNumSTR As String = ""
        If Ntelefcliente = "" Then
            Ntelefcliente = "0"
        End If
        Dim StrTipo = "FA"
        If UrlLink = "" Then
            AbrirConfLocal()
        End If
        If UniToken = "" Then
            ObtenerTokenValid()
        End If

        Dim StrMontoRefun = "" 'Refund

        If Idtipoc = 3 Then 'Guia de despacho
            StrTipo = "GD"
            If Nrft = "0" Then
                ModMain.NNotadeEntrega = AumentarNumbers("d")
                ' A returned 0 means no number was available, and the guide is not sent.
                If NNotadeEntrega = 0 Then 'Se agotó la serie. Invalidad
                    Return nerrorstr
                End If
            Else
                ModMain.NNotadeEntrega = Nrft
            End If
            nCtrlNum = NNotadeEntrega
        Else
            StrTipo = "GD"
            If Nrft = "0" Then
                NGuiaDespacho = AumentarNumbers("d")
                If NGuiaDespacho = 0 Then 'Se agotó la serie. Invalidad
                    Return nerrorstr
                End If
            Else
                NGuiaDespacho = Nrft
            End If
            nCtrlNum = NGuiaDespacho

        End If

        ' As for invoices, a numeric number is padded to eight digits, so 42 becomes "00000042".
        If IsNumeric(nCtrlNum) = True Then
            nCtrlNum = Format(Val(nCtrlNum), "00000000")
        End If

        'CurrencyCode
        Dim nCurr_Code As String = "VES"
        Dim ndecimalMax As Integer = 2
        Dim ntipomonedancax = 1 'Moneda Base Sistema
        If NtipoMOnedaX = Monex1.ToString Then
            ntipomonedancax = 2
            ndecimalMax = 4
            nCurr_Code = Left(Monex1.ToString, 3)
        ElseIf NtipoMOnedaX = Monex2.ToString Then
            ntipomonedancax = 3
            ndecimalMax = 4
            nCurr_Code = Left(Monex2.ToString, 3)
        End If

        Dim strResultado As String = "199|Error no Identificado"
        Dim nSerieNew As String = ""


        Dim nigtfPorce As Double = 3 'tasa default
        Dim MontoIgft As Double = NmontoIGTF * nigtfPorce / 100

        Dim bodymessage As New StringBuilder '
        Dim itemsmessage As New StringBuilder '
        Dim paymensg As New StringBuilder
        itemsmessage.Length = 0
        paymensg.Length = 0


        Dim objprod As New Prod_listados
        Dim Mdescuento_total As Double = 0

        'Detalleproducto

        Dim DGV As DataGridView = Obji

        For i = 0 To DGV.Rows.Count - 1

            If i > 0 Then
                itemsmessage.Append(",")
            End If
            Dim ntaxper As Double = DevTaxNowValorDbl(DGV.Item(5, i).Value) 'Manejar Ivas

            Dim ndesdtoi As Double = 0
            If IsNumeric(DGV.Item(16, i).Value) Then ndesdtoi = DGV.Item(16, i).Value 'Manejar Descuento

            Dim cantx As Double = My_Formati(DGV.Item(0, i).Value, 3, 0) ' CANTIDAD CORRECTA 
            Dim preciounit As Double = My_Formati(DGV.Item(3, i).Value, decTot, 0) 'Precio Unitario 
            Dim montbruto As Double = My_Formati((preciounit * cantx), decTot, 0)

            Dim mMontoDesc = My_Formati((montbruto * ndesdtoi / 100), decTot, 0) '
            Dim mMontoBase = My_Formati((montbruto - mMontoDesc), decTot, 0) '

            Dim mMontoDesc_Gral = My_Formati((mMontoBase * prdes / 100), decTot, 0) '
            Dim mMontoDesc_Recargo = My_Formati((mMontoBase * prRec / 100), decTot, 0) '
            mMontoBase = My_Formati((mMontoBase - mMontoDesc_Gral + mMontoDesc_Recargo), decTot, 0) '

            Dim mMontoTotal = My_Formati((mMontoDesc + mMontoDesc_Gral - mMontoDesc_Recargo), decTot, 0) '

            Mdescuento_total += mMontoDesc_Gral

            Dim montoImpuesto As Double = 0
            Dim descpTax = "true"

            If ntaxper > 0 Then 'Exento
                montoImpuesto = My_Formati(mMontoBase * ntaxper / 100, decTot, 0) '
                descpTax = "false"
            End If

            Dim complemento = ""

            ' Each line carries only the description, quantity and code; every price, amount and
            ' tax field is sent as 0.
            itemsmessage.Append("{""Description"":""" & ReemP(DGV.Item(2, i).Value) & " " & complemento & """,""Quantity"":""" & PrepararMontosDBLparaDB(cantx) & """,""UnitPrice"":""" & 0 & """,""Amount"":""" & 0 & """,""TaxAmount"":""" & 0 & """,""TaxPercent"":""" & 0 & """,""IsExempt"":""" & "false" & """,""OperationCode"":""" & ReemP(DGV.Item(1, i).Value) & """,""TotalAmount"":""" & 0 & """}")
        Next


        bodymessage.Length = 0

        ' The fiscal id is sent as it is, letter prefix included, unlike the split used for
        ' invoices. Every amount is 0, the exchange rate is 1, the template name is fixed, and the
        ' origin, destination and reason go inside "Extra".
        bodymessage.Append("{""SerieStrongId"":""" & strongIdTemp & """,""DocumentType"":""" & StrTipo & """,""Number"":""" & nCtrlNum & """,""EmissionDateAndTime"":""" & FechaEmite & "T" & Format(Now, "HH:mm:ss") & """,""Name"":""" & System.Web.HttpUtility.JavaScriptStringEncode(clinti) & """,""FiscalRegistry"":""" & cii & """,""Address"":""" & System.Web.HttpUtility.JavaScriptStringEncode(Ndireccione) & """,""Phone"":""" & Ntelefcliente & """,""EmailTo"":""" & Nemail & """,""PaymentType"":""" & det_Pago & """,""TemplateName"":""SandboxGD"",""Currency"":""" & nCurr_Code & """,""ExemptAmount"":" & 0 & ",""TaxBase"":" & 0 & ",""TaxAmount"":" & 0 & ",""TaxPercent"":" & PrepararMontosDBLparaDB(Iva1) & ",""Total"":" & 0 & ",""ConversionCurrency"":""VES"",""ExemptAmountVES"":" & 0 & ",""TaxBaseVES"":" & 0 & ",""TaxAmountVES"":" & 0 & ",""TaxPercentVES"":" & PrepararMontosDBLparaDB(Iva1) & ",""TotalVES"":" & 0 & ",""GrandTotalVES"":" & 0 & ",""ExchangeRate"":" & 1 & ",""Extra"":{""OriginWarehouse"":{""Name"":""" & norigen & """,""Address"":""" & norigenAddress & """},""ReceivingWarehouse"":{""Name"":""" & ndestino & """,""Address"":""" & ndestinoAddress & """},""Reason"":""" & nMotivo & """},""Details"":[" & itemsmessage.ToString & "]}")

        Dim path As String = UrlLink & "documents/createandapprove"

        Dim strRespuesta As String = PostComProcesar(path, bodymessage.ToString, UniToken)

        ' The result follows the invoice format: "201|" or "199|" followed by LocalAnswer.
        If AdministraResultadoLoc(strRespuesta) = True Then
            strResultado = "201|" & LocalAnswer '  True|NAN|True|nERROR|nSuceso
        Else
            strResultado = "199|" & LocalAnswer
            ' Both guide types (3 and 4) took counter "d", so it is given back for either.
            If Nrft = "0" Then DisminuirNumbers("d")
        End If
        Return strResultado

    End Function

End Class
