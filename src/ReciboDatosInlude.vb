' Holds one receipt's header values as plain strings. They are filled once through the constructor
' and read back through public properties by other code. No conversion, validation or formatting
' happens here, so amounts, dates, times and the exchange rate keep exactly the text the caller
' passed in.
Imports MySql.Data.MySqlClient

Class ReciboDatosInlude

    Public Property reciboNro As String
    Public Property concepto As String
    Public Property nombre As String
    Public Property rifCedula As String
    Public Property id As String
    Public Property fechaEmite As String
    Public Property fechaInicio As String
    Public Property horaEmite As String
    Public Property numeroDocumento As String
    Public Property estationNombre As String
    Public Property usuarioNombre As String
    ''' <summary>
    ''' These three totals are stored independently and none is computed from the others, so callers
    ''' must keep them consistent.
    ''' </summary>
    Public Property totalDeudaInicial As String
    Public Property totalPagosPrevios As String
    Public Property totalDeuda As String
    Public Property tasaCambioMoneda As String
    ''' <summary>
    ''' Set from the constructor parameter nMoneda, the only parameter whose name does not match its
    ''' property.
    ''' </summary>
    Public Property monedaDoc As String
    Public Property totalRecibo As String
    Public Property ambitoDocumentos As String
    Public Property nodefinidoaun As String
    ''' <summary>
    ''' Kept as one string; this class never splits or reads its contents.
    ''' </summary>
    Public Property listadoPagosCodif As String

    ''' <summary>
    ''' All twenty parameters are positional Strings, so swapping two arguments still compiles and
    ''' silently misplaces data. Call sites must follow this exact order. The properties stay
    ''' writable after construction.
    ''' </summary>
    Public Sub New(ByVal nreciboNro As String,
                   ByVal nconcepto As String,
                   ByVal nnombre As String,
                   ByVal nrifCedula As String,
                   ByVal nid As String,
                   ByVal nfechaEmite As String,
                   ByVal nfechaInicio As String,
                   ByVal nhoraEmite As String,
                   ByVal nnumeroDocumento As String,
                   ByVal nestationNombre As String,
                   ByVal nusuarioNombre As String,
                   ByVal ntotalDeudaInicial As String,
                   ByVal ntotalPagosPrevios As String,
                   ByVal ntotalDeuda As String,
                   ByVal ntasaCambioMoneda As String,
                   ByVal nMoneda As String,
                   ByVal ntotalRecibo As String,
                   ByVal nambitoDocumentos As String,
                   ByVal nnodefinidoaun As String,
                   ByVal nlistadoPagosCodif As String)
        ' Each argument is assigned unchanged, so an argument passed as Nothing leaves its
        ' property Nothing.
        reciboNro = nreciboNro
        concepto = nconcepto
        nombre = nnombre
        rifCedula = nrifCedula
        id = nid
        fechaEmite = nfechaEmite
        fechaInicio = nfechaInicio
        horaEmite = nhoraEmite
        numeroDocumento = nnumeroDocumento
        estationNombre = nestationNombre
        usuarioNombre = nusuarioNombre
        totalDeudaInicial = ntotalDeudaInicial
        totalPagosPrevios = ntotalPagosPrevios
        totalDeuda = ntotalDeuda
        tasaCambioMoneda = ntasaCambioMoneda
        monedaDoc = nMoneda
        totalRecibo = ntotalRecibo
        ambitoDocumentos = nambitoDocumentos
        nodefinidoaun = nnodefinidoaun
        listadoPagosCodif = nlistadoPagosCodif
    End Sub
End Class
