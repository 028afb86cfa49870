Imports MySql.Data.MySqlClient
Imports System.Windows.Forms
''' <summary>
''' Suppliers (proveedor, PagoProveedores, modproveedores) and stock movements (stock), against
''' restaurant_test. The dialogs the screens open (messages, the permission prompt) are answered
''' as a user would: Yes/OK, and user admin/admin.
''' </summary>
Public Class ProveedorTests
    ''' <summary>
    ''' Connects with its own fixed credentials instead of CadenaConexion. It returns the first
    ''' column of the first row, or Nothing for statements that return none.
    ''' </summary>
    Private Shared Function Sql(texto As String) As Object
        UseTestDatabase()
        Using cn As New MySqlConnection("server=127.0.0.1;database=" & DBGlobal & ";user id=restaurant;password=restaurant"), cmd As New MySqlCommand(texto, cn)
            cn.Open() : Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Function NuevoProveedor(rif As String, nombre As String) As Integer
        ' Stored RIFs have no hyphens, so the cleanup strips them and the fact can be rerun.
        Sql("DELETE FROM proveedores WHERE srif='" & Replace(rif, "-", "") & "'")
        Assert.True(CrearProveedorNuevo(0, rif, nombre, "", "Av. 1", "0212", "a@b.c", "", "", "", "", "", "", "", "", "", 0, "0", 15, 7, 3, Today.ToShortDateString, 0))
        ' The generated id is read back by the stripped RIF.
        Return CInt(Sql("SELECT sproid FROM proveedores WHERE srif='" & Replace(rif, "-", "") & "'"))
    End Function

    ' The supplier screen as the program opens it: main shows the cash-register date, which the screen's Load reads.
    Private Shared Function Pantalla() As proveedor
        Restaurant.My.MyProject.Forms.main.LblFecaja.Text = Today.ToShortDateString
        Dim f As New proveedor
        ' Show runs Load, which is why LblFecaja must already be set.
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub SupplierIsCreatedEditedAndDeletedFromTheScreen()
        Dim id As Integer = NuevoProveedor("J-11111111-1", "PROV PRUEBA")
        Dim f = Pantalla()
        ' the RIF is stored without hyphens, so the duplicate check finds it typed either way
        Assert.True(f.GettyFirstProvee("J111111111", 1))
        ' FindProvee fills the screen fields from the supplier with this id.
        Assert.True(f.FindProvee(id, 0))
        Assert.Equal("PROV PRUEBA", f.txtproveedor.Text)
        ' ConRespuestas answers the confirmations that editing, leaving and saving raise.
        ConRespuestas(Sub()
                          f.EditarDatosToolStripMenuItem.PerformClick()
                          f.txtproveedor.Text = "PROV EDITADO"
                          f.SalirToolStripMenuItem.PerformClick()   ' refused while the edit is not saved
                          f.TlSave.PerformClick()
                      End Sub)
        ' The form is still alive, which shows the earlier Salir did not close it.
        Assert.False(f.IsDisposed)
        Assert.Equal("PROV EDITADO", Sql("SELECT snombre FROM proveedores WHERE sproid=" & id))
        Assert.True(f.FindProvee(id, 0))
        ConRespuestas(Sub() f.EliminarProveedorToolStripMenuItem.PerformClick())
        ' COUNT(*) comes back as a Long, hence 0L.
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM proveedores WHERE sproid=" & id)))
        f.Close() : f.Dispose()
    End Sub

    <Fact>
    Public Sub SupplierOwingADocumentIsNotDeleted()
        Dim id As Integer = NuevoProveedor("J-22222222-2", "PROV CON DEUDA")
        ' The supplier is left with an unpaid document of 100, due in 30 days.
        Sql("INSERT INTO deudasupplierlist (lidcliente, ldocnumber, lfecha, lfechavence, ltotaldeuda, lmonedeuda, lidreferencia, lidtipodeuda) VALUES (" & id & ", 'F-1', CURDATE(), CURDATE() + INTERVAL 30 DAY, 100, 0, 9001, 1)")
        ' Resets the global Mone to the name of currency 0 before the screen uses it.
        Mone.Clear().Append(DevMonedaSTR(0))                                 ' as the settings load it
        Dim f = Pantalla()
        Assert.True(f.FindProvee(id, 0))
        ConRespuestas(Sub() f.EliminarProveedorToolStripMenuItem.PerformClick())
        ' The row survives because the debt blocks deletion.
        Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM proveedores WHERE sproid=" & id)))
        f.Close() : f.Dispose()
    End Sub

    <Fact>
    Public Sub PaymentAddsToThePaidAmountAndIsRecorded()
        Dim id As Integer = NuevoProveedor("J-33333333-3", "PROV A PAGAR")
        Sql("INSERT INTO deudasupplierlist (lidcliente, ldocnumber, lfecha, lfechavence, ltotaldeuda, lmonedeuda, lidreferencia, lidtipodeuda) VALUES (" & id & ", 'F-2', CURDATE(), CURDATE(), 250, 0, 9002, 1)")
        ' lyo is the key that PagarDocumento and the pagosproveedores rows use.
        Dim lyo As Integer = CInt(Sql("SELECT MAX(lyo) FROM deudasupplierlist WHERE lidcliente=" & id))
        ' Gives this station (YoSoy) an open shift for admin before any payment is made.
        Sql("INSERT INTO turnos (user, nequipo, inicio, estado) VALUES ('admin', '" & YoSoy & "', NOW(), 1)")
        Dim p As New PagoProveedores
        ' 250.01 is over the 250 balance, so it is refused.
        Assert.False(p.PagarDocumento(lyo, 250.01, Today, "Efectivo", ""))   ' more than the balance
        Assert.False(p.PagarDocumento(lyo, 0, Today, "Efectivo", ""))
        ' Pays 50, leaving 200 for the screen payment below.
        Assert.True(p.PagarDocumento(lyo, 50, Today, "Cheque", "CH-1"))
        ' Mode 3 takes a selection of "type~reference|" pairs. This one matches lidtipodeuda 1 and
        ' lidreferencia 9002 from the row above.
        p.PrepararEntorno(3, id, 0, 0, 0, "1~9002|")
        p.Show()
        Assert.Equal(1, p.dbdocs.Rows.Count)
        p.btnPagar.PerformClick()                                            ' pays the 200 left
        ' 50 + 200 = 250: the document is fully paid.
        Assert.Equal(250D, CDec(Sql("SELECT ltotalpagado FROM deudasupplierlist WHERE lyo=" & lyo)))
        ' Each accepted payment adds one row; the two refused attempts add none.
        Assert.Equal(2L, CLng(Sql("SELECT COUNT(*) FROM pagosproveedores WHERE pplyo=" & lyo)))
        Assert.Equal(200D, CDec(Sql("SELECT ppmonto FROM pagosproveedores WHERE pplyo=" & lyo & " ORDER BY ppid DESC LIMIT 1")))
    End Sub

    ' Fails if a refused amount leaves another chosen document paid, or brings back documents that were not chosen.
    <Fact>
    Public Sub RefusedAmountPaysNothingAndKeepsTheChosenDocuments()
        Dim id As Integer = NuevoProveedor("J-77777777-7", "PROV RECHAZO")
        Sql("INSERT INTO deudasupplierlist (lidcliente, ldocnumber, lfecha, lfechavence, ltotaldeuda, lmonedeuda, lidreferencia, lidtipodeuda) VALUES " &
            "(" & id & ", 'B-1001', CURDATE(), CURDATE(), 100, 0, 9041, 1), (" & id & ", 'BG-201', CURDATE(), CURDATE() + INTERVAL 1 DAY, 500, 0, 9042, 2)," &
            "(" & id & ", 'B-1002', CURDATE(), CURDATE(), 50, 0, 9043, 1)")
        Sql("INSERT INTO turnos (user, nequipo, inicio, estado) VALUES ('admin', '" & YoSoy & "', NOW(), 1)")
        Dim p As New PagoProveedores
        ' Only references 9041 and 9042 are chosen, so B-1002 (9043) never enters the grid.
        p.PrepararEntorno(3, id, 0, 0, 0, "1~9041|2~9042|")
        p.Show()
        ' Column 10 of the second row is BG-201's amount. A value of 999 exceeds its 500 balance.
        p.dbdocs.Item(10, 1).Value = "999"
        ConRespuestas(Sub() p.btnPagar.PerformClick())
        ' The refusal also rolls back the valid 100 on B-1001, so nothing is paid.
        Assert.Equal(0D, CDec(Sql("SELECT SUM(ltotalpagado) FROM deudasupplierlist WHERE lidcliente=" & id)))
        ' After the refusal the grid still holds exactly the two chosen documents, in order.
        Assert.Equal({"B-1001", "BG-201"}, p.dbdocs.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(3).Value)))
        p.dbdocs.Item(10, 1).Value = "500"
        p.btnPagar.PerformClick()
        ' 100 for B-1001 plus 500 for BG-201 gives 600.
        Assert.Equal(600D, CDec(Sql("SELECT SUM(ltotalpagado) FROM deudasupplierlist WHERE lidcliente=" & id)))
        ' One payment row is written per document paid.
        Assert.Equal(2L, CLng(Sql("SELECT COUNT(*) FROM pagosproveedores WHERE ppidprov=" & id)))
    End Sub

    <Fact>
    Public Sub PayingAfterPastPaymentsLetsTheMethodReferenceAndDateBeChosen()
        Dim id As Integer = NuevoProveedor("J-55555555-5", "PROV VISTAS")
        Sql("INSERT INTO deudasupplierlist (lidcliente, ldocnumber, lfecha, lfechavence, ltotaldeuda, lmonedeuda, lidreferencia, lidtipodeuda) VALUES (" & id & ", 'F-5', CURDATE(), CURDATE(), 1000.5, 0, 9005, 1)")
        Dim p As New PagoProveedores
        p.PrepararEntorno(2, id, 0, 0, 0, Today.ToShortDateString)        ' Pagos Anteriores
        ' Switching the same instance from mode 2 to mode 3 must re-enable the payment fields.
        p.PrepararEntorno(3, id, 0, 0, 0, "1~9005|")                      ' then Pagar o Abonar on the same screen
        Assert.True(p.cmbForma.Enabled And p.txtReferencia.Enabled And p.dtFecha.Enabled)
        p.Dispose()
    End Sub

    <Fact>
    Public Sub MainMenuPaymentCanSearchAndPayAfterTheSupplierScreenUsedIt()
        Dim id As Integer = NuevoProveedor("J-66666666-6", "PROV MENU")
        Sql("INSERT INTO deudasupplierlist (lidcliente, ldocnumber, lfecha, lfechavence, ltotaldeuda, lmonedeuda, lidreferencia, lidtipodeuda) VALUES (" & id & ", 'F-6', CURDATE(), CURDATE(), 80, 0, 9006, 1)")
        ' The default form instance is left in the state the supplier screen leaves it.
        Restaurant.My.MyProject.Forms.PagoProveedores.PrepararEntorno(2, id, 0, 0, 0, Today.ToShortDateString)   ' as proveedor left it
        Dim m As New main
        ' ConRespuestas answers the messages main may raise while loading.
        ConRespuestas(Sub() m.Show())
        ConRespuestas(Sub() m.PagoAProveedoresToolStripMenuItem.PerformClick())
        Dim p = Restaurant.My.MyProject.Forms.PagoProveedores
        Assert.True(p.btnBuscarProv.Visible)
        ' Writing the id into this label is what loads the supplier and shows btnPagar.
        p.lblIdProvee.Text = id                                              ' what proveedor's picker writes
        Assert.True(p.btnPagar.Visible)
        ' The one document F-6 is listed.
        Assert.Equal(1, p.dbdocs.Rows.Count)
        p.Close() : m.Dispose()
    End Sub

    <Fact>
    Public Sub BackupItemWritesADumpThatRestoresTheDatabase()
        Sql("DELETE FROM departamentos WHERE did=9311; INSERT INTO departamentos (did, dnombre, dtipo) VALUES (9311, 'Respaldo T', 0)")
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "backup_t")
        ' Clears the folder so that the Single call below finds only this run's dump.
        If IO.Directory.Exists(dir) Then IO.Directory.Delete(dir, True)
        ' Sets the folder where the MySQL client tools are looked for.
        RutaMysqlS.Clear().Append("/usr/bin/")                              ' Carpeta de MySQL
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()   ' the permission prompt gets admin/admin; the backup dialog makes a copy into dir
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                   If TypeOf f Is backup Then
                                       ' The timer is stopped first so later ticks do not handle
                                       ' the same dialog again.
                                       t.Stop() : CType(f, backup).Tx2.Text = dir
                                       ConRespuestas(Sub() CType(f, backup).BtnIniciar.PerformClick()) : f.Close()
                                   ElseIf f.Modal Then
                                       ' Each TextBox in the prompt gets "admin", covering both
                                       ' the user and the password.
                                       For Each c In f.Controls.OfType(Of TextBox) : c.Text = "admin" : Next
                                       f.DialogResult = DialogResult.OK
                                   End If
                               Next
                           End Sub
        t.Start()
        Dim m As New main
        ' PerformClick blocks while the modal dialogs are up. The timer keeps ticking on their
        ' message loop, so it can still answer them.
        m.mnusavedcopy.PerformClick() : t.Stop() : m.Dispose()
        ' Single throws unless exactly one .sql file was written.
        Dim copia As String = IO.Directory.GetFiles(dir, "*.sql").Single()
        ' The row is deleted so that only the restore can bring it back.
        Sql("DELETE FROM departamentos WHERE did=9311")
        Assert.True(RestaurarBackup(copia, DBGlobal))                      ' what "Restaurar una copia" runs
        Assert.Equal("Respaldo T", Sql("SELECT dnombre FROM departamentos WHERE did=9311"))
    End Sub

    <Fact>
    Public Sub CreditBalanceGoesUpAndCannotGoBelowZero()
        Dim id As Integer = NuevoProveedor("J-44444444-4", "PROV SALDO")
        ' "E" adds 30 to ssaldob.
        Assert.True(AjustarSaldoProveedor("E"c, id, "J444444444", 1, 30, "Ingreso de Saldo a Proveedor", Today.ToShortDateString, "admin", ""))
        ' Taking out 30.5 would drop the balance below zero, so it is refused.
        Assert.False(AjustarSaldoProveedor("I"c, id, "J444444444", 1, 30.5, "Reintegro", Today.ToShortDateString, "admin", ""))
        Assert.True(AjustarSaldoProveedor("I"c, id, "J444444444", 1, 10, "Reintegro", Today.ToShortDateString, "admin", ""))
        ' 30 - 10 = 20.
        Assert.Equal(20D, CDec(Sql("SELECT ssaldob FROM proveedores WHERE sproid=" & id)))
        Assert.Equal(0D, CDec(Sql("SELECT ssaldoa FROM proveedores WHERE sproid=" & id)))
        ' Only the two accepted adjustments leave a document.
        Assert.Equal(2L, CLng(Sql("SELECT COUNT(*) FROM docsdineroproveedor WHERE ddidprov=" & id)))
    End Sub

    <Fact>
    Public Sub PurchaseAssistantSuggestsWhatCoversTheDaysUntilTheNextDelivery()
        ' 1.5 a day for 10 days needs 15, and 7 are in stock, so 8 are suggested.
        Assert.Equal(8.0, ComprasAnalist.CantidadSugerida(1.5, 10, 7))   ' 15 needed, 7 in stock
        ' 0.1 needed with none in stock rounds up to a whole 1.
        Assert.Equal(1.0, ComprasAnalist.CantidadSugerida(0.1, 1, 0))    ' rounds up
        ' 5 are needed and 9 are held, so the suggestion is 0, never negative.
        Assert.Equal(0.0, ComprasAnalist.CantidadSugerida(1, 5, 9))      ' stock already covers it
    End Sub

    <Fact>
    Public Sub StockSellAndReturnMoveTheCountersAndAreLogged()
        ' 10 units are in the main place and 4 in deposit 2, for 14 in all.
        Sql("DELETE FROM moveproducts WHERE mcode='TST-1'; REPLACE INTO productos (pcode, pdescribe, pexiste, pdeposito2) VALUES ('TST-1', 'Prueba', 10, 4)")
        Restaurant.My.MyProject.Forms.main.LblFecaja.Text = Today.ToShortDateString   ' the cash-register date stock dates movements with
        VenderSinExiste = False   ' a sale beyond the stock is refused
        Dim s As New stock
        Assert.Equal(14.0, s.Get_ExistenceTotal("TST-1"))
        ' 11 exceeds the 10 in the main place, so the call returns 2 and commits nothing.
        Assert.Equal(2, s.Set_ComprometerProductos("TST-1", 11, 0, False))   ' more than the main place holds
        Assert.Equal(1, s.Set_ComprometerProductos("TST-1", 3, 0, False))
        ' Selling the 3 committed units leaves pexiste at 7 and releases the commitment.
        Assert.Equal(1, s.Set_Vender("TST-1", 3, 30, "F-9", 1, 0))
        Assert.Equal(7D, CDec(Sql("SELECT pexiste FROM productos WHERE pcode='TST-1'")))
        Assert.Equal(0D, CDec(Sql("SELECT pcomprometido FROM productos WHERE pcode='TST-1'")))
        Assert.Equal(3D, CDec(Sql("SELECT psalidasx FROM productos WHERE pcode='TST-1'")))
        ' The return puts back the 3 units and resets psalidasx.
        Assert.Equal(1, s.Des_Vender("TST-1", 3, 30, 0, "Devolución", "NC-9", 1, 0))
        Assert.Equal(10D, CDec(Sql("SELECT pexiste FROM productos WHERE pcode='TST-1'")))
        Assert.Equal(0D, CDec(Sql("SELECT psalidasx FROM productos WHERE pcode='TST-1'")))
        ' The final counts include deposit 2: 7 + 4 = 11 after the sale and 10 + 4 = 14 after the
        ' return.
        Assert.Equal("1:3.000:11.000|0:3.000:14.000", Sql("SELECT GROUP_CONCAT(CONCAT(mlink, ':', mcantidad, ':', mexistefinal) ORDER BY mid SEPARATOR '|') FROM moveproducts WHERE mcode='TST-1'"))
    End Sub

    ' Fails if a combo with a service component (type 4) is reported unavailable, or if finishing its production logs
    ' the product component's use under the combo's code.
    <Fact>
    Public Sub ComboWithAServiceIsAvailableAndItsProductionIsLoggedPerComponent()
        ' Combo TCB gets a product component TCB-P (cporc1 2, stock 10) and a service component
        ' TCB-S (pdepaid 4) that has no productos row.
        Sql("DELETE FROM moveproducts WHERE mcode IN ('TCB', 'TCB-P'); DELETE FROM comboss WHERE ccode1='TCB';" &
            "REPLACE INTO productos (pcode, pdescribe, pexiste, pproduce) VALUES ('TCB-P', 'Componente', 10, 2);" &
            "INSERT INTO comboss (ccode1, ccode2, ccosto, cporc1, pdepaid) VALUES ('TCB', 'TCB-P', 3, 2, 0), ('TCB', 'TCB-S', 0, 1, 4)")
        Restaurant.My.MyProject.Forms.main.LblFecaja.Text = Today.ToShortDateString
        Dim s As New stock
        ' The service component must not make the combo unavailable.
        Assert.Equal(1, s.Get_ExisteCombos("TCB", 1, "EX"))
        Assert.Equal(1, s.Set_ComBO_ProducirFIN("TCB", 1, "lote"))
        ' Only TCB-P is logged, at 2 per combo. No row appears under TCB or for the service.
        Assert.Equal("TCB-P:2.000", Sql("SELECT GROUP_CONCAT(CONCAT(mcode, ':', mcantidad)) FROM moveproducts WHERE mcode IN ('TCB', 'TCB-P')"))
    End Sub
End Class
