' Restores the payment form's search mode from a local settings file, falling back to search by
' RIF when the file is missing or cannot be read. The first two lines become check states for the
' two search menu items, and the chosen mode index goes to AjustarPOrdondeBusco.
Imports System.IO
Imports Restaurant.ModMain
Partial Public Class Pagos
    Inherits System.Windows.Forms.Form

    Private Sub LocalConfOpen()
        Dim Path As String = RutaLocal.ToString + "COVPG1LOCAL.DAT"
        If Not My.Computer.FileSystem.FileExists(Path) Then
            Me.PorRIFToolStripMenuItem.CheckState = CheckState.Checked
            AjustarPOrdondeBusco(0)
        Else
            Try
                Dim FILE_NAME As String = RutaLocal.ToString + "COVPG1LOCAL.DAT"
                Dim TextLine As String = ""
                Using objReader As New System.IO.StreamReader(FILE_NAME)
                    Dim i As Integer = 0
                    ' Holds 11 lines; a longer file raises an exception and lands in the Catch
                    ' fallback.
                    Dim Str(10) As String
                    Do
                        TextLine = objReader.ReadLine()
                        ' Skips the first character and keeps the leading number, so "X1" gives
                        ' "1" and a non-numeric line gives "0".
                        If TextLine IsNot Nothing Then Str(i) = CStr(Val(Mid(TextLine, 2)))
                        i = i + 1
                    Loop Until TextLine Is Nothing
                    Me.PorRIFToolStripMenuItem.CheckState = CType(CInt(Val(Str(0))), CheckState)
                    Me.PorMembresíaToolStripMenuItem.CheckState = CType(CInt(Val(Str(1))), CheckState)
                    Dim DondeBusco As Int16 = 0
                    ' Membership wins when checked, even if RIF is also checked; otherwise mode 0
                    ' is used.
                    If Me.PorMembresíaToolStripMenuItem.CheckState = CheckState.Checked Then
                        DondeBusco = 1
                    End If
                    AjustarPOrdondeBusco(DondeBusco)
                End Using
            Catch ex As Exception
                Me.PorRIFToolStripMenuItem.CheckState = CheckState.Checked
                AjustarPOrdondeBusco(0)
            End Try
        End If
    End Sub

    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged

    End Sub
End Class
