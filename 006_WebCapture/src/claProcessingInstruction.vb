''' <summary>
''' A pair of instruction and data strings. Both start empty rather than Nothing, and the properties
''' store and return values unchanged.
''' </summary>
<Serializable()> _
Public Class claProcessingInstruction
    Private sInstruction As String = String.Empty
    Private sData As String = String.Empty

    Public Property Instruction() As String
        Get
            Return sInstruction
        End Get
        Set(ByVal value As String)
            sInstruction = value
        End Set
    End Property

    Public Property Data() As String
        Get
            Return sData
        End Get
        Set(ByVal value As String)
            sData = value
        End Set
    End Property
End Class
