' Stand-in for the serial devices of a station (customer pole display, cash drawer, counter scale),
' for tests and demos only. It listens on one end of a socat pty pair; the program opens the other end.
'   mono SerialDevice.exe <port> <record file> <weight text | @weight file>
' Appends to the record file LISTO once the port is open, then one line per message:  DISPLAY|line1|line2  and  GAVETA|n
' Answers the scale request "W" CR with STX weight CR (the weight as given, or read anew from the file).
Imports System.IO
Imports System.Text

Module SerialDevice
    Sub Main(args As String())
        ' The pty end (socat sets it raw) is used as two plain files: Mono's SerialPort cannot open a
        ' pty, and one FileStream that reads and writes resends what it read.
        Dim entrada As New FileStream(args(0), FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        Dim salida As New FileStream(args(0), FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        Anotar(args(1), "LISTO")
        Dim buf As New StringBuilder
        Do
            buf.Append(ChrW(entrada.ReadByte()))
            Dim s As String = buf.ToString
            If s.StartsWith(ChrW(12)) Then
                ' Display: form feed, then 20 characters per line.
                If s.Length < 41 Then Continue Do
                Anotar(args(1), "DISPLAY|" & s.Substring(1, 20).TrimEnd() & "|" & s.Substring(21, 20).TrimEnd())
            ElseIf s.StartsWith(ChrW(27)) Then
                ' Drawer: ESC p m t1 t2, m = 0 for drawer 1.
                If s.Length < 5 Then Continue Do
                Anotar(args(1), "GAVETA|" & (AscW(s(2)) + 1))
            ElseIf s.StartsWith("W") Then
                If s.Length < 2 Then Continue Do
                Dim peso As String = If(args(2).StartsWith("@"), File.ReadAllText(args(2).Substring(1)).Trim(), args(2))
                Dim b As Byte() = Encoding.GetEncoding(28591).GetBytes(ChrW(2) & peso & vbCr)
                salida.Write(b, 0, b.Length)
                salida.Flush()
            End If
            buf.Length = 0
        Loop
    End Sub

    Private Sub Anotar(fichero As String, linea As String)
        File.AppendAllText(fichero, linea & vbLf)
    End Sub
End Module
