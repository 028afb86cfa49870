' Envío del documento emitido al proveedor de facturación digital configurado (UsingDigInvoice).
Partial Public Class Pagos

    ''' <summary>
    ''' Hands the document FacturarLegal just stored (modo 0/1 invoice FCT, 2 nota de entrega NTE, number numero,
    ''' rows already in ventas/docventas) to the configured provider with this form's customer and payments.
    ''' True when the platform registered it; False when it is kept as contingency.
    ''' </summary>
    Friend Function EnviarDocumentoDigital(modo As Integer, numero As String) As Boolean
        ' Amounts and details in the providers' order: cash, debit, credit card, transfer, other currency,
        ' mobile payment, (gateway), (crypto), -, international, (foreign currency).
        Dim montos() As Double = {CDbl(lblcash.Text), CDbl(lbltdebit.Text), CDbl(lbltcredit.Text), CDbl(lblotros.Text),
            CDbl(lblespecial.Text), CDbl(lblpmovil.Text), 0, 0, 0, CDbl(lblinternacional.Text), 0}
        Dim detalles() As String = {"", lbldet_tdebit.Text, lbldet_tcredit.Text, lbldet_otrnacional.Text, lbldet_especial.Text,
            lbldet_pmovil.Text, "", "", "", lbldet_internacional.Text, ""}
        Dim moneda As String = DevMonedaSTR(LaTipoMone)
        Dim tasa As Double = If(LaTipoMone = 0, 1, DevMonedaValorcambioDeCobroDBL(moneda))
        Return EnviarVentaDigital(If(modo = 2, "NTE", "FCT"), numero, txtemail.Text, txttelcaja.Text, lblpgo.Text,
            lbltipodevenTa.Text <> "Venta de Contado", montos, detalles, CDbl(lblcaligtf.Text), moneda, tasa)
    End Function

End Class
