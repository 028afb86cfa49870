' Windows Forms form that builds its controls when constructed, holds its own Prod_listados
' instance, and releases its designer component container on disposal.
Partial Public Class proveedor
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Private esther As New Prod_listados

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on explicit disposal, and only when the container
        ' exists.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
