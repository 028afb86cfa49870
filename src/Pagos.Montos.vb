' Drives the payment panel of the sales form, where the amount due is settled across payment
' methods. InformarPago is the entry point when a method is picked: in exact mode it puts the
' whole amount due on that one method, and otherwise it opens that method's detail dialog to edit
' what is already there. SumaPagos then recomputes the amount paid, the change or shortfall, and
' the method label. ClearPagos and ClearParametros reset the amounts and the detail state. The
' rest handles customer search by key and search mode, input filtering, and saving the search mode
' to a local file.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class Pagos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each method button gets black text back when it loses focus. The same one-line handler
    ''' repeats for the eight buttons below.
    ''' </summary>
    Private Sub btnvisa_LostFocus(sender As Object, e As EventArgs) Handles btnvisa.LostFocus
        btnvisa.ForeColor = Color.Black
    End Sub

    Private Sub btnsaldo_LostFocus(sender As Object, e As EventArgs) Handles btnsaldo.LostFocus
        btnsaldo.ForeColor = Color.Black
    End Sub

    Private Sub btncheque_LostFocus(sender As Object, e As EventArgs) Handles btncheque.LostFocus
        btncheque.ForeColor = Color.Black
    End Sub

    Private Sub btnothers_LostFocus(sender As Object, e As EventArgs) Handles btnothers.LostFocus
        btnothers.ForeColor = Color.Black
    End Sub

    Private Sub btnrettax_LostFocus(sender As Object, e As EventArgs) Handles btnrettax.LostFocus
        btnrettax.ForeColor = Color.Black
    End Sub

    Private Sub btnespecial_LostFocus(sender As Object, e As EventArgs) Handles btnespecial.LostFocus
        btnespecial.ForeColor = Color.Black
    End Sub

    Private Sub btnpmovil_LostFocus(sender As Object, e As EventArgs) Handles btnpmovil.LostFocus
        btnpmovil.ForeColor = Color.Black
    End Sub

    Private Sub btninternacional_LostFocus(sender As Object, e As EventArgs) Handles btninternacional.LostFocus
        btninternacional.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' ilo is the payment-method code, and each branch pairs it with its own DevMedioPagoSTR
    ''' argument (0→1, 1→2, 2→3, 6→7, 7→6, 8→4, 9→8, 10→9, 11→5, 12→12). With rbexacto checked, the
    ''' full lblfinal amount is written into that method's label. Otherwise the method's dialog
    ''' opens to edit the amounts already entered. Both paths end by recording ilo as the last
    ''' method and recomputing the totals.
    ''' </summary>
    Private Sub InformarPago(ByVal ilo As Int16)
        If rbexacto.Checked = True Then
            ' Switching to a different method in exact mode wipes every amount and detail, so only
            ' one method carries the total. ClearParametros leaves the Tag at 0, so picking cash
            ' (0) straight after a reset skips the clear.
            If LblUltimoPago.Tag <> ilo Then
                ClearPagos()
                ClearParametros()
            End If

            ' IGTF and the totals are refreshed before lblfinal is copied into a method label, so
            ' the copied amount is the current one.
            CheckIGTF()
            SumaPagos()

            If (ilo = 0) Then
                'funcionalidades especiales por pais

                FuncionesEspecialesByCountry()

                lblcash.Text = lblfinal.Text
                lblpgo.Text = Bralania.DevMedioPagoSTR(1)
            ElseIf (ilo = 1) Then

                'funcionalidades especiales por pais
                FuncionesEspecialesByCountry()

                'solo si existe integracion por puntodeVenta TDD
                lbltdebit.Text = lblfinal.Text
                lblpgo.Text = Bralania.DevMedioPagoSTR(2)

                ' Card flags (0 here, 1 for credit below) plus the exact flag 1 go with the due
                ' and paid amounts, the stored card details and the exchange rate for Monex1. The
                ' dialog is modal, so the code after it runs only once it closes.
                Tpay_CardsAll.SerieAccionesLocales(0, 0, 1, lblfinal.Text, lblpagado.Text, lbldet_tdebit.Text, 0, SienlaceVpos, DevMonedaValorcambioDeCobroDBL(Monex1.ToString))
                Tpay_CardsAll.ShowDialog()
            ElseIf (ilo = 2) Then

                'funcionalidades especiales por pais
                FuncionesEspecialesByCountry()

                'solo si existe integracion por puntodeVenta TDC
                lbltcredit.Text = lblfinal.Text
                lblpgo.Text = Bralania.DevMedioPagoSTR(3)

                Tpay_CardsAll.SerieAccionesLocales(1, 0, 1, lblfinal.Text, lblpagado.Text, lbldet_tcredit.Text, 0, SienlaceVpos, DevMonedaValorcambioDeCobroDBL(Monex1.ToString))
                Tpay_CardsAll.ShowDialog()
            ElseIf (ilo = 6) Then

                'funcionalidades especiales por pais
                FuncionesEspecialesByCountry()

                ' Worked cases with lblfinal 100: a combined balance of 150 and lblafavorA at 120
                ' fill lblafav1 directly. With lblafavorA at 80, the per-balance dialog opens
                ' instead. With a combined balance of 90, only the warning appears and lblpgo
                ' keeps its previous text.
                If CDbl(lbltotalafavor.Text) >= CDbl(lblfinal.Text) Then
                    If CDbl(lblafavorA.Text) >= CDbl(lblfinal.Text) Then
                        'si me alcanza El saldo a favor de cada cliente
                        lblafav1.Text = lblfinal.Text
                    Else
                        'abre detallado de la vista de saldos
                        SaldoaFavAll.GetInfoPaid(ilo, 0, False, "", CDbl(lblafavorA.Text), CDbl(lblafavorB.Text), CDbl(lblafavorC.Text), Bralania.DevMedioPagoSTR(7))
                        SaldoaFavAll.ShowDialog()
                    End If
                    lblpgo.Text = Bralania.DevMedioPagoSTR(7)
                Else
                    MsgBox("¡No hay suficiente saldo a Favor para cubrir todo el pago!", MsgBoxStyle.Exclamation, "Saldo a Favor inferior al total en " & Mone.ToString)
                End If
            ElseIf (ilo = 7) Then

                'funcionalidades especiales por pais
                FuncionesEspecialesByCountry()

                lblcheque.Text = lblfinal.Text
                lblpgo.Text = Bralania.DevMedioPagoSTR(6)
                ' The cheque dialog takes one fewer leading argument than the card and mobile
                ' dialogs, and the second argument 1 marks exact mode.
                tpay_cheque.SerieAccionesLocales(0, 1, lblfinal.Text, lblpagado.Text, lbldet_cheques.Text)
                tpay_cheque.ShowDialog()
            ElseIf (ilo = 8) Then

                'funcionalidades especiales por pais
                FuncionesEspecialesByCountry()

                lblpgo.Text = Bralania.DevMedioPagoSTR(4)
                lblotros.Text = lblfinal.Text
                ' Form name, flag 0 for this branch (1 in the ilo 12 branch), exact flag 1 and the
                ' current due and paid amounts. The amount argument is 0 here, while the non-exact
                ' path passes lblotros.Text.
                tpay_others.SerieAcciLocalDepTrans(Me.Name, 0, 1, lblfinal.Text, lblpagado.Text, 0, lbldet_otrnacional.Text, "", SienlaceVpos, DevMonedaValorcambioDeCobroDBL(Monex1.ToString))
                tpay_others.ShowDialog()

            ElseIf (ilo = 9) Then

                'funcionalidades especiales por pais
                FuncionesEspecialesByCountry()

                lblpgo.Text = Bralania.DevMedioPagoSTR(8)
                ' This method has no dialog in exact mode; the whole amount due goes straight into
                ' lblreteniva.
                lblreteniva.Text = lblfinal.Text
            ElseIf (ilo = 10) Then

                'funcionalidades especiales por pais
                FuncionesEspecialesByCountry()

                lblpmovil.Text = lblfinal.Text
                lblpgo.Text = Bralania.DevMedioPagoSTR(9)
                Tpay_pmovil.SerieAccionesLocales(0, 1, lblfinal.Text, lblpagado.Text, lbldet_pmovil.Text, 0, SienlaceVpos, DevMonedaValorcambioDeCobroDBL(Monex1.ToString))
                Tpay_pmovil.ShowDialog()
            ElseIf (ilo = 11) Then

                'funcionalidades especiales por pais
                FuncionesEspecialesByCountry()

                lblpgo.Text = Bralania.DevMedioPagoSTR(5)
                lblespecial.Text = lblfinal.Text
                'opcion editable de mainform 1 para editar parametros otros Pagos
                CheckIGTF()
                tpay_moneydif.SerieAcciLocalDepTrans(0, 1, lblfinal.Text, lblpagado.Text, lbldet_especial.Text, 0)
                tpay_moneydif.ShowDialog()
                SumaPagos()

            ElseIf (ilo = 12) Then
                'funcionalidades especiales por pais
                FuncionesEspecialesByCountry()

                lblpgo.Text = Bralania.DevMedioPagoSTR(12)
                lblinternacional.Text = lblfinal.Text
                'opcion editable de mainform 1 para editar parametros otros Pagos
                CheckIGTF()
                tpay_others.SerieAcciLocalDepTrans(Me.Name, 1, 1, lblfinal.Text, lblpagado.Text, 0, lbldet_internacional.Text, "", SienlaceVpos, DevMonedaValorcambioDeCobroDBL(Monex1.ToString))
                tpay_others.ShowDialog()
                SumaPagos()
            End If

        Else
            ' In non-exact mode lblpgo first gets the same label SumaPagos uses when several
            ' methods hold amounts. SumaPagos later replaces it according to the amounts actually
            ' present.
            lblpgo.Text = Bralania.DevMedioPagoSTR(10)

            If (ilo = 0) Then
                ' Cash and the ilo 9 method have no dedicated dialog. checkpaid shows the current
                ' amount of that label, and for ilo 9 also the text stored in lblreteniva.Tag.
                checkpaid.GetInfoPaid(ilo, 0, False, "", CDbl(lblcash.Text), Bralania.DevMedioPagoSTR(1), 0)
                checkpaid.ShowDialog()
            ElseIf (ilo = 1) Then
                Tpay_CardsAll.SerieAccionesLocales(0, 0, 0, lblfinal.Text, lblpagado.Text, lbldet_tdebit.Text, 0, SienlaceVpos, DevMonedaValorcambioDeCobroDBL(Monex1.ToString))
                Tpay_CardsAll.ShowDialog()
            ElseIf (ilo = 2) Then
                Tpay_CardsAll.SerieAccionesLocales(1, 0, 0, lblfinal.Text, lblpagado.Text, lbldet_tcredit.Text, 0, SienlaceVpos, DevMonedaValorcambioDeCobroDBL(Monex1.ToString))
                Tpay_CardsAll.ShowDialog()
            ElseIf (ilo = 6) Then
                'SALDO A FAVOR
                SaldoaFavAll.GetInfoPaid(ilo, 0, False, "", CDbl(lblafavorA.Text), CDbl(lblafavorB.Text), CDbl(lblafavorC.Text), Bralania.DevMedioPagoSTR(7))
                SaldoaFavAll.ShowDialog()
            ElseIf (ilo = 7) Then
                lblpgo.Text = Bralania.DevMedioPagoSTR(6)
                tpay_cheque.SerieAccionesLocales(0, 0, lblfinal.Text, lblpagado.Text, lbldet_cheques.Text)
                tpay_cheque.ShowDialog()
            ElseIf (ilo = 8) Then

                lblpgo.Text = Bralania.DevMedioPagoSTR(4)
                ' Unlike exact mode, the dialog receives the amount already in lblotros, so it can
                ' be edited rather than replaced.
                tpay_others.SerieAcciLocalDepTrans(Me.Name, 0, 0, lblfinal.Text, lblpagado.Text, lblotros.Text, lbldet_otrnacional.Text, "", SienlaceVpos, DevMonedaValorcambioDeCobroDBL(Monex1.ToString))
                tpay_others.ShowDialog()

            ElseIf (ilo = 9) Then
                checkpaid.GetInfoPaid(ilo, 0, False, lblreteniva.Tag, CDbl(lblreteniva.Text), Bralania.DevMedioPagoSTR(8), 0)
                checkpaid.ShowDialog()
            ElseIf (ilo = 10) Then
                Tpay_pmovil.SerieAccionesLocales(0, 0, lblfinal.Text, lblpagado.Text, lbldet_pmovil.Text, 0, SienlaceVpos, DevMonedaValorcambioDeCobroDBL(Monex1.ToString))
                Tpay_pmovil.ShowDialog()
            ElseIf (ilo = 11) Then
                lblpgo.Text = Bralania.DevMedioPagoSTR(5)
                tpay_moneydif.SerieAcciLocalDepTrans(0, 0, lblfinal.Text, lblpagado.Text, lbldet_especial.Text, 0)
                tpay_moneydif.ShowDialog()
                ' IGTF is recomputed after the dialog, because the amounts it depends on may have
                ' changed while the dialog was open.
                CheckIGTF()
                SumaPagos()
            ElseIf (ilo = 12) Then
                lblpgo.Text = Bralania.DevMedioPagoSTR(12)
                tpay_others.SerieAcciLocalDepTrans(Me.Name, 1, 0, lblfinal.Text, lblpagado.Text, lblinternacional.Text, lbldet_internacional.Text, "", SienlaceVpos, DevMonedaValorcambioDeCobroDBL(Monex1.ToString))
                tpay_others.ShowDialog()
                CheckIGTF()
                SumaPagos()
            End If
        End If

        ' LblUltimoPago.Tag is what the exact-mode check compares against on the next call, so it
        ' must be set after every branch.
        LblUltimoPago.Text = "Pago: " & lblpgo.Text
        LblUltimoPago.Tag = ilo
        'despues de cargar denuevo pagos se calcula despues de revision de sistema 
        SumaPagos()
        CheckIGTF()
        SumaPagos()

        'al final si el total ya fue pagado se da el enfoque a la buscador general
        If CDbl(lblpagado.Text) >= CDbl(lblfinal.Text) Then
            ' Once the amount paid reaches or exceeds the amount due, focus moves to the customer
            ' search box, ready for the next sale.
            TxtSearch.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Every amount label is reset to zero, formatted with decTot decimals. lblpm0–lblpm2 instead
    ''' get a plain unformatted 0. Callers include InformarPago in exact mode and SumaPagos for any
    ''' sale type other than "Venta de Contado".
    ''' </summary>
    Public Sub ClearPagos()
        lblcash.Text = My_Formati(0, decTot, 1)
        lbltdebit.Text = My_Formati(0, decTot, 1)
        lbltdebit0.Text = My_Formati(0, decTot, 1)
        lbltdebit1.Text = My_Formati(0, decTot, 1)
        lbltdebit2.Text = My_Formati(0, decTot, 1)
        lbltcredit.Text = My_Formati(0, decTot, 1)
        lbltcredit0.Text = My_Formati(0, decTot, 1)
        lbltcredit1.Text = My_Formati(0, decTot, 1)
        lbltcredit2.Text = My_Formati(0, decTot, 1)
        lblutilizado.Text = My_Formati(0, decTot, 1)
        lblafav1.Text = My_Formati(0, decTot, 1)
        lblafav2.Text = My_Formati(0, decTot, 1)
        lblafav3.Text = My_Formati(0, decTot, 1)

        lblpmovil.Text = My_Formati(0, decTot, 1)
        lblpm1.Text = 0
        lblpm0.Text = 0
        lblpm2.Text = 0

        lblcheque.Text = My_Formati(0, decTot, 1)
        lblotros.Text = My_Formati(0, decTot, 1)
        lblinternacional.Text = My_Formati(0, decTot, 1)
        lblotro1.Text = My_Formati(0, decTot, 1)
        lblotro2.Text = My_Formati(0, decTot, 1)
        lblreteniva.Text = My_Formati(0, decTot, 1)
        lblespecial.Text = My_Formati(0, decTot, 1)
        lblespecial1.Text = My_Formati(0, decTot, 1)
        lblespecial2.Text = My_Formati(0, decTot, 1)
        lblpagado.Text = My_Formati(0, decTot, 1)
        lblcambio.Text = My_Formati(0, decTot, 1)

        lblcaligtf.Text = My_Formati(0, decTot, 1)
        lbltotigtf.Text = My_Formati(0, decTot, 1)
        ' Unchecking this in code does not run CheckIGTF, because chkcalcularigt_CheckedChanged
        ' only acts while the box has focus.
        chkcalcularigt.CheckState = CheckState.Unchecked
        ' Resets the amount due to the sale total plus the cash advance and the tip (the same
        ' amount CheckIGTF starts from), dropping only a tax added since the last reset.
        lblfinal.Text = My_Formati(CDbl(ventas.lbltotalVenta.Text) + CDbl(lblavanceef.Text) + CDbl(LblpropinaMain.Text), decTot, 1)

        InformaCambioOtrasMonedas()
    End Sub

    ''' <summary>
    ''' The card, cheque, mobile and other detail labels and their Tags are emptied, clearing
    ''' details the dialogs were given earlier. The last-method marker goes back to "no payment"
    ''' with Tag 0.
    ''' </summary>
    Public Sub ClearParametros()
        lbldet_tdebit.Text = ""
        lbldet_tcredit.Text = ""
        lbldet_especial.Text = ""
        lbldet_otrnacional.Text = ""
        lbldet_internacional.Text = ""
        lbldet_cheques.Text = ""
        lbldet_pmovil.Text = ""
        lbltdebit.Tag = ""
        lbltcredit.Tag = ""
        lblespecial.Tag = ""
        lblotros.Tag = ""
        lblinternacional.Tag = ""
        lblcheque.Tag = ""
        lblpmovil.Tag = ""
        lblreteniva.Tag = ""
        LblUltimoPago.Text = "Sin pago seleccionado"
        LblUltimoPago.Tag = 0
    End Sub

    ''' <summary>
    ''' Only cash sales ("Venta de Contado") count their method amounts. sopa counts how many of the
    ''' eleven method labels are above zero, and each hit overwrites lblpgo. With one hit the label
    ''' names that method; with none it gets code 20 on red; with two or more it gets code 10. Any
    ''' other sale type clears every amount first.
    ''' </summary>
    Public Sub SumaPagos()
        lblpgo.BackColor = Color.Gray
        Dim sopa As Integer = 0
        pict1.Image = My.Resources._error

        'calculamos saldos vencidos
        SumaSaldosafav()

        'hubo seleccion de metodo de pagos 
        If lbltipodevenTa.Text = "Venta de Contado" Then
            ' The label text is compared with 0 after VB converts it to a number, so each label
            ' must always hold numeric text, as ClearPagos leaves it.
            If lblcash.Text > 0 Then
                lblpgo.Text = Bralania.DevMedioPagoSTR(1)
                sopa += 1
            End If

            If lbltdebit.Text > 0 Then
                lblpgo.Text = Bralania.DevMedioPagoSTR(2)
                sopa += 1
            End If

            If lbltcredit.Text > 0 Then
                lblpgo.Text = Bralania.DevMedioPagoSTR(3)
                sopa += 1
            End If

            If lblotros.Text > 0 Then
                lblpgo.Text = Bralania.DevMedioPagoSTR(4)
                sopa += 1
            End If

            If lblinternacional.Text > 0 Then
                lblpgo.Text = Bralania.DevMedioPagoSTR(12)
                sopa += 1
            End If

            If lblespecial.Text > 0 Then
                lblpgo.Text = Bralania.DevMedioPagoSTR(5)
                sopa += 1
            End If

            If lblcheque.Text > 0 Then
                lblpgo.Text = Bralania.DevMedioPagoSTR(6)
                sopa += 1
            End If

            If lblutilizado.Text > 0 Then
                lblpgo.Text = Bralania.DevMedioPagoSTR(7)
                sopa += 1
            End If

            If lblpmovil.Text > 0 Then
                lblpgo.Text = Bralania.DevMedioPagoSTR(9)
                sopa += 1
            End If

            ' lblpayprev and lblutilizado share code 7. If both are positive, sopa reaches 2 and
            ' the mixed label replaces code 7.
            If lblpayprev.Text > 0 Then
                lblpgo.Text = Bralania.DevMedioPagoSTR(7)
                sopa += 1
            End If

            If lblreteniva.Text > 0 Then
                lblpgo.Text = Bralania.DevMedioPagoSTR(8)
                sopa += 1
            End If

            If sopa = 0 Then
                lblpgo.Text = Bralania.DevMedioPagoSTR(20)
                lblpgo.BackColor = Color.Red
            ElseIf sopa > 1 Then
                lblpgo.Text = Bralania.DevMedioPagoSTR(10)
            End If
        Else
            ClearPagos()
            lblpgo.Text = Bralania.DevMedioPagoSTR(0)
            ' The accept image set here can still be replaced below. With all amounts cleared,
            ' lblpagado is 0, so any positive lblfinal takes the shortfall branch.
            pict1.Image = My.Resources.accept
        End If

        ' The displayed method text is mapped back to a numeric code in lblpgo.Tag, so Tag always
        ' follows whatever label won above.
        lblpgo.Tag = Bralania.DevMedioPagpINT(lblpgo.Text)

        ' The paid total is the sum of exactly eleven labels. The sub-amount labels such as
        ' lbltdebit0–2, lblafav1–3 and lblespecial1–2 are not added directly.
        Dim luchajunior As Double = CDbl(lblcash.Text) + CDbl(lbltdebit.Text) + CDbl(lbltcredit.Text) + CDbl(lblutilizado.Text) + CDbl(lblpayprev.Text) + CDbl(lblcheque.Text) + CDbl(lblotros.Text) + CDbl(lblreteniva.Text) + CDbl(lblespecial.Text) + CDbl(lblpmovil.Text) + CDbl(lblinternacional.Text)
        lblpagado.Text = My_Formati(luchajunior, decTot, 1)

        'calculo de diferencias de pago y el cambio
        lblcambio.Text = My_Formati(CDbl(lblpagado.Text) - CDbl(lblfinal.Text), decTot, 1)

        ' The comparison uses the formatted text, so amounts that differ only beyond decTot
        ' decimals count as equal and fall to the "Sin Cambio" branch.
        If CDbl(lblpagado.Text) < CDbl(lblfinal.Text) Then
            lbldetcambio.Text = "Falta " & Mone.ToString
            lblcambio.Text = My_Formati(Math.Abs(CDbl(lblcambio.Text)), decTot, 1)
            lblcambio.BackColor = Color.Red
            lblcambio.ForeColor = Color.White
            pict1.Image = My.Resources._error
        ElseIf CDbl(lblpagado.Text) > CDbl(lblfinal.Text) Then
            lbldetcambio.Text = "Cambio " & Mone.ToString
            pict1.Image = My.Resources.accept
            lblcambio.BackColor = Color.Green
            lblcambio.ForeColor = Color.White
        Else
            lbldetcambio.Text = "Sin Cambio " & Mone.ToString
            pict1.Image = My.Resources.accept
            lblcambio.BackColor = Color.Gainsboro
            lblcambio.ForeColor = Color.Maroon
        End If

        ValidarImagesdescRecIgtf()

        InformaCambioOtrasMonedas()
    End Sub

    ''' <summary>
    ''' All four indicator pictures are cleared first. Each then shows the accept image only when
    ''' its label (lbldesc1, lblrecar, lbltotigtf, LblpropinaMain) is above zero, so a value that
    ''' drops back to zero loses its mark on the next call.
    ''' </summary>
    Public Sub ValidarImagesdescRecIgtf()
        pidcto.Image = Nothing
        pirecargo.Image = Nothing
        piigtf.Image = Nothing
        pbpicpropina.Image = Nothing

        If lbldesc1.Text > 0 Then
            pidcto.Image = My.Resources.accept
        End If

        If lblrecar.Text > 0 Then
            pirecargo.Image = My.Resources.accept
        End If

        If lbltotigtf.Text > 0 Then
            piigtf.Image = My.Resources.accept
        End If

        If LblpropinaMain.Text > 0 Then
            pbpicpropina.Image = My.Resources.accept
        End If
    End Sub

    Private Sub chkcalcularigt_CheckedChanged(sender As Object, e As EventArgs) Handles chkcalcularigt.CheckedChanged
        ' The Focused test limits recalculation to the user clicking the box. Code that sets
        ' CheckState, such as ClearPagos, changes the box without running CheckIGTF.
        If chkcalcularigt.Focused = True Then
            CheckIGTF()
        End If
    End Sub

    Private Sub TxtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtSearch.KeyPress
        ' Only Enter acts. An empty box clears the customer data. Otherwise the search type is 1,
        ' or 2 when LblPordonde holds the exact text set by AjustarPOrdondeBusco for membership
        ' mode.
        If e.KeyChar = Chr(13) Then
            If TxtSearch.Text = "" Then
                lblinforma.Text = ""
                LimpiarDatosClientes()
            Else
                Dim randvtype As Int16 = 1

                If LblPordonde.Text = "Por Membresía" Then
                    randvtype = 2
                End If

                ' Only the first 10 characters of the search text are echoed, which keeps the
                ' status label short.
                lblinforma.Text = "Buscando (" & Microsoft.VisualBasic.Left(TxtSearch.Text, 10) & " ...)"
                'ejecutamos busqueda desde el campo emmbresia
                If BuscarClienteAqui(TxtSearch.Text, randvtype) = True Then
                    'si encuentra al cliente entonces quitamos el texto buscado y enviamos el foco a crear pedido
                    Button1.Focus()
                    TxtSearch.Clear()
                Else
                    ' If no customer is found in type 1 mode, the typed key is moved into
                    ' txtrifcaja so the user can go on to enter a name. In membership mode the
                    ' text is not copied and focus goes to txtrifcaja empty-handed.
                    If randvtype = 1 Then
                        txtrifcaja.Text = TxtSearch.Text
                        txtnombrecaja.Focus()
                    Else
                        txtrifcaja.Focus()
                    End If
                End If

            End If
        End If
    End Sub

    Private Sub Txtrifcaja_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtrifcaja.KeyPress
        ' Digits, backspace, Enter, hyphen and ASCII letters pass through. Any other key is
        ' replaced by ChrW(0), so it never reaches the box.
        Select Case e.KeyChar
            Case "0"c To "9"c, Chr(8), Chr(13), "-"
            Case Else
                If (e.KeyChar = "-"c) Then
                ElseIf (e.KeyChar >= "a"c AndAlso e.KeyChar <= "z"c) Then
                ElseIf (e.KeyChar >= "A"c AndAlso e.KeyChar <= "Z"c) Then
                Else
                    e.KeyChar = ChrW(0)
                End If
        End Select

        ' On Enter, focus goes to the name box if it is empty and to Button1 otherwise, moving the
        ' cashier through the customer fields.
        If e.KeyChar = Chr(13) Then

            If txtnombrecaja.Text = "" Then
                txtnombrecaja.Focus()
            Else
                Button1.Focus()
            End If
        End If
    End Sub

    Private Sub PorRIFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PorRIFToolStripMenuItem.Click
        AjustarPOrdondeBusco(0)
    End Sub

    Private Sub PorMembresíaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PorMembresíaToolStripMenuItem.Click
        AjustarPOrdondeBusco(1)
    End Sub

    ''' <summary>
    ''' Nqui 0 selects the first search mode and labels it "Por " plus IDpais. Any other value
    ''' selects membership. The membership label text must stay identical to the string
    ''' TxtSearch_KeyPress compares against.
    ''' </summary>
    Private Sub AjustarPOrdondeBusco(ByVal Nqui As Int16)
        If Nqui = 0 Then
            PorRIFToolStripMenuItem.CheckState = Windows.Forms.CheckState.Checked
            PorMembresíaToolStripMenuItem.CheckState = Windows.Forms.CheckState.Unchecked

            LblPordonde.Text = "Por " & IDpais.ToString
        Else
            PorRIFToolStripMenuItem.CheckState = Windows.Forms.CheckState.Unchecked
            PorMembresíaToolStripMenuItem.CheckState = Windows.Forms.CheckState.Checked

            LblPordonde.Text = "Por Membresía"
        End If

        TxtSearch.Clear()
        TxtSearch.Focus()
    End Sub

    ''' <summary>
    ''' The search-mode menu states are saved to COVPG1LOCAL.DAT, overwriting it each time. The name
    ''' is appended straight to RutaLocal, so that path must already end in a separator.
    ''' </summary>
    Friend Sub LocalConfSave()
        Dim ruta As String = RutaLocal.ToString & "COVPG1LOCAL.DAT"
        Dim sw1 As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(ruta, False)

        Try
            ' The enum CheckState is concatenated as its numeric value, so each of the first two
            ' lines becomes "x" followed by that number. Seven filler lines follow, nine lines in
            ' all.
            sw1.WriteLine("x" & PorRIFToolStripMenuItem.CheckState)
            sw1.WriteLine("x" & PorMembresíaToolStripMenuItem.CheckState)
            sw1.WriteLine("x")
            sw1.WriteLine("x")
            sw1.WriteLine("x")
            sw1.WriteLine("x")
            sw1.WriteLine("x")
            sw1.WriteLine("x")
            sw1.WriteLine("x")

            sw1.Close()
            sw1.Dispose()
        Catch ex As Exception
            sw1.Close()
            sw1.Dispose()
        End Try
    End Sub

End Class
