' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class RetencionesIVA
    Inherits FormaRetencion

    Public Sub New()
        MyBase.New("RetencionesIVA", "Retenciones de IVA - Emisión")
    End Sub
End Class
