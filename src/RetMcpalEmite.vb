' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class RetMcpalEmite
    Inherits FormaRetencion

    Public Sub New()
        MyBase.New("RetMcpalEmite", "Retenciones Municipales - Emisión")
    End Sub
End Class
