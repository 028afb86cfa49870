Imports System.IO
Imports System.Net.Sockets
''' <summary>
''' Fiscal printer named in ImpFact ("Impresora Fiscal ..."), on the serial port FisPuerto or, when
''' FisPuerto is "IP", over TCP at FisIP. Commands go framed as STX command ETX LRC (LRC = XOR of the
''' command and ETX); the printer answers ACK or NAK, and ENQ asks for its status. The link is shared by
''' all instances: with FisPuertoAbierto it stays open from Set_IniciaPF to Set_CerrarPuertos.
''' </summary>
Public Class Fiscales
    Private Shared enlace As Stream
    Private Const ACK As Integer = 6

    ''' <summary>Opens the link at start-up and asks the printer for its status.</summary>
    Public Sub Set_IniciaPF(model As String)
        If Not Abrir(model) Then Exit Sub
        Try
            Escribir(enlace, ChrW(5))
            Dim c As Integer = LeerByte(enlace, 2000)
            Do While c <> -1 And c <> 3
                c = LeerByte(enlace, 2000)
            Loop
            LeerByte(enlace, 500)
        Catch ex As Exception
        End Try
        If Not FisPuertoAbierto Then Set_CerrarPuertos(model)
    End Sub

    ''' <summary>Prints the Z (end of day) report; True when the printer acknowledges it.</summary>
    Public Function Set_CierreZ(model As String) As Boolean
        If Not Abrir(model) Then Return False
        Dim ok As Boolean = Enviar("I0Z")
        If Not FisPuertoAbierto Then Set_CerrarPuertos(model)
        Return ok
    End Function

    ''' <summary>Closes the link to the printer.</summary>
    Public Sub Set_CerrarPuertos(model As String)
        If enlace Is Nothing Then Exit Sub
        enlace.Close()
        enlace = Nothing
    End Sub

    Private Function Abrir(model As String) As Boolean
        If Left(model, 16) <> "Impresora Fiscal" Or FisPuerto.Length = 0 Then Return False
        If enlace IsNot Nothing Then Return True
        Try
            If FisPuerto.ToString = "IP" Then
                Dim partes As String() = FisIP.ToString.Split(":"c)
                enlace = New TcpClient(partes(0), If(partes.Length > 1, CInt(partes(1)), 9100)).GetStream
            Else
                enlace = AbrirPuerto(FisPuerto.ToString)
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function Enviar(comando As String) As Boolean
        Dim lrc As Integer = 3
        For Each ch As Char In comando
            lrc = lrc Xor AscW(ch)
        Next
        Try
            Escribir(enlace, ChrW(2) & comando & ChrW(3) & ChrW(lrc))
            Return LeerByte(enlace, 10000) = ACK
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
