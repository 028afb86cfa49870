''' <summary>
''' Expenses (purchases of services or goods that do not enter stock): records the supplier's
''' document in lista_gastos and as a payable document (lidtipodeuda 2) in deudasupplierlist.
''' Opened with Tag = gref it shows that expense instead.
''' </summary>
Public Class Gastos
    Inherits DocumentoProveedor

    Public Sub New()
        MyBase.New("Gastos", "Compras / Gastos que no afectan el inventario", 2, "lista_gastos", "g", {"ref", "fecha", "numerof", "ncontrol", "fechavence", "idprov"})
    End Sub
End Class
