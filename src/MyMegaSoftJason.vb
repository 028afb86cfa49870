''' <summary>
''' Acts as a plain data holder: every member is an auto-implemented String property with no logic,
''' so each one stays Nothing until assigned, and nothing checks or converts what is stored. With no
''' access modifier, the class is Friend and visible only within its assembly.
''' </summary>
Class MyMegaSoftJason


    Public Property codRespuesta As String
    Public Property mensajeRespuesta As String
    Public Property nombreVoucher As String
    Public Property numSeq As String
    Public Property numeroTarjeta As String
    Public Property cedula As String
    ''' <summary>
    ''' Amounts are kept as text exactly as assigned, so arithmetic needs an explicit parse first.
    ''' </summary>
    Public Property montoTransaccion As String
    Public Property montoAvance As String
    Public Property montoServicios As String
    Public Property montoServiciosAprobado As String
    Public Property montoDonativo As String
    Public Property tipoCuenta As String
    Public Property tipoTarjeta As String
    Public Property fechaExpiracion As String
    Public Property existeCopiaVoucher As String
    ''' <summary>
    ''' Date and time are separate strings; combining them is left to the caller.
    ''' </summary>
    Public Property fechaTransaccion As String
    Public Property horaTransaccion As String
    Public Property terminalVirtual As String
    Public Property tipoTransaccion As String
    Public Property numeroAutorizacion As String
    Public Property codigoAfiliacion As String
    Public Property tid As String
    Public Property numeroReferencia As String
    Public Property nombreAutorizador As String
    Public Property codigoAdquiriente As String
    Public Property numeroLote As String
    Public Property tipoProducto As String
    Public Property bancoEmisorCheque As String
    Public Property numeroCuenta As String
    Public Property numeroCheque As String
    Public Property tipoMonedaFiat As String
    Public Property descrMonedaFiat As String
    Public Property montoCriptomoneda As String
    Public Property tipoCriptomoneda As String
    Public Property descrCriptomoneda As String
    Public Property tipoMoneda As String
    Public Property montoDivisa As String
    Public Property descrMoneda As String
    Public Property archivoCierre As String
    ''' <summary>
    ''' Flag-like values are strings rather than Boolean, so tests must match the exact stored text.
    ''' </summary>
    Public Property flagImpresion As String
    Public Property medioPago As String
    Public Property voucherServicios As String
    ''' <summary>
    ''' List-named properties hold one string, not a collection, so readers must split or parse any
    ''' structure inside.
    ''' </summary>
    Public Property listaTransServiciosOLB As String
    Public Property numeroTarjetaEnmascarado As String
    Public Property listaSaldosPrepago As String
    Public Property saldoDisponible As String
    Public Property numSeqOrden As String
    Public Property idOrden As String
    ''' <summary>
    ''' Dollar amounts are independent strings; nothing keeps them in step with the base amounts.
    ''' </summary>
    Public Property montoTransaccionDolares As String
    Public Property montoFinanciado As String
    Public Property montoFinanciadoDolares As String
End Class
