''' <summary>
''' Payment lists: payment-method captions (Pagos buttons, menus and the method label), the payment
''' categories sent to reports and digital invoices, and the customer combo texts back to their codes.
''' </summary>
Public Class Prod_listados
    ' Payment methods by index: 10 = several methods at once, 20 = none chosen yet.
    Private Shared ReadOnly MediosPago As New Dictionary(Of Integer, String) From {
        {0, "Crédito"}, {1, "Efectivo"}, {2, "Tarjeta de Débito"}, {3, "Tarjeta de Crédito"}, {4, "Transferencia"},
        {5, "Otras Monedas"}, {6, "Cheque"}, {7, "Saldo a Favor"}, {8, "Retención de IVA"}, {9, "Pago Móvil"},
        {10, "Múltiples Medios de Pago"}, {12, "Internacional"}, {20, "Sin Medio de Pago"}}
    ' Payment categories, as named on the setup screen ("Categorías de Medios de Pagos"); 10 = foreign currency.
    Private Shared ReadOnly Categorias As New Dictionary(Of Integer, String) From {
        {0, "Crédito - Por cobrar"}, {1, "Efectivo"}, {2, "Tarjetas Debito"}, {3, "Tarjetas Crédito"}, {4, "Bancos"},
        {5, "Pasarela de Pago Integrada"}, {6, "Apps"}, {7, "Criptomonedas"}, {8, "Documentos"}, {9, "Saldo a Favor"},
        {10, "Divisas"}}

    ''' <summary>Caption of payment method i; "" when unknown.</summary>
    Public Function DevMedioPagoSTR(i As Integer) As String
        Dim t As String = ""
        MediosPago.TryGetValue(i, t)
        Return t
    End Function

    ''' <summary>Index of a payment-method caption; -1 when unknown.</summary>
    Public Function DevMedioPagpINT(texto As String) As Integer
        For Each m In MediosPago
            If m.Value = texto Then Return m.Key
        Next
        Return -1
    End Function

    ''' <summary>Name of payment category i; "" when unknown.</summary>
    Public Function DevCategoriaMedioPagoSTR(i As Integer) As String
        Dim t As String = ""
        Categorias.TryGetValue(i, t)
        Return t
    End Function

    Public Function DevjuridicoINT(texto As String) As Integer
        Return EnLista(TiposJuridicos, texto)
    End Function

    Public Function DevIdentificaINT(texto As String) As Integer
        Return EnLista(TiposIdentifica, texto)
    End Function

    Public Function DevContribuyeINT(texto As String) As Integer
        Return EnLista(TiposContribuye, texto)
    End Function
End Class
