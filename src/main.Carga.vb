' Runs the main form's startup, shutdown and top-level menu actions. On load it reads the business
' day's state from the MySQL table dailydat, starts the fiscal printer when the configured printer
' name calls for it, and applies licence and path checks that can lock the menus. UpdateHeres is
' the shared refresher: both the load handler and the quick-sale menu call it. Its LblEstado text
' ("Iniciado" or "Finalizado") decides which open/close-day menu is enabled and whether selling is
' allowed. Several handlers call Seguro first and continue only when it leaves HRespA True.
Imports System.Data.Common
Imports System.Drawing
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Imports System.Linq
Imports System.Threading.Thread
Imports DPFPShared
Imports ZXing
Imports TfhkaNet
Imports Compuprint
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Text
Imports System.Data
Imports System.Web.Script.Serialization
Partial Public Class main
    Inherits System.Windows.Forms.Form

    Public WithEvents mnuprovee As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Asks for confirmation before closing. On Yes, if a fiscal printer was started at load
    ''' (Pfiscal), the handler shows the company id on the display and closes the printer ports
    ''' before the form closes. On No the close is cancelled.
    ''' </summary>
    Private Sub Menumain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim Resp As String = MsgBox("¿Desea Salir del Programa?", vbQuestion + vbYesNo, "Cerrar Programa")
        If Resp = vbYes Then
            If Pfiscal Then
                Call DisplayLCD(IDpais.ToString + " " + RifEmpresa.ToString, NombreEmpresa.ToString)
                Dim Fiscales As New Fiscales
                Fiscales.Set_CerrarPuertos(ImpFact.ToString)
            End If
            e.Cancel = False
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub Menumain_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Refresh()
        lblsuc.Text = ""

        ToolStrip1.BackColor = MyColorDordaBex
        Call MyFondoImagen(2)

        LblHora.Text = Format(TimeOfDay, "hh:mm tt")
        LblFecat.Text = Today.Date

        ' Reads the day state before the splash closes, so a database failure here ends the
        ' application through the End in UpdateHeres's Catch.
        Call UpdateHeres()

        Call DisplayLCD(" Ver. 1.1.35", "Sistemas DordaBex - Restaurant ")

        Call Check_()

        ' When the stored path ends at the bare 7-character "\MySQL\" folder, the text from
        ' ApropiateMysqlVersions is appended to it.
        If Microsoft.VisualBasic.Right(RutaMysqlS.ToString, 7) = "\MySQL\" Then
            Call RutaMysqlS.Append(ApropiateMysqlVersions(RutaMysqlS.ToString))
        End If

        tmrtime.Enabled = True

        splash.Close()
        splash.Dispose()

        Call HideLMenus(False)

        ' Module checks run only when the path and network checks pass, and LoclAllSystesms can
        ' still force the lock afterwards.
        If VerificarPermisosdeRutasyRed() Then
            Call DeteneryBloquear(False)
            Call VerificarModulos()
        Else
            Call DeteneryBloquear(True)
        End If

        If LoclAllSystesms Then
            Call DeteneryBloquear(True)
        End If

        ' Any printer name starting with the 16 characters "Impresora Fiscal" starts the fiscal
        ' printer and sets Pfiscal, which FormClosing relies on to close its ports.
        If Microsoft.VisualBasic.Left(ImpFact.ToString, 16) = "Impresora Fiscal" Then
            Dim Fiscal As New Fiscales
            Call Fiscal.Set_IniciaPF(ImpFact.ToString)
            Pfiscal = True
        End If

        ' LdemoX = 2 takes the limited-menu path and skips both Cobremos and the company dialog.
        If LdemoX = 2 Then
            Call LimitedLMenus(False)
        Else
            Call Cobremos()
            If StartEmpresa Then
                EmpresaS.ShowDialog()
            End If
        End If

        Call IniciaFlagData()
        Call SetMsgMainTitle()


        If NotAliniciar = True Or Ltrue = False Then
            Dim RepNoticias As New Espreports
            Call RepNoticias.RepNoticiasfind()
        End If

        If ModoDeveloper = True Then
            MsgBox("¡Modo Desarrollador Activado!", MsgBoxStyle.Exclamation, "Programa en Modo de Pruebas")
            Me.Text = "Sistemas DordaBex - Restaurant  Ver.  1.1.35  Modo Desarrollador Activado  "
        End If

    End Sub

    ''' <summary>
    ''' The menu caption doubles as state: mnuactivarSofware_Click compares it with "Acerca de.." to
    ''' choose between the about dialog and the activation dialog, so both texts must match exactly.
    ''' </summary>
    Friend Sub Check_()
        If Ltrue = True Or LdemoX = 2 Then
            mnuactivarSofware.Text = "Acerca de.."
        Else
            mnuactivarSofware.Text = "Activar Programa"
        End If
    End Sub

    ''' <summary>
    ''' The company label shows at most the first 80 characters of fantasia, and TMRENVOCA is armed
    ''' at a 100 ms interval with 150 in its Tag.
    ''' </summary>
    Friend Sub IniciaFlagData()
        TMRENVOCA.Tag = 150
        lblconfiguration.Text = "Empresa Actual: " + Microsoft.VisualBasic.Left(fantasia.ToString, 80)
        TMRENVOCA.Interval = 100
        TMRENVOCA.Enabled = True
    End Sub

    Private Sub mnuactivarSofware_Click(sender As Object, e As EventArgs) Handles mnuactivarSofware.Click
        If mnuactivarSofware.Text = "Acerca de.." Then
            about.ShowDialog()
        Else
            RperoMain.ShowDialog()
        End If
    End Sub

    Private Sub mnusalir_Click(sender As Object, e As EventArgs) Handles mnusalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Connects with a 240-second timeout and reads every dailydat row where ddecovi = 10. Each row
    ''' overwrites LblHora.Tag and the cash-date label, so the last row wins. Any row with
    ''' destadodia = 1 makes the state "Finalizado", and with no rows the state stays "Iniciado".
    ''' </summary>
    Friend Sub UpdateHeres()
        Dim MyConeI As MySqlConnectionStringBuilder = New MySqlConnectionStringBuilder

        With MyConeI
            .Server = Ser_localHost
            .Database = DBGlobal
            .UserID = UserDordaBexRoot
            .Password = PassDordaBexRoot
            .ConnectionTimeout = 240
        End With

        Try
            Dim estado As String = "Iniciado"
            Using myConne As MySqlConnection = New MySqlConnection(MyConeI.ToString)
                myConne.Open()
                Dim query As String = "select * from dailydat where ddecovi=10"
                Dim cmd = New MySqlCommand(query, myConne)

                Using reader As MySqlDataReader = cmd.ExecuteReader
                    While reader.Read
                        LblHora.Tag = reader.GetString("dotros").Trim
                        Dim lst As Int16 = reader.GetInt16("destadodia")
                        LblFecaja.Text = FechaFormatedCustomFromYMD(reader.GetDateTime("dfecha1"))
                        If lst = 1 Then
                            estado = "Finalizado"
                        End If
                    End While
                    myConne.Close()
                End Using
            End Using
            LblEstado.Text = estado
            ' The exchange-rate labels are filled only when Vmonexa1 is positive; otherwise they
            ' are cleared.
            If Vmonexa1 > 0.0 Then
                LblVtasades.Text = "Tasa Cambio " + Mone.ToString
                LblTasaMain.Text = My_Formati(Vmonexa1, decTot, 1)
            Else
                LblVtasades.Text = ""
                LblTasaMain.Text = ""
            End If
            ' The open-day menu is enabled only when the day is finished, and the close-day menu
            ' only when it has started.
            If LblEstado.Text = "Iniciado" Then
                mnuabrir.Enabled = False 'iniciar
                mnucerrar.Enabled = True 'cerrar
            Else
                mnuabrir.Enabled = True 'iniciar
                mnucerrar.Enabled = False 'cerrar
            End If
        Catch ex As Exception
            ' Err.Number 5 shows a connection message and 13 a date-format message; anything else
            ' shows a structure error. After any of these messages, End terminates the whole
            ' application.
            If Err.Number = 5 Then
                MsgBox("¡Error en la conexión de Base de Datos" + vbCrLf + Err.Description, vbCritical + vbSystemModal, "Error de MySQL Nro. " & Err.Number)
                Exit Try
            ElseIf Err.Number = 13 Then
                MsgBox("¡La Configuración de Region de Fecha en el Sistema Operativo es incorrecta" + vbCrLf + "¡Debe Personalizar la Fecha en Formato (dd/MM/yyyy)", vbCritical, "Configuración Regional de Fecha")
            Else
                MsgBox("¡Ha ocurrido un Error grave en la estructura básica de la Base de Datos!" + vbCrLf + Err.Description, vbCritical + vbSystemModal, "Error de MySQL Nro. " & Err.Number)
            End If
            End
        End Try
    End Sub


    ''' <summary>
    ''' Configuration opens only when VentanasAbiertas reports at most one window and Seguro(1)
    ''' approves.
    ''' </summary>
    Private Sub mnuparametros_Click(sender As Object, e As EventArgs) Handles mnuparametros.Click
        Dim act As Int16 = VentanasAbiertas()
        If act > 1 Then
            MsgBox("¡Debe cerrar todas las ventanas Abiertas antes de Ingresar a Configuración!", MsgBoxStyle.Exclamation, "Configuración")
        Else
            Call Seguro(1, "Configuración general")
            If HRespA = False Then Exit Sub
            setup.MdiParent = Me
            setup.Show()
        End If
    End Sub


    ''' <summary>
    ''' The cash drawer is refused on branches; otherwise Seguro(25) gates GavetaOpenIt(1).
    ''' </summary>
    Private Sub mnuopenbox_Click(sender As Object, e As EventArgs) Handles mnuopenbox.Click
        If soy_sucursal = True Then
            MsgBox("¡Función deshabilitada en sucursales!", MsgBoxStyle.Critical, "Función Deshabilitada en Sucursales")
        Else
            Call Seguro(25, "Apertura Gaveta de dinero")
            If HRespA = False Then Exit Sub
            GavetaOpenIt(1)
        End If
    End Sub

    Private Sub UsuariosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UsuariosToolStripMenuItem.Click
        Call Seguro(3, "")
    End Sub

    ''' <summary>
    ''' Quick sale checks operators on shift, then re-reads the day state from the database so the
    ''' "Finalizado" check uses current data. It labels the sale "Rapida" at place 0 and opens the
    ''' account before showing ventas modally.
    ''' </summary>
    Private Sub mnuvender_Click(sender As Object, e As EventArgs) Handles mnuvender.Click
        If VerificarOperadoresEnTurno() = False Then Exit Sub
        Call UpdateHeres()

        If LblEstado.Text = "Finalizado" Then
            MsgBox("¡Debe iniciar el dia!", MsgBoxStyle.Information, "Dia Finalizado")
            Exit Sub
        End If
        ventas.LblMesname.Text = ""
        ventas.lblTipoPlace.Text = "Rapida"
        ventas.lblNroPlace.Text = "0"

        Call AbrirCuentaPLace(True, DevTiposPuestosINT("R"), 0, 0)
        ventas.ShowDialog()
    End Sub

    Private Sub mnudetalles_Click(sender As Object, e As EventArgs) Handles mnudetalles.Click
        Call Seguro(37, "Históricos Reportes")
        If HRespA = False Then Exit Sub
        Reportes.MdiParent = Me
        Reportes.Show()
    End Sub

    ''' <summary>
    ''' Opens product search in "General" mode with its add button disabled, as an MDI child.
    ''' </summary>
    Private Sub mnusearch_Click(sender As Object, e As EventArgs) Handles mnubuscaproductos.Click
        Busqueda.lblllamada.Text = "General"
        Busqueda.TlAdd.Enabled = False
        Busqueda.TextBox1.Focus()
        Busqueda.MdiParent = Me
        Busqueda.Show()
    End Sub

    ''' <summary>
    ''' Opens the PDF manual through the system's default handler; if the start fails, the message
    ''' directs the user to the web page or the install CD.
    ''' </summary>
    Private Sub mnuBuscarHelp_Click(sender As Object, e As EventArgs) Handles mnuBuscarHelp.Click
        Try
            Process.Start("https://software.example/productos/p3/manuales/manual_producto.pdf")
        Catch ex As Exception
            MsgBox("¡Visite la pagina web www.software.example o verifique el cd de instalación!", vbInformation, "Ayuda no encontrada")
        End Try
    End Sub

End Class
