''' <summary>
''' A named list of allowed string choices. Choices is Nothing until it is assigned.
''' </summary>
<Serializable()> _
Public Class ValidChoiceList
    Public Name As String
    Public Choices As List(Of String)
End Class
