' Stand-in for the TextAnywhere SMS web service (ta_sms.asmx, namespace http://ws.textanywhere.net/TA_WS)
' that crmLinks' textAnywhere provider calls. Only SendSMS: it checks the message as the client's
' notes on each field describe and answers with the service's codes (TextAnywhere_MessageControl);
' a message it takes is added to <folder>/sms.txt.
Imports System.IO
Imports System.Text.RegularExpressions

Public Class SmsService
    Private Const MSG_OK As Integer = 1
    Private Const MSG_NO_ACCT As Integer = 2
    Private Const MSG_SMS_COID As Integer = 12
    Private Const MSG_SMS_ORIG As Integer = 13
    Private Const MSG_SMS_OTYPE As Integer = 14
    Private Const MSG_SMS_DEST As Integer = 15
    Private Const MSG_SMS_CREF As Integer = 17
    Private Const MSG_SMS_BREF As Integer = 18
    Private Const MSG_SMS_BODY As Integer = 19
    Private Const MSG_SMS_MSGTYPE As Integer = 20

    Private m_SentFile As String

    Public Sub New(ByVal folder As String)
        m_SentFile = Path.Combine(folder, "sms.txt")
    End Sub

    ''' <summary>
    ''' Connection 1 or 2 (2: a client password); an originator of up to 11 letters and digits or
    ''' up to 14 digits; destinations of 6 or more digits, comma-separated; a body of 1 to 160
    ''' characters; OType 1, 7 or 16 and SMS type 1 (or 2 for OType 16).
    ''' </summary>
    Public Function SendSMS(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Client_Ref As String, ByVal Billing_Ref As String, ByVal Connection As Integer, ByVal Originator As String, ByVal OType As Integer, ByVal Destination As String, ByVal Body As String, ByVal SMS_Type As Integer, ByVal SMS_encoding As Integer) As Integer
        If String.IsNullOrEmpty(Client_ID) OrElse String.IsNullOrEmpty(Client_Pass) Then Return MSG_NO_ACCT
        If Connection < 1 OrElse Connection > 2 Then Return MSG_SMS_COID
        If Not Regex.IsMatch(If(Originator, ""), "^([A-Za-z0-9]{1,11}|\d{1,14})$") Then Return MSG_SMS_ORIG
        If OType <> 1 AndAlso OType <> 7 AndAlso OType <> 16 Then Return MSG_SMS_OTYPE
        If Not Regex.IsMatch(If(Destination, ""), "^\d{6,}(,\d{6,})*$") Then Return MSG_SMS_DEST
        If String.IsNullOrEmpty(Client_Ref) OrElse Client_Ref.Length > 50 Then Return MSG_SMS_CREF
        If String.IsNullOrEmpty(Billing_Ref) OrElse Billing_Ref.Length > 50 Then Return MSG_SMS_BREF
        If String.IsNullOrEmpty(Body) OrElse Body.Length > 160 Then Return MSG_SMS_BODY
        If Not (SMS_Type = 1 OrElse (SMS_Type = 2 AndAlso OType = 16)) Then Return MSG_SMS_MSGTYPE
        SyncLock Me
            File.AppendAllText(m_SentFile, String.Join(vbTab, Now.ToString("yyyy-MM-dd HH:mm:ss"), Client_ID, Originator, Destination, Body.Replace(vbCr, " ").Replace(vbLf, " ")) & vbLf)
        End SyncLock
        Return MSG_OK
    End Function

End Class
