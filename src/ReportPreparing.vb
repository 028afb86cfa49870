''' <summary>Progress window shown while a report gathers its rows: a caption and a bar from 0 to the row count.</summary>
Public Class ReportPreparing
    Inherits Form

    Private ReadOnly Barra As New ProgressBar With {.Dock = DockStyle.Bottom, .Height = 22}
    Private ReadOnly Fase As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}

    Public Sub New()
        Text = "Preparando el Reporte"
        ClientSize = New Size(420, 70)
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        StartPosition = FormStartPosition.CenterScreen
        ControlBox = False
        TopMost = True
        Controls.AddRange({Fase, Barra})
    End Sub

    ''' <summary>Starts a phase: the bar runs from 0 to maximo under the caption.</summary>
    Public Sub PreparaEntornoBar(maximo As Integer, caption As String)
        Barra.Maximum = Math.Max(maximo, 0)
        Barra.Value = 0
        Fase.Text = caption
        Refresh()
    End Sub

    ''' <summary>Moves the bar to the zero-based row i (its last call passes maximo - 1).</summary>
    Public Sub ProgresoBar(i As Integer)
        Barra.Value = Math.Min(i + 1, Barra.Maximum)
        Application.DoEvents()
    End Sub

    Public Sub Terminar()
        Close()
    End Sub
End Class
