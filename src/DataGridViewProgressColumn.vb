''' <summary>
''' Progress-bar grid column of the larger program. RventasNew.CargarDocumentos.vb only imports this type
''' (`Imports Restaurant.DataGridViewProgressColumn`) and uses none of its members, so it holds none.
''' </summary>
Public Class DataGridViewProgressColumn
    Inherits DataGridViewColumn
End Class
