Public Class Datas_COL
    ''' <summary>Customer ID types of Colombia, replacing what the combo held.</summary>
    Friend Sub Listar_Identificacion(oblo As Object)
        Dim Cbox As ComboBox = CType(oblo, ComboBox)
        Cbox.Items.Clear()
        Cbox.Items.Add("NIT")
        Cbox.Items.Add("Cédula")
        Cbox.Items.Add("Pasaporte")
    End Sub
End Class
