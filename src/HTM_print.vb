Imports System.IO
Imports System.Text
''' <summary>
''' Writes a report page (RutaLocal\Update\*.htm): StarHTM creates the file with the head and the
''' styles ftit1 to ftit5, PrintHTM adds one piece, EndtHTM closes the page and the file.
''' </summary>
Public Class HTM_print
    Private pagina As StreamWriter

    ''' <summary>Creates (or overwrites) the file and its folder; False when it cannot be written.</summary>
    Public Function StarHTM(ruta As String) As Boolean
        Try
            Dim archivo As String = ruta.Replace("\"c, Path.DirectorySeparatorChar)
            Directory.CreateDirectory(Path.GetDirectoryName(archivo))
            pagina = New StreamWriter(archivo, False, New UTF8Encoding(False))
            pagina.WriteLine("<!DOCTYPE html><html><head><meta charset=""utf-8""><title>" & NombreEmpresa.ToString & "</title><style>")
            pagina.WriteLine("body{font-family:Arial,Helvetica,sans-serif;font-size:13px}")
            pagina.WriteLine(".ftit1{font-size:20px;color:#003399}.ftit2{font-size:15px;color:#CC0000}.ftit3{font-size:15px;color:#333333}")
            pagina.WriteLine(".ftit4{font-size:13px;font-weight:bold;background:#CCCCCC}.ftit5{font-size:12px}")
            pagina.WriteLine("</style></head><body>")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes texto inside the tag ("" writes it as it is), with class ftit1..ftit5 when estilo is
    ''' 1 to 5, in bold when negrita, followed by sufijo.
    ''' </summary>
    Public Sub PrintHTM(texto As String, tag As String, estilo As Integer, negrita As Boolean, sufijo As String)
        If negrita Then texto = "<strong>" & texto & "</strong>"
        If tag <> "" Then texto = "<" & tag & If(estilo > 0, " class='ftit" & estilo & "'", "") & ">" & texto & "</" & tag & ">"
        pagina.WriteLine(texto & sufijo)
    End Sub

    ''' <summary>Ends the page and closes the file; False when it cannot be finished.</summary>
    Public Function EndtHTM() As Boolean
        Try
            pagina.WriteLine("</body></html>")
            pagina.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
