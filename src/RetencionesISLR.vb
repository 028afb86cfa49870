' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class RetencionesISLR
    Inherits FormaRetencion

    Public Sub New()
        MyBase.New("RetencionesISLR", "Retenciones de ISLR - Emisión")
    End Sub
End Class
