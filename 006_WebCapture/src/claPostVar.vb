''' <summary>
''' A named group of processing instructions. The list starts as Nothing, and the property returns
''' and stores the list reference itself, so callers share one list with this object.
''' </summary>
<Serializable()> _
Public Class claPostVar

    Private sName As String
    Private oProcessingInstructions As List(Of claProcessingInstruction)

    Public Property Name() As String
        Get
            Return sName
        End Get
        Set(ByVal value As String)
            sName = value
        End Set
    End Property

    Public Property ProcessingInstructions() As List(Of claProcessingInstruction)
        Get
            Return oProcessingInstructions
        End Get
        Set(ByVal value As List(Of claProcessingInstruction))
            oProcessingInstructions = value
        End Set
    End Property
End Class
