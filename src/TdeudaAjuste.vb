''' <summary>
''' Adjusts the total and the paid amount of one document. SetInfoData names the two values and
''' gives their current figures; origen 6 is a supplier document (deudasupplierlist, key lyo).
''' </summary>
Public Class TdeudaAjuste
    Inherits Form

    Friend WithEvents lblvalor1, lblvalor2 As Label
    Friend WithEvents txtvalor1, txtvalor2 As TextBox
    Friend WithEvents btnGuardar As Button
    Private origen, idDoc As Integer

    Public Sub New()
        Name = "TdeudaAjuste" : FormBorderStyle = FormBorderStyle.FixedDialog : MaximizeBox = False : MinimizeBox = False
        ClientSize = New Size(330, 120)
        lblvalor1 = New Label With {.Location = New Point(12, 15), .AutoSize = True} : lblvalor2 = New Label With {.Location = New Point(12, 45), .AutoSize = True}
        txtvalor1 = New TextBox With {.Location = New Point(150, 12), .Width = 160, .TextAlign = HorizontalAlignment.Right}
        txtvalor2 = New TextBox With {.Location = New Point(150, 42), .Width = 160, .TextAlign = HorizontalAlignment.Right}
        btnGuardar = New Button With {.Text = "Guardar", .Location = New Point(220, 80), .Size = New Size(90, 28)}
        Controls.AddRange({lblvalor1, lblvalor2, txtvalor1, txtvalor2, btnGuardar})
    End Sub

    ''' <summary>The last three values the caller passes (False, False, 0) have no use here.</summary>
    Public Sub SetInfoData(origen As Integer, idDoc As Integer, titulo As String, nombre1 As String, nombre2 As String, moneda As String,
                           valor1 As Double, valor2 As Double, b1 As Boolean, b2 As Boolean, n As Integer)
        Me.origen = origen : Me.idDoc = idDoc : Text = titulo
        lblvalor1.Text = nombre1 & " " & moneda : lblvalor2.Text = nombre2 & " " & moneda
        txtvalor1.Text = My_Formati(valor1, decTot) : txtvalor2.Text = My_Formati(valor2, decTot)
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Dim v1 As String = Reemplazardecimales(txtvalor1.Text), v2 As String = Reemplazardecimales(txtvalor2.Text)
        If origen <> 6 OrElse Not IsNumeric(v1) OrElse Not IsNumeric(v2) Then Exit Sub
        If EjecutarProv("UPDATE deudasupplierlist SET ltotaldeuda=@p0, ltotalpagado=@p1 WHERE lyo=@p2", CDbl(v1), CDbl(v2), idDoc) > 0 Then Close()
    End Sub
End Class
