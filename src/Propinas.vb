''' <summary>
''' Tip entry of a cash sale: tip A in the local currency and tip B in the first foreign currency.
''' "Aceptar" writes them back into the opener's LblPropinaA/LblPropinaB, and their sum in the local
''' currency (B at the collection rate of Monex1) into LblpropinaMain.
''' </summary>
Public Class Propinas
    Inherits Form

    Private ReadOnly lbltitulo As New Label With {.Location = New Point(12, 10), .AutoSize = True}
    Private ReadOnly TxtA As New NumericUpDown With {.Location = New Point(160, 40), .Width = 120, .Maximum = 1000000000}
    Private ReadOnly TxtB As New NumericUpDown With {.Location = New Point(160, 70), .Width = 120, .Maximum = 1000000000}
    Private ReadOnly lblA As New Label With {.Location = New Point(12, 43), .AutoSize = True}
    Private ReadOnly lblB As New Label With {.Location = New Point(12, 73), .AutoSize = True}
    Private WithEvents BtnAceptar As New Button With {.Text = "Aceptar", .Location = New Point(124, 110), .DialogResult = DialogResult.OK}
    Private ReadOnly BtnCancelar As New Button With {.Text = "Cancelar", .Location = New Point(205, 110), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "Propinas"
        ClientSize = New Size(300, 145)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        AcceptButton = BtnAceptar
        CancelButton = BtnCancelar
        Controls.AddRange({lbltitulo, lblA, TxtA, lblB, TxtB, BtnAceptar, BtnCancelar})
    End Sub

    ''' <summary>Shows the caption and the current tips A and B.</summary>
    Public Sub PreparaEntorno(titulo As String, propinaA As Double, propinaB As Double)
        lbltitulo.Text = titulo
        lblA.Text = "Propina " & Mone.ToString
        lblB.Text = "Propina " & Monex1.ToString
        TxtA.DecimalPlaces = decTot : TxtB.DecimalPlaces = decTot
        TxtA.Value = CDec(propinaA) : TxtB.Value = CDec(propinaB)
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        If Destino() Is Nothing Then Exit Sub
        Dim a As Double = TxtA.Value, b As Double = TxtB.Value
        Escribir("LblPropinaA", My_Formati(a, decTot, 1))
        Escribir("LblPropinaB", My_Formati(b, decTot, 1))
        Escribir("LblpropinaMain", My_Formati(a + b * DevMonedaValorcambioDeCobroDBL(Monex1.ToString), decTot, 1))
    End Sub

    ' Pagos opens it with ShowDialog() and no owner: then the tips go to the open Pagos form.
    Private Function Destino() As Form
        Return If(Owner, Application.OpenForms("Pagos"))
    End Function

    Private Sub Escribir(nombre As String, texto As String)
        For Each c As Control In Destino().Controls.Find(nombre, True)
            c.Text = texto
        Next
    End Sub
End Class
