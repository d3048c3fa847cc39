' Stand-in for the Brarator web service (webservices/Service1.asmx, namespace http://brarator.co.uk/webservices/)
' whose client is 012's Service1. Only the members README's example calls: the log-on, a plain sign-in
' stand-in that takes the Brarator number, user name and password it is given and hands back a new token,
' and the user's details, kept per token while the server runs. A token it did not hand out is answered
' with LogonTokenAccepted False.
Imports System.Xml.Serialization

<XmlType([Namespace]:="http://brarator.co.uk/webservices/")>
Public Class BraratorResponse
    Public LogonTokenAccepted As Boolean
    Public Success As Boolean
    Public Notes As String
End Class

<XmlType([Namespace]:="http://brarator.co.uk/webservices/")>
Public Class BraratorLogonTokenResponse
    Inherits BraratorResponse
    Public LogonResult As String
    Public LogonToken As String
End Class

<XmlType([Namespace]:="http://brarator.co.uk/webservices/")>
Public Class BraratorIndividual
    Public LogonTokenAccepted As Boolean
    Public Success As Boolean
    Public Username As String
    Public EmailAddress As String
    Public FirstName As String
    Public MiddleName As String
    Public Surname As String
    Public PhoneNumber As String
    Public FaxNumber As String
    Public Mobile As String
End Class

Public Class BraratorService
    Private m_Users As New Dictionary(Of String, BraratorIndividual)

    ''' <summary>
    ''' Any Brarator number, user name and password (none empty) log on: a new token, whose details
    ''' start with the user name alone.
    ''' </summary>
    Public Function GetBraratorLogonToken(ByVal BraratorNumber As String, ByVal UserName As String, ByVal Password As String) As BraratorLogonTokenResponse
        If String.IsNullOrEmpty(BraratorNumber) OrElse String.IsNullOrEmpty(UserName) OrElse String.IsNullOrEmpty(Password) Then
            Return New BraratorLogonTokenResponse With {.LogonResult = "A Brarator number, user name and password are needed"}
        End If
        Dim token As String = Guid.NewGuid.ToString("N")
        SyncLock Me
            m_Users(token) = New BraratorIndividual With {.LogonTokenAccepted = True, .Success = True, .Username = UserName}
        End SyncLock
        Return New BraratorLogonTokenResponse With {.LogonTokenAccepted = True, .Success = True, .LogonResult = "Logged on", .LogonToken = token}
    End Function

    Public Function ChangeUserDetails(ByVal LogonToken As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal Surname As String, ByVal EmailAddress As String, ByVal PhoneNumber As String, ByVal FaxNumber As String, ByVal MobileNumber As String) As BraratorResponse
        SyncLock Me
            Dim user As BraratorIndividual = Nothing
            If Not m_Users.TryGetValue(If(LogonToken, ""), user) Then Return New BraratorResponse With {.Notes = "Unknown logon token"}
            user.FirstName = FirstName
            user.MiddleName = MiddleName
            user.Surname = Surname
            user.EmailAddress = EmailAddress
            user.PhoneNumber = PhoneNumber
            user.FaxNumber = FaxNumber
            user.Mobile = MobileNumber
        End SyncLock
        Return New BraratorResponse With {.LogonTokenAccepted = True, .Success = True}
    End Function

    Public Function GetIndividual(ByVal LogonToken As String) As BraratorIndividual
        SyncLock Me
            Dim user As BraratorIndividual = Nothing
            Return If(m_Users.TryGetValue(If(LogonToken, ""), user), user, New BraratorIndividual)
        End SyncLock
    End Function

End Class
