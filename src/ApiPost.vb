' Builds an HTTP request with RestSharp from a method name, a URL, header and parameter key/value
' pairs, and an optional body object, then returns the status code and the response content joined
' by "|". Key/value pairs are carried as ParametroRestApi instances.
Imports RestSharp


Public Class ParametroRestApi
    Property CLaveX As String
    Property ValorX As String
    Sub New()

    End Sub
    Sub New(ByVal _clave As String, ByVal _valor As String)
        CLaveX = _clave
        ValorX = _valor
    End Sub
End Class

Public Class ApiPost


    Friend Function PostRestApi(ByVal Nmethod As String, ByVal Lurl As String, ByVal Lheaders As List(Of ParametroRestApi), ByVal Lparametros As List(Of ParametroRestApi), ByVal Objeto As Object) As String
        Try
            Dim client = New RestClient(Lurl)
            Dim request = New RestRequest
            ' The comparison is case-sensitive, so any other string, such as "PUT" or "delete",
            ' sends a POST.
            If Nmethod = "put" Then
                request.Method = Method.Put
            ElseIf Nmethod = "get" Then
                request.Method = Method.Get
            Else
                request.Method = Method.Post
            End If
            'Headers Agregar
            For Each lista1 In Lheaders
                request.AddHeader(lista1.CLaveX, lista1.ValorX)
            Next
            'Adicionar parametros
            For Each lista1 In Lparametros
                request.AddParameter(lista1.CLaveX, lista1.ValorX)
            Next
            'Adicionar objetos
            If Lparametros.Count = 0 Then
                request.AddBody(Objeto)
            End If
            Try
                ' Declared As Object, so StatusCode and Content are resolved by late binding at
                ' run time.
                Dim response As Object = client.Execute(request)
                Dim jsonResponse As String = response.Content.ToString()
                ' The content may itself contain "|", so only the first separator divides status
                ' from content.
                Return response.StatusCode & "|" & jsonResponse
            Catch ex As Exception
                Dim EXx As Exception = ex

                ' A failure while executing or reading the response yields an empty string instead
                ' of an exception.
                Return ""
            End Try

        Catch ex As Exception
            Dim EXx As Exception = ex
            ' Errors while building the request, such as a Nothing header list, also return an
            ' empty string.
            Return ""
        End Try
    End Function
End Class
