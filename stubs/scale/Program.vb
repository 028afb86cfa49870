' Stand-in for a network label scale (model "Etiquetadora TCP/IP" of src/Balanzas_all.vb), for tests and demos
' on one machine; it is not a real scale. It speaks Balanzas_all's line protocol on TCP (an order line, its data
' lines, "FIN"; it answers "OK" and its data lines, then closes), keeps in memory the PLU lines and hot keys it
' receives and sends them back when asked.
' Run: dotnet run --project stubs/scale [-- address [port]]   (defaults 127.0.0.1 3001; a second scale: 127.0.0.2)
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module Program
    Sub Main(args As String())
        Dim ip = IPAddress.Parse(If(args.Length > 0, args(0), "127.0.0.1"))
        Dim puerto = If(args.Length > 1, CInt(args(1)), 3001)
        Dim plu As New List(Of String), teclas As New List(Of String)
        Dim servidor As New TcpListener(ip, puerto)
        servidor.Start()
        Console.WriteLine($"Balanza de red (stand-in) escuchando en {ip}:{puerto}")
        Dim utf8 As New UTF8Encoding(False)
        Do
            Try
                Using cliente = servidor.AcceptTcpClient(), r As New StreamReader(cliente.GetStream, utf8), w As New StreamWriter(cliente.GetStream, utf8)
                    Dim orden = r.ReadLine()
                    Dim datos As New List(Of String)
                    Dim l = r.ReadLine()
                    Do While l IsNot Nothing AndAlso l <> "FIN" : datos.Add(l) : l = r.ReadLine() : Loop
                    Dim resp As New List(Of String) From {"OK"}
                    Select Case orden.Split(vbTab)(0)
                        Case "PING"
                        Case "PLU" : plu = datos
                        Case "TECLAS" : teclas = datos
                        Case "LEERPLU" : resp.AddRange(plu)
                        Case "LEERTECLAS" : resp.AddRange(teclas)
                        Case Else : resp(0) = "ERROR"
                    End Select
                    Console.WriteLine($"{orden.Replace(vbTab, " ")}: {datos.Count} recibidas, {resp.Count - 1} enviadas")
                    w.Write(String.Concat(resp.Select(Function(x) x & vbLf)))
                End Using
            Catch ex As Exception
                Console.WriteLine("Conexión fallida: " & ex.Message)
            End Try
        Loop
    End Sub
End Module
