' The dialogs Pagos opens to take a payment or adjust the bill. Each writes its result back into Pagos'
' labels: the method's amount in the local currency, its parts in Monex1/Monex2, its detail (bank) and,
' in the amount label's Tag, its reference.

''' <summary>
''' A payment in one or more currencies (0 Mone, 1 Monex1, 2 Monex2) with bank and reference. Accepting
''' writes the local total into the method's label, each part into its currency label and the detail and
''' reference; cancelling an exact payment removes it.
''' </summary>
Public Class MedioDePago
    Inherits Form

    Private ReadOnly Campos As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .AutoSize = True}
    Private WithEvents BtnAceptar As New Button With {.Text = "Aceptar", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
    Private ReadOnly Importes(2) As NumericUpDown
    Private ReadOnly Iniciales(2) As Decimal
    Private TxtDetalle, TxtReferencia As TextBox
    Private Total As Label, Partes() As Label, Detalle As Label
    Private Exacto As Boolean, TotalDebido As Double

    Public Sub New()
        ClientSize = New Size(380, 220)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        AcceptButton = BtnAceptar
        Controls.AddRange({Campos, BtnAceptar})
    End Sub

    ''' <summary>Exchange rate of currency k when collecting (1 for the local one).</summary>
    Friend Shared Function Tasa(k As Integer) As Double
        If k = 0 Then Return 1
        Return DevMonedaValorcambioDeCobroDBL(If(k = 1, Monex1, Monex2).ToString)
    End Function

    ''' <summary>
    ''' Shows the amount fields of the currencies offered (monedas), prefilled with the whole amount due in
    ''' the first one when exacto, otherwise with the method's current parts plus what is still missing.
    ''' partes(k) is the label of the part in currency k (Nothing: not kept apart); detalle may be Nothing.
    ''' </summary>
    Protected Sub Preparar(titulo As String, etiquetaTotal As Label, partes() As Label, etiquetaDetalle As Label, monedas() As Boolean,
                           esExacto As Boolean, debido As Double, pagado As Double, Optional refTitulo As String = "Referencia")
        Text = titulo : Total = etiquetaTotal : Me.Partes = partes : Detalle = etiquetaDetalle : Exacto = esExacto : TotalDebido = debido
        ' Mono keeps the last Aceptar's result when the dialog is closed by its close box.
        DialogResult = DialogResult.None
        Campos.Controls.Clear()
        Dim actual(2) As Double
        For k As Integer = 1 To 2
            If partes(k) IsNot Nothing Then actual(k) = CDbl(partes(k).Text)
        Next
        actual(0) = If(partes(0) IsNot Nothing, CDbl(partes(0).Text), CDbl(etiquetaTotal.Text) - actual(1) * Tasa(1) - actual(2) * Tasa(2))
        Dim falta As Double = Math.Max(debido - pagado, 0)
        Dim primera As Boolean = True
        For k As Integer = 0 To 2
            Importes(k) = Nothing
            If Not monedas(k) Then Continue For
            Dim v As Double = If(esExacto, 0, actual(k))
            If primera And Tasa(k) > 0 Then v += If(esExacto, debido, falta) / Tasa(k) : primera = False
            Importes(k) = New NumericUpDown With {.DecimalPlaces = decTot, .Maximum = 1000000000000, .Width = 150, .Value = CDec(My_Formati(Math.Max(v, 0), decTot))}
            Iniciales(k) = Importes(k).Value
            Campos.Controls.Add(New Label With {.Text = "Monto " & DevMonedaSTR(k), .AutoSize = True})
            Campos.Controls.Add(Importes(k))
        Next
        TxtDetalle = Nothing
        If etiquetaDetalle IsNot Nothing Then
            TxtDetalle = New TextBox With {.Width = 200, .Text = etiquetaDetalle.Text}
            Campos.Controls.Add(New Label With {.Text = "Banco / Detalle", .AutoSize = True}) : Campos.Controls.Add(TxtDetalle)
        End If
        TxtReferencia = New TextBox With {.Width = 200, .Text = CStr(etiquetaTotal.Tag)}
        Campos.Controls.Add(New Label With {.Text = refTitulo, .AutoSize = True}) : Campos.Controls.Add(TxtReferencia)
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        Dim local As Double = 0, sinCambios As Boolean = True
        For k As Integer = 0 To 2
            Dim m As Double = If(Importes(k) Is Nothing, 0, CDbl(Importes(k).Value))
            If Importes(k) IsNot Nothing AndAlso Importes(k).Value <> Iniciales(k) Then sinCambios = False
            If Partes(k) IsNot Nothing Then Partes(k).Text = My_Formati(m, decTot, 1)
            local += My_Formati(m * Tasa(k), decTot)
        Next
        ' An exact payment taken as offered covers the amount due to the cent, whatever the rounding of the rate.
        If Exacto And sinCambios Then local = TotalDebido
        Total.Text = My_Formati(local, decTot, 1)
        If Detalle IsNot Nothing Then Detalle.Text = TxtDetalle.Text
        Total.Tag = TxtReferencia.Text
    End Sub

    Private Sub MedioDePago_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If DialogResult <> DialogResult.OK And Exacto Then
            Total.Text = My_Formati(0, decTot, 1)
            For Each p As Label In Partes
                If p IsNot Nothing Then p.Text = My_Formati(0, decTot, 1)
            Next
        End If
    End Sub
End Class

''' <summary>Debit (tipo 0) or credit (1) card, in the local currency or Monex1.</summary>
Public Class Tpay_CardsAll
    Inherits MedioDePago
    Friend Sub SerieAccionesLocales(tipo As Integer, n As Integer, exacto As Integer, total As Double, pagado As Double, detalle As String, n2 As Integer, vpos As Byte, tasa As Double)
        With Pagos
            If tipo = 0 Then
                Preparar("Tarjeta de Débito", .lbltdebit, { .lbltdebit0, .lbltdebit1, .lbltdebit2}, .lbldet_tdebit, {True, True, False}, exacto = 1, total, pagado)
            Else
                Preparar("Tarjeta de Crédito", .lbltcredit, { .lbltcredit0, .lbltcredit1, .lbltcredit2}, .lbldet_tcredit, {True, True, False}, exacto = 1, total, pagado)
            End If
        End With
    End Sub
