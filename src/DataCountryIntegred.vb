''' <summary>
''' Bundles thirteen text values and one Boolean into a single object, named for country, client,
''' tax and currency details. The constructor sets every property in one call by copying each
''' argument unchanged. Each property is read-write, so a caller can still change any value after
''' construction.
''' </summary>
Class DataCountryIntegred
    Property codigoNumPaisSTR As String
    Property nombreClienteSTR As String
    Property nombrPaisSTR As String
    Property nombreIMpuestoSTR As String
    Property monedaSimboloCortoPaisSTR As String
    Property monedaSimboloLargoPaisSTR As String
    Property nombreIdentificaPaisRifNitSTR As String
    Property codigoLargoStrPaisSTR As String
    Property codigoCortoStrPaisSTR As String
    Property tituloInviceDocSTR As String
    Property nombreBaseTaxSTR As String
    Property fechaIncorrectaFormatSTR As String
    Property montoValorFormatoIncorrectoSTR As String
    ''' <summary>
    ''' Only stored here; nothing in this class reads it.
    ''' </summary>
    Property decimalesconPunto As Boolean

    ''' <summary>
    ''' The parameter order differs from the property order: the second argument is the country name
    ''' and the third is the client name, so positional callers must not follow the property list.
    ''' </summary>
    Sub New(ByVal xcodigoPais As String, xnombrePais As String, ByVal xnombreCliente As String, ByVal xnombreImpuesto As String, ByVal xmonedaCortoSimboloSTR As String,
            ByVal xmonedaLargoSimboloPaisSTR As String, ByVal xnombreIdentificaPaisRifNitSTR As String, ByVal xcodigoLargoStrPaisSTR As String,
            ByVal xcodigoCortoStrPaisSTR As String, ByVal xtituloInviceDocSTR As String, ByVal xnombreBaseTaxSTR As String,
            ByVal xfechaIncorrectaFormatSTR As String, ByVal xmontoValorFormatoIncorrectoSTR As String, ByVal xdecimalesconPunto As Boolean)
        ' Arguments are assigned without checks, so Nothing or empty strings are stored as given.
        Me.codigoNumPaisSTR = xcodigoPais
        Me.nombrPaisSTR = xnombrePais
        Me.nombreClienteSTR = xnombreCliente
        Me.nombreIMpuestoSTR = xnombreImpuesto
        Me.monedaSimboloCortoPaisSTR = xmonedaCortoSimboloSTR
        Me.monedaSimboloLargoPaisSTR = xmonedaLargoSimboloPaisSTR
        Me.nombreIdentificaPaisRifNitSTR = xnombreIdentificaPaisRifNitSTR
        Me.codigoLargoStrPaisSTR = xcodigoLargoStrPaisSTR
        Me.codigoCortoStrPaisSTR = xcodigoCortoStrPaisSTR
        Me.tituloInviceDocSTR = xtituloInviceDocSTR
        Me.nombreBaseTaxSTR = xnombreBaseTaxSTR
        Me.fechaIncorrectaFormatSTR = xfechaIncorrectaFormatSTR
        Me.montoValorFormatoIncorrectoSTR = xmontoValorFormatoIncorrectoSTR
        Me.decimalesconPunto = xdecimalesconPunto
    End Sub

End Class
