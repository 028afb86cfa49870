Imports System.IO
''' <summary>Grid export shared by the report screens (RventasNew, BalStreCon, proveedor).</summary>
Public Module ExportarGrid
    ''' <summary>
    ''' Writes the grid's visible columns to nfile (UTF-8): optional company header and title, the
    ''' column headers, one line per row with each value quoted, then FinalLine. The separator is the
    ''' one given (";" when empty, and ";" for a .csv name, as in RventasNew.ExportarH1). False on any error.
    ''' </summary>
    Public Function ExportarReporteS(subji As Object, titulos As String, nfile As String, FinalLine As String, Separador As String, ConEncabezados As Boolean) As Boolean
        Dim grid As DataGridView = CType(subji, DataGridView)
        If Separador = "" Or nfile.ToUpper.EndsWith(".CSV") Then Separador = ";"
        Try
            Using sw As New StreamWriter(nfile, False, System.Text.Encoding.UTF8)
                If ConEncabezados Then
                    sw.WriteLine("""" & NombreEmpresa.ToString & """")
                    sw.WriteLine(RifEmpresa.ToString)
                    sw.WriteLine("""" & titulos & """")
                End If
                Dim columnas = grid.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList
                sw.WriteLine(String.Join(Separador, columnas.Select(Function(c) c.HeaderText)))
                For Each fila As DataGridViewRow In grid.Rows
                    If Not fila.IsNewRow Then sw.WriteLine(String.Join(Separador, columnas.Select(Function(c) """" & CStr(If(fila.Cells(c.Index).Value, "")).Replace("""", """""") & """")))
                Next
                If FinalLine <> "" Then sw.WriteLine(FinalLine)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Module
