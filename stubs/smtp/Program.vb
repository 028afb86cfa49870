' Stand-in for the outgoing mail (SMTP) server of setup's Internet tab, used by src/Correo.vb (the daily e-mail
' report), for tests and demos on one machine; it is not a real mail server and relays nothing.
' Listens on 127.0.0.1:<port> (default 2525), answers EHLO/HELO, AUTH (PLAIN or LOGIN, any user and password),
' MAIL, RCPT, DATA, RSET, NOOP, QUIT, and writes each message received, as sent (headers and body), to
' <folder>/mail-<yyyyMMdd-HHmmss-fff>-<n>.eml (default folder /tmp/smtp-mails). No TLS: the settings use SSL off.
' Run: dotnet run --project stubs/smtp [-- port folder]
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module Program
    Private carpeta As String
    Private contador As Integer

    Sub Main(args As String())
        Dim puerto = If(args.Length > 0, CInt(args(0)), 2525)
        carpeta = If(args.Length > 1, args(1), "/tmp/smtp-mails")
        Directory.CreateDirectory(carpeta)
        Dim escucha As New TcpListener(IPAddress.Loopback, puerto)
        escucha.Start()
        Console.WriteLine("SMTP stand-in on 127.0.0.1:" & puerto & ", messages to " & carpeta)
        Do
            Dim cliente = escucha.AcceptTcpClient()
            Dim hilo As New Thread(Sub() Atender(cliente)) With {.IsBackground = True}
            hilo.Start()
        Loop
    End Sub

    Private Sub Atender(cliente As TcpClient)
        Using conexion = cliente, flujo As NetworkStream = cliente.GetStream(), lector As New StreamReader(flujo, Encoding.Latin1),
              escritor As New StreamWriter(flujo, Encoding.Latin1) With {.NewLine = vbCrLf, .AutoFlush = True}
            escritor.WriteLine("220 localhost SMTP stand-in")
            Do
                Dim linea = lector.ReadLine()
                If linea Is Nothing Then Exit Do
                Dim orden = linea.Split(" "c)(0).ToUpperInvariant()
                Select Case orden
                    Case "EHLO"
                        escritor.WriteLine("250-localhost")
                        escritor.WriteLine("250-AUTH PLAIN LOGIN")
                        escritor.WriteLine("250 8BITMIME")
                    Case "HELO", "MAIL", "RCPT", "RSET", "NOOP"
                        escritor.WriteLine("250 OK")
                    Case "AUTH"
                        ' AUTH LOGIN asks for user and password; AUTH PLAIN may carry them or ask once.
                        Dim partes = linea.Split(" "c)
                        If partes(1).ToUpperInvariant() = "LOGIN" Then
                            escritor.WriteLine("334 VXNlcm5hbWU6") : lector.ReadLine()
                            escritor.WriteLine("334 UGFzc3dvcmQ6") : lector.ReadLine()
                        ElseIf partes.Length < 3 Then
                            escritor.WriteLine("334 ") : lector.ReadLine()
                        End If
                        escritor.WriteLine("235 Authentication successful")
                    Case "DATA"
                        escritor.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                        Dim mensaje As New StringBuilder
                        Do
                            Dim l = lector.ReadLine()
                            If l Is Nothing OrElse l = "." Then Exit Do
                            mensaje.Append(If(l.StartsWith(".."), l.Substring(1), l)).Append(vbCrLf)
                        Loop
                        Dim n = Interlocked.Increment(contador)
                        File.WriteAllText(Path.Combine(carpeta, "mail-" & Date.Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & n & ".eml"), mensaje.ToString(), Encoding.Latin1)
                        escritor.WriteLine("250 OK queued as " & n)
                    Case "QUIT"
                        escritor.WriteLine("221 Bye")
                        Exit Do
                    Case Else
                        escritor.WriteLine("502 Command not implemented")
                End Select
            Loop
        End Using
    End Sub
End Module
