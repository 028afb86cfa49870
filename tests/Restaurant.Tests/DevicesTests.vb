Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>Builds the device stand-ins (stubs/serialdevice, stubs/fiscalprinter) once for DevicesTests.</summary>
Public Class StandInsBuilt
    Public ReadOnly Salida As String = Path.Combine(Path.GetTempPath(), "restaurant-standins")

    Public Sub New()
        Dim raiz As String = AppDomain.CurrentDomain.BaseDirectory
        ' Walks up from the test's base directory until a folder holds stubs/serialdevice. The
        ' trailing slash is trimmed so GetDirectoryName drops a whole folder, not just the slash.
        ' If no ancestor has it, GetDirectoryName ends with Nothing and Path.Combine throws,
        ' failing the fixture.
        Do Until Directory.Exists(Path.Combine(raiz, "stubs", "serialdevice"))
            raiz = Path.GetDirectoryName(raiz.TrimEnd("/"c))
        Loop
        For Each proyecto In {"serialdevice", "fiscalprinter"}
            Using p = Process.Start(New ProcessStartInfo("dotnet", "build """ & Path.Combine(raiz, "stubs", proyecto) & """ -o """ & Salida & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                ' Reading the redirected output to the end before WaitForExit keeps the build from
                ' stalling on a full output pipe. The build's exit code is not checked; a failed
                ' build shows later as a missing .exe.
                p.StandardOutput.ReadToEnd()
                p.WaitForExit()
            End Using
        Next
    End Sub
End Class

''' <summary>
''' Display, drawer, scale and fiscal printer driven by the program's own code against the stand-ins:
''' socat makes a pty pair, SerialDevice.exe (mono) sits on one end, the program opens the other.
''' </summary>
Public Class DevicesTests
    Implements IClassFixture(Of StandInsBuilt), IDisposable

    Private ReadOnly stands As StandInsBuilt
    Private ReadOnly procesos As New List(Of Process)
    Private pares As Integer
    ''' <summary>
    ''' xUnit makes a new instance per test, so each test gets its own folder for ptys and records,
    ''' deleted with everything in it by Dispose.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "dev-" & Guid.NewGuid().ToString("N"))

    Public Sub New(f As StandInsBuilt)
        stands = f
        Directory.CreateDirectory(dir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Parar()
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' Kills every socat and mono process this test started. The scale test also uses this to leave
    ''' a pty with nobody on its far end.
    ''' </summary>
    Private Sub Parar()
        For Each p In procesos
            If Not p.HasExited Then p.Kill()
        Next
        procesos.Clear()
    End Sub

    Private Function Arrancar(programa As String, args As String) As Process
        Dim p = Process.Start(New ProcessStartInfo(programa, args) With {.UseShellExecute = False})
        procesos.Add(p)
        Return p
    End Function

    ''' <summary>
    ''' Polls up to 100 times, 100 ms apart (about 10 seconds), and returns silently on timeout. A
    ''' condition never met only shows up in the assertion that follows.
    ''' </summary>
    Private Shared Sub Esperar(condicion As Func(Of Boolean))
        For i = 1 To 100
            If condicion() Then Exit Sub
            Threading.Thread.Sleep(100)
        Next
    End Sub

    Private Shared Function Registro(fichero As String) As String
        Return If(File.Exists(fichero), File.ReadAllText(fichero), "")
    End Function

    ' Pty pair; with a weight (text or "@file") the serial stand-in sits on the far end. Returns the near end.
    Private Function Puerto(Optional peso As String = Nothing) As String
        ' A counter per test, so each pair gets new link names (ttyA1/ttyB1, ttyA2/ttyB2…) even
        ' after Parar.
        pares += 1
        Dim a = Path.Combine(dir, "ttyA" & pares), b = Path.Combine(dir, "ttyB" & pares)
        ' socat creates the two pty ends and the symlinks a and b to them, raw and without echo,
        ' so bytes pass unchanged.
        Arrancar("socat", "pty,raw,echo=0,link=" & a & " pty,raw,echo=0,link=" & b)
        Esperar(Function() File.Exists(a) And File.Exists(b))
        If peso IsNot Nothing Then
            Arrancar("mono", """" & Path.Combine(stands.Salida, "SerialDevice.exe") & """ " & b & " " & Path.Combine(dir, "rec.txt") & " " & peso)
            Esperar(Function() Registro(Path.Combine(dir, "rec.txt")).Contains("LISTO"))
        End If
        Return a
    End Function

    <Fact>
    Public Sub DisplayTextReachesTheDisplay()
        Dim p = Puerto("0")
        DisPuerto.Length = 0 : DisPuerto.Append(p)
        DisplayLCD("Dia Iniciado", "Restaurante Prueba de nombre largo")
        Esperar(Function() Registro(Path.Combine(dir, "rec.txt")).Contains("DISPLAY"))
        Assert.Contains("DISPLAY|Dia Iniciado|Restaurante Prueba d", Registro(Path.Combine(dir, "rec.txt")))
    End Sub

    <Fact>
    Public Sub DrawerOpensOnItsPort()
        Dim p = Puerto("0")
        GavPuerto.Length = 0 : GavPuerto.Append(p)
        GavetaOpenIt(1)
        Esperar(Function() Registro(Path.Combine(dir, "rec.txt")).Contains("GAVETA"))
        Assert.Contains("GAVETA|1", Registro(Path.Combine(dir, "rec.txt")))
    End Sub

    <Fact>
    Public Sub ScaleReadsWeightAndReportsErrorsTimeoutAndNoPort()
        Dim pesoFile = Path.Combine(dir, "peso.txt")
        File.WriteAllText(pesoFile, "1.250")
        BalPuerto.Length = 0 : BalPuerto.Append(Puerto("@" & pesoFile))
        Assert.Equal("1.250", BalanzaNumber())
        File.WriteAllText(pesoFile, "-0.300")
        Assert.Equal("XI", BalanzaNumber())          ' below zero
        File.WriteAllText(pesoFile, "?A")
        Assert.Equal("XI", BalanzaNumber())          ' scale status error (unlevelled)
        File.WriteAllText(pesoFile, "abc")
        Assert.Equal("X", BalanzaNumber())           ' garbled reply
        BalPuerto.Length = 0 : BalPuerto.Append(Path.Combine(dir, "no-existe"))
        Assert.Equal("X", BalanzaNumber())           ' port cannot be opened
        ' After Parar the next Puerto() call passes no weight, so no SerialDevice sits on the far
        ' end and the scale request gets no reply.
        Parar()
        BalPuerto.Length = 0 : BalPuerto.Append(Puerto())
        Assert.Equal("", BalanzaNumber())            ' nobody answers
    End Sub

    <Fact>
    Public Sub ZReportReachesTheIpFiscalPrinter()
        ' Port 0 lets the system choose a free port. The listener is stopped again so
        ' FiscalPrinter.exe can bind that same port.
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim tcp As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Dim rec = Path.Combine(dir, "fiscal.txt")
        Arrancar("mono", """" & Path.Combine(stands.Salida, "FiscalPrinter.exe") & """ " & tcp & " " & rec)
        Esperar(Function() Registro(rec).Contains("LISTO"))
        FisPuerto.Length = 0 : FisPuerto.Append("IP")
        FisIP.Length = 0 : FisIP.Append("127.0.0.1:" & tcp)
        FisPuertoAbierto = False
        Dim f As New Fiscales
        Assert.False(f.Set_CierreZ("Epson TM-T20"))                     ' not a fiscal printer
        Assert.True(f.Set_CierreZ("Impresora Fiscal Devtech DTP-80I"))
        Esperar(Function() Registro(rec).Contains("I0Z"))
        Assert.Contains("CMD|I0Z", Registro(rec))
    End Sub
End Class
