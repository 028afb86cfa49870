Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient

' Issuing the document: FacturarLegal writes the sale (ventas), its lines (docventas) and its payments
' (ispagos) in one transaction, then updates the customer and the stock, prints the ticket and hands
' the document to the digital-invoice provider.
Partial Public Class Pagos
    Implements IRecibeCliente

    ' Payment-method captions (the same list as Esther).
    Private ReadOnly Property Bralania As Prod_listados
        Get
            ' LineasDePago looks up each payment method's caption through this property, by the
            ' method's index.
            Return Esther
        End Get
    End Property

    ''' <summary>A customer picked in ListaClientes ("Agregar Resultados a Pagos") is loaded by its id.</summary>
    Friend Sub RecibirCliente(id As Integer, rif As String) Implements IRecibeCliente.RecibirCliente
        ' Only the id is used to load the customer; the second argument is always 0.
        BuscarClienteAqui(id, 0)
    End Sub

    ' Blinks the status of an inactive customer.
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each tick flips the visibility, so one full blink takes two timer intervals.
        lblstatus.Visible = Not lblstatus.Visible
    End Sub

    ''' <summary>
    ''' Issues the sale: modo 0 invoice (next number of series "a"), 1 an invoice already written by hand
    ''' (its number is asked), 2 delivery note (series "d"). A cash sale must be fully paid; a credit sale
    ''' must fit the customer's available credit.
    ''' </summary>
    Friend Sub FacturarLegal(modo As Integer)
        ' A credit sale is recognised only by this exact caption; any other text is treated as a
        ' cash sale.
        Dim credito As Boolean = lbltipodevenTa.Text = "Venta a Credito"
        If ventas.dgvlineas.Rows.Count = 0 Then
            MsgBox("¡No hay productos en la venta!", MsgBoxStyle.Exclamation, "Facturar") : Exit Sub
        End If
        ' A blank identifier or blank name (after trimming) stops the sale, and the message names
        ' the identifier from IDpais.
        If Trim(txtrifcaja.Text) = "" Or Trim(txtnombrecaja.Text) = "" Then
            MsgBox("¡Indique " & IDpais.ToString & " y nombre del cliente!", MsgBoxStyle.Exclamation, "Datos del Cliente") : txtrifcaja.Focus() : Exit Sub
        End If
        ' SumaPagos refreshes the paid, final and change labels, so the checks below compare
        ' current amounts.
        SumaPagos()
        ' A cash sale may be overpaid: final 100 and paid 120 passes here, and LineasDePago
        ' records the 20 as change.
        If Not credito And CDbl(lblpagado.Text) < CDbl(lblfinal.Text) Then
            MsgBox("¡Falta por pagar " & Mone.ToString & " " & lblcambio.Text & "!", MsgBoxStyle.Exclamation, "Pago incompleto") : Exit Sub
        End If
        ' The credit total may equal the available limit; only an amount above it is refused.
        If credito And CDbl(lblfinal.Text) > CDbl(txtlimite.Text) Then
            MsgBox("¡El crédito disponible del cliente no cubre el total!", MsgBoxStyle.Exclamation, "Venta a Crédito") : Exit Sub
        End If
        ' The seller is required only when the list is enabled and ObligaMes is set.
        If cmbvende.Enabled And ObligaMes And cmbvende.Text = "" Then
            MsgBox("¡Seleccione el " & MesoneroName.ToString & "!", MsgBoxStyle.Exclamation, "Facturar") : cmbvende.Focus() : Exit Sub
        End If
        If cmbcontrol.Enabled And cmbcontrol.Text = "" Then
            MsgBox("¡Indique el número de control!", MsgBoxStyle.Exclamation, "Facturar") : cmbcontrol.Focus() : Exit Sub
        End If

        ' Only modo 2 gives a delivery note; modo 0 and modo 1 both issue an invoice of series
        ' "a".
        Dim tipo As String = If(modo = 2, "NTE", "FCT")
        Dim serie As String = If(modo = 2, "d", "a")
        Dim numero As String
        ' A manual number is used as typed and uses up no correlative; cancelling or leaving the
        ' box blank stops the sale before anything is locked or written.
        If modo = 1 Then
            numero = Trim(InputBox("Número de la factura manual", "Facturación Manual"))
            If numero = "" Then Exit Sub
        Else
            ' AumentarNumbers hands out the next number of the series, and 0 means none is left.
            Dim n As Long = AumentarNumbers(serie)
            If n = 0 Then
                MsgBox("¡No hay números disponibles para el documento!", MsgBoxStyle.Critical, "Correlativos") : Exit Sub
            End If
            ' The number is padded to eight digits, so 157 becomes "00000157".
            numero = Format(n, "00000000")
            ' A delivery note keeps the plain number, while an invoice keeps the padded text.
            If modo = 2 Then NNotadeEntrega = n Else NFacturaGeneral = numero
        End If

        ' The screen stays locked while the document is written; the failure path and the normal
        ' end both unlock it.
        BloquearPantalla(True)
        ' This runs before GrabarDocumento, so it is not part of that transaction and is not
        ' undone if the write fails.
        ProcesarComandasalfacturar()
        Dim pedido As Integer
        Try
            pedido = GrabarDocumento(tipo, numero, credito)
        Catch ex As Exception
            ' A correlative reserved above is handed back so the series has no gap; manual numbers
            ' were never reserved.
            If modo <> 1 Then DisminuirNumbers(serie)
            BloquearPantalla(False)
            MsgBox("¡No se pudo registrar el documento!" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Facturar")
            Exit Sub
        End Try

        ' The steps from here on run after the commit, so the document is already recorded while
        ' they run.
        BuscaroCrearCustomer(txtrifcaja.Text)
        DescontarSaldosaFavor()
        ' The order number links each stock movement to the recorded sale.
        MoverInventario(numero, pedido)
        ImprimirTicket(tipo, numero)
        ' Manual documents (modo 1) are never sent to the digital-invoice provider.
        If UsingDigInvoice And modo <> 1 Then
            ' A refused send only shows a warning; the sale itself stays recorded.
            If Not EnviarDocumentoDigital(modo, numero) Then
                MsgBox("¡El documento digital no fue aceptado; quedó registrado para reenviarlo!", MsgBoxStyle.Exclamation, "Documento Digital")
            End If
        End If
        BloquearPantalla(False)
        ventas.LimpiarCuenta()
        Me.Close()
    End Sub

    ' Writes ventas, docventas and ispagos in one transaction; returns the order number (fpedid).
    Private Function GrabarDocumento(tipo As String, numero As String, credito As Boolean) As Integer
        ' The document date comes from the cash-register date label, while the time below uses the
        ' system clock.
        Dim fecha As Date = EformatTime(main.LblFecaja.Text)
        ' A credit sale falls due Nu1 days after the date; with Nu1 at 30 it is due thirty days
        ' later, and a cash sale is due the same day.
        Dim vence As Date = If(credito, fecha.AddDays(Nu1.Value), fecha)
        Dim igtf As Double = CDbl(lbltotigtf.Text)
        ' The stored total is the sale total plus IGTF, rounded to decTot decimals: 100 plus 3
        ' gives 103.
        Dim total As Double = My_Formati(CDbl(ventas.lbltotalVenta.Text) + igtf, decTot)
        Dim propina As Double = CDbl(LblpropinaMain.Text)
        Dim vende As String = cmbvende.Text
        ' Only the text after the first hyphen is kept, so "12-XYZ" is stored as "XYZ".
        If InStr(vende, "-") > 0 Then vende = Mid(vende, InStr(vende, "-") + 1)
        ' These two rates are stored with the sale (fameri, fempty2) and passed to LineasDePago to
        ' value the foreign parts.
        Dim r1 As Double = DevMonedaValorcambioDeCobroDBL(Monex1.ToString)
        Dim r2 As Double = DevMonedaValorcambioDeCobroDBL(Monex2.ToString)
        ' "hh" gives a 12-hour clock, so 14:05:09 is stored as "02:05:09 PM".
        Dim hora As String = Format(Now, "hh:mm:ss") & If(Now.Hour > 11, " PM", " AM")

        Using cn As New MySqlConnection(CadenaConexion(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal))
            cn.Open()
            Using tr As MySqlTransaction = cn.BeginTransaction()
                ' Gets the next order number as max plus one, or 1 on an empty table, with a
                ' locking read inside the transaction that also inserts the rows using it.
                Dim cmd As New MySqlCommand("select ifnull(max(fpedid),0)+1 from ventas for update", cn, tr)
                Dim pedido As Integer = CInt(cmd.ExecuteScalar())
                ' Index 0 of Bases is the exempt base, and indexes 1 to 3 are the three taxed
                ' bases matching Impuestos.
                Dim b() As Double = ventas.Bases, iv() As Double = ventas.Impuestos
                cmd.CommandText = "insert into ventas (fdate,fhora,ftipo,fpedid,fnumero,fclienten,fclienterif,fclientedir,fcondicion,fvence,ftotal,fequipo,fuser," &
                    "fbase1,fbase2,fbase3,fexento,fiva1,fiva2,fiva3,fotrimp,fcostot,fpco,fcobros,fretiva,frecargo,fpropina2,fvende,ftransporte,fameri,fempty2," &
                    "fpdesc,fdescuento,fespec,fncontrol,fdetallepago) values (@fecha,@hora,@tipo,@pedido,@numero,@nombre,@rif,@dir,@cond,@vence,@total,@equipo,@user," &
                    "@b1,@b2,@b3,@ex,@i1,@i2,@i3,@otro,@costo,@pco,@cobros,@ret,@recargo,@propina,@vende,@lugar,@r1,@r2,@pdesc,@desc,@espec,@control,@check)"
                With cmd.Parameters
                    .AddWithValue("@fecha", fecha) : .AddWithValue("@hora", hora) : .AddWithValue("@tipo", tipo) : .AddWithValue("@pedido", pedido)
                    ' Uses the third "|" field of the stored customer data when there is one;
                    ' otherwise it uses the typed identifier without dots or hyphens, so
                    ' "V-12.345" gives "V12345".
                    .AddWithValue("@numero", numero) : .AddWithValue("@nombre", Trim(txtnombrecaja.Text).ToUpper) : .AddWithValue("@rif", If(Split(ObtenerDatosdeClientes(txtrifcaja.Text, 1), "|").ElementAtOrDefault(2), Replace(Replace(Trim(txtrifcaja.Text), ".", ""), "-", "")))
                    .AddWithValue("@dir", txtdircaja.Text) : .AddWithValue("@cond", If(credito, "CREDITO", "CONTADO")) : .AddWithValue("@vence", vence)
                    .AddWithValue("@total", total) : .AddWithValue("@equipo", YoSoy) : .AddWithValue("@user", OperadorDiariodeTurno)
                    .AddWithValue("@b1", b(1)) : .AddWithValue("@b2", b(2)) : .AddWithValue("@b3", b(3)) : .AddWithValue("@ex", b(0))
                    .AddWithValue("@i1", iv(1)) : .AddWithValue("@i2", iv(2)) : .AddWithValue("@i3", iv(3))
                    .AddWithValue("@otro", CDbl(ventas.lblotroimp.Text)) : .AddWithValue("@costo", ventas.CostoTotal)
                    ' On credit the whole total is left pending (fpco) and nothing is collected; a
                    ' cash sale is the reverse.
                    .AddWithValue("@pco", If(credito, total, 0)) : .AddWithValue("@cobros", If(credito, 0, total))
                    .AddWithValue("@ret", CDbl(lblreteniva.Text)) : .AddWithValue("@recargo", CDbl(lblrecar.Text)) : .AddWithValue("@propina", propina)
                    .AddWithValue("@vende", vende) : .AddWithValue("@lugar", ventas.lbltipo.Text) : .AddWithValue("@r1", r1) : .AddWithValue("@r2", r2)
                    .AddWithValue("@pdesc", CDbl(lblprd.Text)) : .AddWithValue("@desc", CDbl(lbldesc1.Text))
                    ' The IGTF base is stored only when IGTF was charged.
                    .AddWithValue("@espec", If(igtf > 0, CDbl(lblcaligtf.Text), 0)) : .AddWithValue("@control", cmbcontrol.Text)
                    ' The check RventasNew verifies: SHA-256 of "fpedid_ftotal", ftotal as the DECIMAL(18,2) column gives it back.
                    .AddWithValue("@check", New Correo().ObtenerHashSHA256(pedido & "_" & total.ToString("0.00", Globalization.CultureInfo.InvariantCulture)))
                End With
                ' The header row goes in first; order 57 with total 103.5 hashes the text
                ' "57_103.50".
                cmd.ExecuteNonQuery()

                ' Each grid row becomes one docventas row; the same command is reused, so its
                ' parameters are cleared on every pass.
                For Each f As DataGridViewRow In ventas.dgvlineas.Rows
                    cmd.Parameters.Clear()
                    cmd.CommandText = "insert into docventas (dv_idpedido,dv_freenow,dv_dateseals,dv_qty,dv_code,dv_details,dv_priceunit,dv_taxid,dv_taxvalue," &
                        "dv_medida,dv_iddeparta,dv_idsupdep,dv_costo,dv_dctos,dv_cce) values (@p,0,@f,@q,@c,@d,@pr,@t,@tv,@m,@dep,@sub,@co,@dc,@cce)"
                    With cmd.Parameters
                        .AddWithValue("@p", pedido) : .AddWithValue("@f", fecha) : .AddWithValue("@q", f.Cells("cantidad").Value) : .AddWithValue("@c", f.Cells("codigo").Value)
                        .AddWithValue("@d", f.Cells("descripcion").Value) : .AddWithValue("@pr", f.Cells("precio").Value) : .AddWithValue("@t", f.Cells("taxid").Value)
                        .AddWithValue("@tv", f.Cells("tasa").Value) : .AddWithValue("@m", f.Cells("medida").Value) : .AddWithValue("@dep", f.Cells("depa").Value)
                        ' The line discount column is always written as 0; the other values are
                        ' copied from the cells as they are.
                        .AddWithValue("@sub", f.Cells("subdep").Value) : .AddWithValue("@co", f.Cells("costo").Value) : .AddWithValue("@dc", 0)
                        .AddWithValue("@cce", f.Cells("tipo").Value)
                    End With
                    cmd.ExecuteNonQuery()
                Next

                ' Only cash sales write payment lines, so a credit sale leaves ispagos empty for
                ' this order.
                If Not credito Then
                    For Each p As Object() In LineasDePago(r1, r2)
                        cmd.Parameters.Clear()
                        cmd.CommandText = "insert into ispagos (sidped,stipodoc,sdeta,smoneda,smontoa,smontob,stcambio,sref,sbanco,stipopago,sdatepay,sdebehaber) " &
                            "values (@p,@td,@de,@mo,@a,@b,@tc,@re,@ba,@tp,@f,@dh)"
                        With cmd.Parameters
                            ' The positions of p follow the layout of LineasDePago: detail,
                            ' currency, local amount, amount in its own currency, rate, reference,
                            ' bank, category, debit/credit flag.
                            .AddWithValue("@p", pedido) : .AddWithValue("@td", DevTipoDocumentoSoloPagosByte(tipo)) : .AddWithValue("@de", p(0)) : .AddWithValue("@mo", p(1))
                            .AddWithValue("@a", p(2)) : .AddWithValue("@b", p(3)) : .AddWithValue("@tc", p(4)) : .AddWithValue("@re", p(5)) : .AddWithValue("@ba", p(6))
                            .AddWithValue("@tp", p(7)) : .AddWithValue("@f", fecha) : .AddWithValue("@dh", p(8))
                        End With
                        cmd.ExecuteNonQuery()
                    Next
                End If
                ' The commit comes only after all three tables are written; an exception before it
                ' leaves the Using blocks without a commit, and the writes are discarded.
                tr.Commit()
                Return pedido
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Payment lines of a cash sale: {detail, currency, local amount, amount in its currency, rate, reference,
    ''' bank, category, credit entry}. A method's Monex1/Monex2 parts get a line each; the rest of its amount is
    ''' local. Change given and a cash advance go out as credit entries in cash.
    ''' </summary>
    Friend Function LineasDePago(r1 As Double, r2 As Double) As List(Of Object())
        Dim l As New List(Of Object())
        ' Medio adds up to three lines for one payment method: a local part, a Monex1 part and a
        ' Monex2 part.
        Dim Medio = Sub(i As Integer, cat As Integer, total As Label, m1 As Double, m2 As Double, detalle As String)
                        Dim t As Double = CDbl(total.Text)
                        ' A method with a zero or negative total adds no lines.
                        If t <= 0 Then Exit Sub
                        Dim a1 As Double = My_Formati(m1 * r1, decTot), a2 As Double = My_Formati(m2 * r2, decTot)
                        ' With t 1000, m1 10 at r1 36.5 (365) and m2 5 at r2 40 (200), the local
                        ' part is 435.
                        Dim local As Double = My_Formati(t - a1 - a2, decTot)
                        ' An exact payment covers the amount due even where its parts at the rate round above it: the last part is recorded at what remains.
                        If local < 0 And m2 > 0 Then a2 = My_Formati(a2 + local, decTot) : local = 0
                        ' When there is no Monex2 part, the rounding excess comes off the Monex1
                        ' line: 2.74 at 36.5 gives 100.01 against t 100, so it is recorded as
                        ' 100.00.
                        If local < 0 Then a1 = My_Formati(a1 + local, decTot)
                        ' The reference is kept in the label's Tag; appending "" gives text even
                        ' when no Tag is set.
                        Dim ref As String = CStr(total.Tag) & ""
                        ' Currency code 0 is local at rate 1, and codes 1 and 2 are the Monex1 and
                        ' Monex2 parts at their rates.
                        If local > 0 Then l.Add({Bralania.DevMedioPagoSTR(i), 0, local, local, 1, ref, detalle, cat, 0})
                        If m1 > 0 Then l.Add({Bralania.DevMedioPagoSTR(i), 1, a1, m1, r1, ref, detalle, cat, 0})
                        If m2 > 0 Then l.Add({Bralania.DevMedioPagoSTR(i), 2, a2, m2, r2, ref, detalle, cat, 0})
                    End Sub
        ' Cash has no foreign parts, so its whole total becomes one local line.
        Medio(1, 1, lblcash, 0, 0, "")
        Medio(2, 2, lbltdebit, CDbl(lbltdebit1.Text), CDbl(lbltdebit2.Text), lbldet_tdebit.Text)
        Medio(3, 3, lbltcredit, CDbl(lbltcredit1.Text), CDbl(lbltcredit2.Text), lbldet_tcredit.Text)
        Medio(4, 4, lblotros, CDbl(lblotro1.Text), CDbl(lblotro2.Text), lbldet_otrnacional.Text)
        ' The whole international amount is converted to Monex1 at r1: 365 at 36.5 gives 10, and
        ' the local part becomes 0; with r1 at 0 the amount stays local.
        Medio(12, 4, lblinternacional, If(r1 > 0, My_Formati(CDbl(lblinternacional.Text) / r1, decTot), 0), 0, lbldet_internacional.Text)
        Medio(5, 10, lblespecial, CDbl(lblespecial1.Text), CDbl(lblespecial2.Text), lbldet_especial.Text)
        Medio(9, 6, lblpmovil, CDbl(lblpm1.Text), CDbl(lblpm2.Text), lbldet_pmovil.Text)
        Medio(6, 8, lblcheque, 0, 0, lbldet_cheques.Text)
        ' Credit balances used and a prior payment share method 7; the balance's Monex parts come
        ' from lblafav2 and lblafav3.
        Medio(7, 9, lblutilizado, CDbl(lblafav2.Text), CDbl(lblafav3.Text), "")
        Medio(7, 9, lblpayprev, 0, 0, "Pago previo")
        ' Tax withheld by the customer is recorded as a payment line too.
        Medio(8, 8, lblreteniva, 0, 0, "")
        Dim cambio As Double = CDbl(lblpagado.Text) - CDbl(lblfinal.Text)
        ' Overpayment goes out as change, entered as a credit (last field 1): paid 120 against
        ' final 100 gives 20.
        If cambio > 0 Then l.Add({"Cambio", 0, My_Formati(cambio, decTot), My_Formati(cambio, decTot), 1, "", "", 1, 1})
        If CDbl(lblavanceef.Text) > 0 Then l.Add({"Avance de Efectivo", 0, CDbl(lblavanceef.Text), CDbl(lblavanceef.Text), 1, "", "", 1, 1})
        Return l
    End Function

    ' The credit balances used in the payment leave the customer's balances (A local, B Monex1, C Monex2).
    Private Sub DescontarSaldosaFavor()
        ' Nothing is taken off when no credit balance was used.
        If CDbl(lblutilizado.Text) <= 0 Then Exit Sub
        ' This uses its own connection, outside the document transaction.
        Using cn As New MySqlConnection(CadenaConexion(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal)),
              cmd As New MySqlCommand("update clientes set csaldoa=csaldoa-@a, csaldob=csaldob-@b, csaldoc=csaldoc-@c where cid=@id", cn)
            cmd.Parameters.AddWithValue("@a", CDbl(lblafav1.Text)) : cmd.Parameters.AddWithValue("@b", CDbl(lblafav2.Text))
            ' Val turns a non-numeric id label into 0.
            cmd.Parameters.AddWithValue("@c", CDbl(lblafav3.Text)) : cmd.Parameters.AddWithValue("@id", Val(LblIdCl.Text))
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' Each product line leaves the main place's stock (committed, then sold); services only count as sold.
    Private Sub MoverInventario(numero As String, pedido As Integer)
        Dim inv As New stock
        For Each f As DataGridViewRow In ventas.dgvlineas.Rows
            Dim code As String = f.Cells("codigo").Value, qty As Double = f.Cells("cantidad").Value
            ' The sold value is the line total less the global discount percentage: total 50 with
            ' lblprd 10 gives 45.
            Dim vendido As Double = CDbl(f.Cells("total").Value) * (1 - CDbl(lblprd.Text) / 100)
            ' Services only record the sale; goods are committed first and then sold.
            If DevTipoProdSTR(f.Cells("tipo").Value) = "Servicio" Then
                inv.Set_VenderIServicios(code, qty, numero, vendido, pedido)
            Else
                inv.Set_ComprometerProductos(code, qty, 0, True)
                inv.Set_Vender(code, qty, vendido, numero, 1, pedido)
            End If
        Next
    End Sub

    ' Ticket on the station's invoice printer (ImpFact); a fiscal printer prints the fiscal document itself.
    Private Sub ImprimirTicket(tipo As String, numero As String)
        ' Nothing is printed when no invoice printer is set or when a fiscal printer is in use.
        If ImpFact.Length = 0 Or Pfiscal Then Exit Sub
        ' The header lines are the company, its identifier, the document type, number and date,
        ' then the customer, followed by a 40-dash rule.
        Dim lineas As New List(Of String) From {NombreEmpresa.ToString, RifEmpresa.ToString, tipo & " N. " & numero & "  " & main.LblFecaja.Text,
            txtnombrecaja.Text.ToUpper, IDpais.ToString & " " & txtrifcaja.Text, New String("-"c, 40)}
        For Each f As DataGridViewRow In ventas.dgvlineas.Rows
            ' Each item line shows quantity, description and its formatted line total.
            lineas.Add(f.Cells("cantidad").Value & " x " & f.Cells("descripcion").Value & "  " & My_Formati(CDbl(f.Cells("total").Value), decTot, 1))
        Next
        lineas.AddRange({New String("-"c, 40), "Sub-Total " & lblsub.Text, "Descuento " & lbldesc1.Text, "Servicio " & lblrecar.Text,
            IVApais.ToString & " " & lbliva.Text, "IGTF " & lbltotigtf.Text, "TOTAL " & Mone.ToString & " " & My_Formati(CDbl(ventas.lbltotalVenta.Text) + CDbl(lbltotigtf.Text), decTot, 1),
            "Pago: " & lblpgo.Text, lbldetcambio.Text & " " & lblcambio.Text})
        Dim doc As New PrintDocument
        doc.PrinterSettings.PrinterName = ImpFact.ToString
        ' A printer name that is not valid skips printing without a message.
        If Not doc.PrinterSettings.IsValid Then Exit Sub
        ' Lines are drawn top-down, each one font height below the last, in 8-point Courier New.
        AddHandler doc.PrintPage, Sub(s, e)
                                      Dim fuente As New Font("Courier New", 8)
                                      For i As Integer = 0 To lineas.Count - 1
                                          e.Graphics.DrawString(lineas(i), fuente, Brushes.Black, 0, i * fuente.GetHeight(e.Graphics))
                                      Next
                                  End Sub
        Try
            ' A print error only shows a message; the sale is already recorded and stock has
            ' already moved.
            doc.Print()
        Catch ex As Exception
            MsgBox("¡No se pudo imprimir el ticket!" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Impresora " & ImpFact.ToString)
        End Try
    End Sub
End Class
