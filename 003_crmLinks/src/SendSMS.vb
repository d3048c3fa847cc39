''' <summary>
''' Forwards every ISMSprovider member to an inner engine chosen by SetProvider, so callers use one
''' class whatever the provider. Assigning SetProvider creates the engine, replacing any earlier one
''' along with its credentials and originator. SetProvider must therefore be set before UserName,
''' Password and the other members. Until then m_engine is Nothing and every member call throws a
''' NullReferenceException.
''' </summary>
Public Class SendSMS

    Implements ISMSprovider

    Private m_provider As SMSProvider
    Private m_engine As ISMSprovider

    ''' <summary>
    ''' Only textAnywhere is mapped; any other provider value returns Nothing and leaves m_engine as
    ''' it was.
    ''' </summary>
    Private Function GetSMSengine() As ISMSprovider
        Select Case m_provider
            Case SMSProvider.textAnywhere
                m_engine = New textAnywhere

                Return m_engine
        End Select
        Return Nothing
    End Function

    Public Property SetProvider() As SMSProvider
        Get
            Return m_provider
        End Get
        Set(ByVal Value As SMSProvider)
            m_provider = Value
            ' Called for its side effect of replacing m_engine; the return value is not used, and
            ' assigning the same provider again still creates a fresh engine.
            GetSMSengine()
        End Set
    End Property

#Region "ISMSprovider Members"

    Public WriteOnly Property CDSUserName() As String Implements ISMSprovider.CDSUserName
        Set(ByVal Value As String)
            m_engine.CDSUserName = Value
        End Set
    End Property

    Public WriteOnly Property Client_Name() As String Implements ISMSprovider.Client_Name
        Set(ByVal Value As String)
            m_engine.Client_Name = Value
        End Set
    End Property

    Public ReadOnly Property FailureReason() As String Implements ISMSprovider.FailureReason
        Get
            Return m_engine.FailureReason
        End Get
    End Property

    Public Property Originator() As String Implements ISMSprovider.Originator
        Get
            Return m_engine.Originator
        End Get
        Set(ByVal Value As String)
            m_engine.Originator = Value
        End Set
    End Property

    Public WriteOnly Property Password() As String Implements ISMSprovider.Password
        Set(ByVal Value As String)
            m_engine.Password = Value
        End Set
    End Property

    ''' <summary>
    ''' Success and failure text come from the engine; after False, read FailureReason for the
    ''' cause.
    ''' </summary>
    Public Function Send(ByVal phoneNumber As String, ByVal message As String) As Boolean Implements ISMSprovider.Send
        Return m_engine.Send(phoneNumber, message)
    End Function

    Public WriteOnly Property UserName() As String Implements ISMSprovider.UserName
        Set(ByVal Value As String)
            m_engine.UserName = Value
        End Set
    End Property

    ReadOnly Property UserNameFieldDescription() As String Implements ISMSprovider.UserNameFieldDescription
        Get
            Return m_engine.UserNameFieldDescription
        End Get
    End Property

    ReadOnly Property PasswordFieldDescription() As String Implements ISMSprovider.PasswordFieldDescription
        Get
            Return m_engine.PasswordFieldDescription
        End Get
    End Property


#End Region
End Class
