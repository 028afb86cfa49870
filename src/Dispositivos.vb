Imports System.IO
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Text
''' <summary>
''' Station devices on serial ports: customer pole display (DisPuerto/DisTipo), cash drawer
''' (GavPuerto/GavTipo) and counter scale (BalPuerto/BalTipo). A device with no port set is left
''' alone. One protocol serves every model (the *Tipo settings are not read). Each call opens the
''' port, talks and closes it again.
''' </summary>
Public Module Dispositivos
    Private ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)
    Private Const GavetaPorImpresora As String = "Mediante Impresora NO FISCAL"

    ''' <summary>Shows two lines of 20 characters on the pole display: form feed, then both lines.</summary>
    Public Sub DisplayLCD(line1 As String, line2 As String)
        If DisPuerto.Length = 0 Then Exit Sub
        Try
            Using s As Stream = AbrirPuerto(DisPuerto.ToString)
                Escribir(s, ChrW(12) & Linea20(line1) & Linea20(line2))
            End Using
        Catch ex As Exception
            ' A display that does not answer must not stop the sale.
        End Try
    End Sub

    ''' <summary>Opens cash drawer n (1 or 2) with the ESC p pulse, on its port or through the invoice printer.</summary>
    Public Sub GavetaOpenIt(n As Integer)
        If GavPuerto.Length = 0 Then Exit Sub
        Dim pulso As String = ChrW(27) & "p" & ChrW(n - 1) & ChrW(25) & ChrW(250)
        Try
            If GavPuerto.ToString = GavetaPorImpresora Then
                ImprimirCrudo(ImpFact.ToString, Latin1.GetBytes(pulso))
            Else
                Using s As Stream = AbrirPuerto(GavPuerto.ToString)
                    Escribir(s, pulso)
                End Using
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Asks the scale for the weight ("W" CR; it answers STX weight CR). Returns "X" when the port
    ''' cannot be used or the reply is not a number, "" when no reply comes in time, "XI" when the
    ''' scale reports an error ("?" status: unlevelled, in motion) or a weight below zero, else the
    ''' weight in kg as the scale sends it.
    ''' </summary>
    Public Function BalanzaNumber() As String
        If BalPuerto.Length = 0 Then Return "X"
        Dim s As Stream
        Try
            s = AbrirPuerto(BalPuerto.ToString)
            Escribir(s, "W" & vbCr)
        Catch ex As Exception
            Return "X"
        End Try
        Dim resp As New StringBuilder
        Dim c As Integer = LeerByte(s, 2000)
        Do While c <> -1 And c <> 13
            If c <> 2 Then resp.Append(ChrW(c))
            c = LeerByte(s, 2000)
        Loop
        s.Close()
        If c = -1 Then Return ""
        Dim peso As String = resp.ToString.Trim
        If peso.StartsWith("?") OrElse Val(peso) < 0 Then Return "XI"
        If Not IsNumeric(peso) Then Return "X"
        Return peso
    End Function

    Private Function Linea20(texto As String) As String
        Return Left(texto & Space(20), 20)
    End Function

    ''' <summary>Opens a serial port at 9600 8N1 and returns its stream.</summary>
    Friend Function AbrirPuerto(nombre As String) As Stream
        Dim p As New SerialPort(nombre, 9600, Parity.None, 8, StopBits.One)
        p.ReadTimeout = 5000
        p.WriteTimeout = 2000
        Try
            p.Open()
            Return p.BaseStream
        Catch ex As IOException When File.Exists(nombre)
            ' Mono cannot set the modem lines of a pseudo-terminal (socat stand-ins): use it as a file.
            Return New FileStream(nombre, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        End Try
    End Function

    Friend Sub Escribir(s As Stream, texto As String)
        Dim b As Byte() = Latin1.GetBytes(texto)
        ' Empties a file stream's read buffer first; Mono would otherwise send the bytes read back out.
        s.Flush()
        s.Write(b, 0, b.Length)
        s.Flush()
    End Sub

    ''' <summary>Next byte from the device, or -1 when none arrives within ms milliseconds.</summary>
    Friend Function LeerByte(s As Stream, ms As Integer) As Integer
        Dim b(0) As Byte
        Try
            Dim t = s.ReadAsync(b, 0, 1)
            If t.Wait(ms) AndAlso t.Result = 1 Then Return b(0)
        Catch ex As AggregateException
        End Try
        Return -1
    End Function

    ' Raw bytes to a Windows printer through the spooler (the printer's own ESC/POS drawer port).
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)>
    Private Class DOCINFO
        Public pDocName As String = "Gaveta"
        Public pOutputFile As String
        Public pDataType As String = "RAW"
    End Class
    <DllImport("winspool.drv", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Private Function OpenPrinter(nombre As String, ByRef h As IntPtr, pd As IntPtr) As Boolean
    End Function
    <DllImport("winspool.drv", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Private Function StartDocPrinter(h As IntPtr, nivel As Integer, <[In]> di As DOCINFO) As Boolean
    End Function
    <DllImport("winspool.drv", SetLastError:=True)>
    Private Function WritePrinter(h As IntPtr, datos As Byte(), n As Integer, ByRef escritos As Integer) As Boolean
    End Function
    <DllImport("winspool.drv", SetLastError:=True)>
    Private Function EndDocPrinter(h As IntPtr) As Boolean
    End Function
    <DllImport("winspool.drv", SetLastError:=True)>
    Private Function ClosePrinter(h As IntPtr) As Boolean
    End Function

    Private Sub ImprimirCrudo(impresora As String, datos As Byte())
        Dim h As IntPtr
        If Not OpenPrinter(impresora, h, IntPtr.Zero) Then Exit Sub
        If StartDocPrinter(h, 1, New DOCINFO) Then
            WritePrinter(h, datos, datos.Length, 0)
            EndDocPrinter(h)
        End If
        ClosePrinter(h)
    End Sub
End Module