End Class

''' <summary>Mobile payment, in the local currency or Monex1.</summary>
Public Class Tpay_pmovil
    Inherits MedioDePago
    Friend Sub SerieAccionesLocales(n As Integer, exacto As Integer, total As Double, pagado As Double, detalle As String, n2 As Integer, vpos As Byte, tasa As Double)
        With Pagos
            Preparar("Pago Móvil", .lblpmovil, { .lblpm0, .lblpm1, .lblpm2}, .lbldet_pmovil, {True, True, False}, exacto = 1, total, pagado)
        End With
    End Sub
End Class

''' <summary>Cheque: bank and cheque number.</summary>
Public Class tpay_cheque
    Inherits MedioDePago
    Friend Sub SerieAccionesLocales(n As Integer, exacto As Integer, total As Double, pagado As Double, detalle As String)
        Preparar("Cheque", Pagos.lblcheque, {Nothing, Nothing, Nothing}, Pagos.lbldet_cheques, {True, False, False}, exacto = 1, total, pagado, "Nro. Cheque")
    End Sub
End Class

''' <summary>National transfer or deposit (nacional 0: local currency or Monex1) or international transfer (1: Monex1).</summary>
Public Class tpay_others
    Inherits MedioDePago
    Friend Sub SerieAcciLocalDepTrans(quien As String, nacional As Integer, exacto As Integer, total As Double, pagado As Double, actual As Double,
                                      detalle As String, s As String, vpos As Byte, tasa As Double)
        With Pagos
            If nacional = 0 Then
                Preparar("Transferencia / Depósito", .lblotros, {Nothing, .lblotro1, .lblotro2}, .lbldet_otrnacional, {True, True, False}, exacto = 1, total, pagado)
            Else
                Preparar("Transferencia Internacional", .lblinternacional, {Nothing, Nothing, Nothing}, .lbldet_internacional, {False, True, False}, exacto = 1, total, pagado)
            End If
        End With
    End Sub
End Class

''' <summary>Cash in the foreign currencies Monex1 and Monex2.</summary>
Public Class tpay_moneydif
    Inherits MedioDePago
    Friend Sub SerieAcciLocalDepTrans(n As Integer, exacto As Integer, total As Double, pagado As Double, detalle As String, n2 As Integer)
        With Pagos
            Preparar("Otras Monedas", .lblespecial, {Nothing, .lblespecial1, .lblespecial2}, .lbldet_especial, {False, True, True}, exacto = 1, total, pagado)
        End With
    End Sub
