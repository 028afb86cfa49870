' Writes the visible columns of a DataGridView to a UTF-8 delimited file. Each data row is
' followed by one line per payment method returned by IncluirPagosFromIspagos, or by a single
' credit or "not available" line when none come back. The menu handlers share the
' ContenidofueCambiado flag: choosing the amount criterion sets it, and VerificarConten checks it
' before the raffle dialog opens, so the grid is re-queried first.
Imports System.IO
Imports System.Text
Partial Public Class RventasNew
    Inherits Form

#Region "Exportar"
    ''' <summary>
    ''' Any exception, whether opening nfile or converting a cell, makes this return False instead
    ''' of raising; nfile is overwritten, not appended.
    ''' </summary>
    Private Function ExportarReporteConMediosdePagos(ByVal subji As Object, ByVal titulos As String, ByVal nfile As String, ByVal FinalLine As String, ByVal Separador As String, ByVal ConEncabezados As Boolean) As Boolean
        Dim Db1 As DataGridView = CType(subji, DataGridView)
        Try
            Using sw As New StreamWriter(nfile, False, System.Text.Encoding.UTF8)
                If Separador = "" Then Separador = ";"
                If ConEncabezados Then
                    sw.WriteLine("""" & NombreEmpresa.ToString & """")
                    sw.WriteLine(RifEmpresa.ToString)
                    ' Passing vbCrLf to WriteLine leaves two empty lines after the RIF line.
                    sw.WriteLine(vbCrLf)
                    sw.WriteLine("""" & titulos & """")
                    sw.WriteLine(vbCrLf)
                End If

                Dim Texto As String = ""
                Dim posCo As Integer

                For posCo = 0 To Db1.Columns.Count - 1
                    ' Header cells are not quoted, and every line ends with a trailing separator.
                    If Db1.Columns(posCo).Visible Then Texto &= Db1.Columns(posCo).HeaderText & Separador
                Next
                sw.WriteLine(Texto)

                Dim i As Integer
                For i = 0 To Db1.Rows.Count - 1
                    'recorrido por columnas
                    Dim Linea As String = ""
                    For posCo = 0 To Db1.Columns.Count - 1

                        If Db1.Columns(posCo).Visible Then
                            Try
                                ' Quotes are doubled, so a"b becomes "a""b"; a value CStr cannot
                                ' convert, such as DBNull, becomes an empty field, keeping columns
                                ' aligned.
                                Linea &= """" & CStr(Db1.Item(posCo, i).Value).Replace("""", """""") & """" & Separador
                            Catch y As Exception
                                Linea &= Separador
                            End Try
                        End If
                    Next
                    sw.WriteLine(Linea)

                    Dim CasoDevueltoMdePago As String
                    ' Grid columns 2 and 1 are read by position, so their order matters; Val turns
                    ' non-numeric text into 0.
                    CasoDevueltoMdePago = IncluirPagosFromIspagos(CInt(Val(Db1.Item(2, i).Value)), CInt(Val(DevTipoDocumentoSoloPagosByte(CStr(Db1.Item(1, i).Value)))))
                    If CasoDevueltoMdePago.ToString <> "" Then
                        Dim CasosdemedioPago() As String
                        CasosdemedioPago = Split(CasoDevueltoMdePago, ":x:")

                        Dim sector As String
                        ' Stopping at UBound - 1 skips the last piece: "A|..:x:B|..:x:" splits
                        ' into three, so posCo runs 0 and 1 and the empty tail is dropped.
                        For posCo = 0 To UBound(CasosdemedioPago) - 1
                            sector = ""
                            Dim DatMdepago() As String
                            ' Indexes up to 7 are read, so a segment with fewer than six "|" fails
                            ' the whole export.
                            DatMdepago = Split(CasosdemedioPago(posCo) & "|", "|")
                            If DatMdepago(0) <> "" Then
                                Dim MbolivaresPago As Double = 0
                                Dim MdolaresPago As Double = 0
                                Dim MtasaPago As Double = 0

                                ' Non-numeric amount or rate fields stay 0.
                                If IsNumeric(DatMdepago(2)) Then MbolivaresPago = CDbl(DatMdepago(2))
                                If IsNumeric(DatMdepago(3)) Then MdolaresPago = CDbl(DatMdepago(3))
                                If IsNumeric(DatMdepago(4)) Then MtasaPago = CDbl(DatMdepago(4))
                                ' The two leading separators leave the first two columns empty;
                                ' field 6 is not written.
                                sector = Separador & Separador & "Medio de Pago " & CStr(posCo + 1) & Separador & DatMdepago(0) & Separador & My_Formati(MbolivaresPago, decTot, 1) & Separador & DatMdepago(1) & Separador & My_Formati(MdolaresPago, decTot, 1) & Separador & " T. Cambio: " & My_Formati(MtasaPago, decTot, 1) & Separador & "Ref: " & DatMdepago(5) & Separador & "de Fecha: " & DatMdepago(7)
                                sw.WriteLine(sector)

                            End If
                        Next
                    Else
                        ' Without payment data, any column 7 value other than CONTADO writes a
                        ' CREDITO line with column 8's amount.
                        Dim sector As String
                        '---------Analisis de si es  una venta a Credito
                        If Not Db1.Item(7, i).Value = "CONTADO" Then
                            '--------Es UNa venta CON CREDITO

                            Dim MbolivaressPago As Double = CDbl(Db1.Item(8, i).Value)


                            sector = Separador & Separador & "Medio de Pago 1" & Separador & "CREDITO" & Separador & My_Formati(MbolivaressPago, decTot, 1) & Separador
                            sw.WriteLine(sector)
                        Else
                            sector = Separador & Separador & "Medio de Pago 1" & Separador & "Información No disponible ... " & Separador
                            sw.WriteLine(sector)
                        End If
                    End If
                Next
                If FinalLine <> "" Then sw.WriteLine(FinalLine)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

    Private Sub SeleccionarUnRegistroDeManeraAleatoriaEstiloSorteoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SeleccionarUnRegistroDeManeraAleatoriaEstiloSorteoToolStripMenuItem.Click
        ' Runs first so the row count reflects a refreshed grid.
        VerificarConten()
        If Db1.Rows.Count = 0 Then Exit Sub
        SorteoLocal.Text = "Escoger un Registro Ganador entre " & CStr(Db1.Rows.Count)
        SorteoLocal.lbltotalfilas.Text = CStr(Db1.Rows.Count)
        SorteoLocal.ShowDialog()
    End Sub

    Private Sub PorVentasSuperiorAlMontoDeterminadoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PorVentasSuperiorAlMontoDeterminadoToolStripMenuItem.Click
        ' Marks the criteria as changed, so the next VerificarConten re-runs the query.
        lblCriterio.Text = "Monto Determinado"
        TxtCriterio.Text = ""
        TxtCriterio.Enabled = True
        ContenidofueCambiado = True
        TxtCriterio.Focus()
    End Sub

    Public Sub VerificarConten()
        ' Only when the flag is set does it notify the user and click TlConsultar to reload the
        ' grid.
        If ContenidofueCambiado Then
            MsgBox("¡Han sido cambiados los parametros de consulta!", MsgBoxStyle.Information, "Actualizando contenido")
            TlConsultar.PerformClick()
        End If
    End Sub
End Class
