''' <summary>
''' An exception for validation failures, marked serializable and given the protected constructor
''' that rebuilds it from SerializationInfo.
''' </summary>
<Serializable()> _
Public Class ValidationException
    Inherits Exception
    ' Methods
    Public Sub New()
    End Sub
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub
End Class
