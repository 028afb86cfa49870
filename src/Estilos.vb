''' <summary>
''' Grid style helpers of the larger program. RventasNew.CargarDocumentos.vb only imports this type
''' (`Imports Restaurant.Estilos`) and calls none of its members, so it holds none.
''' </summary>
Public Class Estilos
End Class
