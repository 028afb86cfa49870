Imports System.IO
Imports System.Net.Sockets
Imports System.Text
''' <summary>
''' Driver of the label scales (PLU and hot keys). The network model talks over TCP (port Puerto) in
''' plain UTF-8 lines: the order line, its data lines and "FIN"; the scale answers "OK" and its data
''' lines, then closes. PLU line: code, name, price in scale units, unit (KG/UNI), department id
''' (tab-separated). Hot-key line: key number, code. The file model gets the same PLU lines in a file.
''' </summary>
Public Class Balanzas_all
    Public Const Puerto As Integer = 3001
    Public Const ModeloRed As String = "Etiquetadora TCP/IP"
    Public Const ModeloArchivo As String = "Archivo de PLU"

    ''' <summary>Folder of the PLU files (exported list and lists read from a scale) and of BalStreCon's lists.</summary>
    Public Shared Function RutaPlu() As String
        Return RutaMain.ToString & Empfolder & "Servicios/"
    End Function

    Public Sub New()
        Directory.CreateDirectory(RutaPlu())
    End Sub

    Public Sub Balanzas_listadas(cmb As ComboBox)
        cmb.Items.Clear()
        cmb.Items.AddRange({"Ninguna", ModeloRed, ModeloArchivo})
    End Sub

    Public Function NmensajedeFunciones(modelo As String) As String
        If modelo = ModeloRed Then Return "Envía y lee PLU y accesos directos por red (TCP, puerto " & Puerto & "). Requiere la dirección IP de la balanza."
        If modelo = ModeloArchivo Then Return "Genera el archivo " & RutaPlu() & "PLU.txt para subirlo con el programa de la balanza. No usa IP ni accesos directos."
        Return "Seleccione el modelo de balanza"
    End Function

    ''' <summary>True for the models that are reached at an IP address.</summary>
    Public Function CheckValidarCheckOptions(modelo As String) As Boolean
        Return modelo = ModeloRed
    End Function

    Public Function VerificarConection(modelo As String, ip As String) As Boolean
        Return Pedir(modelo, ip, "PING", {}) IsNot Nothing
    End Function

    ''' <summary>Sends the PLU list (1 when the scale took it). The file model writes the PLU file instead.</summary>
    Public Function EnviarListadosPlu(modelo As String, ip As String, grid As DataGridView, ubicacion As String, dec As Integer, optB As Integer) As Integer
        If Not CheckValidarCheckOptions(modelo) Then Return If(ExportarListadosPlu(modelo, grid, dec), 1, 0)
        Return If(Pedir(modelo, ip, "PLU" & vbTab & ubicacion, LineasPlu(grid, dec)) Is Nothing, 0, 1)
    End Function

    ''' <summary>Writes the scale's PLU list to RutaPlu()\PLU_ip.txt; the number of PLUs read (0 none).</summary>
    Public Function RecibirFromPlu(modelo As String, ip As String) As Integer
        Dim r = Pedir(modelo, ip, "LEERPLU", {})
        If r Is Nothing Then Return 0
        File.WriteAllLines(RutaPlu() & "PLU_" & ip & ".txt", r)
        Return r.Count
    End Function

    ''' <summary>Sends the hot keys: row n of the grid is key n.</summary>
    Public Function PredefinirHotKeys(modelo As String, ip As String, grid As DataGridView) As Integer
        Dim teclas As New List(Of String)
        For i = 0 To grid.Rows.Count - 1 : teclas.Add(i + 1 & vbTab & grid.Item(0, i).Value) : Next
        Return If(Pedir(modelo, ip, "TECLAS", teclas) Is Nothing, 0, 1)
    End Function

    ''' <summary>Fills the grid with the codes of the scale's hot keys (names are left to the caller); their number.</summary>
    Public Function RecibirLoadHotKeys(modelo As String, ip As String, grid As DataGridView) As Integer
        Dim r = Pedir(modelo, ip, "LEERTECLAS", {})
        If r Is Nothing Then Return 0
        grid.Rows.Clear()
        For Each l In r : grid.Rows.Add(l.Split(vbTab)(1), "") : Next
        Return r.Count
    End Function

    Public Function ExportarListadosPlu(modelo As String, grid As DataGridView, dec As Integer) As Boolean
        Try
            File.WriteAllLines(RutaPlu() & "PLU.txt", LineasPlu(grid, dec))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Price in scale units by the decimals code of the scale list: 0 two decimals, 1 none, 2 one (12.345 -> "1235", "12", "123").</summary>
    Public Shared Function PrecioBalanza(precio As Double, dec As Integer) As String
        Dim factor As Double = If(dec = 1, 1, If(dec = 2, 10, 100))
        Return Math.Round(precio * factor, MidpointRounding.AwayFromZero).ToString("0")
    End Function

    ''' <summary>PLU lines of the list grid (Código, Producto, Departamento, ID Dep, Precio, "", Tipo, ...).</summary>
    Private Function LineasPlu(grid As DataGridView, dec As Integer) As List(Of String)
        Dim lineas As New List(Of String)
        For i = 0 To grid.Rows.Count - 1
            lineas.Add(grid.Item(0, i).Value & vbTab & grid.Item(1, i).Value & vbTab & PrecioBalanza(CDbl(grid.Item(4, i).Value), dec) & vbTab & grid.Item(6, i).Value & vbTab & grid.Item(3, i).Value)
        Next
        Return lineas
    End Function

    ''' <summary>One order to a network scale: its answer lines after "OK", or Nothing (other model, no connection, refused).</summary>
    Private Function Pedir(modelo As String, ip As String, orden As String, datos As IEnumerable(Of String)) As List(Of String)
        If Not CheckValidarCheckOptions(modelo) Then Return Nothing
        Try
            Using cliente As New TcpClient
                If Not cliente.ConnectAsync(ip, Puerto).Wait(3000) Then Return Nothing
                cliente.ReceiveTimeout = 10000
                Dim utf8 As New UTF8Encoding(False)
                Dim w As New StreamWriter(cliente.GetStream, utf8)
                w.Write(orden & vbLf & String.Concat(datos.Select(Function(l) l & vbLf)) & "FIN" & vbLf) : w.Flush()
                Dim r = New StreamReader(cliente.GetStream, utf8).ReadToEnd.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).ToList
                If r.Count = 0 OrElse r(0) <> "OK" Then Return Nothing
                r.RemoveAt(0)
                Return r
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class
