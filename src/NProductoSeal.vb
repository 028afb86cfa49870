''' <summary>
''' Holds one product record: a code, a description, a Double total, cost and sale prices as
''' Decimal, two integer department fields and three text fields.
''' </summary>
Public Class NProductoSeal
    Public Property NCodigo As String
    Public Property NDescripcion As String
    Public Property NTotalSalidas As Double
    Public Property NPreciocosto As Decimal
    Public Property NPrecioVenta As Decimal
    Public Property NDepartament As Integer
    Public Property NsubDepartament As Integer
    Public Property NmarcaoClasif As String
    Public Property Nmedida As String
    Public Property NtipoProducto As String
End Class
