' Event handlers and helpers of the Pagos payment form. They lock the screen while printing, find
' or create the buyer's client record and add the sale to its purchase totals, and route keyboard,
' menu and button input to the payment, discount, service, tip and credit-term actions.
' RellenarBotonesText labels the menu entries mnumedio1–11, CargarProfilePagos shows or hides
' them, and ClickEnBotton maps each one to the payment button with the same label. Every payment
' button ends in InformarPago with its own method code. lbltipodevenTa holds the sale mode ("Venta
' de Contado" or "Venta a Credito"); the tab Enter handlers set it and several actions check it
' first.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Threading.Thread
Imports Microsoft.VisualBasic
Imports PrtFiscal_DevPrSeInst

Partial Public Class Pagos
    Inherits Form

    ''' <summary>
    ''' Sends the order's comanda through ventas.EstructuraComanda. For "Mesa" and "Barra" sales it
    ''' does so only when ComandasSoloAlfacturar is set; every other sale type always sends it.
    ''' </summary>
    Private Sub ProcesarComandasalfacturar()
        Dim EsOtroTipo As Boolean = False
        Dim EsMesaoBarra As Boolean = False
        ' Exactly one of the two flags ends up True. EsMesaoBarra is passed on, and EsOtroTipo
        ' forces the send.
        If ventas.lbltipo.Text = "Mesa" Or ventas.lbltipo.Text = "Barra" Then EsMesaoBarra = True Else EsOtroTipo = True
        If ComandasSoloAlfacturar Or EsOtroTipo Then
            ' Val returns 0 for a non-numeric order label, so a blank LblPedidoNro passes order
            ' number 0.
            ventas.EstructuraComanda(EsMesaoBarra, CInt(Val(LblPedidoNro.Text)))
            ' Blocks the calling thread for one second after the comanda is built, so the caller
            ' resumes only after that pause.
            Sleep(1000)
        End If
    End Sub

    ''' <summary>
    ''' Passing True docks the Plock overlay over the whole form and disables the menu, the payment
    ''' tabs and Panel1. Passing False undocks the overlay and enables them again; the overlay text
    ''' is left as it was.
    ''' </summary>
    Private Sub BloquearPantalla(truep As Boolean)
        If truep Then
            lbllinka.Text = "Espere mientras se Imprime la Factura"
            Plock.Dock = DockStyle.Fill
            MenuStrip1.Enabled = False
            tabformasp.Enabled = False
            Panel1.Enabled = False
        Else
            Plock.Dock = DockStyle.None
            MenuStrip1.Enabled = True
            tabformasp.Enabled = True
            Panel1.Enabled = True
        End If
        Plock.Visible = truep
        ' Refresh repaints at once, so the overlay shows even if the caller then keeps the UI
        ' thread busy printing.
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Returns True only when a client exists or was just created and the purchase-total UPDATE
    ''' reports success. Empty input, a failed creation or a failed update all return False.
    ''' </summary>
    Public Function BuscaroCrearCustomer(bfind As String) As Boolean
        If bfind = "" Then
            Return False
        Else
            ' Normalises the tax id by trimming and removing dots and dashes. For example,
            ' "J-123.456-7" becomes "J1234567", and both the lookup and the later UPDATE use that
            ' form.
            bfind = Replace(Trim(bfind), ".", "")
            bfind = Replace(bfind, "-", "")
            Dim ClienteListo As Boolean = False
            Dim DatosCliente As String = ObtenerDatosdeClientes(bfind, 1)
            Dim Actualizado As Boolean
            ' An empty lookup result means no client has this id, so one is created from the
            ' cash-desk fields and the three combo choices, converted to codes through Esther.
            If DatosCliente = "" Then
                If CrearClienteNuevo(0, bfind, Trim(txtnombrecaja.Text.ToUpper), txtdircaja.Text, "", "", txttelcaja.Text, txtemail.Text, "", 1, 0, "", 0, 0, 0, 0, "", "", "", "", "", 0, CStr(0), 0, 0, 0, 0, 0, 0, 0, 0, "", "", "", Esther.DevContribuyeINT(cmbcontribuye.Text), Esther.DevIdentificaINT(cmbidentifica.Text), Esther.DevjuridicoINT(cmbjuridica.Text), lblextradatos.Text, "") Then
                    ' Reads the new record back and takes its first pipe-separated field as the
                    ' id. If the read-back is empty, Split yields one empty field, Val gives 0 and
                    ' the client is not treated as ready.
                    Dim Campos() As String = Split(ObtenerDatosdeClientes(bfind, 1), "|")
                    LblIdCl.Text = CStr(Val(Campos(0)))
                    If CDbl(LblIdCl.Text) > 0 Then ClienteListo = True
                End If
            Else
                ' For an existing client LblIdCl is not touched here; only the purchase totals are
                ' updated below.
                ClienteListo = True
            End If
            Actualizado = False
            ' Backslashes and single quotes are doubled before the id is placed inside the SQL
            ' literal.
            Dim RifSql As String = Replace(Replace(bfind, "\", "\\"), "'", "''")
            ' Adds lblfinal to the accumulated purchases, and stores the cash-desk date and this
            ' sale's amount as the last purchase. The row match strips dashes from the stored crif
            ' so it can be compared with the dash-free id.
            If ClienteListo Then If Module1.CrearVarios("Update clientes Set ccompras=ccompras + " & PrepararMontosDBLparaDB(CDbl(lblfinal.Text)) & ",cfechaulcompra='" & FechaFormatedYMD(main.LblFecaja.Text) & "',cultimacompra=" & PrepararMontosDBLparaDB(CDbl(lblfinal.Text)) & " where replace(crif,'-','') ='" & RifSql & "';", 0) Then Actualizado = True
            Return Actualizado
        End If
    End Function

    ''' <summary>
    ''' Pressing Enter in each customer field moves focus along the chain name → address → phone →
    ''' email → Button1.
    ''' </summary>
    Private Sub TextBox8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtnombrecaja.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then txtdircaja.Focus()
    End Sub

    Private Sub TextBox10_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtdircaja.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then txttelcaja.Focus()
    End Sub

    Private Sub TextBox11_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txttelcaja.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then txtemail.Focus()
    End Sub

    Private Sub Txtemail_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtemail.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Button1.Focus()
    End Sub

    ''' <summary>
    ''' Clearing the clipboard on focus leaves nothing to paste. Together with the KeyPress filter
    ''' below, the seller can only be picked from the list.
    ''' </summary>
    Private Sub cmbvende_GotFocus(sender As Object, e As EventArgs) Handles cmbvende.GotFocus
        My.Computer.Clipboard.Clear()
    End Sub

    Private Sub cmbvende_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbvende.KeyPress
        Select Case e.KeyChar
            Case ChrW(Keys.Enter)
            ' Setting KeyChar to Nothing discards every typed character except Enter.
            Case Else : e.KeyChar = Nothing
        End Select
    End Sub

    Private Sub ComboBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbcontrol.KeyPress
        ' The quote character is dropped first. The Select then admits only digits, Backspace,
        ' Enter and the hyphen.
        If e.KeyChar = Chr(39) Then e.KeyChar = Nothing
        Select Case e.KeyChar
            Case "0"c To "9"c, ChrW(Keys.Back), ChrW(Keys.Enter), "-"c
            Case Else : e.KeyChar = Nothing
        End Select
        ' Only an Enter that survived the filter moves focus to Button1.
        If e.KeyChar = ChrW(Keys.Enter) Then Button1.Focus()
    End Sub

    Private Sub FacturadoManualmenteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FacturadoManualmenteToolStripMenuItem.Click
        Dim msgre As Short = MsgBox("¿Desea ingresar los datos de la factura manual (Previamente Realizada)?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Facturación Manual")
        ' Code 1 sends FacturarLegal down the manual-invoice path; mnuntesi uses code 2 for a
        ' deferred delivery note.
        If msgre = vbNo Then Exit Sub Else FacturarLegal(1)
    End Sub

    ''' <summary>
    ''' Opens FrmDesc as the service-charge dialog. This happens only when service charging is
    ''' enabled for the current sale type (Mesa, Barra or Delivery); otherwise a message names which
    ''' case is missing.
    ''' </summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles btnservicio.Click
        If Not YesMes And Not YesBar And Not YesDeliv Then
            MsgBox("¡No esta definido el cobro de servicio para Mesas, Barra o Delivery!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Servicios")
        Else
            If (ventas.lbltipo.Text = "Mesa" And YesMes) Or (ventas.lbltipo.Text = "Barra" And YesBar) Or (ventas.lbltipo.Text = "Delivery" And YesDeliv) Then 'caputando datos del servicio 
                FrmDesc.Text = "Servicio"
                FrmDesc.lblbasecalculo.Text = CStr(ventas.lblsub.Text)
                ' In a single-line If, both statements after the colon are conditional. The
                ' previous percentage and amount are prefilled only when a service percentage
                ' above zero already applies.
                If CDbl(lblrper.Text) > 0 Then FrmDesc.Txtporcent.Text = Format(CDbl(lblrper.Text), "0.00") : FrmDesc.txtbsespecific.Text = lblrecar.Text
                ' Entered payments are cleared and totals recomputed before the dialog, so any
                ' payments are redone against the new total.
                ClearPagos()
                ClearParametros()
                SumaPagos()
                FrmDesc.ShowDialog()
            Else
                MsgBox("¡No esta definido el cobro de servicio para " + ventas.lbltipo.Text + "!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Cobro de Servicio")
            End If
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles btndescuento.Click
        ' When coupons are enabled and the user accepts, the coupon dialog replaces the manual
        ' discount and the method returns without reaching it.
        If YesCupon Then
            Dim msgre As Short = MsgBox("¿Desea Aplicar un Cupón de Descuento?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Cupones de Descuentos")
            If msgre = vbYes Then
                ClearPagos()
                ClearParametros()
                SumaPagos() ' verifica y actualiza las formas de pago moneda del cliente    
                CuponOferAction.ShowDialog()
                Exit Sub
            End If
        End If
        If MdescU Then
            ' With MdescU set, Seguro(41, "") must set HRespA to True or the discount is
            ' abandoned. HRespA is reset first so an earlier answer cannot carry over.
            HRespA = False : Seguro(41, "")
            If HRespA = False Then Exit Sub
        End If

        ' A Max_des of zero or less disables manual discounts altogether.
        If Max_des > 0 Then
            ClearPagos()
            ClearParametros()
            SumaPagos()
            FrmDesc.Text = "Descuentos"
            FrmDesc.lblbasecalculo.Text = CStr(ventas.lblsub.Text)
            ' As with the service charge, an existing discount percentage above zero prefills both
            ' the percentage and the amount from lbldesc1.
            If CDbl(lblprd.Text) > 0 Then FrmDesc.Txtporcent.Text = Format(CDbl(lblprd.Text), "0.00") : FrmDesc.txtbsespecific.Text = lbldesc1.Text

            FrmDesc.ShowDialog()
        Else
            MsgBox("¡Los descuentos han sido deshabilitados!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Porcentaje de descuento = 0")
        End If
    End Sub

    Private Sub btnpropina_Click(sender As Object, e As EventArgs) Handles btnpropina.Click
        ' Tips, cash withdrawals and similar extras are allowed only while the sale mode is "Venta
        ' de Contado".
        If lbltipodevenTa.Text <> "Venta de Contado" Then
            MsgBox("¡Función Disponible solo en pagos de Contado", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "No Disponible")
            Exit Sub
        End If
        MsgBox("Las propinas no aparecerán en el documento fiscal", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Acumulado de propinas del día")
        ' Passes the two accumulated tip labels to the Propinas dialog before showing it modally.
        Propinas.PreparaEntorno("Propina x Venta ", CDbl(LblPropinaA.Text), CDbl(LblPropinaB.Text))
        Propinas.ShowDialog()
    End Sub

    Sub FuncionesEspecialesByCountry()
        ' For country code 862 the person type is chosen by id length after removing dashes and
        ' dots. More than 9 characters counts as juridical: "J-12345678-9" → "J123456789" has 10
        ' characters, so "Persona Jurídica".
        If MyCodeCountry = 862 Then
            Dim nifi As String = Replace(Replace(txtrifcaja.Text, "-", ""), ".", "")
            If Len(nifi) > 9 Then
                cmbjuridica.Text = "Persona Jurídica"
            Else
                cmbjuridica.Text = "Persona Natural"
            End If
        ElseIf MyCodeCountry = 170 Then

        End If
    End Sub

    ''' <summary>
    ''' Computes two totals in the base currency from three currency columns each: the available
    ''' credit balance into lbltotalafavor, and the amount used into lblutilizado.
    ''' </summary>
    Sub SumaSaldosafav()
        Dim bns As Double = 0 : Dim nms1 As Double = 0 : Dim nms2 As Double = 0
        If IsNumeric(lblafavorA.Text) Then bns = CDbl(lblafavorA.Text)
        ' The second and third columns are converted with the collection exchange rate of Monex1
        ' and Monex2. A non-numeric label contributes 0.
        If IsNumeric(lblafavorB.Text) Then nms1 = PriceInDifMoneyUPS(CDbl(lblafavorB.Text), DevMonedaValorcambioDeCobroDBL(Monex1.ToString))
        If IsNumeric(lblafavorC.Text) Then nms2 = PriceInDifMoneyUPS(CDbl(lblafavorC.Text), DevMonedaValorcambioDeCobroDBL(Monex2.ToString))
        lbltotalafavor.Text = My_Formati(CDbl(bns + nms1 + nms2), decTot, 1)
        ' The same three accumulators are reset and reused for the amount-used row.
        bns = 0 : nms1 = 0 : nms2 = 0
        If IsNumeric(lblafav1.Text) Then bns = CDbl(lblafav1.Text)
        If IsNumeric(lblafav2.Text) Then nms1 = PriceInDifMoneyUPS(CDbl(lblafav2.Text), DevMonedaValorcambioDeCobroDBL(Monex1.ToString))
        If IsNumeric(lblafav3.Text) Then nms2 = PriceInDifMoneyUPS(CDbl(lblafav3.Text), DevMonedaValorcambioDeCobroDBL(Monex2.ToString))
        lblutilizado.Text = My_Formati(CDbl(bns + nms1 + nms2), decTot, 1)
    End Sub

    Private Sub tladjuntar_Click(sender As Object, e As EventArgs) Handles tladjuntar.Click
        Dim Buscandofile As New OpenFileDialog
        Buscandofile.Title = "Adjuntar Archivo para Enviar"
        Buscandofile.Filter = "Todos los archivos (*.*) |*.*"
        Try
            ' Clearing the label before showing the dialog means a cancelled dialog or an
            ' exception leaves no attachment selected.
            lbladjuntar.Text = ""
            If Buscandofile.ShowDialog = Windows.Forms.DialogResult.OK Then
                lbladjuntar.Text = Buscandofile.FileName
            End If
        Catch ex As Exception
            lbladjuntar.Text = ""
        End Try
    End Sub

    Private Sub cmbcontribuye_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbcontribuye.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then txtemail.Focus()
    End Sub

    Private Sub btnmoredata_Click(sender As Object, e As EventArgs) Handles btnmoredata.Click
        ' The extra-data dialog opens only for country code 170 and starts from the current
        ' lblextradatos text.
        If MyCodeCountry = 170 Then
            completardatos.Text = "Definir Datos extras"
            completardatos.lblaq.Text = lblextradatos.Text
            completardatos.ShowDialog()
        End If
    End Sub

    Private Sub mnuntesi_Click(sender As Object, e As EventArgs) Handles mnuntesi.Click
        Dim msgre As Short = MsgBox("¿Desea Emitir una nota de Entrega y postergar la facturación?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Facturación Postergada")
        If msgre = vbNo Then Exit Sub Else FacturarLegal(2)
    End Sub

    ''' <summary>
    ''' Passing True makes the five customer text boxes read-only and disables the three
    ''' classification combos. Passing False unlocks all of them, because the flag is inverted
    ''' before it is applied to Enabled.
    ''' </summary>
    Sub LockClientesAqui(falsep As Boolean)
        txtrifcaja.ReadOnly = falsep
        txtnombrecaja.ReadOnly = falsep
        txtdircaja.ReadOnly = falsep
        txtemail.ReadOnly = falsep
        txttelcaja.ReadOnly = falsep
        If falsep = True Then falsep = False Else falsep = True
        cmbcontribuye.Enabled = falsep
        cmbidentifica.Enabled = falsep
        cmbjuridica.Enabled = falsep
    End Sub

    Private Sub btnretiroefectivo_Click(sender As Object, e As EventArgs) Handles btnretiroefectivo.Click
        If lbltipodevenTa.Text <> "Venta de Contado" Then
            MsgBox("¡Función Disponible solo en pagos de Contado", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "No Disponible")
            Exit Sub
        End If
        ' Opens checkpaid in mode 5 with the advance amount from lblavanceef as the
        ' cash-withdrawal value.
        checkpaid.GetInfoPaid(5, 0, False, "", CDbl(lblavanceef.Text), "Retiro de Efectivo", 0)
        checkpaid.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each DevuelveParametroCobroyPago code for the profile switches one payment panel, and
    ''' usually its menu entry, on or off. llenador counts how many panels end up visible.
    ''' </summary>
    Sub CargarProfilePagos(Elperfil As String)
        Dim llenador As Short, Pof As Boolean : llenador = 0
        ' The credit-sale entry is always shown, whatever the profile says.
        mnumedio1.Visible = True

        Pof = CBool(DevuelveParametroCobroyPago(1, Elperfil))
        pnlcash.Visible = Pof : mnumedio2.Visible = Pof : If Pof Then llenador += 1
        Pof = CBool(DevuelveParametroCobroyPago(12, Elperfil))
        pnlotrmon.Visible = Pof : mnumedio3.Visible = Pof : If Pof Then llenador += 1
        Pof = CBool(DevuelveParametroCobroyPago(9, Elperfil))
        pnltrans.Visible = Pof : mnumedio4.Visible = Pof : If Pof Then llenador += 1
        Pof = CBool(DevuelveParametroCobroyPago(11, Elperfil))
        pnlpmovil.Visible = Pof : mnumedio5.Visible = Pof : If Pof Then llenador += 1
        Pof = CBool(DevuelveParametroCobroyPago(2, Elperfil))
        pnltdebit.Visible = Pof : mnumedio6.Visible = Pof : If Pof Then llenador += 1
        Pof = CBool(DevuelveParametroCobroyPago(3, Elperfil))
        pnltcredit.Visible = Pof : mnumedio7.Visible = Pof : If Pof Then llenador += 1
        Pof = CBool(DevuelveParametroCobroyPago(8, Elperfil))
        pnlcheques.Visible = Pof : mnumedio8.Visible = Pof : If Pof Then llenador += 1
        Pof = CBool(DevuelveParametroCobroyPago(7, Elperfil))
        pnlsaldoafav.Visible = Pof : mnumedio9.Visible = Pof : If Pof Then llenador += 1
        Pof = CBool(DevuelveParametroCobroyPago(10, Elperfil))
        pnlretenciones.Visible = Pof : mnumedio10.Visible = Pof : If Pof Then llenador += 1
        Pof = CBool(DevuelveParametroCobroyPago(4, Elperfil))
        ' The withdrawal panel has no matching menu entry, but it still counts towards llenador.
        pnlretcash.Visible = Pof : If Pof Then llenador += 1
        Pof = CBool(DevuelveParametroCobroyPago(5, Elperfil))
        pnlinternacional.Visible = Pof : mnumedio11.Visible = Pof : If Pof Then llenador += 1

        ' If the profile enables no payment panel at all, the error panel is shown. This method
        ' never hides it.
        If llenador = 0 Then pnlerrorpagos.Visible = True
    End Sub

    ''' <summary>
    ''' Buttons and menu entries read their labels from the same Esther indexes, so each menu entry
    ''' shows the label of the button ClickEnBotton presses for it. mnumedio1 uses index 0.
    ''' </summary>
    Sub RellenarBotonesText()
        btncash.Text = Esther.DevMedioPagoSTR(1)
        btnespecial.Text = Esther.DevMedioPagoSTR(5)
        btnothers.Text = Esther.DevMedioPagoSTR(4)
        btnpmovil.Text = Esther.DevMedioPagoSTR(9)
        btndebit.Text = Esther.DevMedioPagoSTR(2)
        btnvisa.Text = Esther.DevMedioPagoSTR(3)
        btncheque.Text = Esther.DevMedioPagoSTR(6)
        btnsaldo.Text = Esther.DevMedioPagoSTR(7)
        btnrettax.Text = Esther.DevMedioPagoSTR(8)
        btninternacional.Text = Esther.DevMedioPagoSTR(12)
        mnumedio1.Text = Esther.DevMedioPagoSTR(0)
        mnumedio2.Text = Esther.DevMedioPagoSTR(1)
        mnumedio3.Text = Esther.DevMedioPagoSTR(5)
        mnumedio4.Text = Esther.DevMedioPagoSTR(4)
        mnumedio5.Text = Esther.DevMedioPagoSTR(9)
        mnumedio6.Text = Esther.DevMedioPagoSTR(2)
        mnumedio7.Text = Esther.DevMedioPagoSTR(3)
        mnumedio8.Text = Esther.DevMedioPagoSTR(6)
        mnumedio9.Text = Esther.DevMedioPagoSTR(7)
        mnumedio10.Text = Esther.DevMedioPagoSTR(8)
        mnumedio11.Text = Esther.DevMedioPagoSTR(12)
    End Sub

    Private Sub mnumedio1_Click(sender As Object, e As EventArgs) Handles mnumedio1.Click
        ClickEnBotton(0)
    End Sub

    Private Sub mnumedio2_Click(sender As Object, e As EventArgs) Handles mnumedio2.Click
        ClickEnBotton(1)
    End Sub

    Private Sub mnumedio3_Click(sender As Object, e As EventArgs) Handles mnumedio3.Click
        ClickEnBotton(2)
    End Sub

    Private Sub mnumedio4_Click(sender As Object, e As EventArgs) Handles mnumedio4.Click
        ClickEnBotton(3)
    End Sub

    Private Sub mnumedio5_Click(sender As Object, e As EventArgs) Handles mnumedio5.Click
        ClickEnBotton(4)
    End Sub

    Private Sub mnumedio6_Click(sender As Object, e As EventArgs) Handles mnumedio6.Click
        ClickEnBotton(5)
    End Sub

    Private Sub mnumedio7_Click(sender As Object, e As EventArgs) Handles mnumedio7.Click
        ClickEnBotton(6)
    End Sub

    Private Sub mnumedio8_Click(sender As Object, e As EventArgs) Handles mnumedio8.Click
        ClickEnBotton(7)
    End Sub

    Private Sub mnumedio9_Click(sender As Object, e As EventArgs) Handles mnumedio9.Click
        ClickEnBotton(8)
    End Sub

    Private Sub mnumedio10_Click(sender As Object, e As EventArgs) Handles mnumedio10.Click
        ClickEnBotton(9)
    End Sub

    Private Sub mnumedio11_Click(sender As Object, e As EventArgs) Handles mnumedio11.Click
        ClickEnBotton(10)
    End Sub

    Sub ClickEnBotton(nnumber As Short)
        ' In credit mode the first tab is selected before any button is pressed, so the payment
        ' buttons can take focus.
        If nnumber <> 0 And lbltipodevenTa.Text = "Venta a Credito" Then tabformasp.SelectTab(0)
        Select Case nnumber
            ' Code 0 opens the second tab and focuses the first credit-term option instead of
            ' pressing a button.
            Case 0 : tabformasp.SelectTab(1) : r5.Focus()
            Case 1 : btncash.Focus() : btncash.PerformClick()
            Case 2 : btnespecial.Focus() : btnespecial.PerformClick()
            Case 3 : btnothers.Focus() : btnothers.PerformClick()
            Case 4 : btnpmovil.Focus() : btnpmovil.PerformClick()
            Case 5 : btndebit.Focus() : btndebit.PerformClick()
            Case 6 : btnvisa.Focus() : btnvisa.PerformClick()
            Case 7 : btncheque.Focus() : btncheque.PerformClick()
            Case 8 : btnsaldo.Focus() : btnsaldo.PerformClick()
            Case 9 : btnrettax.Focus() : btnrettax.PerformClick()
            Case 10 : btninternacional.Focus() : btninternacional.PerformClick()
        End Select
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on uncheck as well as check, so each of these radio handlers also runs
    ''' when its button is cleared.
    ''' </summary>
    Private Sub r5_CheckedChanged(sender As Object, e As EventArgs) Handles r5.CheckedChanged
        ChanguesFechistas(0)
    End Sub

    Private Sub r2_CheckedChanged(sender As Object, e As EventArgs) Handles r2.CheckedChanged
        ChanguesFechistas(1)
    End Sub

    Private Sub r3_CheckedChanged(sender As Object, e As EventArgs) Handles r3.CheckedChanged
        ChanguesFechistas(2)
    End Sub

    Private Sub r4_CheckedChanged(sender As Object, e As EventArgs) Handles r4.CheckedChanged
        ChanguesFechistas(3)
    End Sub

    Private Sub Nu1_ValueChanged(sender As Object, e As EventArgs) Handles Nu1.ValueChanged
        ' The due date is the cash-desk date plus the chosen number of days. For example, 20 days
        ' added to the 1st of a month gives the 21st.
        lblfechavence.Text = DateAdd(DateInterval.Day, Convert.ToDouble(Nu1.Value), EformatTime(main.LblFecaja.Text))
    End Sub

    Private Sub TabPage3_Enter(sender As Object, e As EventArgs) Handles TabPage3.Enter ''Muestra la tabpage cobrar con medios de pago
        ' The early exit keeps a re-entry into the tab from wiping payments that were already
        ' entered.
        If lbltipodevenTa.Text = "Venta de Contado" Then Exit Sub
        lbltipodevenTa.Text = "Venta de Contado"
        ClearPagos() : SumaPagos() ' actualiza estado de pagos 
    End Sub

    Private Sub TabPage4_Enter(sender As Object, e As EventArgs) Handles TabPage4.Enter
        If lbltipodevenTa.Text = "Venta a Credito" Then Exit Sub ' Muestra la tabpage de crédito or retencion
        ' Switching to credit resets the term to the custom-days option before recomputing the
        ' payment state.
        lbltipodevenTa.Text = "Venta a Credito" : ChanguesFechistas(0) : SumaPagos() ' actualiza estado de pagos
    End Sub

    Sub ChanguesFechistas(al1 As Short)
        ' Nu1 can be edited only in mode 0. Modes 1–3 fix the term at 10, 15 or 30 days.
        Nu1.Enabled = False
        If al1 = 0 Then Nu1.Enabled = True : lblfechavence.Text = DateAdd(DateInterval.Day, Convert.ToDouble(Nu1.Value), EformatTime(main.LblFecaja.Text))
        ' Setting Nu1.Value afterwards raises Nu1_ValueChanged, which recomputes the same due
        ' date.
        If al1 = 1 Then lblfechavence.Text = DateAdd(DateInterval.Day, 10, EformatTime(main.LblFecaja.Text)) : Nu1.Value = CDec(10)
        If al1 = 2 Then lblfechavence.Text = DateAdd(DateInterval.Day, 15, EformatTime(main.LblFecaja.Text)) : Nu1.Value = CDec(15)
        If al1 = 3 Then lblfechavence.Text = DateAdd(DateInterval.Day, 30, EformatTime(main.LblFecaja.Text)) : Nu1.Value = CDec(30)
    End Sub

    Private Sub rbexacto_CheckedChanged(sender As Object, e As EventArgs) Handles rbexacto.CheckedChanged
        ' The Focused check makes programmatic changes, such as those from the menu toggle, skip
        ' this handler.
        If rbexacto.Focused = False Then Exit Sub
        ' A value of 1 means a payment was already approved, so the payment mode stays as it is.
        If AlertadePagoPrevio = 1 Then
            MsgBox("¡Existe un pago previo aprovado no se pueden cambiar las formas de pago!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Medios de pagos aprobados parcialmente")
        Else
            ClearPagos()
            ClearParametros()
            SumaPagos()
            btncash.Focus()
        End If
    End Sub

    Private Sub rbmultiple_CheckedChanged(sender As Object, e As EventArgs) Handles rbmultiple.CheckedChanged
        If rbmultiple.Focused = False Then Exit Sub
        If AlertadePagoPrevio = 1 Then
            MsgBox("¡Existe un pago previo aprovado no se pueden cambiar las formas de pago!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Medios de pagos aprobados parcialmente")
        Else : ClearPagos()
            ClearParametros()
        End If
        ' Unlike the exact-payment handler, the recompute and the focus move run even when an
        ' approved payment blocks the change.
        SumaPagos() : btncash.Focus()
    End Sub

    ''' <summary>
    ''' This path checks AlertadePagoPrevio before toggling. The radio buttons are usually not focused
    ''' here, so their handlers skip, and the clearing happens in this method instead.
    ''' </summary>
    Private Sub AlternarPagoExactoPagoMultipleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlternarPagoExactoPagoMultipleToolStripMenuItem.Click
        If AlertadePagoPrevio = 1 Then
            MsgBox("¡Existe un pago previo aprovado no se pueden cambiar las formas de pago!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Medios de pagos aprobados parcialmente")
            Exit Sub
        End If
        ' Flips between exact and multiple payment. Here ClearParametros is not called, only
        ' ClearPagos and SumaPagos.
        If rbexacto.Checked Then rbmultiple.Checked = True Else rbexacto.Checked = True
        ClearPagos()
        SumaPagos()
        btncash.Focus()
    End Sub

    Private Sub btncash_Click(sender As Object, e As EventArgs) Handles btncash.Click
        InformarPago(0)
    End Sub

    Private Sub btndebit_Click(sender As Object, e As EventArgs) Handles btndebit.Click
        InformarPago(1)
    End Sub

    Private Sub btnvisa_Click(sender As Object, e As EventArgs) Handles btnvisa.Click
        InformarPago(2)
    End Sub

    Private Sub btnsaldo_Click(sender As Object, e As EventArgs) Handles btnsaldo.Click
        ' The balance button does nothing unless the available credit total is numeric and not
        ' zero.
        If IsNumeric(lbltotalafavor.Text) = False Then Exit Sub
        If CDbl(lbltotalafavor.Text) = 0 Then Exit Sub
        InformarPago(6)
    End Sub

    Private Sub btnpmovil_Click(sender As Object, e As EventArgs) Handles btnpmovil.Click
        InformarPago(10)
    End Sub

    Private Sub btncheque_Click(sender As Object, e As EventArgs) Handles btncheque.Click
        InformarPago(7)
    End Sub

    Private Sub btnothers_Click(sender As Object, e As EventArgs) Handles btnothers.Click
        InformarPago(8)
    End Sub

    Private Sub btnrettax_Click(sender As Object, e As EventArgs) Handles btnrettax.Click
        InformarPago(9)
    End Sub

    Private Sub btnespecial_Click(sender As Object, e As EventArgs) Handles btnespecial.Click
        InformarPago(11)
    End Sub

    Private Sub btninternacional_Click(sender As Object, e As EventArgs) Handles btninternacional.Click
        InformarPago(12)
    End Sub

    ''' <summary>
    ''' Focused payment buttons are drawn in maroon to show which one Enter will press.
    ''' </summary>
    Private Sub btncash_GotFocus(sender As Object, e As EventArgs) Handles btncash.GotFocus
        btncash.ForeColor = Color.Maroon
    End Sub

    Private Sub btndebit_GotFocus(sender As Object, e As EventArgs) Handles btndebit.GotFocus
        btndebit.ForeColor = Color.Maroon
    End Sub

    Private Sub btnvisa_GotFocus(sender As Object, e As EventArgs) Handles btnvisa.GotFocus
        btnvisa.ForeColor = Color.Maroon
    End Sub

    Private Sub btnsaldo_GotFocus(sender As Object, e As EventArgs) Handles btnsaldo.GotFocus
        btnsaldo.ForeColor = Color.Maroon
    End Sub

    Private Sub btncheque_GotFocus(sender As Object, e As EventArgs) Handles btncheque.GotFocus
        btncheque.ForeColor = Color.Maroon
    End Sub

    Private Sub btnothers_GotFocus(sender As Object, e As EventArgs) Handles btnothers.GotFocus
        btnothers.ForeColor = Color.Maroon
    End Sub

    Private Sub btnrettax_GotFocus(sender As Object, e As EventArgs) Handles btnrettax.GotFocus
        btnrettax.ForeColor = Color.Maroon
    End Sub

    Private Sub btnespecial_GotFocus(sender As Object, e As EventArgs) Handles btnespecial.GotFocus
        btnespecial.ForeColor = Color.Maroon
    End Sub

    Private Sub btnpmovil_GotFocus(sender As Object, e As EventArgs) Handles btnpmovil.GotFocus
        btnpmovil.ForeColor = Color.Maroon
    End Sub

    Private Sub btninternacional_GotFocus(sender As Object, e As EventArgs) Handles btninternacional.GotFocus
        btninternacional.ForeColor = Color.Maroon
    End Sub

    ''' <summary>
    ''' LostFocus sets the text back to black.
    ''' </summary>
    Private Sub btncash_LostFocus(sender As Object, e As EventArgs) Handles btncash.LostFocus
        btncash.ForeColor = Color.Black
    End Sub

    Private Sub btndebit_LostFocus(sender As Object, e As EventArgs) Handles btndebit.LostFocus
        btndebit.ForeColor = Color.Black
    End Sub

End Class
