' Form part for suppliers that controls when the window may close, sets up its labels and options
' on load, and turns the withholding-report period combo into a date range. Load fills the
' supplier list and the currency texts, disables the options for currencies whose internal
' exchange value is 0, and opens the supplier whose id is in Tag. It then calls InicioReporte,
' which fills the period combo and sets both report dates to the cash date. Each period choice
' sets DateRet1 and DateRet2 and calls Seleccionar(False). Every close attempt depends on TlSave
' being disabled.
Partial Public Class proveedor
    Inherits System.Windows.Forms.Form

#Region "retenciones"


    Private Sub SalirToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
        ' FormClosing keeps the form open while TlSave is enabled; then it is not disposed either.
        If TlSave.Enabled = False Then Me.Dispose()
    End Sub

    ''' <summary>
    ''' Any close request, from the menu or the window itself, is cancelled while TlSave is enabled,
    ''' so the form can only close once TlSave is disabled.
    ''' </summary>
    Private Sub proveedor_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If TlSave.Enabled = False Then
            e.Cancel = False ' close program
        Else
            e.Cancel = True ' don't close
            Exit Sub
        End If

    End Sub

    Private Sub frmbase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListaProveedoresR("")
        LblDataProvee.BackColor = MyColorD3xD
        Label17.BackColor = MyColorD3xD
        lblAcontece.BackColor = MyColorD3xD
        tlincluirSaldoEnmoneda.Text = "Incluir Saldo en " & Mone.ToString
        tlincluirSaldoEnmoneda1.Text = "Incluir Saldo en " & Monex1.ToString
        tlincluirSaldoEnmoneda2.Text = "Incluir Saldo en " & Monex2.ToString
        tldisminuirSaldoEnmoneda.Text = "Disminuir Saldo en " & Mone.ToString
        tldisminuirSaldoEnmoneda1.Text = "Disminuir Saldo en " & Monex1.ToString
        tldisminuirSaldoEnmoneda2.Text = "Disminuir Saldo en " & Monex2.ToString

        ' A currency whose internal exchange value comes back as 0 loses both its include and its
        ' reduce option. For example, if Monex1 gives 0, only the Mone and Monex2 items stay
        ' usable.
        If DevMonedaValorcambioInternaDBL(Monex1.ToString) = 0 Then
            tlincluirSaldoEnmoneda1.Enabled = False
            tldisminuirSaldoEnmoneda1.Enabled = False
        End If
        If DevMonedaValorcambioInternaDBL(Monex2.ToString) = 0 Then
            tlincluirSaldoEnmoneda2.Enabled = False
            tldisminuirSaldoEnmoneda2.Enabled = False
        End If
        Label1.Text = IDpais.ToString

        Me.Location = New Point(6, 8)

        LblMOnedaMain.Text = DevMonedaSTR(CuentasEnDivisasShort)
        Label13.Text = "Total Deuda " & DevMonedaSTR(CuentasEnDivisasShort)
        Label19.Text = "Saldo a Favor en " & Mone.ToString
        Label36.Text = "Saldo a Favor en " & Monex1.ToString
        Label40.Text = "Saldo a Favor en " & Monex2.ToString
        Label48.Text = "Total Documentos " & DevMonedaSTR(CuentasEnDivisasShort) 'ponemos esto en monedas internacionales
        Label51.Text = "Total Pagado " & DevMonedaSTR(CuentasEnDivisasShort) 'ponemos esto en monedas internacionales
        Label53.Text = "Total por Pagar " & DevMonedaSTR(CuentasEnDivisasShort) 'ponemos esto en monedas internacionales

        Label35.Text = "Porcentaje de Retención de " + IVApais.ToString
        ' Mid(text, 3) keeps everything after the first two characters and prefixes "01". This
        ' expects the cash date text to start with a two-digit day, so "15/…" becomes "01/…", the
        ' first day of that month.
        date1.Value = "01" + Mid(main.LblFecaja.Text, 3)
        date2.Value = main.LblFecaja.Text

        Label28.Text = "Total Documentos " + DevMonedaSTR(CuentasEnDivisasShort) 'ponemos esto en monedas internacionales
        Label29.Text = "Total Pagado " + DevMonedaSTR(CuentasEnDivisasShort)

        ' The exchange-rate labels start hidden and are shown only when CuentasEnDivisasShort is
        ' non-zero. The rate text is filled either way.
        LblTasaCambioDeuda.Visible = False
        ltas.Visible = False
        If CuentasEnDivisasShort <> 0 Then
            LblTasaCambioDeuda.Visible = True
            ltas.Visible = True
        End If

        LblTasaCambioDeuda.Text = (DevMonedaValorcambioDeCobroDBL(Monex1.ToString))       'ponemos esto en monedas internacionales
        ' Val returns 0 for an empty or non-numeric Tag, so no supplier is looked up. When
        ' FindProvee succeeds, the second tab is selected.
        If Val(Tag) > 0 Then

            If FindProvee(Val(Tag), 0) = True Then
                TabControl1.SelectTab(1)
            End If
        End If
        ' InicioReporte runs after the supplier lookup, so the report dates always start at the
        ' cash date.
        InicioReporte()
        EstructurarDatosConst(1)
    End Sub
    Friend Sub InicioReporte()
        cmbmovingReten.Items.Clear()
        cmbmovingReten.Items.Add("HOY")
        cmbmovingReten.Items.Add("EL DIA")

        cmbmovingReten.Items.Add("AYER")
        cmbmovingReten.Items.Add("MES ACTUAL")
        cmbmovingReten.Items.Add("MES ANTERIOR")
        cmbmovingReten.Items.Add("MES")

        cmbmovingReten.Items.Add("AÑO ACTUAL")
        cmbmovingReten.Items.Add("AÑO ANTERIOR")
        cmbmovingReten.Text = "HOY"

        DateRet1.Text = main.LblFecaja.Text
        DateRet2.Text = main.LblFecaja.Text
        ColumnasHsoric(0)
        lblWhat.Text = IVApais.ToString
        Seleccionar(False)
    End Sub
    Private Sub Cmbmoving_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbmovingReten.KeyPress
        Select Case e.KeyChar
            Case Microsoft.VisualBasic.ChrW(Keys.Enter) : Exit Sub
        End Select
        ' Every key except Enter is replaced with character 0, so nothing can be typed and the
        ' period can only be picked from the list.
        e.KeyChar = Microsoft.VisualBasic.ChrW(0)
    End Sub
    Private Sub Cmbmoving_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbmovingReten.SelectedIndexChanged

        ' Both pickers start disabled. Only "EL DIA" and "MES" re-enable the first one, and "POR
        ' RANGO" re-enables both.
        DateRet1.Enabled = False
        DateRet2.Enabled = False
        Dim DesdeMoving As Date
        Dim HastaMoving As Date
        If cmbmovingReten.Text = "AYER" Then
            DesdeMoving = DateAdd(DateInterval.Day, -1, CDate(main.LblFecaja.Text)).ToString
            HastaMoving = DesdeMoving

        ElseIf cmbmovingReten.Text = "EL DIA" Then
            DesdeMoving = CDate(main.LblFecaja.Text)
            HastaMoving = CDate(main.LblFecaja.Text)
            DateRet1.Enabled = True
            DateRet1.Focus()
        ElseIf cmbmovingReten.Text = "MES ACTUAL" Then
            DesdeMoving = Inicio_del_Mes(main.LblFecaja.Text)
            Dim axis As Date = CDate(main.LblFecaja.Text)
            ' DateSerial rebuilds the cash date from its year, month and day, so the end of the
            ' range carries no time part.
            HastaMoving = DateSerial(axis.Year, axis.Month, axis.Day)

        ElseIf cmbmovingReten.Text = "MES ANTERIOR" Then

            ' This steps back one month from the cash date and then takes that month's start and
            ' end. A cash date in March gives a range across February.
            DesdeMoving = DateAdd(DateInterval.Month, -1, CDate(main.LblFecaja.Text)).ToString
            DesdeMoving = Inicio_del_Mes(DesdeMoving)
            HastaMoving = Fin_del_Mes(DesdeMoving)

        ElseIf cmbmovingReten.Text = "MES" Then

            ' Unlike the other presets, "MES" takes its month from DateRet1's current value, not
            ' from the cash date.
            DesdeMoving = Inicio_del_Mes(DateRet1.Value)
            HastaMoving = Fin_del_Mes(DesdeMoving)
            DateRet1.Enabled = True
            DateRet1.Focus()
        ElseIf cmbmovingReten.Text = "AÑO ACTUAL" Then

            DesdeMoving = Inicio_del_Año(main.LblFecaja.Text)
            Dim ax As Date = CDate(main.LblFecaja.Text)
            HastaMoving = DateSerial(ax.Year, ax.Month, ax.Day)

        ElseIf cmbmovingReten.Text = "AÑO ANTERIOR" Then

            ' This steps back one year from the cash date, so a cash date in any month gives the
            ' start and end of the previous year.
            DesdeMoving = DateAdd(DateInterval.Year, -1, CDate(main.LblFecaja.Text)).ToString
            DesdeMoving = Inicio_del_Año(DesdeMoving)
            HastaMoving = Fin_del_Año(DesdeMoving)

        ElseIf cmbmovingReten.Text = "POR RANGO" Then

            DesdeMoving = CDate(main.LblFecaja.Text)
            HastaMoving = CDate(main.LblFecaja.Text)
            DateRet1.Enabled = True
            DateRet2.Enabled = True
            DateRet1.Focus()
        Else
            ' "HOY" and any text that matches no branch use the cash date for both ends of the
            ' range.
            DesdeMoving = CDate(main.LblFecaja.Text)
            HastaMoving = CDate(main.LblFecaja.Text)
        End If

        DateRet1.Value = DesdeMoving
        DateRet2.Value = HastaMoving

        ' The new range is written to the pickers before Seleccionar(False) runs.
        Seleccionar(False)
    End Sub

#End Region 'retenciones

End Class
