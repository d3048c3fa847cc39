' Defines a serializable exception type for this namespace; each constructor only forwards its
' arguments to the matching base Exception constructor.
Namespace Exchange
<Serializable()> _
    Public Class ExchangeException
        Inherits Exception

#Region " Constructors "

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal message As String, ByVal innerException As System.Exception)
            MyBase.New(message, innerException)
        End Sub

        ''' <summary>
        ''' Deserialization constructor, needed alongside the Serializable attribute so the
        ''' exception can be rebuilt from serialized data.
        ''' </summary>
        Public Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

#End Region

    End Class
End Namespace
