''' <summary>
''' Reports an operation's outcome: a status code, a timestamp, an optional record count and return
''' value, and an attached mbStatusError. Each constructor overload chains to a shorter one, so
''' every instance starts with an empty mbStatusError, and overloads that take an error replace it
''' afterwards. Callers such as MBDiskFile.Create start with OK and switch to FAIL with the error
''' filled in, and OK reads the code back as a Boolean. mbStatusError, below, adds constructors to
''' the abstract mbError.
''' </summary>
Public Class mbStatus

#Region " Private variables"

    Private m_MBError As mbStatusError
    Private m_StatusCode As mbStatusCode
    Private m_StatusDate As DateTime
    Private m_RecordCount As Integer
    Private m_ReturnValue As String

#End Region

#Region " Public Constructors"
    Public Sub New()
        ' Creating the error here means MBError is not Nothing unless a caller later assigns
        ' Nothing, so callers can set its fields without a null check.
        m_MBError = New mbStatusError()
    End Sub


    Public Sub New(ByVal pobjStatusCode As mbStatusCode)
        Me.New()
        StatusCode = pobjStatusCode
    End Sub


    Public Sub New(ByVal pobjStatusCode As mbStatusCode, _
                   ByVal pobjStatusDate As DateTime)
        ' Date and record count stay at their type defaults in overloads that omit them.
        Me.New(pobjStatusCode)
        StatusDate = pobjStatusDate
    End Sub

    Public Sub New(ByVal pobjStatusCode As mbStatusCode, _
                   ByVal pobjStatusDate As DateTime, _
                   ByVal pintRecordCount As Integer)
        Me.New(pobjStatusCode, pobjStatusDate)
        RecordCount = pintRecordCount
    End Sub

    Public Sub New(ByVal pobjStatusCode As mbStatusCode, _
                   ByVal pobjStatusError As mbStatusError)
        Me.New(pobjStatusCode)
        MBError = pobjStatusError
    End Sub

    Public Sub New(ByVal pobjStatusCode As mbStatusCode, _
                   ByVal pobjStatusDate As DateTime, _
                   ByVal pobjStatusError As mbStatusError)
        Me.New(pobjStatusCode, pobjStatusDate)
        MBError = pobjStatusError
    End Sub

    Public Sub New(ByVal pobjStatusCode As mbStatusCode, _
                   ByVal pobjStatusDate As DateTime, _
                   ByVal pintRecordCount As Integer, _
                   ByVal pobjStatusError As mbStatusError)
        Me.New(pobjStatusCode, pobjStatusDate, pintRecordCount)
        MBError = pobjStatusError
    End Sub
#End Region

#Region " Public Properties"

    Public Property MBError() As mbStatusError
        Get
            Return m_MBError
        End Get
        Set(ByVal Value As mbStatusError)
            m_MBError = Value
        End Set
    End Property

    Public Property StatusCode() As mbStatusCode
        Get
            Return m_StatusCode
        End Get
        Set(ByVal Value As mbStatusCode)
            m_StatusCode = Value
        End Set
    End Property

    Public Property StatusDate() As DateTime
        Get
            Return m_StatusDate
        End Get
        Set(ByVal Value As DateTime)
            m_StatusDate = Value
        End Set
    End Property

    Public Property RecordCount() As Integer
        Get
            Return m_RecordCount
        End Get
        Set(ByVal Value As Integer)
            m_RecordCount = Value
        End Set
    End Property

    Public Property ReturnValue() As String
        Get
            Return m_ReturnValue
        End Get
        Set(ByVal Value As String)
            m_ReturnValue = Value
        End Set
    End Property

    Public ReadOnly Property OK() As Boolean
        Get
            ' True only for mbStatusCode.OK; any other code, including FAIL, gives False.
            Return (StatusCode = mbStatusCode.OK)
        End Get
    End Property

#End Region

End Class

Public Class mbStatusError
    Inherits mbError


#Region " Public Constructors"

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal pobjErrorCode As mbErrorCode, _
                    ByVal pstrDescription As String)
        ' The enum is converted to Integer, which widens to Long and so selects the Long overload
        ' below rather than calling this one again.
        Me.New(CType(pobjErrorCode, Integer), _
                pstrDescription)
    End Sub

    Public Sub New(ByVal pobjErrorCode As Long, _
                    ByVal pstrDescription As String)
        ' The fuller overload builds on this one, so code and description are set the same way
        ' whichever constructor is used.
        Me.New()
        ErrorCode = pobjErrorCode
        ErrorDescription = pstrDescription
    End Sub

    Public Sub New(ByVal pobjErrorCode As Long, _
                   ByVal pstrDescription As String, _
                   ByVal pstrErrorLocation As String, _
                   ByVal pstrErrorXml As String, _
                   ByVal pstrErrorParameters As String)
        Me.New(pobjErrorCode, pstrDescription)
        ' Location, XML and parameters are stored as given; none is checked or given a default.
        ErrorLocation = pstrErrorLocation
        ErrorXml = pstrErrorXml
        ErrorParameters = pstrErrorParameters
    End Sub

#End Region

End Class
