''' <summary>
''' Digital-invoice settings ("Implementar Facturación"): the chosen provider (FctDig_*) names its fields with
''' ListarConfOptions (labels Lbldet*, option combos CmbM1-CmbM4); its own code loads and saves the file.
''' </summary>
Public Class Fact_digi_config
    Inherits Form

    Friend WithEvents CmbProveedor As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    ''' <summary>
    ''' These labels get no text in this class; each one is created by Fila and placed beside its
    ''' field.
    ''' </summary>
    Friend Lbldet1, Lbldet2, Lbldet3, Lbldet3Ext, Lbldet4Ext, Lbldet4, Lbldet5, Lbldet6, Lbldet7 As Label
    ''' <summary>
    ''' TxtDet2 masks its input with the system password character.
    ''' </summary>
    Friend TxtDet1 As New TextBox, TxtDet2 As New TextBox With {.UseSystemPasswordChar = True}, TxtDet3 As New TextBox,
        TxtDet3Ext As New TextBox, TxtDet4Ext As New TextBox
    Friend CmbM1, CmbM2, CmbM3, CmbM4 As ComboBox
    Friend WithEvents BtnLinkDefault As New Button With {.Text = "URL por defecto"}
    Friend WithEvents BtnProbar As New Button With {.Text = "Probar Conexión"}
    Friend WithEvents BtnCorrelativos As New Button With {.Text = "Ver Correlativo"}
    Friend WithEvents BtnGuardar As New Button With {.Text = "Guardar"}
    Friend WithEvents BtnSalir As New Button With {.Text = "Salir"}

    Public Sub New()
        Text = "Facturación Digital" : FormBorderStyle = FormBorderStyle.FixedDialog : MaximizeBox = False
        StartPosition = FormStartPosition.CenterScreen : ClientSize = New Size(520, 420)
        ' The four combos must exist before Fila pairs them with Lbldet4 to Lbldet7 below;
        ' otherwise those rows would hold Nothing.
        CmbM1 = NuevoCombo() : CmbM2 = NuevoCombo() : CmbM3 = NuevoCombo() : CmbM4 = NuevoCombo()
        ' Each entry is a label and field pair, and its position in the list sets its row.
        Dim filas As New List(Of Control())
        filas.Add({New Label With {.Text = "Proveedor"}, CmbProveedor})
        Lbldet1 = Fila(filas, TxtDet1) : Lbldet2 = Fila(filas, TxtDet2) : Lbldet3 = Fila(filas, TxtDet3)
        Lbldet3Ext = Fila(filas, TxtDet3Ext) : Lbldet4Ext = Fila(filas, TxtDet4Ext)
        Lbldet4 = Fila(filas, CmbM1) : Lbldet5 = Fila(filas, CmbM2) : Lbldet6 = Fila(filas, CmbM3) : Lbldet7 = Fila(filas, CmbM4)
        ' Row i puts its label at y = 14 + i*32 and its field two pixels higher; for example, the
        ' last of the ten rows (i = 9) sits at 302 and 300, above the buttons at 376.
        For i As Integer = 0 To filas.Count - 1
            filas(i)(0).SetBounds(12, 14 + i * 32, 170, 23)
            filas(i)(1).SetBounds(186, 12 + i * 32, 320, 23)
            Controls.AddRange(filas(i))
        Next
        Dim botones() As Button = {BtnLinkDefault, BtnProbar, BtnCorrelativos, BtnGuardar, BtnSalir}
        ' Buttons step 100 pixels apart, so the fifth ends at 12 + 400 + 95 = 507, inside the
        ' 520-pixel width.
        For i As Integer = 0 To botones.Length - 1
            botones(i).SetBounds(12 + i * 100, 376, 95, 30)
        Next
        Controls.AddRange(botones)
    End Sub

    Private Function NuevoCombo() As ComboBox
        Return New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    End Function

    ''' <summary>
    ''' Fila adds a new label and the given field as one row and returns that label.
    ''' </summary>
    Private Function Fila(filas As List(Of Control()), campo As Control) As Label
        Dim l As New Label
        filas.Add({l, campo})
        Return l
    End Function

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Close()
    End Sub
End Class
