Public Class Datas_ECU
    Friend Sub Listar_Identificacion(oblo As Object)
        Dim Cbox As New ComboBox 'VARIABLE LOCAL DEL OBJETO 
        ' Non-ComboBox arguments throw InvalidCastException.
        Cbox = CType(oblo, ComboBox) '¨POR ESO EL NOMBRE ES INDISTINTO
        ' Clearing first stops repeat calls duplicating entries.
        Cbox.Items.Clear()
        Cbox.Items.Add("RUC")
        Cbox.Items.Add("Cédula")
        Cbox.Items.Add("Pasaporte")
    End Sub

End Class
