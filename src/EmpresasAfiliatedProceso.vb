''' <summary>
''' Holds one method that casts its first argument to a DataGridView and then returns True, reading
''' none of the other parameters it receives.
''' </summary>
Public Class EmpresasAfiliatedProceso
    Friend Function GenerarOrdenCompraEquivalente(ByVal Obji As Object, ByVal eTipodocumento As String, ByVal eNroDocumento As String, ByVal eNrocontrol As String, ByVal fechaDocumento As String, ByVal eidprov As Integer, ByVal erifprov As String, ByVal eNombreprov As String,
                                                ByVal eMoneda As Short, ByVal eStatus As Short) As Boolean
        ' CType throws InvalidCastException when Obji is a non-grid object, so the caller must
        ' pass a DataGridView or Nothing.
        Dim DgvParameter As DataGridView = CType(Obji, DataGridView)

        Return True
    End Function
End Class
