''' <summary>
''' "Datos del Servidor": edits and saves this station's file (ModMain.ArchivoInicio beside the exe)
''' that LeerInicio reads: server, database, user, password and MySQL folder. At start-up btnexit
''' reads "Salir" and ends the program; elsewhere it only closes the dialog.
''' </summary>
Public Class ConfRut
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtservidor As New TextBox
    Friend WithEvents txtbase As New TextBox
    Friend WithEvents txtusuario As New TextBox
    Friend WithEvents txtclave As New TextBox With {.UseSystemPasswordChar = True}
    Friend WithEvents txtrutamysql As New TextBox
    Friend WithEvents btnguardar As New Button With {.Text = "Guardar"}
    Friend WithEvents btnexit As New Button With {.Text = "Cerrar"}

    Public Sub New()
        Text = "Datos del Servidor"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(420, 210)
        ' campos and titulos are parallel arrays, so entry i of each lands on row i: each box's
        ' top is 12 + i*30 and its label's top is 15 + i*30. For example, the password box (i=3)
        ' sits at top 102 and the fifth row ends at 154, just above the buttons at 172. A new
        ' field needs an entry in both arrays.
        Dim campos() As Control = {txtservidor, txtbase, txtusuario, txtclave, txtrutamysql}
        Dim titulos() As String = {"Servidor:", "Base de datos:", "Usuario:", "Contraseña:", "Carpeta de MySQL:"}
        For i = 0 To campos.Length - 1
            Controls.Add(New Label With {.Text = titulos(i), .Left = 12, .Top = 15 + i * 30, .Width = 120})
            campos(i).SetBounds(135, 12 + i * 30, 270, 22)
            Controls.Add(campos(i))
        Next
        btnguardar.SetBounds(249, 172, 75, 26)
        btnexit.SetBounds(330, 172, 75, 26)
        Controls.AddRange(New Control() {btnguardar, btnexit})
    End Sub

    ''' <summary>
    ''' The boxes start from the current globals, so the dialog shows the values as they were last
    ''' read.
    ''' </summary>
    Private Sub ConfRut_Load(sender As Object, e As EventArgs) Handles Me.Load
        txtservidor.Text = Ser_localHost : txtbase.Text = DBGlobal
        txtusuario.Text = UserDordaBexRoot : txtclave.Text = PassDordaBexRoot
        txtrutamysql.Text = RutaMysqlS.ToString
    End Sub

    Private Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click
        Try
            ' The file holds one line per box, each prefixed with "x", in the order server,
            ' database, user, password, MySQL folder; an empty box still writes a line.
            IO.File.WriteAllLines(RutaLocal.ToString & ArchivoInicio, {"x" & txtservidor.Text, "x" & txtbase.Text, "x" & txtusuario.Text, "x" & txtclave.Text, "x" & txtrutamysql.Text})
        Catch ex As Exception
            MsgBox("¡No se pudo guardar: " & ex.Message, MsgBoxStyle.Critical, Text)
            Exit Sub
        End Try
        ' The saved file is read back through LeerInicio, and the dialog closes only when that
        ' returns True; otherwise the file stays written and the dialog stays open.
        If LeerInicio() Then
            Close()
        Else
            MsgBox("¡Faltan el servidor, la base de datos o el usuario!", MsgBoxStyle.Exclamation, Text)
        End If
    End Sub

    Private Sub btnexit_Click(sender As Object, e As EventArgs) Handles btnexit.Click
        ' End stops the whole process at once; the button does this only when the caller has
        ' relabelled it "Salir".
        If btnexit.Text = "Salir" Then End
        Close()
    End Sub
End Class
