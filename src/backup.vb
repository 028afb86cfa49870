''' <summary>
''' Backup copy of the database to the folder in Tx2 (MakeAccionBackup, mysqldump), or restore of
''' a copy chosen from that folder (mysql client), both from RutaMysqlS.
''' </summary>
Public Class backup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tx2 holds the backup folder. It is both where a new copy is written and the folder the
    ''' restore file picker opens in.
    ''' </summary>
    Friend WithEvents Tx2 As New TextBox With {.Left = 12, .Top = 30, .Width = 360}
    ''' <summary>
    ''' rbrespalda starts checked, so Iniciar makes a backup unless the user has switched to
    ''' rbrestaura.
    ''' </summary>
    Friend WithEvents rbrespalda As New RadioButton With {.Left = 12, .Top = 62, .Width = 180, .Text = "Copia de seguridad", .Checked = True}
    Friend WithEvents rbrestaura As New RadioButton With {.Left = 200, .Top = 62, .Width = 180, .Text = "Restaurar una copia"}
    Friend WithEvents BtnIniciar As New Button With {.Left = 216, .Top = 96, .Width = 75, .Text = "Iniciar"}
    Friend WithEvents BtnSalir As New Button With {.Left = 297, .Top = 96, .Width = 75, .Text = "Salir"}

    Public Sub New()
        Text = "Copias de Seguridad"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(384, 132)
        Controls.AddRange(New Control() {New Label With {.Left = 12, .Top = 10, .Width = 360, .Text = "Carpeta de las copias:"}, Tx2, rbrespalda, rbrestaura, BtnIniciar, BtnSalir})
        ' With BtnSalir as CancelButton, pressing Escape clicks BtnSalir, which closes the form.
        CancelButton = BtnSalir
    End Sub

    Private Sub backup_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' RutaBackup is copied in only while Tx2 is empty, so a folder set on Tx2 before the form
        ' loads is kept.
        If Tx2.Text = "" Then Tx2.Text = RutaBackup.ToString
    End Sub

    Private Sub BtnIniciar_Click(sender As Object, e As EventArgs) Handles BtnIniciar.Click
        ' Restore needs a chosen .sql file and a Yes to the confirmation that names DBGlobal and
        ' the file. Cancelling either one exits before RestaurarBackup runs.
        If rbrestaura.Checked Then
            Using abrir As New OpenFileDialog With {.InitialDirectory = Tx2.Text, .Filter = "Copias (*.sql)|*.sql"}
                If abrir.ShowDialog() <> DialogResult.OK Then Exit Sub
                If MsgBox("¿Desea reemplazar la base de datos " & DBGlobal & " con la copia " & abrir.FileName & "?", vbQuestion + vbYesNo, "Restaurar") <> vbYes Then Exit Sub
                ' The message shown depends only on the Boolean that RestaurarBackup returns.
                If RestaurarBackup(abrir.FileName, DBGlobal) Then
                    MsgBox("¡Copia restaurada!", vbInformation, "Restaurar")
                Else
                    MsgBox("¡No se pudo restaurar la copia!", vbCritical, "Restaurar")
                End If
            End Using
        ElseIf MakeAccionBackup(Tx2.Text, DBGlobal, RifEmpresa.ToString) Then
            ' Tx2.Text reaches MakeAccionBackup as typed, with no check in this form, and is shown
            ' again in the message.
            MsgBox("¡Copia de seguridad realizada en " & Tx2.Text & "!", vbInformation, "Copia de Seguridad")
        Else
            MsgBox("¡No se pudo realizar la copia de seguridad!", vbCritical, "Copia de Seguridad")
        End If
    End Sub

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Close()
    End Sub
End Class
