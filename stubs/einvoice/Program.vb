' Stand-in for the digital-invoice web service "digitalinvoice-core" used by src/FctDig_CGImprenta.vb,
' FctDig_Serdimpre.vb and FctDig_Unidigital.vb, for tests and demos on one machine; it is not the real service.
' HTTP on 127.0.0.1, every call a POST under /digitalinvoice-core/: user/login issues a token that the other calls
' then require (401 without it); series/list answers from its own series; documents/createandapprove refuses an
' emission date that is not ISO 8601, else gives the next control number of the document's series and keeps the
' document; documents/serie/{id}/type/{t}/number/{n}/anulled/false answers that control number from what it kept;
' documents/notified queues an e-mail of a kept document.
' Everything lives in memory (a restart forgets tokens and documents). Bodies never contain "|" (the clients split on it).
' Run: dotnet run --project stubs/einvoice [-- port]   (default 8091; settings URL http://127.0.0.1:8091/digitalinvoice-core/)
Imports System.Net
Imports System.Text
Imports System.Text.Json
Imports System.Text.Encodings.Web

''' <summary>
''' Main serves one request at a time on a single thread: it reads the body and passes the path,
''' body and Authorization header to Atender. Atender returns an anonymous object and sets the
''' status through its ByRef code, which stays 200 unless it assigns another. Responder then
''' serializes that object to JSON and turns any "|" into "/". Atender reads and changes the
''' module-level Series, Tokens and Documentos with no locking, so a client must log in before it
''' makes any other call. Any exception, such as a JSON property that is missing or badly formed, is
''' answered with 400 and the exception's message.
''' </summary>
Module Program
    Class Serie
        Public Name As String, StrongId As String, Ultimo As Integer
    End Class
    Class Documento
        Public Serie As String, Tipo As String, Numero As Long, Control As Integer, Id As String, Cuerpo As String
    End Class

    ReadOnly Series As New List(Of Serie) From {New Serie With {.Name = "1", .StrongId = "SERIE-A-0001"}, New Serie With {.Name = "2", .StrongId = "SERIE-B-0002"}}
    ReadOnly Tokens As New HashSet(Of String)
    ReadOnly Documentos As New List(Of Documento)
    ReadOnly Opciones As New JsonSerializerOptions With {.Encoder = JavaScriptEncoder.UnsafeRelaxedJsonEscaping}
    Const Base As String = "/digitalinvoice-core/"

    Sub Main(args As String())
        Dim puerto = If(args.Length > 0, CInt(args(0)), 8091)
        Dim servidor As New HttpListener
        servidor.Prefixes.Add($"http://127.0.0.1:{puerto}/")
        servidor.Start()
        Console.WriteLine($"Servicio de facturación digital (stand-in) en http://127.0.0.1:{puerto}{Base}")
        Do
            Dim ctx = servidor.GetContext()
            Try
                Dim cuerpo As String
                Using r As New IO.StreamReader(ctx.Request.InputStream, Encoding.UTF8)
                    cuerpo = r.ReadToEnd()
                End Using
                Dim ruta = ctx.Request.Url.AbsolutePath
                Dim codigo As Integer = 200
                Dim respuesta As Object = Atender(ruta, cuerpo, ctx.Request.Headers("Authorization"), codigo)
                Console.WriteLine($"{ctx.Request.HttpMethod} {ruta} -> {codigo}")
                Responder(ctx, codigo, respuesta)
            Catch ex As Exception
                Console.WriteLine(ex.Message)
                Try
                    Responder(ctx, 400, New With {.hasErrors = True, .information = {ex.Message}, .result = CType(Nothing, String)})
                Catch
                    ' The client has gone; the next request is served.
                End Try
            End Try
        Loop
    End Sub

    Function Atender(ruta As String, cuerpo As String, autorizacion As String, ByRef codigo As Integer) As Object
        If Not ruta.StartsWith(Base) Then codigo = 404 : Return New With {.hasErrors = True}
        Dim accion = ruta.Substring(Base.Length)
        If accion = "user/login" Then
            Dim d = JsonDocument.Parse(cuerpo).RootElement
            If d.GetProperty("UserName").GetString() = "" OrElse d.GetProperty("Password").GetString() = "" Then
                codigo = 401 : Return New With {.hasErrors = True, .information = {"Usuario o clave inválidos"}}
            End If
            Dim token = Guid.NewGuid().ToString("N")
            Tokens.Add(token)
            Return New With {.accessToken = token,
                .series = Series.Select(Function(s) New With {.name = s.Name, .templateId = 1, .strongId = s.StrongId, .lastControlNumberUsed = s.Ultimo, .calculatedByCompany = True, .controlNumberAssignmentType = 1}),
                .templates = {New With {.name = "Estandar", .description = "Plantilla estándar", .isThird = False, .created = "2025-01-01"}}}
        End If
        If autorizacion Is Nothing OrElse Not Tokens.Contains(autorizacion.Replace("Bearer ", "")) Then
            codigo = 401 : Return New With {.hasErrors = True, .information = {"Token no válido"}}
        End If
        Dim partes = accion.Split("/"c)
        Select Case partes(0) & "/" & If(partes.Length > 1, partes(1), "")
            Case "series/list"
                Return New With {.hasErrors = False, .result = Series.Select(Function(s) New With {.strongId = s.StrongId, .name = s.Name, .calculatedByCompany = True, .lastControlNumberUsed = s.Ultimo})}
            Case "documents/createandapprove"
                Dim d = JsonDocument.Parse(cuerpo).RootElement
                Dim serie = Series.FirstOrDefault(Function(s) s.StrongId = d.GetProperty("SerieStrongId").GetString())
                If serie Is Nothing Then Return New With {.hasErrors = True, .result = CType(Nothing, String), .information = {"Serie no existe"}, .success = New String() {}}
                Dim tipo = d.GetProperty("DocumentType").GetString(), numero = CLng(d.GetProperty("Number").GetString()), emitido As Date
                If Not d.GetProperty("EmissionDateAndTime").TryGetDateTime(emitido) Then
                    Return New With {.hasErrors = True, .result = CType(Nothing, String), .information = {"Fecha de emisión no válida"}, .success = New String() {}}
                End If
                If Documentos.Any(Function(x) x.Serie = serie.StrongId AndAlso x.Tipo = tipo AndAlso x.Numero = numero) Then
                    Return New With {.hasErrors = True, .result = CType(Nothing, String), .information = {$"Documento {tipo} {numero} ya existe"}, .success = New String() {}}
                End If
                serie.Ultimo += 1
                Dim doc As New Documento With {.Serie = serie.StrongId, .Tipo = tipo, .Numero = numero, .Control = serie.Ultimo, .Id = Guid.NewGuid().ToString(), .Cuerpo = cuerpo}
                Documentos.Add(doc)
                Return New With {.hasErrors = False, .result = doc.Id, .information = {$"Documento {tipo} {numero} creado"}, .success = {$"Aprobado con número de control {doc.Control}"}}
            Case "documents/serie"
                ' documents/serie/{strongId}/type/{tipo}/number/{numero}/anulled/false
                Dim doc = Documentos.FirstOrDefault(Function(x) x.Serie = partes(2) AndAlso x.Tipo = partes(4) AndAlso x.Numero = CLng(partes(6)))
                If doc Is Nothing Then Return New With {.hasErrors = True, .result = CType(Nothing, Object)}
                Return New With {.hasErrors = False, .result = New With {.control = doc.Control, .number = doc.Numero, .documentType = doc.Tipo}}
            Case "documents/notified"
                Dim d = JsonDocument.Parse(cuerpo).RootElement
                Dim tipo = d.GetProperty("documenttype").GetString(), numero = d.GetProperty("number").GetInt64()
                If Not Documentos.Any(Function(x) x.Tipo = tipo AndAlso x.Numero = numero) Then
                    Return New With {.information = {"Documento no encontrado"}, .result = CType(Nothing, String), .success = New String() {}, .hasErrors = True}
                End If
                Return New With {.information = {"Documento encolado para notificación"}, .result = CType(Nothing, String), .success = New String() {}, .hasErrors = False}
        End Select
        codigo = 404
        Return New With {.hasErrors = True, .information = {"Ruta desconocida"}}
    End Function

    Sub Responder(ctx As HttpListenerContext, codigo As Integer, cuerpo As Object)
        Dim bytes = Encoding.UTF8.GetBytes(JsonSerializer.Serialize(cuerpo, Opciones).Replace("|", "/"))
        ctx.Response.StatusCode = codigo
        ctx.Response.ContentType = "application/json; charset=utf-8"
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
        ctx.Response.Close()
    End Sub
End Module
