Imports MySql.Data.MySqlClient
''' <summary>
''' Permissions and operators: who is acting (user and password against `usuarios`), the codes
''' each user holds (`usuarios_permisos`; an administrador holds all), the multi-company gate
''' and the operator shifts of each station (`turnos`).
''' </summary>
Partial Public Module modoperaciones
    ' Operator and station of the current shift; set by VerificarOperadoresEnTurno.
    Public OperadorDiariodeTurno As String = ""
    Public EstacionDiarioTurno As String = ""

    ''' <summary>Asks who is acting and sets HRespA True only when that user holds the code.</summary>
    Public Sub Seguro(code As Integer, reason As String)
        HRespA = False
        Dim usuario As String = "", clave As String = ""
        If Not PedirClave(If(reason = "", "Autorización requerida", reason), usuario, clave) Then Exit Sub
        HRespA = PermisoConcedido(usuario, clave, code)
        If Not HRespA Then MsgBox("¡Acceso denegado! Usuario, contraseña o permiso no válido (" & code & ")", MsgBoxStyle.Exclamation, "Acceso denegado")
        ' Datos del Servidor (main calls only Seguro(6) while the menus are unlocked).
        If HRespA And code = 6 Then ConfRut.ShowDialog()
    End Sub

    ''' <summary>Same question as Seguro without its message: the caller shows its own.</summary>
    Public Function LimitarUsuarios(code As Integer) As Boolean
        Dim usuario As String = "", clave As String = ""
        Return PedirClave("Autorización requerida", usuario, clave) AndAlso PermisoConcedido(usuario, clave, code)
    End Function

    ''' <summary>True when the password is the user's and the user is administrador or holds the code.</summary>
    Public Function PermisoConcedido(usuario As String, clave As String, code As Integer) As Boolean
        Return CInt(Consultar("SELECT COUNT(*) FROM usuarios u WHERE u.user=@p0 AND u.clave=SHA2(@p1,256) AND (u.administrador=1 OR EXISTS (SELECT 1 FROM usuarios_permisos p WHERE p.user=u.user AND p.codigo=@p2))", usuario, clave, code)) > 0
    End Function

    ''' <summary>Multi-company functions need a licensed copy (Ltrue).</summary>
    Public Function Legaliza() As Boolean
        If Not Ltrue Then MsgBox("¡Función disponible solo en la versión con licencia activada!", MsgBoxStyle.Exclamation, "Programa sin activar")
        Return Ltrue
    End Function

    ''' <summary>
    ''' True when this station has an operator on shift; otherwise asks an operator to start
    ''' (or resume) the shift. Sets OperadorDiariodeTurno and EstacionDiarioTurno.
    ''' </summary>
    Public Function VerificarOperadoresEnTurno() As Boolean
        Dim oper As String = OperadorEnTurno(YoSoy)
        If oper = "" Then
            Dim clave As String = ""
            If Not (PedirClave("Inicio de turno en " & YoSoy, oper, clave) AndAlso IniciarTurno(oper, clave, YoSoy)) Then
                MsgBox("¡No hay operador en turno en esta estación!", MsgBoxStyle.Exclamation, "Operadores en turno")
                Return False
            End If
        End If
        OperadorDiariodeTurno = oper : EstacionDiarioTurno = YoSoy
        Return True
    End Function

    ''' <summary>The user on shift at the station, or "" when none is.</summary>
    Public Function OperadorEnTurno(nequipo As String) As String
        Return If(Consultar("SELECT user FROM turnos WHERE nequipo=@p0 AND estado=1 ORDER BY id DESC LIMIT 1", nequipo), "").ToString
    End Function

    ''' <summary>Starts the user's shift at the station (resuming a paused one) if the password is right.</summary>
    Public Function IniciarTurno(usuario As String, clave As String, nequipo As String) As Boolean
        If CInt(Consultar("SELECT COUNT(*) FROM usuarios WHERE user=@p0 AND clave=SHA2(@p1,256)", usuario, clave)) = 0 Then Return False
        Dim pausado = Consultar("SELECT id FROM turnos WHERE user=@p0 AND nequipo=@p1 AND estado=2 ORDER BY id DESC LIMIT 1", usuario, nequipo)
        If pausado Is Nothing Then
            Consultar("INSERT INTO turnos (user, nequipo, inicio, estado) VALUES (@p0, @p1, NOW(), 1)", usuario, nequipo)
        Else
            Consultar("UPDATE turnos SET estado=1 WHERE id=@p0", pausado)
        End If
        Return True
    End Function

    ''' <summary>At day start every shift on course is paused; each operator resumes with the password.</summary>
    Public Sub PausarTodosLosOperadores()
        Consultar("UPDATE turnos SET estado=2 WHERE estado=1")
    End Sub

    ' Runs one statement with @p0, @p1, … and returns its first value (Nothing when no row).
    Friend Function Consultar(sql As String, ParamArray valores() As Object) As Object
        Using cn As New MySqlConnection(CadenaConexion(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal)), cmd As New MySqlCommand(sql, cn)
            For i As Integer = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' Who is acting: a small dialog with the user and a masked password. False when cancelled.
    Private Function PedirClave(titulo As String, ByRef usuario As String, ByRef clave As String) As Boolean
        Using f As New Form With {.Text = titulo, .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterScreen,
                                  .MinimizeBox = False, .MaximizeBox = False, .ShowInTaskbar = False, .ClientSize = New Size(300, 125)}
            Dim tu As New TextBox With {.Location = New Point(100, 15), .Width = 185}
            Dim tc As New TextBox With {.Location = New Point(100, 45), .Width = 185, .UseSystemPasswordChar = True}
            Dim ok As New Button With {.Text = "Aceptar", .DialogResult = DialogResult.OK, .Location = New Point(120, 85)}
            Dim no As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel, .Location = New Point(205, 85)}
            f.Controls.AddRange({New Label With {.Text = "Usuario", .Location = New Point(15, 18), .AutoSize = True}, tu,
                                 New Label With {.Text = "Contraseña", .Location = New Point(15, 48), .AutoSize = True}, tc, ok, no})
            f.AcceptButton = ok : f.CancelButton = no
            If f.ShowDialog() <> DialogResult.OK Then Return False
            usuario = tu.Text : clave = tc.Text
            Return True
        End Using
    End Function
    ''' <summary>
    ''' Dumps the database with mysqldump (from RutaMysqlS) into the folder as RIF_DB_date.sql; an
    ''' empty folder means RutaLocal\Backup\. True when the copy was written.
    ''' </summary>
    Public Function MakeAccionBackup(carpeta As String, db As String, rif As String) As Boolean
        If carpeta = "" Then carpeta = RutaLocal.ToString & "Backup\"
        carpeta = RutaNativa(carpeta)
        Try
            IO.Directory.CreateDirectory(carpeta)
            Dim archivo As String = IO.Path.Combine(carpeta, ReemP(rif) & "_" & db & "_" & Now.ToString("yyyyMMdd_HHmmss") & ".sql")
            Return HerramientaMysql("mysqldump", "--single-transaction --routines --result-file=""" & archivo & """ " & db, Nothing) AndAlso IO.File.Exists(archivo)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Loads a copy made by MakeAccionBackup into the database with the mysql client.</summary>
    Public Function RestaurarBackup(archivo As String, db As String) As Boolean
        Return HerramientaMysql("mysql", db, IO.File.ReadAllText(RutaNativa(archivo)))
    End Function

    ''' <summary>Ends console windows (cmd) left open by earlier tool runs.</summary>
    Public Sub KIll_CMD_ONLIne()
        For Each p As Process In Process.GetProcessesByName("cmd")
            Try
                p.Kill()
            Catch ex As Exception
            End Try
        Next
    End Sub

    ' Runs a MySQL client tool against the main server; entrada goes to its standard input.
    Private Function HerramientaMysql(herramienta As String, argumentos As String, entrada As String) As Boolean
        Dim exe As String = RutaNativa(RutaMysqlS.ToString) & herramienta & If(IO.Path.DirectorySeparatorChar = "\"c, ".exe", "")
        Dim psi As New ProcessStartInfo(exe, "--host=" & Ser_localHost & " --user=" & UserDordaBexRoot & " --password=" & PassDordaBexRoot & " " & argumentos) With {
            .UseShellExecute = False, .CreateNoWindow = True, .RedirectStandardInput = entrada IsNot Nothing}
        Try
            Using p As Process = Process.Start(psi)
                If entrada IsNot Nothing Then p.StandardInput.Write(entrada) : p.StandardInput.Close()
                p.WaitForExit()
                Return p.ExitCode = 0
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' The program writes folders with "\"; a tool started on another system needs its own separator.
    Private Function RutaNativa(ruta As String) As String
        Return ruta.Replace("\"c, IO.Path.DirectorySeparatorChar)
    End Function
End Module
