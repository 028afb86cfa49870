' Stand-in for an IP fiscal printer (model "Impresora Fiscal Devtech DTP-80I" with port "IP"), for
' tests and demos only. It does not print and keeps no fiscal memory.
'   mono FiscalPrinter.exe <tcp port> <record file>
' Records LISTO once listening. A command STX text ETX LRC is recorded as "CMD|text" and answered ACK (NAK when the LRC is wrong);
' ENQ is recorded as "ENQ" and answered with the status frame STX "00" ETX LRC (no error).
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module FiscalPrinter
    Sub Main(args As String())
        Dim oyente As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        oyente.Start()
        File.AppendAllText(args(1), "LISTO" & vbLf)
        Do
            Using cliente As TcpClient = oyente.AcceptTcpClient(), s As NetworkStream = cliente.GetStream()
                Atender(s, args(1))
            End Using
        Loop
    End Sub

    Private Sub Atender(s As NetworkStream, registro As String)
        Dim trama As New StringBuilder
        Dim c As Integer = s.ReadByte()
        Do While c <> -1
            If c = 5 Then
                File.AppendAllText(registro, "ENQ" & vbLf)
                s.Write(New Byte() {2, AscW("0"c), AscW("0"c), 3, 3}, 0, 5)
            ElseIf c = 2 Then
                trama.Length = 0
            ElseIf c = 3 Then
                Dim lrc As Integer = 3
                For Each ch As Char In trama.ToString
                    lrc = lrc Xor AscW(ch)
                Next
                Dim ok As Boolean = s.ReadByte() = lrc
                File.AppendAllText(registro, "CMD|" & trama.ToString & vbLf)
                s.WriteByte(If(ok, 6, 21))
            Else
                trama.Append(ChrW(c))
            End If
            c = s.ReadByte()
        Loop
    End Sub
End Module
