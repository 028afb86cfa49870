' Builds three reports in the shared grid Lreports.Dbh from the rows already loaded in this form's
' grid Db1: collections filtered by document type, credit sales with due dates read from the
' ventas table, and a per-document product and service breakdown that ReportsAll works out. Each
' function first clears the columns and rows of Lreports.Dbh and sets up its own layout, so only
' one report lives in the grid at a time. All three read Db1 cells by fixed column index, so Db1
' must be filled with that column order before any of them is called. Each returns False on any
' exception instead of raising it.
Imports System.Data.OleDb
Imports TfhkaNet.IF.VE
Imports MySql.Data.MySqlClient
Imports System.IO.Ports
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html.simpleparser
Partial Public Class RventasNew
    Inherits System.Windows.Forms.Form
    '_________________________________REPORTE DE COBROS_______

    Friend Function Otr_ReportedeCobranza(Slon As Integer) As Boolean
        ' Slon picks the filter on Db1 column 1: 0 keeps "COB", 1 keeps "PAG", 2 keeps "ADM", and
        ' any other value leaves Ord empty so that every row is kept.
        Lreports.Dbh.Columns.Clear()
        Lreports.Dbh.Rows.Clear()
        Lreports.Dbh.Columns.Add(0, "Fecha")
        Lreports.Dbh.Columns.Add(1, "Documento")
        Lreports.Dbh.Columns.Add(2, "NOMBRE O RAZON SOCIAL")
        Lreports.Dbh.Columns.Add(3, IDpais.ToString)
        Lreports.Dbh.Columns.Add(4, "Total Cobro " & Lblmoneda.Text)
        Lreports.Dbh.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.BorrarAqui()
        Dim i As Integer
        Dim Totalcobro As Double
        Try
            For i = 0 To Db1.Rows.Count - 1
                Dim ok As Boolean = False
                Dim Ord As String = ""
                If Slon = 0 Then
                    Ord = "COB"
                ElseIf Slon = 1 Then
                    Ord = "PAG"
                ElseIf Slon = 2 Then
                    Ord = "ADM"
                End If
                If Ord <> "" Then
                    If Db1.Item(1, i).Value = Ord Then
                        ok = True
                    End If
                Else
                    ok = True
                End If

                If ok Then
                    Dim Total As Double = 0
                    ' An empty or non-numeric column 8 counts as 0, so the row still appears and
                    ' the sum is unchanged.
                    If IsNumeric(Db1.Item(8, i).Value) = True Then Total = Db1.Item(8, i).Value
                    ' The row shows the formatted total, but the raw Double goes into Totalcobro,
                    ' so the footer sum is never built from formatted text.
                    Lreports.Dbh.Rows.Add(Db1.Item(0, i).Value, Db1.Item(3, i).Value, Db1.Item(5, i).Value, Db1.Item(6, i).Value, My_Formati(Total, decTot, 1))
                    Totalcobro = Totalcobro + Total
                End If
            Next
            Lreports.lbl1.Text = "Documentos a Crédito"
            ' The count is of added rows only, after filtering. For example, kept totals of 10,
            ' "abc" and 5.5 give a count of 3 and a total of 15.5.
            Lreports.lblp1.Text = My_Formati(Lreports.Dbh.Rows.Count, 0, 1)
            Lreports.lbl2.Text = "Total " & Lblmoneda.Text
            Lreports.lblp2.Text = My_Formati(Totalcobro, decTot, 1)
            Return True
        Catch ex As Exception
            ' Rows added before the failure stay in Lreports.Dbh; only the return value signals
            ' the error.
            Return False
        End Try
    End Function
    Friend Function Otr_ReporteVentasaCredito() As Boolean
        Lreports.Dbh.Columns.Clear()
        Lreports.Dbh.Rows.Clear()
        Lreports.Dbh.Columns.Add(0, "Fecha")
        Lreports.Dbh.Columns.Add(1, "Tipo")
        Lreports.Dbh.Columns.Add(2, "N. Doc.")
        Lreports.Dbh.Columns.Add(3, "NOMBRE O RAZON SOCIAL")
        Lreports.Dbh.Columns.Add(4, IDpais.ToString)
        Lreports.Dbh.Columns.Add(5, "Condición")
        Lreports.Dbh.Columns.Add(6, "Vencimiento")
        Lreports.Dbh.Columns.Add(7, "Total Venta" & Lblmoneda.Text)
        Lreports.Dbh.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.BorrarAqui()
        Dim i As Integer
        Dim Totalventa As Double
        Try
            For i = 0 To Db1.Rows.Count - 1
                ' Only rows whose column 7 equals the text "CREDITO" are listed and summed.
                If Db1.Item(7, i).Value = "CREDITO" Then
                    Dim Total As Double = 0
                    If IsNumeric(Db1.Item(8, i).Value) = True Then Total = Db1.Item(8, i).Value
                    ' The due date comes from one Consultar query per listed row, keyed by Db1
                    ' column 2 as @p0, so N credit rows cost N database round trips.
                    Lreports.Dbh.Rows.Add(Db1.Item(0, i).Value, Db1.Item(1, i).Value, Db1.Item(3, i).Value, Db1.Item(5, i).Value, Db1.Item(6, i).Value, Db1.Item(7, i).Value, Consultar("select fvence from ventas where fpedid=@p0", Db1.Item(2, i).Value), My_Formati(Total, decTot, 1))
                    Totalventa = Totalventa + Total
                End If
            Next
            Lreports.lbl1.Text = "Documentos a Crédito"
            Lreports.lblp1.Text = My_Formati(Lreports.Dbh.Rows.Count, 0, 1)
            Lreports.lbl2.Text = "Total Creditos" & Lblmoneda.Text
            Lreports.lblp2.Text = My_Formati(Totalventa, decTot, 1)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Only the column layout is built here. The per-document work and the final totals come from
    ''' ReportsAll calls, and the return value tells whether any product was counted.
    ''' </summary>
    Private Function Otr_ReportedeProductosAndServicesVendidosInDoc(NIDCliente As String, Nmoneda As String) As Boolean
        Lreports.Dbh.Columns.Clear()
        Lreports.Dbh.Rows.Clear()

        Lreports.Dbh.Columns.Add(0, "Codigo")
        Lreports.Dbh.Columns.Add(1, "Producto")
        Lreports.Dbh.Columns.Add(2, "Departamento")
        Lreports.Dbh.Columns.Add(3, "Cantidad")
        Lreports.Dbh.Columns.Add(4, "Precio Uni. " & Nmoneda)
        Lreports.Dbh.Columns.Add(5, "% Dcto x Producto")
        Lreports.Dbh.Columns.Add(6, "Total Dcto x Producto " & Nmoneda)
        Lreports.Dbh.Columns.Add(7, "Total Precio Uni Ajustado " & Nmoneda)
        Lreports.Dbh.Columns.Add(8, "Sub-Total " & Nmoneda)
        Lreports.Dbh.Columns.Add(9, "% Dcto Global")
        Lreports.Dbh.Columns.Add(10, "Total Dcto Global " & Nmoneda)
        Lreports.Dbh.Columns.Add(11, "Total - Dcto Global " & Nmoneda)
        Lreports.Dbh.Columns.Add(12, IVApais.ToString)
        Lreports.Dbh.Columns.Add(13, "Total " & IVApais.ToString & " " & Nmoneda)
        Lreports.Dbh.Columns.Add(14, "Total + " & IVApais.ToString & " " & Nmoneda)
        Lreports.Dbh.Columns.Add(15, "Tipo Unidad")
        Lreports.Dbh.Columns.Add(16, "Tipo Producto")
        Lreports.Dbh.Columns.Add(17, "Pedido Nro.")
        Lreports.Dbh.Columns.Add(18, "Fecha Documento")
        Lreports.Dbh.Columns.Add(19, "Cliente")
        Lreports.Dbh.Columns.Add(20, IDpais.ToString)
        Lreports.Dbh.Columns.Add(21, "Vendedor")

        Lreports.Dbh.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Lreports.Dbh.Columns(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Dim ALLRep As New ReportsAll
        Try
            ' The progress window is sized to the Db1 row count and advanced with the row index,
            ' so its maximum matches the last index plus one.
            ReportPreparing.PreparaEntornoBar(Db1.Rows.Count, "Fase 1 de 1 - Recopilando e incluyendo los datos")
            ReportPreparing.Show()

            Dim i As Integer
            Dim ProdSolidosInDocs As Integer
            For i = 0 To Db1.Rows.Count - 1
                Dim mydoc As Integer = Val(Db1.Item(2, i).Value)
                Dim Mydocid As String = Db1.Item(0, i).Value
                Dim Mytipo As String = Db1.Item(1, i).Value
                ' Cells 33, 30 and 31 are converted to Double without an IsNumeric check; a
                ' non-numeric cell throws and ends the whole report through Catch.
                Dim mypre As Double = Db1.Item(33, i).Value
                Dim mydes As Double = Db1.Item(30, i).Value
                Dim Mydiv As Double = Db1.Item(31, i).Value
                Dim Mydivisa As String = Db1.Item(5, i).Value
                Dim Mysuc As String = Db1.Item(6, i).Value
                Dim Myid As String = Db1.Item(25, i).Value

                ' A document is skipped when column 5 reads ANULADO in any letter case, or when
                ' Val of column 29 is nonzero. Val returns 0 for text that does not start with a
                ' number, so "" or "abc" in column 29 still lets the document through, while "1"
                ' excludes it.
                If CStr(Db1.Item(5, i).Value).ToUpper <> "ANULADO" And Val(Db1.Item(29, i).Value) = 0.0 Then
                    ' Each call's return value is added to the running count, and that count alone
                    ' decides the function's result.
                    ProdSolidosInDocs += ALLRep.Inf_ProductosAndServiciosVendidosInDoc(mydoc, mypre, mydes, Mydiv, Nmoneda, Mydocid, Mydivisa, Myid, Mysuc)
                End If
                ReportPreparing.ProgresoBar(i)
            Next
            ' This runs once, after every document has been passed in.
            ALLRep.Suma_Inf_ProdVendidosEnRangoX2(Nmoneda)

            ReportPreparing.Terminar()

            ' No counted products gives False even when nothing failed, so callers cannot tell an
            ' empty result from an exception by the return value.
            If ProdSolidosInDocs > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' Terminar also runs on this path, so the progress window is closed whether or not the
            ' loop completes.
            ReportPreparing.Terminar()
            Return False
        End Try
    End Function


End Class
