' Drives the supplier form: it builds the caption for the chosen retention period, moves focus or
' runs the query when Enter is pressed on the date pickers, switches the edit controls between
' locked and editable, and fills or blanks the supplier fields. The queries share the form-level
' MyData table, the MyCommand command, the MyAdapter adapter and the CoN connection. FindProvee
' fills MyData with one supplier and then CtrlClear(True) copies row 0 into the controls, so
' CtrlClear(True) is only valid after a fill that returned rows. Each query connects with
' ConectaLe and calls CN_Close whether the fill succeeds or throws.
Imports MySql.Data.MySqlClient

Partial Public Class proveedor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds lblAcontece from the period text in cmbmovingReten and the pickers. For "EL DIA"
    ''' and "MES" it also moves DateRet2: for example, "MES" sets DateRet2 to
    ''' Fin_del_Mes(DateRet1.Value). That raises DateRet2.ValueChanged and re-enters this method
    ''' once, and the second pass assigns the same value again, so no further event fires.
    ''' </summary>
    Private Sub Seleccionar(Optional Chispa As Boolean = False)
        Dim FECHA = DateRet1.Value
        Dim Aconte = ""
        ' The comparisons are exact and case-sensitive. Any other text leaves Aconte empty, so the
        ' caption reads just "Retenciones".
        If cmbmovingReten.Text = "HOY" Then
            Aconte = " De " & cmbmovingReten.Text & " (" & DateRet1.Value & ")"
        ElseIf cmbmovingReten.Text = "AYER" Then
            Aconte = " De " & cmbmovingReten.Text & " (" & DateRet1.Value & ")"
        ElseIf cmbmovingReten.Text = "EL DIA" Then
            Aconte = " De " & cmbmovingReten.Text & " (" & DateRet1.Value & ")"
            ' Single-day mode collapses the range so that both pickers hold the same date.
            DateRet2.Value = DateRet1.Value
        ElseIf cmbmovingReten.Text = "MES ACTUAL" Then
            ' The month and year captions read only DateRet1, through FECHA, and ignore DateRet2.
            Aconte = " Del Mes " & Dev_Mes(Val(FECHA.Month)) & " - " & FECHA.Year
        ElseIf cmbmovingReten.Text = "MES ANTERIOR" Then
            Aconte = " Del Mes " & Dev_Mes(Val(FECHA.Month)) & " - " & FECHA.Year
        ElseIf cmbmovingReten.Text = "MES" Then
            Aconte = " Del Mes " & Dev_Mes(Val(FECHA.Month)) & " - " & FECHA.Year
            DateRet2.Value = Fin_del_Mes(DateRet1.Value)
        ElseIf cmbmovingReten.Text = "AÑO ACTUAL" Then
            Aconte = " Del Año " & FECHA.Year
        ElseIf cmbmovingReten.Text = "AÑO ANTERIOR" Then
            Aconte = " Del Año " & FECHA.Year
        ElseIf cmbmovingReten.Text = "POR RANGO" Then
            Aconte = " Por Rango Desde (" & DateRet1.Value & ") Hasta (" & DateRet2.Value & ")"
        End If
        lblAcontece.Text = "Retenciones" & Aconte
    End Sub
    ''' <summary>
    ''' Enter on the first date goes to the second picker when it is enabled. Otherwise it runs the
    ''' query at once, so modes that use one date need one keypress.
    ''' </summary>
    Private Sub DateRet1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DateRet1.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            If DateRet2.Enabled = True Then
                DateRet2.Focus()
            Else
                TlConsultReten.PerformClick()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter on the second date runs the query only while TlConsultReten is enabled.
    ''' </summary>
    Private Sub DateRet2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DateRet2.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            If TlConsultReten.Enabled = True Then
                TlConsultReten.PerformClick()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any change to either picker refreshes the caption, including changes that Seleccionar itself
    ''' makes to DateRet2.
    ''' </summary>
    Private Sub DateRet2_ValueChanged(sender As Object, e As EventArgs) Handles DateRet2.ValueChanged
        Seleccionar()
    End Sub
    Private Sub DateRet1_ValueChanged(sender As Object, e As EventArgs) Handles DateRet1.ValueChanged
        Seleccionar()
    End Sub
    ''' <summary>
    ''' TlSave.Enabled serves as the edit-in-progress flag, so clicking again while a record is
    ''' being edited does nothing. The handler then unlocks and blanks the fields, resets the
    ''' invoice counter label, and opens the tab at index 1 with focus on txtrif.
    ''' </summary>
    Private Sub NuevoProveedorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoProveedorToolStripMenuItem.Click
        If TlSave.Enabled = True Then Exit Sub
        Pcrea = 0
        TlSave.Enabled = True
        TlCancel.Enabled = True
        BloqCtrl(False)
        CtrlClear(False)
        lblfact.Text = 0
        TabControl1.SelectTab(1)
        txtrif.Focus()
    End Sub


    ''' <summary>
    ''' True makes every text box read-only and disables the three numeric up-downs; False does the
    ''' opposite. The flag is flipped before the up-downs because Enabled has the opposite sense to
    ''' ReadOnly. truep is ByVal, so the caller's value is unchanged.
    ''' </summary>
    Private Sub BloqCtrl(ByVal truep As Boolean)
        txtproveedor.ReadOnly = truep
        txtrif.ReadOnly = truep
        txtinternalcode.ReadOnly = truep
        txtdir.ReadOnly = truep
        txttel.ReadOnly = truep
        txtcorreo.ReadOnly = truep
        txtobserva.ReadOnly = truep
        txtotros.ReadOnly = truep
        txtweb.ReadOnly = truep
        txtvendedor.ReadOnly = truep
        txtimport.ReadOnly = truep
        txtncuenta1.ReadOnly = truep
        txtbanco1.ReadOnly = truep
        txtcuenta2.ReadOnly = truep
        txtbanco2.ReadOnly = truep
        txtmaxaretener.ReadOnly = truep
        If truep = False Then
            truep = True
        Else
            truep = False
        End If
        NuCreditdays.Enabled = truep
        NuDespFrec.Enabled = truep
        NuVisifrec.Enabled = truep
    End Sub
    ''' <summary>
    ''' False resets the fields to blank or zero, empties DbFact and disables Panel4. True loads row
    ''' 0 of MyData and enables Panel4, and it throws if MyData has no rows.
    ''' </summary>
    Private Sub CtrlClear(ByVal truep As Boolean)
        If truep = False Then
            lblIdProveedor.Text = 0
            txtproveedor.Clear()
            txtinternalcode.Clear()
            txtrif.Clear()
            txtdir.Clear()
            txttel.Clear()
            txtcorreo.Clear()
            txtobserva.Clear()
            txtotros.Clear()
            txtweb.Clear()
            txtvendedor.Clear()
            txtimport.Clear()
            txtncuenta1.Clear()
            txtbanco1.Clear()
            txtcuenta2.Clear()
            txtbanco2.Clear()

            lblDeuda.Text = 0
            lblafavor.Text = 0
            lblafavor1.Text = 0
            lblafavor2.Text = 0
            lblsaldoinf.Text = 0
            txtmaxaretener.Text = 0

            NuCreditdays.Value = 0
            NuVisifrec.Value = 0
            NuDespFrec.Value = 0
            Lbllastdaybuy.Text = ""
            LblDataProvee.Text = "Datos del Proveedor"
            DbFact.Rows.Clear()
            Panel4.Enabled = False
        Else
            lblIdProveedor.Text = MyData.Rows(0).Item("sproid").ToString
            ' Val keeps only the leading number, so "12A" shows 12 and an empty value shows 0.
            txtinternalcode.Text = Val(MyData.Rows(0).Item("scodeint").ToString)
            txtproveedor.Text = MyData.Rows(0).Item("snombre").ToString
            LblDataProvee.Text = txtproveedor.Text

            txtrif.Text = MyData.Rows(0).Item("srif").ToString
            txtdir.Text = MyData.Rows(0).Item("sdireccion").ToString
            txttel.Text = MyData.Rows(0).Item("stelefono").ToString
            txtcorreo.Text = MyData.Rows(0).Item("scorreo").ToString
            txtobserva.Text = MyData.Rows(0).Item("sobserva").ToString
            txtotros.Text = MyData.Rows(0).Item("scorreo1").ToString
            txtweb.Text = MyData.Rows(0).Item("spaginaweb").ToString
            txtvendedor.Text = MyData.Rows(0).Item("svendedor").ToString
            txtimport.Text = MyData.Rows(0).Item("otros").ToString
            txtncuenta1.Text = MyData.Rows(0).Item("scuenta1").ToString
            txtbanco1.Text = MyData.Rows(0).Item("sbanco1").ToString
            txtcuenta2.Text = MyData.Rows(0).Item("scuenta2").ToString
            txtbanco2.Text = MyData.Rows(0).Item("sbanco2").ToString

            ' Val returns a Double. A stored value outside an up-down's Minimum–Maximum range
            ' makes the Value assignment throw ArgumentOutOfRangeException.
            NuCreditdays.Value = Val(MyData.Rows(0).Item("sdaycredit").ToString)
            NuVisifrec.Value = Val(MyData.Rows(0).Item("sfrecvisit").ToString)
            NuDespFrec.Value = Val(MyData.Rows(0).Item("sfrecdesp").ToString)
            Lbllastdaybuy.Text = FechaFormatedCustomFromYMD(MyData.Rows(0).Item("slasdateped").ToString)
            Dim auxrt As Double = 0.0
            ' The amount is parsed only when the Reemplazardecimales result is numeric. A null or
            ' malformed column leaves 0, which is then formatted with decTot decimals.
            If IsNumeric(Reemplazardecimales(MyData.Rows(0).Item("smontorettax").ToString)) Then
                auxrt = Reemplazardecimales(MyData.Rows(0).Item("smontorettax").ToString)
            End If
            txtmaxaretener.Text = My_Formati(auxrt, decTot, 1)
            Dim AuxDeuda As Double = 0.0
            If IsNumeric(Reemplazardecimales(MyData.Rows(0).Item("ssaldoa").ToString)) Then
                AuxDeuda = Reemplazardecimales(MyData.Rows(0).Item("ssaldoa").ToString)
            End If
            lblafavor.Text = My_Formati(AuxDeuda, decTot, 1)
            Dim AuxDeuda1 As Double = 0.0
            If IsNumeric(Reemplazardecimales(MyData.Rows(0).Item("ssaldob").ToString)) Then
                AuxDeuda1 = Reemplazardecimales(MyData.Rows(0).Item("ssaldob").ToString)
            End If
            lblafavor1.Text = My_Formati(AuxDeuda1, decTot, 1)
            Dim AuxDeuda2 As Double = 0.0
            If IsNumeric(Reemplazardecimales(MyData.Rows(0).Item("ssaldoc").ToString)) Then
                AuxDeuda2 = Reemplazardecimales(MyData.Rows(0).Item("ssaldoc").ToString)
            End If
            lblafavor2.Text = My_Formati(AuxDeuda2, decTot, 1)
            Panel4.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' opt1 0 matches sproid, and any other value matches srif with its hyphens removed, so bfind
    ''' must carry no hyphens: a stored "J-123-4" matches "J1234". An empty bfind exits with the
    ''' default result False. The function returns True only when a row was found and loaded.
    ''' </summary>
    Public Function FindProvee(ByVal bfind As String, Optional opt1 As Short = 0) As Boolean
        If bfind = "" Then Exit Function
        If Not ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then Return False
        MyData = New DataTable
        MyCommand.Connection = CoN
        ' The form is blanked before the query, so a failed or empty search never leaves the
        ' previous supplier on screen.
        CtrlClear(False)
        MyCommand.Parameters.Clear()
        If opt1 = 0 Then
            MyCommand.CommandText = "select * from proveedores where sproid=@bfind;"
        Else
            MyCommand.CommandText = "select * from proveedores where replace(srif,'-','')=@bfind;"
        End If
        MyCommand.Parameters.Add(New MySqlParameter("@bfind", bfind))
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            Dim retorno As Boolean = False
            If MyData.Rows.Count > 0 Then
                CtrlClear(True)
                retorno = True
            End If
            ' The connection is closed before Buscar_deudas runs. If no row was found,
            ' lblIdProveedor still holds 0 from the earlier reset, so Buscar_deudas receives 0.
            CN_Close(CoN)
            Buscar_deudas(Val(lblIdProveedor.Text), 0)
            Return retorno
        Catch ex As Exception
            CN_Close(CoN)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Only checks existence. It selects sproid alone into MyData, which replaces any supplier row
    ''' a later CtrlClear(True) would read, and it leaves the controls untouched. opt1 2 matches
    ''' scodeint, 1 matches the hyphen-free srif, and any other value matches sproid.
    ''' </summary>
    Public Function GettyFirstProvee(ByVal bfind As String, ByVal opt1 As Short) As Boolean
        If bfind = "" Then Exit Function
        If Not ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then Return False
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.Parameters.Clear()
        If opt1 = 2 Then
            ' For the numeric modes, Val(bfind) is concatenated into the SQL, so "12abc" searches
            ' 12 and "abc" searches 0.
            MyCommand.CommandText = "select sproid from proveedores where scodeint=" & Val(bfind) & ";"
        ElseIf opt1 = 1 Then
            MyCommand.CommandText = "select sproid from proveedores where replace(srif,'-','')=@bfind;"
            MyCommand.Parameters.Add(New MySqlParameter("@bfind", bfind))
        Else
            MyCommand.CommandText = "select sproid from proveedores where sproid=" & Val(bfind) & ";"
        End If
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            Dim retorno As Boolean = False
            If MyData.Rows.Count > 0 Then
                retorno = True
            End If
            CN_Close(CoN)
            Return retorno
        Catch ex As Exception
            CN_Close(CoN)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the grid's columns on every call, then lists suppliers whose snombre contains dinu,
    ''' or all suppliers when dinu is empty, sorted by name. The header of column 2 comes from
    ''' IDpais.
    ''' </summary>
    Private Sub ListaProveedoresR(ByVal dinu As String)
        db1.Columns.Clear()
        db1.Columns.Add(0, "ID")
        db1.Columns.Add(1, "Nombre de Empresa / Proveedor")
        db1.Columns.Add(2, IDpais.ToString)
        db1.Columns.Add(3, "Teléfono")
        db1.Columns.Add(4, "Dirección")
        db1.Columns.Add(5, "Saldo a Favor")
        db1.Columns.Add(6, "Email")
        db1.Columns.Add(7, "Cuenta")
        db1.Columns.Add(8, "Banco")
        db1.Columns.Add(9, "Deuda Actual")
        db1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        db1.Columns(0).Width = 40
        db1.Columns(1).Width = 300
        db1.Columns(2).Width = 90
        db1.Columns(3).Width = 150
        db1.Columns(5).Visible = False
        db1.Columns(9).Visible = False
        db1.Rows.Clear()
        ' Set before connecting, so this message stays if the connection fails or no rows match.
        lblproveed.Text = "No se han definido Proveedores Aun"
        If Not ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then Exit Sub
        Try
            MyData = New DataTable
            MyCommand.Connection = CoN
            MyCommand.Parameters.Clear()
            Dim Addsqlbarra As String = ""
            If dinu <> "" Then
                Addsqlbarra = " where snombre like @dinu"
                MyCommand.Parameters.Add(New MySqlParameter("@dinu", "%" & dinu & "%"))
            End If
            MyCommand.CommandText = "select sproid, snombre, srif, stelefono, sdireccion,scorreo, scuenta1, sbanco1 from proveedores" & Addsqlbarra & " order by snombre asc;"
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            If MyData.Rows.Count > 0 Then
                Dim RegA As Integer
                For RegA = 0 To (MyData.Rows.Count - 1)
                    ' Names are upper-cased, and srif is trimmed, upper-cased and stripped of
                    ' hyphens, the same form FindProvee with opt1 non-zero compares against.
                    ' Column 5 always gets 0 and column 9 gets no value, and both columns are
                    ' hidden.
                    db1.Rows.Add(
                        MyData.Rows(RegA).Item("sproid").ToString,
                        MyData.Rows(RegA).Item("snombre").ToString.ToUpper,
                        Replace(Trim(MyData.Rows(RegA).Item("srif").ToString.ToUpper), "-", ""),
                        MyData.Rows(RegA).Item("stelefono").ToString,
                        MyData.Rows(RegA).Item("sdireccion").ToString,
                        0,
                        MyData.Rows(RegA).Item("scorreo").ToString,
                        MyData.Rows(RegA).Item("scuenta1").ToString,
                        MyData.Rows(RegA).Item("sbanco1").ToString)
                Next
                lblproveed.Text = "Proveedores Listados " & db1.RowCount
            End If
            CN_Close(CoN)
        Catch ex As Exception
            ' A failure partway through the loop keeps the rows already added but replaces the
            ' count with this message.
            lblproveed.Text = "¡Ha ocurrido un Error al listar los proveedores!"
            CN_Close(CoN)
        End Try
    End Sub

End Class
