''' <summary>
''' Sends one message per Send call through the TextAnywhere SMS web service and turns the service's
''' return code into FailureReason text.
''' </summary>
Public Class textAnywhere
    Implements ISMSprovider


#Region "arguments needed to access the service"
    ''' <summary>
    ''' These are label texts returned by UserNameFieldDescription and PasswordFieldDescription, not
    ''' credentials.
    ''' </summary>
    Public Const Client_ID = "Client_ID"
    Public Const Client_Pass = "Client_Pass"
    ''' <summary>
    ''' Passed as the Mode argument; per the notes in Send, 2 tells the service that a CLIENT
    ''' password is being used.
    ''' </summary>
    Public Const Mode = 2
#End Region

#Region "Calling code"

    Private webService As New textanywhereWS.TextAnywhere_SMS
    Private m_FailureReason As String

    ReadOnly Property FailureReason() As String Implements ISMSprovider.FailureReason
        Get
            Return m_FailureReason
        End Get
    End Property

    Public Function Send(ByVal phoneNumber As String, ByVal message As String) As Boolean Implements ISMSprovider.Send
        ' Cleared first so a successful send leaves FailureReason empty rather than showing the
        ' previous failure.
        m_FailureReason = ""

        Dim retCode As Integer

        ' Any exception from the web service call, including transport errors, is caught here, so
        ' Send reports failure through its return value and FailureReason instead of throwing.
        Try
            'First parameter, CDS-UserName(CDS Users only)
            '           2nd parameter, Client_ID
            '           3rd parameter, Client_Pass
            '           4th parameter, Client_Name(CDS Users only)

            '             , UserName, in CLIENT mode this is the same as Client_ID, otherwise specifies the Sub Account user
            '           , Password
            '           , Mode, set it to 2 indicting that you are using a CLIENT password
            '           , Originator, the sender Id of the message, The originator is either a phone number  up to 14 digits, or an alphanumeric which may be up to 11 characters long if the originator is entirely alphabetic up to 15 digits if numeric  . So if you enter, 12345678901234567890123456 in this text box, your message will be held at the gateway because the originator is more than 14 digits. Please refer to the Originator section of Best Practice Guide for further information.
            '           , Auth_Level, set it to 1 in order to force Authentication
            '           , Receiver, the Destination of the message, you may put either only one number or comma separated numbers in this text box. The number needs to be at least 6 digits. Please make sure no other character (except numbers and comma) is entered in the Destination box, otherwise your message will be held at the gateway, and you will receive a reply explaining the problem.
            '           , Body, the text needs to be entered in plain english, and must be between 1 to 160 characters. The other properties like Type, Encoding and Reply Data all are dependent on the message type which you have chosen for sending.
            '           , Type, 1,2,3. If the message body can be represented in 7-bit characters only, the message must be sent as SMS type 1, unless the network does not support SMS type 1. This will ensure that the message is not encoded as unicode, thereby saving message credits for the client.  If the OTYPE is ‘7’ for just 7-bit characters, then the SMTR must be 1. If any other SMTR is used, the message will be rejected.  If the OTYPE is ‘16’ for Unicode, then the SMTR can be ‘1’ or ‘2’.
            '           , Billing_Ref, is an optional parameter which is only used by Advanced Billing feature in TextAnywhere. If you are not a TextAnywhere Advanced Billing user, then you should pass a dummy value like 12345 in this text box. The value you pass to Billing_Ref does not get processed by the TextAnywhere gateway. Therefore the information which is entered in the Billing_Ref text box will not be reflected in the TextAnywhere System.
            '           , Reply_Type, however the valid Reply-Types are 0, 1 and 2:
            '                           A Reply-Type of “0” indicates no replies required at all. This means no Delivery Status will be accepted from the operator (for that particular message).
            '                           “1” indicates Delivery Status replies are desired. For delivery status, a URL must be provided in the Reply_Data parameter.
            '                           “2” indicates SMS replies are desired. For SMS replies, an email address must be provided in Reply_Data part.
            '                           If “0” is specified, then Reply_Data is ignored.
            '                           If you always do not want to receive any reply (Delivery status, SMS replies, etc.) regardless of what Reply Type you choose for each particular message, then you must disallow the account in your Advanced Settings in the RIS.


            retCode = webService.SendSMS(m_UserName, m_Password, m_Client_Name, m_UserName, Mode, m_Originator, 1, phoneNumber, message, 1, 0)
        Catch ex As Exception
            ' On an exception the message text is the only reason given; retCode is not examined.
            m_FailureReason = ex.Message
            Return False
        End Try

        ' Only MSG_OK returns True. Every other code, including delivery-status codes such as
        ' MSG_DEL_DELIVERED, only sets FailureReason; the function then ends without a Return,
        ' which gives the default False.
        Select Case retCode
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_OK
                Return True
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_NO_ACCT
                m_FailureReason = "Authentication(failed) : Account(Not found)"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_POST_HELD
                m_FailureReason = "Authentication failed: Your account is currently stopped"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_SMS_FAILED
                m_FailureReason = "SMS failed"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_SMS_CRED
                m_FailureReason = "SMS failed: Insufficient message credits on your account"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_SMS_COID
                m_FailureReason = "SMS failed: This connection ID does not exist"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_SMS_ORIG
                m_FailureReason = "SMS failed: Originator format not recognised"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_SMS_OTYPE
                m_FailureReason = "SMS failed: OType invalid"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_SMS_DEST
                m_FailureReason = "SMS failed: Destination(s) format not recognised"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_SMS_RTYPE
                m_FailureReason = "SMS failed: Reply _Type invalid or Reply_Data empty"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_SMS_CREF
                m_FailureReason = " SMS failed: Client_Ref too long or empty (maximum 50 characters)"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_SMS_BREF
                m_FailureReason = " SMS failed: Billing_Ref too long or empty (maximum 50 characters)"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_SMS_BODY
                m_FailureReason = " SMS failed: Body too long or empty (maximum 160 characters)"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_SMS_MSGTYPE
                m_FailureReason = " SMS failed: Wrong message type"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_SMS_MSGENCODING
                m_FailureReason = " SMS failed: Wrong message encoding"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_DEL_FAILED
                m_FailureReason = " Delivery status request failed"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_DEL_NOMESSAGE
                m_FailureReason = " This Client_Ref doesn't return any result"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_DEL_QUEUED
                m_FailureReason = " Message being processed"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_DEL_ACCEPTED
                m_FailureReason = " Message has been accepted"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_DEL_REJECTED
                m_FailureReason = " Message has been rejected"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_DEL_HELD
                m_FailureReason = " Message has been queued by the operator (recipient mobile phone may be switched off)"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_DEL_DELIVERED
                m_FailureReason = " Message has been delivered"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_DEL_SUBMITFAIL
                m_FailureReason = "Failed: the message could not be delivered and will not be retried"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_DEL_ACKED
                m_FailureReason = " Acknowledged by the network"
            ' These two codes are matched by their numeric value, not by a named member.
            Case 48
                m_FailureReason = " Delivered to the network with no reports"
            Case 49
                m_FailureReason = " Queued on TextAnywhere gateway"
            Case textanywhereWS.TextAnywhere_MessageControl.MSG_DEL_NUMNOTREC
                m_FailureReason = "Number(Not recognised)"
            ' Unmapped codes keep the number in the text so they can still be identified.
            Case Else
                m_FailureReason = "unknown reason code - " & retCode

        End Select

    End Function

