' Stand-in for the MI logging and mail service (Mi.asmx, namespace http://tempuri.org/Central/MI) that
' the MI proxies of crmDBA, crmLinks, the main program, Support and the plug-ins call. Only the
' methods they call: the log entries go to <folder>/mi-log.txt (a GET of Mi.asmx lists them back),
' each mail to a file in <folder>/mail, and GetRepsonse fetches an address of this machine for the
' caller (the card-payment plug-in reaches its gateway this way).
Imports System.IO
Imports System.Net
Imports System.Net.Mail

Public Class MiService
    Private m_LogFile As String
    Private m_MailFolder As String

    Public Sub New(ByVal folder As String)
        m_LogFile = Path.Combine(folder, "mi-log.txt")
        m_MailFolder = Path.Combine(folder, "mail")
        Directory.CreateDirectory(m_MailFolder)
    End Sub

    Public Function GetServerDate() As Date
        Return Now
    End Function

    Public Sub AddLog(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String)
        Log("AddLog", DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes)
    End Sub

    Public Sub AddLog2(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String, ByVal SiteRef As String)
        Log("AddLog2", DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes, SiteRef)
    End Sub

    Public Sub AddUserLog1(ByVal AccessCode As String, ByVal UserName As String, ByVal EmailAddress As String, ByVal FSAnumber As String, ByVal Install_id As String, ByVal SiteRef As String, ByVal HasTrigold As Boolean, ByVal TrigoldLastUpdatedDate As Date, ByVal HasMB As Boolean, ByVal MBLastUpdatedDate As Date, ByVal HasMTE As Boolean, ByVal MTELastUpdatedDate As Date, ByVal Os As String, ByVal ScreenResolution As String, ByVal DotNetFrameWorkVersion As String, ByVal OfficeVersion As String, ByVal IsKeyProxyServerEnabled As Boolean, ByVal ProxyServerAddress As String, ByVal UserFullName As String)
        Log("AddUserLog1", Now, UserName, EmailAddress, FSAnumber, Install_id, SiteRef, Os, ScreenResolution, DotNetFrameWorkVersion, OfficeVersion, UserFullName)
    End Sub

    ''' <summary>
    ''' One line an entry: the method, then its values, tab-separated (tabs and line ends in a value
    ''' become spaces).
    ''' </summary>
    Private Sub Log(ByVal method As String, ByVal created As Date, ByVal ParamArray values As Object())
        Dim fields As New List(Of String) From {method, created.ToString("yyyy-MM-dd HH:mm:ss")}
        For Each v As Object In values
            fields.Add(Convert.ToString(v).Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " "))
        Next
        SyncLock Me
            File.AppendAllText(m_LogFile, String.Join(vbTab, fields) & vbLf)
        End SyncLock
    End Sub

    Public Function ListLog() As String
        SyncLock Me
            Return If(File.Exists(m_LogFile), File.ReadAllText(m_LogFile), "")
        End SyncLock
    End Function

    Public Function SendEmail(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String) As String
        Return WriteMail(ToEmail, Nothing, subject, Body, Nothing, Nothing)
    End Function

    Public Function SendEmail2(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String, ByVal FromEmailAddress As String) As String
        Return WriteMail(ToEmail, FromEmailAddress, subject, Body, Nothing, Nothing)
    End Function

    Public Function SendEmailWithAttach(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal HTMLBody As String, ByVal fileContent As Byte(), ByVal filename As String) As String
        Return WriteMail(ToEmail, Nothing, subject, HTMLBody, fileContent, filename)
    End Function

    ''' <summary>
    ''' "Success" once the mail is written to &lt;folder&gt;/mail as a .eml file (an attachment as
    ''' a file beside it), else the reason, which the callers show.
    ''' </summary>
    Private Function WriteMail(ByVal toAddress As String, ByVal fromAddress As String, ByVal subject As String, ByVal body As String, ByVal attachment As Byte(), ByVal attachmentName As String) As String
        If String.IsNullOrWhiteSpace(toAddress) Then Return "No address to send to"
        Try
            For Each address As String In toAddress.Split(New Char() {";"c, ","c}, StringSplitOptions.RemoveEmptyEntries)
                Dim check As New MailAddress(address.Trim)
            Next
        Catch ex As FormatException
            Return "Invalid address " & toAddress
        End Try
        Dim name As String = Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim mail As New Text.StringBuilder
        mail.Append("From: ").Append(If(String.IsNullOrEmpty(fromAddress), "mi@localhost", fromAddress)).Append(vbCrLf)
        mail.Append("To: ").Append(toAddress).Append(vbCrLf)
        mail.Append("Subject: ").Append(subject).Append(vbCrLf)
        mail.Append("Date: ").Append(Now.ToString("R")).Append(vbCrLf)
        If attachment IsNot Nothing Then
            Dim attached As String = name & "-" & Path.GetFileName(If(attachmentName, "attachment"))
            File.WriteAllBytes(Path.Combine(m_MailFolder, attached), attachment)
            mail.Append("X-Attachment: ").Append(attached).Append(vbCrLf)
        End If
        mail.Append(vbCrLf).Append(body)
        File.WriteAllText(Path.Combine(m_MailFolder, name & ".eml"), mail.ToString)
        Return "Success"
    End Function

    ''' <summary>
    ''' The body of the address asked for: fetched with the data posted, or asked for plainly when
    ''' there is none. Only addresses of this machine are fetched.
    ''' </summary>
    Public Function GetRepsonse(ByVal url As String, ByVal data As String) As String
        Dim address As New Uri(url)
        If Not address.IsLoopback Then Throw New Exception("Only addresses of this machine are fetched: " & address.Host)
        Using client As New WebClient
            client.Encoding = Text.Encoding.UTF8
            If String.IsNullOrEmpty(data) Then Return client.DownloadString(address)
            Return client.UploadString(address, data)
        End Using
    End Function

End Class
