Imports System.Drawing.Printing
''' <summary>
''' Headers of the printed reports: the company block (name, RIF, address), the print date and
''' the page number. Each method draws at the given position and returns the Y below the block.
''' </summary>
Public Class Facturacion

    ''' <summary>
    ''' Full-page header from x,y. The three values after x are always 0 (no offset); pagina is
    ''' printed at the right when conPagina is 1.
    ''' </summary>
    Public Function TituloReportes(ev As PrintPageEventArgs, y As Single, x As Single, offX As Integer, offY As Integer, offW As Integer,
                                   pagina As Integer, conPagina As Integer) As Single
        Dim g As Graphics = ev.Graphics
        Dim ancho As Single = ev.MarginBounds.Width + 160
        Dim fEmp As New Font("Arial", 12, FontStyle.Bold), fDat As New Font("Arial", 8, FontStyle.Regular)
        Dim der As New StringFormat With {.Alignment = StringAlignment.Far}
        g.DrawString(NombreEmpresa.ToString, fEmp, Brushes.Black, x, y)
        g.DrawString(Now.ToString("dd/MM/yyyy HH:mm"), fDat, Brushes.Black, New RectangleF(x, y, ancho, fDat.GetHeight(g)), der)
        y += fEmp.GetHeight(g)
        g.DrawString(IDpais.ToString & ": " & RifEmpresa.ToString, fDat, Brushes.Black, x, y)
        If conPagina = 1 Then g.DrawString("Página " & pagina, fDat, Brushes.Black, New RectangleF(x, y, ancho, fDat.GetHeight(g)), der)
        y += fDat.GetHeight(g)
        If DirEmpresa.Length > 0 Then
            g.DrawString(DirEmpresa.ToString, fDat, Brushes.Black, x, y)
            y += fDat.GetHeight(g)
        End If
        g.DrawLine(Pens.Gray, x, y + 2, x + ancho, y + 2)
        Return y + 6
    End Function

    ''' <summary>
    ''' Ticket header centred in a column ancho wide from x: the address is cut into lines of
    ''' letras characters; conFecha 1 adds the print date.
    ''' </summary>
    Public Function TituloReportesTicket_Best(ev As PrintPageEventArgs, y As Single, x As Single, letras As Integer, ancho As Integer, conFecha As Integer) As Single
        Dim g As Graphics = ev.Graphics
        Dim centro As New StringFormat With {.Alignment = StringAlignment.Center}
        Dim lineas As New List(Of String) From {NombreEmpresa.ToString, IDpais.ToString & ": " & RifEmpresa.ToString}
        Dim dir As String = DirEmpresa.ToString
        Do While dir.Length > 0
            lineas.Add(Strings.Left(dir, letras))
            dir = Mid(dir, letras + 1)
        Loop
        If conFecha = 1 Then lineas.Add(Now.ToString("dd/MM/yyyy HH:mm"))
        For i As Integer = 0 To lineas.Count - 1
            Dim f As New Font("Arial", If(i = 0, 9, 7), If(i = 0, FontStyle.Bold, FontStyle.Regular))
            g.DrawString(lineas(i), f, Brushes.Black, New RectangleF(x, y, ancho, f.GetHeight(g)), centro)
            y += f.GetHeight(g)
        Next
        Return y
    End Function
End Class