#End Region

#Region "ISMSprovider Members"

    ''' <summary>
    ''' These setters only store values. Limits described in Send, such as the originator length and
    ''' the 160-character body, are checked by the service and come back as return codes.
    ''' </summary>
    Private m_Originator As String

    Public Property Originator() As String Implements ISMSprovider.Originator
        Get
            Return m_Originator
        End Get
        Set(ByVal Value As String)

            m_Originator = Value

        End Set
    End Property

    Private m_Client_Name As String

    Public WriteOnly Property Client_Name() As String Implements ISMSprovider.Client_Name
        Set(ByVal Value As String)

            m_Client_Name = Value

        End Set
    End Property

    Private m_CDSUserName As String

    Public WriteOnly Property CDSUserName() As String Implements ISMSprovider.CDSUserName
        Set(ByVal Value As String)

            m_CDSUserName = Value

        End Set
    End Property

    Private m_UserName As String

    Public WriteOnly Property UserName() As String Implements ISMSprovider.UserName
        Set(ByVal Value As String)

            m_UserName = Value

        End Set
    End Property

    Private m_Password As String

    Public WriteOnly Property Password() As String Implements ISMSprovider.Password
        Set(ByVal Value As String)

            m_Password = Value

        End Set
    End Property

    ''' <summary>
    ''' Label text to show beside the user name entry for this provider.
    ''' </summary>
    ReadOnly Property UserNameFieldDescription() As String Implements ISMSprovider.UserNameFieldDescription
        Get
            Return Client_ID
        End Get
    End Property

    ReadOnly Property PasswordFieldDescription() As String Implements ISMSprovider.PasswordFieldDescription
        Get
            Return Client_Pass
        End Get
    End Property
#End Region
End Class
