' Loads a picture file into a PictureBox through an independent Bitmap copy, and tints an image in
' place with one wide translucent stroke. Each member shows or returns Nothing when it fails.
Imports System.IO
Public Class efectVisuales
    Friend Sub MostrarImagenRuta(ByVal pbpic As PictureBox, ByVal nrutatal As String, ByVal nfile1 As String)
        Try
            Dim MyFileStream As New FileStream(nrutatal + nfile1, System.IO.FileMode.Open, FileAccess.Read)
            Try
                Using loaded As Image = System.Drawing.Bitmap.FromStream(MyFileStream)
                    ' Copying into a new Bitmap lets the stream and the decoded image be released
                    ' while the PictureBox keeps its own pixels.
                    pbpic.Image = New Bitmap(loaded)
                End Using
                MyFileStream.Close()
                MyFileStream.Dispose()
            Catch ex As Exception
                MyFileStream.Close()
                MyFileStream.Dispose()
                pbpic.Image = Nothing
            End Try

        Catch ex As Exception
            pbpic.Image = Nothing
        End Try
    End Sub

    Friend Function Lighter(ByVal imgLight As Image, ByVal level As Integer, ByVal nRed As Integer, ByVal nGreen As Integer, ByVal nBlue As Integer) As Image
        Try

            Using g As Graphics = Graphics.FromImage(imgLight)

                ' Level 50 gives alpha 0 (no tint) and level 70 gives 100. Below 50 or above 101
                ' the value leaves 0–255, so FromArgb throws and Nothing is returned.
                Dim alpha As Integer = (5 * (level - 50))

                Using p As New Pen(Color.FromArgb(alpha, nRed, nGreen, nBlue), imgLight.Width * 2)

                    ' The stroke's half-width equals the image width, which exceeds every corner's
                    ' distance from the diagonal, so the whole image is tinted.
                    g.DrawLine(p, -1, -1, imgLight.Width, imgLight.Height)
                End Using

                g.Save()
            End Using

            ' This is the caller's own image object, now altered in place, not a copy.
            Return imgLight

        Catch e As Exception
            Return Nothing
        End Try
    End Function


End Class
