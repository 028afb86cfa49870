' Holds the main MDI form's menu and timer handlers. Most handlers pass through guards before
' opening a child form: a branch flag (soy_sucursal), a remote-company flag (WhereIam), a count of
' open windows, and Seguro called with a numeric code, after which HRespA is read as the go/no-go
' answer. The two longest paths are start-of-day and end-of-day, and both are built around the
' business date shown in LblFecaja. Start-of-day runs StarDayInit, then the reports for the
' closing day (plus monthly reports when the month changes) and an optional full backup.
' End-of-day confirms, optionally issues a fiscal Z close, prints and mails reports, then marks
' the day closed in dailydat.
Imports System.IO.Ports
Imports Restaurant.ModMain
Partial Public Class main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Label that the clock tick hides once TMRENVOCA is disabled, as long as the machine is not a
    ''' branch.
    ''' </summary>
    Public WithEvents lblconfiguration As Label

    ''' <summary>
    ''' Before showing the backup dialog, checks that the MySQL dump tool exists. The executable
    ''' name follows the platform separator: "\" gives mysqldump.exe, anything else gives mysqldump.
    ''' The name is appended straight onto RutaMysqlS, so that path must already end with a
    ''' separator; for example "C:\MySQL\bin\" becomes "C:\MySQL\bin\mysqldump.exe".
    ''' </summary>
    Private Sub mnusavedcopy_Click(sender As Object, e As EventArgs) Handles mnusavedcopy.Click
        If My.Computer.FileSystem.FileExists(RutaMysqlS.ToString & If(IO.Path.DirectorySeparatorChar = "\"c, "mysqldump.exe", "mysqldump")) = False Then
            MsgBox("¡No existe Acceso a la Carpeta de MySQL Server para realizar copias de seguridad!", MsgBoxStyle.Critical, "Verifique la ruta de MySQL Server en este equipo")
            MsgBox("¡Ingrese a: Datos del servidor y asegurese de que la ruta de MySQL Server esté Correcta!", MsgBoxStyle.Critical, "Problemas con la Ruta INEXISTENTE del Servidor")
        Else
            ' Access code 64 gates the backup dialog; if HRespA comes back False, nothing opens.
            Call Seguro(64, "")
            If HRespA = False Then Exit Sub
            backup.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Start-of-day. The guards run in order (branch, remote company, open windows, then the
    ''' claveBeginDay permission), and any failure leaves without changing anything.
    ''' </summary>
    Private Sub mnuabrir_Click(sender As Object, e As EventArgs) Handles mnuabrir.Click
        If soy_sucursal Then
            MsgBox("¡Función deshabilitada en sucursales!", vbCritical, "Función Deshabilitada en Sucrusales")
            Exit Sub
        End If
        If WhereIam Then
            MsgBox("¡Función deshabilitada para Empresa Remota!", vbCritical, "No permitido para: " & Ser_localHost)
            Exit Sub
        End If
        Call UpdateHeres()
        Dim opens As Short = VentanasAbiertas()
        ' A count of exactly 1 is accepted; two or more open windows block the start.
        If opens > 1 Then
            MsgBox("¡Debe cerrar todas las ventanas Abiertas antes de Iniciar el día!", MsgBoxStyle.Exclamation, "Preparando día")
            Exit Sub
        End If
        If Not claveBeginDay Then
            MsgBox("Función no permitida para: [" & YoSoy & "]", MsgBoxStyle.Exclamation, "Acceso limitado")
            Exit Sub
        End If
        ' LblFecaja holds the last opened business day. If it is later than today, the PC clock is
        ' taken as wrong. If it equals today, the day is already open. Only an earlier date
        ' passes; for example, a label of the 14th with a clock on the 15th continues.
        Dim FechaOpen As Date = EformatTime(LblFecaja.Text)
        If FechaOpen > Today.Date Then
            MsgBox("No puede Inicar el día  " & Today.Date.ToString("dd/MM/yyyy") & "  ¡Este día es anterior a: " & LblFecaja.Text & vbCrLf & "Verifique la fecha de su computador antes de Iniciar el Día", MsgBoxStyle.Critical, "Error de inicio de día")
            Exit Sub
        ElseIf FechaOpen = Today.Date Then
            MsgBox("No puede iniciar el día  " & Today.Date.ToString("dd/MM/yyyy") & "  ¡Este día ya existe!", MsgBoxStyle.Critical, "Error de apertura de Caja")
            Exit Sub
        End If
        Dim NumReports As Integer = 0
        ' InicioRep is the day being closed out, and every daily and monthly report key below is
        ' built from it, not from today.
        Dim InicioRep As Date = EformatTime(LblFecaja.Text)
        Dim FinalRep As Date = Today.Date
        ' The report e-mail is prepared before StarDayInit runs, and only when both mail flags are
        ' on.
        If EnvMail And EnvMail1 Then
            Dim correos As New Espreports
            correos.PrepararelCorreoaEnviar(True)
        End If
        ' StarDayInit must succeed before the statistics and reports run; on failure the routine
        ' stops and none of the later steps happen.
        Dim success As Boolean = StarDayInit(Today.Date)
        If Not success Then
            MsgBox("Imposible Iniciar el dia", MsgBoxStyle.Exclamation, "Error al ejecutar el Inicio")
            Exit Sub
        End If
        Inst_InicializarEstadisticas(FechaFormatedYMD(Today.Date))
        MsgBox("¡Por favor, Espere un poquito mientras el sistema Inicia el día y prepara todos los procesos", vbInformation, "Tenga un poquito de paciencia")
        Dim HDoBackup As Boolean = False
        ' A month change means InicioRep belongs to the previous month, so monthly reports are
        ' generated for it under an "MM-yyyy" key. Month 3 formats as "03", giving "03-" followed
        ' by the year.
        If InicioRep.Month <> Today.Month Then
            Dim IcontReports As Short = 0
            ' IcontReports counts only the reports that return True; it is the number shown in the
            ' summary message.
            If ReportePorDepartamento(Format(InicioRep.Month, "00") & "-" & InicioRep.Year, 0) Then IcontReports += 1
            If ReportePorDepartamento(Format(InicioRep.Month, "00") & "-" & InicioRep.Year, 2) Then IcontReports += 1
            ' The service, production and management reports and the monthly inventory reset run
            ' only if the inventory report succeeds. The ReportedeServicios result is not counted.
            If ReportedeInventarios(Format(InicioRep.Month, "00") & "-" & InicioRep.Year, False) Then
                Call ReportedeServicios(Format(InicioRep.Month, "00") & "-" & InicioRep.Year)
                If ReportedeProduccionInventarios(Format(InicioRep.Month, "00") & "-" & InicioRep.Year) Then IcontReports += 1
                If ReporteGerencialInventarioAll(Format(InicioRep.Month, "00") & "-" & InicioRep.Year) Then IcontReports += 1
                If IniciarInventarioyServiciosMensual() Then IcontReports += 1
            End If
            ' The monthly reset of received transfers runs only after the transfer report for that
            ' month succeeds.
            If ReportedeTrasladosRecibido(Format(InicioRep.Month, "00") & "-" & InicioRep.Year) Then
                If IniciarTrasladosRecibidosMensual() Then IcontReports += 1
            End If
            If IcontReports > 0 Then MsgBox("¡Se ha Preparado (" & IcontReports & ") del mes satisfactoriamente!", vbInformation, "Informes mensuales")
            ' A full backup is scheduled only on a month change, and only when NBackFullYesHere1
            ' is set.
            If NBackFullYesHere1 Then HDoBackup = True
        End If
        ' Daily reports use a "dd-MM-yyyy" key taken from InicioRep. Day 5 of month 3 gives
        ' "05-03-" followed by the year.
        If ReportePorDepartDiario(Format(InicioRep.Day, "00") & "-" & Format(InicioRep.Month, "00") & "-" & InicioRep.Year, 0) Then NumReports += 1
        If ReportePorDepartDiario(Format(InicioRep.Day, "00") & "-" & Format(InicioRep.Month, "00") & "-" & InicioRep.Year, 2) Then NumReports += 1
        If ImageFlashInventoryToday(Format(InicioRep.Day, "00") & "-" & Format(InicioRep.Month, "00") & "-" & InicioRep.Year, True) Then NumReports += 1
        If ReporteDevueltos_ProductosVendidosDiario(Format(InicioRep.Day, "00") & "-" & Format(InicioRep.Month, "00") & "-" & InicioRep.Year) Then NumReports += 1
        If ReporteDevueltos_ServiciosVendidosDiario(Format(InicioRep.Day, "00") & "-" & Format(InicioRep.Month, "00") & "-" & InicioRep.Year) Then NumReports += 1
        If ReportedeServiciosVendidosDiario(Format(InicioRep.Day, "00") & "-" & Format(InicioRep.Month, "00") & "-" & InicioRep.Year) Then NumReports += 1
        If ReporteCicloVidaPuestos(Format(InicioRep.Day, "00") & "-" & Format(InicioRep.Month, "00") & "-" & InicioRep.Year) Then NumReports += 1
        ' Today's product and service tracking is started only after the sold-products report for
        ' the closed day succeeds. A failure is logged through Errores_locales with the current
        ' Err number.
        If ReportedeProductosVendidosDiario(Format(InicioRep.Day, "00") & "-" & Format(InicioRep.Month, "00") & "-" & InicioRep.Year) Then
            If IniciarProductosyServiciosHoy() = False Then
                Call Errores_locales(Err().Number, "No almacenó la Información de Inicio de productos", "Generando reporte de inventario de vendido hoy")
            End If
        End If
        Call PausarTodosLosOperadores()
        ' When Hbaldesglose is set, all breakdown tickets stored for the scale are deleted at day
        ' start, and the result is reported either way.
        If Hbaldesglose Then
            Dim Balanza As New TicketCasMy
            If Balanza.PNDBAccess_DELETE_ALLTickets() Then
                MsgBox("Datos historicos de Ticket Desglosado Eliminados", vbInformation, "Historicos vaciados")
            Else
                MsgBox("No se pudieron eliminar los Ticket Desglosados Registrados en la Balanza", vbExclamation, "Error al limpiar")
            End If
        End If
        ' The backup dialog is pre-filled with RutaBackup, given a trailing backslash if it lacks
        ' one, and set to backup-only: restore is disabled and the start button enabled. It then
        ' opens modally.
        If HDoBackup Then
            MsgBox("¡Hoy corresponde realizar una copia de seguridad completa!", vbInformation, "Copia de Seguridad Automatica")
            backup.Tx2.Text = RutaBackup.ToString
            If Microsoft.VisualBasic.Right(backup.Tx2.Text, 1) <> "\" Then backup.Tx2.Text &= "\"
            backup.rbrestaura.Enabled = False
            backup.BtnIniciar.Enabled = True
            backup.ShowDialog()
            ' Pauses one second after the modal backup dialog closes, before the LCD and state
            ' updates.
            System.Threading.Thread.Sleep(1000)
        End If
        DisplayLCD(NombreEmpresa.ToString, "** Dia Iniciado **")
        Call UpdateHeres()
        Call KIll_CMD_ONLIne()
        ' Passes an empty path, unlike the timer-driven backup in CompararHorasParaBackup, which
        ' passes RutaBackup.
        Call MakeAccionBackup("", DBGlobal, RifEmpresa.ToString)
        Me.Enabled = True
    End Sub

    ''' <summary>
    ''' Access code 27 gates the advanced database dialog.
    ''' </summary>
    Private Sub FuncionesAvanzadasDeBaseDeDatosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnudatabase.Click
        Call Seguro(27, "")
        If HRespA = False Then Exit Sub
        AvancedDB.ShowDialog()
    End Sub

    Private Sub mnucotiza_Click(sender As Object, e As EventArgs) Handles mnucotiza.Click
        Call Seguro(84, "Cotizaciones y Presupuestos")
        If HRespA = False Then Exit Sub
        Presupuestos.MdiParent = Me
        Presupuestos.Show()
    End Sub

    ''' <summary>
    ''' Opens the shared client list in plain listing mode by setting its option caption before
    ''' showing it.
    ''' </summary>
    Private Sub BuscarClientesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnubuscaclientes.Click
        ListaClientes.chkopcion.Text = "Listado de clientes"
        ListaClientes.TextBox1.Focus()
        ListaClientes.MdiParent = Me
        ListaClientes.Show()
    End Sub
    ''' <summary>
    ''' End-of-day. It uses the same branch, remote and open-window guards as start-of-day, but
    ''' loads the local configuration before checking claveBeginDay.
    ''' </summary>
    Private Sub mnucerrar_Click(sender As Object, e As EventArgs) Handles mnucerrar.Click
        If soy_sucursal Then
            MsgBox("¡Función deshabilitada en sucursales!", vbCritical, "Función Deshabilitada en Sucrusales")
            Exit Sub
        End If
        If WhereIam Then
            MsgBox("¡Función deshabilitada para Empresa Remota!", vbCritical, "No permitido para: " & Ser_localHost)
            Exit Sub
        End If
        Call UpdateHeres()
        Dim opens As Short = VentanasAbiertas()
        If opens > 1 Then
            MsgBox("¡Debe cerrar todas las ventanas Abiertas antes de Finalizar el día y ademas detener las operaciones en todos los demas equipos de la Red!", MsgBoxStyle.Exclamation, "Finalizando el día")
            Exit Sub
        End If
        Call CONF_LOCAL_Open()
        If Not claveBeginDay Then
            MsgBox("Función no permitida para este Equipo [" & YoSoy & "]" & vbCrLf & "Si desea cambiar este atributo ingrese en configuración y cambie los parametros que afecta a este equipo", MsgBoxStyle.Exclamation, "Acceso limitado")
            Exit Sub
        End If
        ' LblEstado is compared with the literal "Finalizado", so that exact caption means the day
        ' is already closed.
        If LblEstado.Text = "Finalizado" Then
            MsgBox("El día ya está finalizado", MsgBoxStyle.Critical, "Error de Inicio de Día")
            Call UpdateHeres()
            Exit Sub
        End If
        ' Closing on the same calendar day only triggers a warning and does not stop the routine.
        ' The message explains that a new day cannot be started until tomorrow, which matches the
        ' equal-date check in mnuabrir_Click.
        If LblFecaja.Text = Today.Date.ToString("dd/MM/yyyy") Then
            MsgBox("La fecha del programa es: " & LblFecaja.Text & vbCrLf & "Fecha de computador: " & Today.Date & vbCrLf & "Si Finaliza el día no podrá iniciarlo hasta mañana", MsgBoxStyle.Critical, "Finalizar día")
        End If
        Dim sure As Integer = MsgBox("¿Confirme que desea Finalizar el día  " & LblFecaja.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Finalizar dia")
        If sure = MsgBoxResult.No Then Exit Sub
        ' When claveendday is set, an extra access check (code 76) is required. HRespA is cleared
        ' first so that a True left over from an earlier check does not carry into this test.
        If claveendday Then
            HRespA = False
            Call Seguro(76, "")
            If HRespA = False Then Exit Sub
        End If
        DisplayLCD(" Dia Terminado", NombreEmpresa.ToString)
        ' The Z close is optional. If the fiscal printer does not answer, only a warning is shown
        ' and the closing continues.
        If Pfiscal Then
            sure = MsgBox("¿Desea imprimir un CIERRE Z?", MsgBoxStyle.YesNo + vbQuestion, "Cierre Fiscal")
            If sure = vbYes Then
                Dim cierrz As New Fiscales
                If Not cierrz.Set_CierreZ(ImpFact.ToString) Then
                    MsgBox("¡No se ha recibido respuesta desde la Impresora fiscal!", vbCritical, "Imposible determinar la respuesta de la impresora")
                End If
            End If
        End If
        If EnvMail And EnvMail2 Then
            Dim correos As New Espreports
            correos.PrepararelCorreoaEnviar(True)
        End If
        ' When impfindia is set, the sales report form is locked to the "HOY" period, with
        ' LblFecaja as both start and end. The total and fiscal report is triggered only if
        ' CargarRepDocs loads data.
        If impfindia Then
            RventasNew.Date1.Enabled = False
            RventasNew.Date2.Enabled = False
            RventasNew.CmbMoving.Enabled = True
            RventasNew.CmbMoving.Text = "HOY"
            RventasNew.lblCriterio.Text = "Todos"
            RventasNew.lblOpcione.Text = RventasNew.lblOpcione.Tag & " " & "De " & RventasNew.CmbMoving.Text & " (" & LblFecaja.Text & ")"
            If RventasNew.CargarRepDocs("Todos", "", LblFecaja.Text, LblFecaja.Text, "HOY", "Todos", "", "", "", True, False, Mone.ToString(), 0) Then
                RventasNew.ReporteDeTotalGeneralYFiscalToolStripMenuItem.PerformClick()
            End If
        End If
        Call ChcekMark_Abuse(LblFecaja.Text, LblFecaja.Text)
        ' Closing is recorded by setting destadodia=1 on the dailydat row with ddecovi=10. The
        ' statistics signature, LCD message, final tasks and success message run only if that
        ' update succeeds.
        If CrearVarios("UPDATE dailydat SET destadodia=1 where ddecovi=10;", 0) Then
            Call UpdateHeres()
            Call FirmarEstadisticasDone(LblFecaja.Text)
            DisplayLCD(NombreEmpresa.ToString, "** Dia Finalizado **")
            ' Final tasks run only when LblHora.Tag holds the literal "1c".
            If LblHora.Tag = "1c" Then Call EjecutarTareasFinales()
            MsgBox("Dia Finalizado Satisfactoriamente", vbInformation, "Día finalizado")
        End If
    End Sub

    ''' <summary>
    ''' Clock tick. Refreshes the time and date labels and drives the once-per-session scheduled
    ''' backup.
    ''' </summary>
    Private Sub Tmrtime_Tick(sender As Object, e As EventArgs) Handles tmrtime.Tick
        LblHora.Text = Format(TimeOfDay, "hh:mm tt")
        LblFecat.Text = Today.Date
        If lblconfiguration.Visible And TMRENVOCA.Enabled = False And soy_sucursal = False Then lblconfiguration.Visible = False
        ' YahiceElBackUp stays True after the first scheduled backup, so later ticks stop
        ' comparing hours.
        If NBackYesHere1 And YahiceElBackUp = False Then Call CompararHorasParaBackup()
    End Sub
    ''' <summary>
    ''' Formats the current time as "H:mm", converts it back to a Date, and takes the hour from 0 to
    ''' 23; 14:05 gives 14. The backup fires on the first tick whose hour matches NBackTimeComp, and
    ''' the flag it sets stops any repeat within that hour.
    ''' </summary>
    Private Sub CompararHorasParaBackup()
        Dim oldesde As Date = Format(TimeOfDay, "H:mm")
        Dim OHberain As Byte = oldesde.Hour
        If NBackTimeComp = OHberain Then
            Call MakeAccionBackup(RutaBackup.ToString, DBGlobal, RifEmpresa.ToString)
            YahiceElBackUp = True
            Exit Sub
        End If
    End Sub
    Private Sub mnuinfo_Click(sender As Object, e As EventArgs) Handles mnuinfo.Click
        If soy_sucursal Then
            MsgBox("¡Función deshabilitada en sucursales!", vbCritical, "Función Deshabilitada en Sucrusales")
            Exit Sub
        End If
        Call UpdateHeres()
        Call Seguro(22, "")
        If HRespA = False Then Exit Sub
        CajaInfp.MdiParent = Me
        CajaInfp.Show()
    End Sub
    ''' <summary>
    ''' Return of a sale. The operator-on-shift check runs before everything else, and a closed day
    ''' blocks access.
    ''' </summary>
    Private Sub mnudevolverventa_Click(sender As Object, e As EventArgs) Handles mnudevolverventa.Click
        '-------------------VALIDAR SI ES NECESARIA LA CLAVE OPERADOR
        If Not VerificarOperadoresEnTurno() Then
            Exit Sub
        End If
        If LblEstado.Text = "Finalizado" Then
            MsgBox("Día Finalizado, Inicie el día", MsgBoxStyle.Information, "Denegado el Acceso")
            Call UpdateHeres()
            Exit Sub
        End If
        Call UpdateHeres()
        ' Branches and remote companies may use this function only when their check for the main
        ' location's route passes.
        If soy_sucursal Then
            If Not CheckRutaMainInSucursales() Then
                MsgBox("¡Función deshabilitada en sucursales!", vbCritical, "Función Deshabilitada en Sucrusales")
                Exit Sub
            End If
        End If
        If WhereIam Then
            If Not CheckRutaMaininRemote() Then
                MsgBox("¡Función deshabilitada para Empresa Remota!", vbCritical, "No permitido para: " & Ser_localHost)
                Exit Sub
            End If
        End If

        ' Access code 24 is the last step; HRespA is not read afterwards here.
        Call Seguro(24, "")
    End Sub
    ''' <summary>
    ''' Access code 7 guards the supplier file; the same code also guards payables in
    ''' PorPagarToolStripMenuItem1_Click.
    ''' </summary>
    Private Sub mnuprovee_Click(sender As Object, e As EventArgs)
        Call Seguro(7, "Ingreso a ficha de proveedores")
        If HRespA = False Then Exit Sub
        proveedor.MdiParent = Me
        proveedor.Show()
    End Sub

    Private Sub mnucomisiones_Click(sender As Object, e As EventArgs) Handles mnucomisiones.Click
        Call Seguro(18, "")
        If HRespA = False Then Exit Sub
        mesoneros.MdiParent = Me
        mesoneros.Show()
    End Sub
    Private Sub LibroResumenDeIvaToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Call Seguro(38, "")
        If HRespA = False Then Exit Sub
        ' The ledger opens positioned on the business date from LblFecaja, with a monthly period.
        Libros.date1.Value = LblFecaja.Text
        Libros.cmbmoving.Text = "Mes"
        Libros.MdiParent = Me
        Libros.Show()
    End Sub
    Private Sub mnucheqdep_Click(sender As Object, e As EventArgs) Handles mnucheqdep.Click
        Call Seguro(53, "")
    End Sub
    Private Sub mnusendcorreo_Click(sender As Object, e As EventArgs) Handles mnusendcorreo.Click
        enviarcorreo.ShowDialog()
    End Sub
    ''' <summary>
    ''' While the cash menu is visible, server data goes through access code 6 instead of opening
    ''' ConfRut directly.
    ''' </summary>
    Private Sub DatosDelServidorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatosDelServidorToolStripMenuItem.Click
        If mnucaja.Visible Then
            Call Seguro(6, "")
            Exit Sub
        End If
        ConfRut.ShowDialog()
    End Sub
    ''' <summary>
    ''' Builds the path to an external withholding program under Program Files, adding a separator
    ''' if one is missing. If the file is absent, nothing happens; if the launch fails, a message is
    ''' shown.
    ''' </summary>
    Private Sub AplicarRetencionesAComprasToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim Pathapp As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles
        If Microsoft.VisualBasic.Right(Pathapp, 1) <> "\" Then Pathapp &= "\"
        Pathapp &= "Sistemas DordaBex\DordaBex Retenciones\Retenciones.exe"
        If My.Computer.FileSystem.FileExists(Pathapp) Then
            Try
                System.Diagnostics.Process.Start(Pathapp)
            Catch ex As Exception
                MsgBox("¡Modulo de Retención no disponible", vbExclamation, "Retenciones")
            End Try
        End If
    End Sub
    Private Sub AplicarRetenciónAVentaToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Call Seguro(63, "")
    End Sub

    ''' <summary>
    ''' Legaliza must pass first. The branch, remote and open-window guards then apply before access
    ''' code 54.
    ''' </summary>
    Private Sub ConectarASucursalToolStripMenuItem_Click(sender As Object, e As EventArgs)
        If Not Legaliza() Then Exit Sub
        If soy_sucursal Then
            MsgBox("¡Función deshabilitada en sucursales!", vbCritical, "Función Deshabilitada en Sucrusales")
            Exit Sub
        End If
        If WhereIam Then
            MsgBox("¡Función deshabilitada para Empresa Remota!", vbCritical, "No permitido para: " & Ser_localHost)
            Exit Sub
        End If
        Dim opens As Short = VentanasAbiertas()
        If opens > 1 Then
            MsgBox("¡Debe cerrar todas las ventanas Abiertas antes de conectarse a Sucursales y para finalizar la conexión debe cerrar el programa!", MsgBoxStyle.Exclamation, "Conectarse a sucursal")
            Exit Sub
        End If
        Call Seguro(54, "Conectar con sucursales")
    End Sub
    ''' <summary>
    ''' Needs Legaliza and no other open windows before the access code 49 check. The branch list
    ''' then opens modally.
    ''' </summary>
    Private Sub ListarSucursalesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListarSucursalesToolStripMenuItem.Click
        If Not Legaliza() Then Exit Sub
        Dim opens As Short = VentanasAbiertas()
        If opens > 1 Then
            MsgBox("¡Debe cerrar todas las ventanas Abiertas antes de ingresar a Sucursales!", MsgBoxStyle.Exclamation, "Sucursales")
            Exit Sub
        End If
        Call Seguro(49, "Ingresar a Surcursales")
        If HRespA = False Then Exit Sub
        SucursalesMain.lblopcione.Text = "Sucursales"
        SucursalesMain.ShowDialog()
    End Sub

    Private Sub BandejaDeComandaOnlineToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BandejaDeComandaOnlineToolStripMenuItem.Click
        ComandasPantalla.Show()
    End Sub

    Private Sub PublicidadAleatoriaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PublicidadAleatoriaToolStripMenuItem.Click
        Publicidad.Show()
    End Sub

    Private Sub EmpleadosToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EmpleadosToolStripMenuItem1.Click
        Call Seguro(70, "")
    End Sub

    ''' <summary>
    ''' Cuenta is shared between payables and receivables. The first argument of
    ''' PreparaEntornodeCuentas selects the mode: 2 is used here for supplier payables.
    ''' </summary>
    Private Sub PorPagarToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PorPagarToolStripMenuItem1.Click
        Call Seguro(7, "Cuentas por Pagar a Proveedores")
        If HRespA = False Then Exit Sub
        Cuenta.PreparaEntornodeCuentas(2, 0, "", 0, 0)
        Cuenta.Text = "Cuentas por pagar a proveedores"
        Cuenta.MdiParent = Me
        Cuenta.Show()
    End Sub

    ''' <summary>
    ''' Passes 0 as the first argument, which is the receivables mode, to the same shared Cuenta
    ''' form.
    ''' </summary>
    Private Sub CToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CToolStripMenuItem.Click
        Call Seguro(20, "Cuentas por cobrar a clientes")
        If HRespA = False Then Exit Sub
        Cuenta.PreparaEntornodeCuentas(0, 0, "", 0, 0)
        Cuenta.MdiParent = Me
        Cuenta.Show()
    End Sub
End Class
