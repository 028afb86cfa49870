' Runs the application's startup sequence when the splash form is shown. It builds the local paths
' and reads the startup settings, opening the ConfRut dialog if that read fails. It then checks
' for another running instance, checks the database, loads setup values and local configuration,
' checks the licence and finally shows main. Each step goes through mustradatos, which updates the
' labels and pauses, so splash_Shown fixes the order. A database failure ends the process with
' End.
Imports MySql.Data.MySqlClient
Public NotInheritable Class splash
    Private Sub App_Previntance()
        Dim vProcess() As Process
        ' When NroInstancias is True, no instance check runs and only the Windows user name is
        ' stored.
        If NroInstancias = True Then
            UsuarioWin = Environment.UserName.ToString()
        Else
            vProcess = System.Diagnostics.Process.GetProcessesByName(Application.ProductName.ToString)
            ' The count includes this process itself, so more than one match means another copy is
            ' running.
            If vProcess.Length > 1 Then
                MsgBox("Ya se está ejecutando una instancia de Sistemas DordaBex - Restaurant ", MsgBoxStyle.Information Or MsgBoxStyle.SystemModal, "Sistemas DordaBex - Restaurant ")
                Application.Exit()
                End
            End If
        End If
    End Sub
    Private Sub mustradatos(etitulo As String, eexplica As String, tim1 As Integer)
        lbltitle.Text = etitulo
        lblexplica.Text = eexplica
        ' Refresh paints the new label text before Sleep blocks the UI thread for tim1
        ' milliseconds.
        Me.Refresh()
        Threading.Thread.Sleep(tim1)
    End Sub
    Private Sub SplashScreen_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblVersion.Text = "Versión: " & "1.1.35"
        lblCopyright.Text = "© 2025 Sistemas DordaBex. Reservados todos los derechos"
    End Sub
    Private Sub Ifail()
        Dim e1 As New ParamOnlyDordaBex
        ' The licence result decides whether the labels show the company name or the demo text.
        If e1.YesIniciarParamDataD3All(RifEmpresa.ToString, False) Then
            lblstuck.Text = NombreEmpresa.ToString
            lblfecha.Text = "¡Licencia Activada!"
            mustradatos("Licencia Validada", "Revisado Satisfactoriamente!....", 20)
        Else
            lblstuck.Text = "Licencia sin Activar"
            lblfecha.Text = "¡DEMO!"
            mustradatos("Licencia sin Validar", "Modo demostrativo!....", 20)
        End If
    End Sub
    Private Sub SIniciar()
        ' Setting Length to 0 clears the shared builder so the path is not appended to an old
        ' value.
        RutaLocal.Length = 0
        RutaLocal.Append(My.Application.Info.DirectoryPath)
        ' Adds a trailing backslash so later file names can be joined directly, e.g. "C:\App"
        ' becomes "C:\App\".
        If Microsoft.VisualBasic.Right(RutaLocal.ToString, 1) <> "\" Then RutaLocal.Append("\")
        RutaMain.Length = 0
        RutaMain.Append(RutaLocal.ToString)

        YoSoy = Microsoft.VisualBasic.Left(My.Computer.Name.ToUpper(), 50)
        RutaMysqlS.Length = 0
        ' Removing " (x86)" points the MySQL search at the 64-bit Program Files folder.
        RutaMysqlS.Append(ApropiateMysqlVersions(Replace(My.Computer.FileSystem.SpecialDirectories.ProgramFiles, " (x86)", "") & "\MySQL\"))
        If Not LeerInicio() Then
            ' The splash is hidden while the modal settings dialog is open and shown again after
            ' it closes.
            Me.Visible = False
            ConfRut.btnexit.Text = "Salir"
            ConfRut.ShowDialog()
            Me.Visible = True
        End If
    End Sub
    Private Sub splash_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Refresh()
        mustradatos("Abriendo Configuración de Punto", "Iniciando....>", 100)
        SIniciar()
        mustradatos("Iniciando Verificación de Instancia", "Revisando....>", 200)
        App_Previntance()
        mustradatos("Probando Base de Datos", "Iniciando....>", 100)
        mustradatos("Validando Base de Datos", "Conectando e Iniciando....>", 100)

        ' Each later step runs only after the previous check succeeds.
        If VerificarVerDB() Then
            mustradatos("Preparando Servidor", "Iniciando....>", 100)
            If CargarSetupValues() Then
                mustradatos("Cargando Configuración Local", "Iniciando Configuración....>", 100)
                CONF_LOCAL_Open()
                mustradatos("Revisando Licenciamiento", "Chequeando....>", 200)
                Ifail()
                main.Show()
            Else
                MsgBox("¡Existe un error en la tabla principal de la base de Datos!", MsgBoxStyle.Exclamation, "Verifique la versión de la base de datos")
                End
            End If
        Else
            mustradatos("Cancelando Requerimiento de Servidor", "Reintentando....>", 100)
            End
        End If
    End Sub

End Class
