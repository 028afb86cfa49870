' STAND-IN for the licence check of the larger program (its licence server and keys are not part of this
' program). It always refuses: the program runs as an unlicensed copy, with every restriction the code ties
' to Ltrue / LdemoX in force. No key, setting or date makes it pass.
Public Class ParamOnlyDordaBex
    Friend Function YesIniciarParamDataD3All(ByVal rif As String, ByVal nflag As Boolean) As Boolean
        Return False
    End Function
End Class
