''' <summary>
''' Value type holding four auto-implemented string properties; each unset property stays Nothing,
''' and assigning a copy copies all four.
''' </summary>
Public Structure DatosItemsLocal
    Property Codigo As String
    Property Titulo As String
    Property Depart As String
    Property RutaImagen As String
End Structure
