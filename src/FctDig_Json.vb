' Replies of the digital-invoice service (digitalinvoice-core) read by the FctDig_* providers with JavaScriptSerializer.

''' <summary>Reply of series/list.</summary>
Public Class RootObject
    Public Property hasErrors As Boolean
    Public Property result As List(Of SerieItem)
End Class

''' <summary>One series of series/list.</summary>
Public Class SerieItem
    Public Property strongId As String
    Public Property name As String
    Public Property calculatedByCompany As Boolean
    Public Property lastControlNumberUsed As Integer
End Class

''' <summary>Reply of documents/createandapprove: result is the document id given by the service.</summary>
Public Class RootObjectx
    Public Property hasErrors As Boolean
    Public Property result As String
    Public Property information As List(Of String)
    Public Property success As List(Of String)
End Class

''' <summary>One series of the login reply.</summary>
Public Class SerieData
    Public Property Name As String
    Public Property TemplateId As Integer
    Public Property StrongId As String
    Public Property LastControlNumberUsed As Integer
    Public Property CalculatedByCompany As Boolean
    Public Property ControlNumberAssignmentType As Integer
End Class

''' <summary>One template of the login reply.</summary>
Public Class TemplateData
    Public Property Name As String
    Public Property Description As String
    Public Property Created As String
    Public Property IsThird As Boolean
End Class
