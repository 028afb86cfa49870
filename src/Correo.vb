Imports System.Net
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Text
''' <summary>
''' E-mail by SMTP with the settings of setup's Internet tab (MailServidor, MailPuerto, MailUsuario,
''' MailClave, MailSSL, MailDe, MailPara), and the hashes other files store or send: lowercase hex
''' of the UTF-8 text, the same form as MariaDB's SHA2().
''' </summary>
Public Class Correo
    ''' <summary>
    ''' Sends an HTML message; an empty para goes to the configured recipients (comma-separated).
    ''' True when the server took it. Every caller passes the last two arguments empty; they are not used.
    ''' </summary>
    Public Function Enviar_correo(para As String, asunto As String, cuerpoHtml As String, adjunto As String, copia As String) As Boolean
        Try
            Using mensaje As New MailMessage, smtp As New SmtpClient(MailServidor.ToString, MailPuerto)
                mensaje.From = New MailAddress(MailDe.ToString)
                For Each d As String In Split(If(para = "", MailPara.ToString, para), ",")
                    If Trim(d) <> "" Then mensaje.To.Add(Trim(d))
                Next
                mensaje.Subject = asunto
                mensaje.SubjectEncoding = Encoding.UTF8
                mensaje.Body = cuerpoHtml
                mensaje.BodyEncoding = Encoding.UTF8
                mensaje.IsBodyHtml = True
                smtp.EnableSsl = MailSSL
                If MailUsuario.ToString <> "" Then smtp.Credentials = New NetworkCredential(MailUsuario.ToString, MailClave.ToString)
                smtp.Send(mensaje)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function ObtenerHashSHA256(texto As String) As String
        Return HexDe(SHA256.Create, texto)
    End Function

    Public Function CodificarSHA512(texto As String) As String
        Return HexDe(SHA512.Create, texto)
    End Function

    Private Shared Function HexDe(algoritmo As HashAlgorithm, texto As String) As String
        Using algoritmo
            Return String.Concat(algoritmo.ComputeHash(Encoding.UTF8.GetBytes(If(texto, ""))).Select(Function(b) b.ToString("x2")))
        End Using
    End Function
End Class
