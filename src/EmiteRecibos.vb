''' <summary>A receipt (COB, PAG, ADM) as loaded by MostrarReciboHistorico: header, payment lines and total.</summary>
Public Class EmiteRecibos
    Inherits Form

    Private ReadOnly lbldoc As New Label With {.Dock = DockStyle.Top, .Height = 60}
    Private ReadOnly LineasPago As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .ReadOnly = True}

    Public Sub New()
        Text = "Recibo"
        ClientSize = New Size(640, 320)
        StartPosition = FormStartPosition.CenterScreen
        ' The third header reads Mone when the form is built, so it matches the smontoa amounts
        ' placed in that column.
        For Each c As String In {"Medio de Pago", "Moneda", "Monto " & Mone.ToString, "Monto", "T. Cambio", "Ref."}
            LineasPago.Columns.Add(c, c)
        Next
        ' The grid is added before the label so docking places the top label first and the filled
        ' grid takes only the space left below it.
        Controls.AddRange({LineasPago, lbldoc})
    End Sub

    Friend Sub Cargar(v As DataRow, renglones As DataTable)
        Text = v("ftipo") & " " & v("fnumero")
        ' The receipt total goes on the header's third line because this form has no separate
        ' total label.
        lbldoc.Text = v("ftipo") & " N. " & v("fnumero") & "   Fecha " & CDate(v("fdate")).ToShortDateString & " " & v("fhora") & vbCrLf &
            v("fclienten") & "   " & v("fmensaje") & vbCrLf & "Total " & Mone.ToString & ": " & My_Formati(v("ftotal"), decTot, 1)
        ' Clearing first makes each load replace the previous receipt's lines rather than append
        ' to them.
        LineasPago.Rows.Clear()
        For Each r As DataRow In renglones.Rows
            LineasPago.Rows.Add(r("sdeta"), DevMonedaSTR(r("smoneda")), My_Formati(r("smontoa"), decTot, 1), My_Formati(r("smontob"), decTot, 1), My_Formati(r("stcambio"), decTot, 1), r("sref"))
        Next
    End Sub
End Class
