' Screen of the larger program that this program only opens; it has only the members its callers use.
Public Class Cuenta
    Inherits Form

    Friend WithEvents LblCriterioFinal As Label

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Name = "Cuenta"
        Text = "Cuentas"
        ClientSize = New Size(640, 420)
        LblCriterioFinal = New Label With {.Location = New Point(12, 12), .AutoSize = True}
        Controls.Add(LblCriterioFinal)
    End Sub

    ''' <summary>tipo 0 = clientes por cobrar, 1 = clientes por pagar, 2 = proveedores por pagar;
    ''' the criterion (text and id) is shown in LblCriterioFinal. The last two values have no use here.</summary>
    Friend Sub PreparaEntornodeCuentas(tipo As Integer, idCriterio As Integer, criterio As String, op1 As Integer, op2 As Integer)
        Text = {"Cuentas por cobrar a clientes", "Cuentas por pagar a clientes", "Cuentas por pagar a proveedores"}(tipo)
        LblCriterioFinal.Text = criterio
        LblCriterioFinal.Tag = idCriterio
    End Sub
End Class