End Class

''' <summary>
''' One amount: cash (code 0), VAT withholding with its voucher number (9) or a cash advance given to the
''' customer (5), which is added to the amount due.
''' </summary>
Public Class checkpaid
    Inherits Form
    Private ReadOnly Importe As New NumericUpDown With {.Location = New Point(150, 15), .Width = 150, .Maximum = 1000000000000}
    Private ReadOnly TxtReferencia As New TextBox With {.Location = New Point(150, 45), .Width = 150}
    Private ReadOnly lblImporte As New Label With {.Location = New Point(12, 18), .AutoSize = True}
    Private ReadOnly lblReferencia As New Label With {.Location = New Point(12, 48), .AutoSize = True, .Text = "Nro. Comprobante"}
    Private WithEvents BtnAceptar As New Button With {.Text = "Aceptar", .Location = New Point(225, 80), .DialogResult = DialogResult.OK}
    Private Codigo As Integer

    Public Sub New()
        ClientSize = New Size(320, 115)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        AcceptButton = BtnAceptar
        Controls.AddRange({lblImporte, Importe, lblReferencia, TxtReferencia, BtnAceptar})
    End Sub

    ''' <summary>An amount of 0 is offered as what is still missing.</summary>
    Friend Sub GetInfoPaid(code As Integer, n As Integer, b As Boolean, tag As String, monto As Double, titulo As String, n2 As Integer)
        Codigo = code
        Text = titulo
        lblImporte.Text = "Monto " & Mone.ToString
        Importe.DecimalPlaces = decTot
        If monto = 0 And code <> 5 Then monto = Math.Max(CDbl(Pagos.lblfinal.Text) - CDbl(Pagos.lblpagado.Text), 0)
        Importe.Value = CDec(monto)
        TxtReferencia.Text = tag
        lblReferencia.Visible = code = 9 : TxtReferencia.Visible = code = 9
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        Dim monto As String = My_Formati(Importe.Value, decTot, 1)
        Select Case Codigo
            Case 0 : Pagos.lblcash.Text = monto
            Case 9 : Pagos.lblreteniva.Text = monto : Pagos.lblreteniva.Tag = TxtReferencia.Text
            Case 5
                Pagos.lblavanceef.Text = monto
                ventas.lblretiroefec.Text = monto
                Pagos.ClearPagos() : Pagos.ClearParametros() : Pagos.SumaPagos()
        End Select
    End Sub
End Class

''' <summary>The customer's credit balances to use: A (local), B (Monex1), C (Monex2), each up to what is available.</summary>
Public Class SaldoaFavAll
    Inherits Form
    Private ReadOnly Saldos() As NumericUpDown = {Nuevo(0), Nuevo(1), Nuevo(2)}
    Private ReadOnly Disponibles() As Label = {Rotulo(0), Rotulo(1), Rotulo(2)}
    Private WithEvents BtnAceptar As New Button With {.Text = "Aceptar", .Location = New Point(225, 105), .DialogResult = DialogResult.OK}

    Public Sub New()
        ClientSize = New Size(320, 140)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        AcceptButton = BtnAceptar
        Controls.AddRange(Saldos)
        Controls.AddRange(Disponibles)
        Controls.Add(BtnAceptar)
    End Sub

    Private Shared Function Nuevo(k As Integer) As NumericUpDown
        Return New NumericUpDown With {.Location = New Point(150, 10 + k * 30), .Width = 150}
    End Function

    Private Shared Function Rotulo(k As Integer) As Label
        Return New Label With {.Location = New Point(12, 13 + k * 30), .AutoSize = True}
    End Function

    Friend Sub GetInfoPaid(code As Integer, n As Integer, b As Boolean, tag As String, saldoA As Double, saldoB As Double, saldoC As Double, titulo As String)
        Text = titulo
        Dim disponibles() As Double = {saldoA, saldoB, saldoC}
        For k As Integer = 0 To 2
            Me.Disponibles(k).Text = DevMonedaSTR(k) & " (" & My_Formati(disponibles(k), decTot, 1) & ")"
            Saldos(k).DecimalPlaces = decTot
            Saldos(k).Maximum = CDec(Math.Max(disponibles(k), 0))
            Saldos(k).Value = 0
        Next
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        Pagos.lblafav1.Text = My_Formati(Saldos(0).Value, decTot, 1)
        Pagos.lblafav2.Text = My_Formati(Saldos(1).Value, decTot, 1)
        Pagos.lblafav3.Text = My_Formati(Saldos(2).Value, decTot, 1)
        Pagos.SumaSaldosafav()
    End Sub
