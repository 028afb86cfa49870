' Handles the payment form's start-up, customer lookup and IGTF tax recalculation, and passes
' totals back to the sales form when the form closes. On load the form sets up controls by country
' code, fills the waiter list from the database, and then either reloads the customer whose id is
' already in LblIdCl or locks or unlocks the customer fields. BuscarClienteAqui splits a
' pipe-delimited customer record into the fields, balances, credit limit and status. CheckIGTF
' rebuilds lblfinal from the sales form's total and feeds InformaCambioOtrasMonedas. Closing
' resets the IGTF label on the sales form, saves the local settings and disposes the form.
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices.Marshal
Imports RestSharp
Partial Public Class Pagos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the IGTF amount held by the sales form and re-sums its invoice there, so the sale no
    ''' longer includes tax added here, then closes.
    ''' </summary>
    Private Sub RegresarAVentasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RegresarAVentasToolStripMenuItem.Click
        ventas.lbligtf.Text = 0
        ventas.AutosumaFac()
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Returns True only when a record is found and parsed. An empty or "0" key returns False at
    ''' once without clearing anything. A lookup that finds nothing clears the customer and calls
    ''' LockClientesAqui(False). Any exception, such as a record with fewer than 19 fields, clears
    ''' the data and returns False.
    ''' </summary>
    Friend Function BuscarClienteAqui(Bfind As String, Op As Integer) As Boolean
        If Bfind = "" Then
            Return False
        ElseIf Bfind = "0" Then
            Return False
        Else
            ' Op is passed through unchanged and selects how Bfind is matched. The result is one
            ' line with fields separated by "|".
            Dim rs As String = ObtenerDatosdeClientes(Bfind, Op)
            Try
                If rs = "" Then
                    LimpiarDatosClientes()
                    LockClientesAqui(False)
                    Return False
                Else
                    lblinforma.Text = "¡Encontrado (" & Strings.Left(txtrifcaja.Text, 10) & " ...!)"
                    Dim DatosCliente As String() = Split(rs, "|")
                    LblIdCl.Text = Val(DatosCliente(0)) 'Id del cliente en clientes
                    txtnombrecaja.Text = DatosCliente(1) 'Nombre
                    txtrifcaja.Text = DatosCliente(2) 'rIF-CI
                    txtdircaja.Text = DatosCliente(3) 'Direccion
                    txttelcaja.Text = DatosCliente(4) 'Telefono
                    txtemail.Text = DatosCliente(5) 'email
                    Dim LeDeuda As Double = 0 '(Calculo de lo que debe)
                    Dim Lefavor As Double = 0
                    Dim laFavorB As Double = 0
                    Dim laFavorC As Double = 0
                    Dim LimiteD As Double = 0
                    ' Debt, credit balances and limit stay at 0 when their field is not numeric,
                    ' so a blank field never throws here.
                    If IsNumeric(DatosCliente(6)) Then
                        LeDeuda = DatosCliente(6)
                    End If
                    If IsNumeric(DatosCliente(7)) Then
                        Lefavor = DatosCliente(7)
                    End If
                    If IsNumeric(DatosCliente(8)) Then
                        LimiteD = DatosCliente(8)
                    End If
                    If IsNumeric(DatosCliente(15)) Then
                        laFavorB = DatosCliente(15)
                    End If
                    If IsNumeric(DatosCliente(16)) Then
                        laFavorC = DatosCliente(16)
                    End If
                    lbldeuda1.Text = LeDeuda
                    lblafavorA.Text = Lefavor
                    lblafavorB.Text = laFavorB
                    lblafavorC.Text = laFavorC
                    cmbjuridica.Text = DevJuridicoSTR(CInt(Val(DatosCliente(9))))
                    cmbidentifica.Text = DevIdentificaSTR(CInt(Val(DatosCliente(10))))
                    cmbcontribuye.Text = DevContribuyeSTR(CInt(Val(DatosCliente(11))))
                    ' Must run after the three balance labels are set, because the btnsaldo check
                    ' below reads the total it computes.
                    SumaSaldosafav()
                    If lbltotalafavor.Text > 0 Then
                        btnsaldo.Enabled = True
                    Else
                        btnsaldo.Enabled = False
                    End If
                    ' A limit stored in another currency is converted with the collection rate of
                    ' Monex1 (mode 2) or Monex2 (mode 3). Any other mode keeps the stored number
                    ' as it is.
                    If LimiteD > 0 Then
                        If IlimiteCredit = 2 Then
                            LimiteD = PriceInDifMoneyUPS(LimiteD, DevMonedaValorcambioDeCobroDBL(Monex1.ToString))
                        ElseIf IlimiteCredit = 3 Then
                            LimiteD = PriceInDifMoneyUPS(LimiteD, DevMonedaValorcambioDeCobroDBL(Monex2.ToString))
                        End If
                    End If
                    ' Shows the credit still available. With a limit of 500 and a debt of 120 the
                    ' box shows 380, and it goes negative when the debt passes the limit.
                    txtlimite.Text = My_Formati(LimiteD - LeDeuda, decTot, 0)
                    Dim estaactivo As Integer = CInt(Val(DatosCliente(12)))
                    ' For an inactive customer, invoicing, discounts and the menu are disabled and
                    ' Timer1 is started. An active customer turns them back on and stops the
                    ' timer.
                    If estaactivo = 0 Then
                        lblstatus.Text = "¡Cliente Inactivo!"
                        MenuStrip1.Enabled = False
                        Button1.Enabled = False
                        btndescuento.Enabled = False
                        Timer1.Enabled = True
                    Else
                        lblstatus.Text = ""
                        MenuStrip1.Enabled = True
                        Button1.Enabled = True
                        btndescuento.Enabled = True
                        Timer1.Enabled = False
                        lblstatus.ForeColor = Color.Red
                        ' A positive value in field 17 replaces the blank status with the
                        ' overdue-documents warning.
                        If Val(DatosCliente(17)) > 0 Then
                            lblstatus.Text = "¡Cliente con DOC Vencidos!"
                            lblstatus.ForeColor = Color.Red
                        End If
                    End If
                    LblIdMembresia.Text = DatosCliente(18) '(FL MEMBER ID)
                    FuncionesEspecialesByCountry()
                    lblextradatos.Text = DatosCliente(13)
                    LockClientesAqui(True)
                    Return True
                End If
            Catch ex As Exception
                LimpiarDatosClientes()
                Return False
            End Try
        End If

    End Function
    ''' <summary>
    ''' The combos are reset to their defaults only when empty, so the last legal-type,
    ''' identification and taxpayer choices remain. Zeroing lblutilizado and the balance labels
    ''' before SumaPagos makes the payment totals recompute without any used credit.
    ''' </summary>
    Private Sub LimpiarDatosClientes()
        lblinforma.Text = ""
        txtnombrecaja.Clear()
        LblIdCl.Text = 0
        txtrifcaja.Clear()
        txtdircaja.Clear()
        txttelcaja.Clear()
        txtemail.Clear()
        lbldeuda1.Text = 0 '(Calculo de lo que debe)
        LblIdMembresia.Text = 0 '(FL MEMBER ID)
        lblafavorA.Text = 0
        lblafavorB.Text = 0
        lblafavorC.Text = 0
        SumaSaldosafav()
        btnsaldo.Enabled = False
        If cmbjuridica.Text = "" Then
            cmbjuridica.Text = DevJuridicoSTR(0)
        End If
        If cmbidentifica.Text = "" Then
            cmbidentifica.Text = DevIdentificaSTR(0)
        End If
        If cmbcontribuye.Text = "" Then
            cmbcontribuye.Text = DevContribuyeSTR(0)
        End If
        lblextradatos.Text = ""
        lblafav1.Text = 0
        lblafav2.Text = 0
        lblafav3.Text = 0
        lblutilizado.Text = 0
        SumaPagos()
    End Sub
    ''' <summary>
    ''' All three labels are blanked first, so they stay empty unless prices are shown in another
    ''' currency. Final, paid and change amounts are then converted into Monex1 at its collection
    ''' rate.
    ''' </summary>
    Private Sub InformaCambioOtrasMonedas()
        Label1.Text = ""
        Label43.Text = "" 'pagado
        Label50.Text = "" 'cambio
        If PvpEnOtraMOneda = True Then
            Label1.Text = Monex1.ToString & " " & My_Formati(PriceInDifMoneyDownS(lblfinal.Text, DevMonedaValorcambioDeCobroDBL(Monex1.ToString)), decTot, 1)
            Label43.Text = Monex1.ToString & " " & My_Formati(PriceInDifMoneyDownS(lblpagado.Text, DevMonedaValorcambioDeCobroDBL(Monex1.ToString)), decTot, 1)
            Label50.Text = Monex1.ToString & " " & My_Formati(PriceInDifMoneyDownS(lblcambio.Text, DevMonedaValorcambioDeCobroDBL(Monex1.ToString)), decTot, 1)
        End If
    End Sub

    Friend Sub CheckIGTF()
        'AQUI CALCULO Y VERIFICO EL CALCULO DEL IGTF
        If IsAgenteRetIva = True And MyCodeCountry = 862 Then
            lblcaligtf.Text = My_Formati(0, decTot, 1) '0,00%
            lbltotigtf.Text = My_Formati(0, decTot, 1) '0,00%
            ' Resets the final amount to sale plus tip and cash advance, with no tax. Every early
            ' exit below leaves this untaxed figure.
            lblfinal.Text = My_Formati(CDbl(ventas.lbltotalVenta.Text) + CDbl(LblpropinaMain.Text) + CDbl(lblavanceef.Text), decTot, 1)
            ' LaOp 1 means a cash sale paid with multiple methods, where only the amount in
            ' lblespecial plus lblinternacional is taxed. LaOp 0 taxes the whole sale.
            Dim LaOp As Short = 0
            Dim LaD As Double = CDbl(lblespecial.Text) + CDbl(lblinternacional.Text)
            If lbltipodevenTa.Text = "Venta de Contado" Then
                If rbmultiple.Checked = True And lbltipodevenTa.Text = "Venta de Contado" Then
                    LaOp = 1
                End If
            Else
                ' On a non-cash sale the tax is applied only when chkcalcularigt is checked, and
                ' then the full final amount is what must be non-zero.
                If chkcalcularigt.CheckState = CheckState.Unchecked Then
                    Exit Sub
                Else
                    LaD = CDbl(lblfinal.Text)
                End If
            End If
            ' On a cash sale this exit happens when lblespecial and lblinternacional total 0.
            If LaD = 0 Then Exit Sub
            ' lblfinal was just reset, so this base works out to the sale total alone, without tip
            ' or cash advance.
            lblcaligtf.Text = My_Formati(CDbl(lblfinal.Text) - CDbl(LblpropinaMain.Text) - CDbl(lblavanceef.Text), decTot, 1)
            lbltotigtf.Text = My_Formati(0, decTot, 1)
            Dim lbases, tasa As Double
            lbases = CDbl(lblcaligtf.Text)
            tasa = 3 'tasa 3%
            ' The taxed base is capped at the sale total. With a sale of 100 and 50 in those
            ' payments the tax is 1.50. With 150 in those payments the base is capped at 100 and
            ' the tax is 3.00.
            If LaOp = 1 Then
                Dim ParaIG As Double = LaD
                If LaD > lbases Then ParaIG = lbases
                Dim LaBase As Double = ParaIG
                If LaBase < 0 Then LaBase = 0
                lblcaligtf.Text = My_Formati(LaBase, decTot, 1)
                lbltotigtf.Text = My_Formati(LaBase * tasa / 100, decTot, 1)
                lblfinal.Text = My_Formati(CDbl(ventas.lbltotalVenta.Text) + CDbl(lbltotigtf.Text) + CDbl(LblpropinaMain.Text) + CDbl(lblavanceef.Text), decTot, 1)
            Else
                ' Taxes the whole sale. A sale of 200 gives 6.00, which is added to the sale, tip
                ' and cash advance in lblfinal.
                lblcaligtf.Text = My_Formati(CDbl(ventas.lbltotalVenta.Text), decTot, 1)
                lbltotigtf.Text = My_Formati(lbases * tasa / 100, decTot, 1)
                lblfinal.Text = My_Formati(CDbl(ventas.lbltotalVenta.Text) + CDbl(lbltotigtf.Text) + CDbl(LblpropinaMain.Text) + CDbl(lblavanceef.Text), decTot, 1)
            End If
            InformaCambioOtrasMonedas()

        End If
    End Sub
    ''' <summary>
    ''' The steps run in order: settings and currency labels first, then clearing payments and
    ''' parameters, then country-specific combos, then the customer lookup, and the payment profile
    ''' last.
    ''' </summary>
    Private Sub Pagos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LocalConfOpen()
        lblpgo.BackColor = MyColorDordaBex
        Label24.BackColor = MyColorDordaBex
        lblinforma.BackColor = MyColorDordaBex
        Label40.Text = "Total Pagado " & Mone.ToString()
        lbldetcambio.Text = "Total Cambio " & Mone.ToString() 'monedas
        Label6.Text = Mone.ToString() 'monedas abreviadas de nacional
        If PermiteNTE = True Then
            mnuntesi.Visible = True
        End If
        btndescuento.Text = "Descuentos (%)"
        If YesCupon Then btndescuento.Text = "Cupon/Descuento (%)"
        ' If both currency menu items are checked, moneda B wins because it is tested second.
        If ventas.EnMonedaAToolStripMenuItem.Checked Then LaTipoMone = 1
        If ventas.EnMonedaBToolStripMenuItem.Checked Then LaTipoMone = 2
        lblmonedaNTE.Text = DevMonedaSTR(LaTipoMone)
        ClearPagos()
        ClearParametros()
        Label18.Text = Mone.ToString()
        lblfechae.Text = main.LblFecaja.Text
        lblfechavence.Text = main.LblFecaja.Text
        lblinforma.Text = ""
        lblstatus.Text = ""
        LblPedidoNro.Text = 0
        If exigecontrolN = True And Pfiscal = False Then
            cmbcontrol.Enabled = True
        Else
            cmbcontrol.Enabled = False
        End If
        ' When a waiter is required and the sales form already carries one, the combo is locked to
        ' that name. Otherwise the combo is enabled and filled from the database.
        If LovenDen = True Then
            If ObligaMes = True Then
                If ventas.LblMesname.Text <> "" Then
                    cmbvende.Enabled = False
                    cmbvende.Text = ventas.LblMesname.Text
                Else
                    cmbvende.Enabled = True
                    LlenarMesoneros()
                End If
            Else
                cmbvende.Enabled = True
                LlenarMesoneros()
            End If
        Else
            cmbvende.Enabled = False
        End If

        cmbjuridica.Enabled = True
        cmbjuridica.Items.Clear()
        cmbjuridica.Items.Add("Persona Natural")
        cmbjuridica.Items.Add("Persona Jurídica")
        cmbjuridica.Text = "Persona Natural"

        cmbidentifica.Enabled = False
        cmbidentifica.Items.Clear()
        cmbidentifica.Text = ""

        cmbcontribuye.Enabled = False
        cmbcontribuye.Items.Clear()
        cmbcontribuye.Text = ""
        ' Each country code branch fills the identification and taxpayer combos differently. Only
        ' code 862 shows the IGTF panel and checkbox that CheckIGTF works with.
        If MyCodeCountry = 170 Then
            btnmoredata.Enabled = True
            cmbidentifica.Enabled = True
            Dim DEAJT As New Datas_COL
            DEAJT.Listar_Identificacion(cmbidentifica)
            cmbcontribuye.Enabled = True
            cmbcontribuye.Items.Add("Simplificado")
            cmbcontribuye.Items.Add("Común")
            cmbcontribuye.Text = "Simplificado"
            btnservicio.Enabled = True
            btnservicio.Text = "% Servicio"
            If UsingDigInvoice Then
                tladjuntar.Enabled = True
            End If
        ElseIf MyCodeCountry = 32 Then
            cmbcontribuye.Enabled = True
            cmbcontribuye.Items.Add("I = Responsable Inscripto")
            cmbcontribuye.Items.Add("N = No Responsable")
            cmbcontribuye.Items.Add("M = Monotributista")
            cmbcontribuye.Items.Add("E = Exento")
            cmbcontribuye.Items.Add("F = Consumidor Final")
            cmbcontribuye.Items.Add("T = Monotributista Social")
            cmbcontribuye.Items.Add("P = Monotributo Trabajador Independiente Promovido")
            cmbcontribuye.Items.Add("U = No Categorizado")
            cmbidentifica.Items.Add(IDpais.ToString())
            cmbidentifica.Text = IDpais.ToString()
        ElseIf MyCodeCountry = 218 Then
            btnmoredata.Enabled = True
            cmbidentifica.Enabled = True
            Dim DEAJT As New Datas_ECU
            DEAJT.Listar_Identificacion(cmbidentifica)
            cmbcontribuye.Enabled = True
            cmbcontribuye.Items.Add("Simplificado")
            cmbcontribuye.Items.Add("Común")
            cmbcontribuye.Text = "Simplificado"
            btnservicio.Enabled = True
            btnservicio.Text = "% Servicio"
            If UsingDigInvoice Then
                tladjuntar.Enabled = True
            End If
        ElseIf MyCodeCountry = 862 Then
            cmbidentifica.Enabled = True
            cmbidentifica.Items.Add(IDpais.ToString())
            cmbidentifica.Items.Add("Cédula")
            cmbidentifica.Items.Add("Pasaporte")
            cmbidentifica.Text = IDpais.ToString()
            PnlIGTF.Visible = True
            chkcalcularigt.Visible = True
        Else
            btnservicio.Enabled = False
            btnservicio.Text = lblrper.Text & " % Servicio"
            cmbidentifica.Enabled = False
            cmbidentifica.Items.Add(IDpais.ToString())
            cmbidentifica.Text = IDpais.ToString()
        End If

        SumaPagos()
        ' A customer id already placed in LblIdCl before loading is looked up again with Op 0.
        ' Otherwise a typed RIF and name are copied into TxtSearch and the fields are unlocked for
        ' editing.
        If Val(LblIdCl.Text) > 0 Then
            BuscarClienteAqui(LblIdCl.Text, 0)
        Else
            If txtrifcaja.Text <> "" And txtnombrecaja.Text <> "" Then
                TxtSearch.Text = txtrifcaja.Text
                LockClientesAqui(False)
                txtdircaja.Focus()
            Else
                LockClientesAqui(True)
            End If
        End If
        FuncionesEspecialesByCountry()
        RellenarBotonesText()
        CargarProfilePagos(LosMediosCobros.ToString())
        If YesVpos > 0 Then
            SienlaceVpos = 1
        End If
    End Sub
    Private Sub Pagos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Removes the sales form's IGTF only when a tax was applied here, so closing without a tax
        ' leaves the sales total alone.
        If CDbl(lbltotigtf.Text) <> 0 Then
            ventas.lbligtf.Text = 0
            ventas.AutosumaFac()
        End If
        txtrifcaja.Text = Nothing
        txtnombrecaja.Text = Nothing
        txtdircaja.Text = Nothing
        txttelcaja.Text = Nothing
        LocalConfSave()
        Me.Dispose()
    End Sub
    Private Sub Pagos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        btncash.Focus()
        ' In robot mode the form pays in cash and searches customer "1" with Op 2. If that
        ' customer is not found it fills in test data, then triggers invoicing without user input.
        If ModoRobot = 1 Then
            btncash.PerformClick()
            TxtSearch.Text = "1"
            Dim OperadorN As Short = 1
            If Not BuscarClienteAqui(1, 2) Then
                txtrifcaja.Text = "1"
                txtnombrecaja.Text = "Prueba de DordaBex Robot"
                Me.Refresh()
            End If
            FacturarToolStripMenuItem.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' When the connection cannot be opened the combo is left as it was. Once connected, every path
    ''' closes CoN, and each item is built as "vid-vnombre", for example "3-Ana".
    ''' </summary>
    Private Sub LlenarMesoneros()
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then
            Exit Sub
        End If
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select vid, vnombre from mesoneros;"
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            If MyData.Rows.Count = 0 Then
                CN_Close(CoN)
                cmbvende.Items.Clear()
            Else
                cmbvende.Items.Clear()
                Dim i As Integer
                For i = 0 To MyData.Rows.Count - 1
                    cmbvende.Items.Add(MyData.Rows(i).Item("vid").ToString() & "-" & MyData.Rows(i).Item("vnombre").ToString())
                Next
                CN_Close(CoN)
            End If
        Catch ex As Exception
            CN_Close(CoN)
        End Try
    End Sub
    ''' <summary>
    ''' The buttons only click their menu items, so each action has a single handler whether started
    ''' from the menu or from a button.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        FacturarToolStripMenuItem.PerformClick()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        RegresarAVentasToolStripMenuItem.PerformClick()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        SeleccionarClienteToolStripMenuItem.PerformClick()
    End Sub
End Class
