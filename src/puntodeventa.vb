''' <summary>Opening a sale on a place (table, bar, delivery or quick sale) in the sales screen.</summary>
Public Module puntodeventa
    ''' <summary>
    ''' Prepares ventas for place type TipoPuesto (DevTiposPuestosINT) number NroPuesto; a new account
    ''' starts empty. NroPedido is the open order of the place (0 for a quick sale).
    ''' </summary>
    Public Sub AbrirCuentaPLace(Nueva As Boolean, TipoPuesto As Integer, NroPuesto As Integer, NroPedido As Integer)
        ventas.lbltipo.Text = DevPuestoEspacioSTR(TipoPuesto)
        ventas.lblNroPlace.Text = NroPuesto
        If Nueva Then ventas.LimpiarCuenta()
    End Sub
End Module