End Class

''' <summary>
''' Service charge ("Servicio") or discount ("Descuentos") as a percentage of lblbasecalculo, typed as the
''' percentage or as the amount. Accepting sets it on the sale (a discount up to Max_des %) and reloads Pagos.
''' </summary>
Public Class FrmDesc
    Inherits Form
    Friend lblbasecalculo As New Label With {.Location = New Point(150, 12), .AutoSize = True}
    Friend WithEvents Txtporcent As New TextBox With {.Location = New Point(150, 40), .Width = 120}
    Friend WithEvents txtbsespecific As New TextBox With {.Location = New Point(150, 70), .Width = 120}
    Private WithEvents BtnAceptar As New Button With {.Text = "Aceptar", .Location = New Point(195, 105)}

    Public Sub New()
        ClientSize = New Size(290, 140)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        AcceptButton = BtnAceptar
        Controls.AddRange({New Label With {.Text = "Base", .Location = New Point(12, 12), .AutoSize = True}, lblbasecalculo,
            New Label With {.Text = "Porcentaje %", .Location = New Point(12, 43), .AutoSize = True}, Txtporcent,
            New Label With {.Text = "Monto", .Location = New Point(12, 73), .AutoSize = True}, txtbsespecific, BtnAceptar})
    End Sub

    Private Sub Txtporcent_TextChanged(sender As Object, e As EventArgs) Handles Txtporcent.TextChanged
        If Txtporcent.Focused And IsNumeric(Txtporcent.Text) And IsNumeric(lblbasecalculo.Text) Then
            txtbsespecific.Text = My_Formati(CDbl(lblbasecalculo.Text) * CDbl(Txtporcent.Text) / 100, decTot, 1)
        End If
    End Sub

    Private Sub txtbsespecific_TextChanged(sender As Object, e As EventArgs) Handles txtbsespecific.TextChanged
        If txtbsespecific.Focused And IsNumeric(txtbsespecific.Text) And IsNumeric(lblbasecalculo.Text) AndAlso CDbl(lblbasecalculo.Text) <> 0 Then
            Txtporcent.Text = Format(CDbl(txtbsespecific.Text) * 100 / CDbl(lblbasecalculo.Text), "0.00")
        End If
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        Dim p As Double = If(IsNumeric(Txtporcent.Text), CDbl(Txtporcent.Text), 0)
        If p < 0 Or p > 100 Or (Text = "Descuentos" And p > Max_des) Then
            MsgBox("¡El porcentaje debe estar entre 0 y " & If(Text = "Descuentos", Max_des, 100) & "!", MsgBoxStyle.Exclamation, Text) : Exit Sub
        End If
        If Text = "Descuentos" Then ventas.Lblprd.Text = p Else ventas.lblporser.Text = p
        ventas.AutosumaFac()
        Pagos.IClonInf()
        Pagos.ClearPagos() : Pagos.ClearParametros() : Pagos.SumaPagos()
        Close()
    End Sub

    Private Sub FrmDesc_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Txtporcent.Text = "" : txtbsespecific.Text = ""
    End Sub
End Class

''' <summary>Extra customer data for the digital invoice (Colombia), edited as text and kept in Pagos.lblextradatos.</summary>
Public Class completardatos
    Inherits Form
    Friend lblaq As New Label With {.Visible = False}
    Private ReadOnly TxtDatos As New TextBox With {.Multiline = True, .Dock = DockStyle.Fill}
    Private WithEvents BtnAceptar As New Button With {.Text = "Aceptar", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}

    Public Sub New()
        ClientSize = New Size(360, 180)
        StartPosition = FormStartPosition.CenterParent
        Controls.AddRange({TxtDatos, BtnAceptar, lblaq})
    End Sub

    Private Sub completardatos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        TxtDatos.Text = lblaq.Text
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        Pagos.lblextradatos.Text = TxtDatos.Text.Replace("|", " ")
    End Sub
End Class
