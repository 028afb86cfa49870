''' <summary>
''' Holds a set of values as public auto-implemented properties with no logic of its own. Every
''' property except success is a String, so values such as eamount and edate stay as text for
''' callers to parse.
''' </summary>
Class MyInstapagoJson

    Public Property success As Boolean

    Public Property message As String


    Public Property mensajeRespuesta As String

    Public Property code As String

    Public Property codRespuesta As String

    Public Property phonenumber As String

    Public Property erif As String

    Public Property ereference As String

    Public Property ereferencedest As String

    Public Property ebank As String

    Public Property ephonenumberclient As String

    Public Property eamount As String

    Public Property edate As String

    Public Property etext_type As String

    Public Property etrx_status As String

End Class
