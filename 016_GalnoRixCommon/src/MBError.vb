''' <summary>
''' Holds the fields that describe one error: a numeric code, a description, a location, and XML and
''' parameter strings. The class is abstract and only stores values, so derived classes such as
''' mbStatusError supply the constructors that fill them. Every property is a plain get/set pair
''' with no checks.
''' </summary>
Public MustInherit Class mbError

#Region " Private variables"

    Private m_ErrorCode As Long
    Private m_ErrorDescription As String
    Private m_ErrorLocation As String
    Private m_ErrorXml As String
    Private m_ErrorParameters As String

#End Region

#Region " Public Properties"

    ''' <summary>
    ''' ErrorCode is a Long and stays 0 when nothing sets it, as happens with
    ''' ErrorHelper.CreateMBError.
    ''' </summary>
    Public Property ErrorCode() As Long
        Get
            Return m_ErrorCode
        End Get
        Set(ByVal Value As Long)
            m_ErrorCode = Value
        End Set
    End Property

    Public Property ErrorDescription() As String
        Get
            Return m_ErrorDescription
        End Get
        Set(ByVal Value As String)
            m_ErrorDescription = Value
        End Set
    End Property

    Public Property ErrorLocation() As String
        Get
            Return m_ErrorLocation
        End Get
        Set(ByVal Value As String)
            m_ErrorLocation = Value
        End Set
    End Property

    Public Property ErrorXml() As String
        Get
            Return m_ErrorXml
        End Get
        Set(ByVal Value As String)
            m_ErrorXml = Value
        End Set
    End Property

    Public Property ErrorParameters() As String
        Get
            Return m_ErrorParameters
        End Get
        Set(ByVal Value As String)
            m_ErrorParameters = Value
        End Set
    End Property

#End Region

End Class
