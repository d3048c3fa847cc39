' Reads and writes per-user proxy settings and uses them to route outgoing web requests.
' SaveSettings stores the address, domain and enabled flag, and stores non-empty credentials
' behind a "~" marker. The get functions reverse that storage, and GetProxy combines them into a
' WebProxy. Every request helper (SetWebService, SendMessage, GetRepsonse and both DownloadFile
' methods) asks GetProxy for a proxy before sending, so all of them pick up changes to the stored
' settings on their next call. The Download class repeats the file download and raises a progress
' event each time the whole percentage changes.
Imports System.Net

Public Class Proxy

    ''' <summary>
    ''' REGKEY and PROXY_SECTION are the application and section names passed to every SaveSetting
    ''' and GetSetting call here, so all values live together in the current user's VB program
    ''' settings.
    ''' </summary>
    Const PROXY_SECTION = "Proxy"
    Public Const REGKEY As String = "thekey"
    Public Const PASS_WORD_REGKEY = "password"
    Public Const USERNAME_REGKEY = "Username"
    Public Const ADDRESS_REGKEY = "Address"
    Public Const DOMAIN_REGKEY = "domain"

    Public Shared Function IsNetworkConnected() As Boolean

        Return My.Computer.Network.IsAvailable

    End Function

    ''' <summary>
    ''' An empty username or password is stored as an empty string. Any other value goes through
    ''' EncryptionRC2.StringEncrypt and is stored with a leading "~", which is how getUserName and
    ''' getPassword tell it apart from a plain stored value.
    ''' </summary>
    Public Shared Sub SaveSettings(ByVal Address As String, ByVal Username As String, ByVal password As String)
        SaveSetting(REGKEY, PROXY_SECTION, ADDRESS_REGKEY, Address)
        If Username.Equals(String.Empty) Then
            SaveSetting(REGKEY, PROXY_SECTION, USERNAME_REGKEY, String.Empty)
        Else
            SaveSetting(REGKEY, PROXY_SECTION, USERNAME_REGKEY, "~" & EncryptionRC2.StringEncrypt(Username))
        End If
        If password.Equals(String.Empty) Then
            SaveSetting(REGKEY, PROXY_SECTION, PASS_WORD_REGKEY, String.Empty)
        Else
            SaveSetting(REGKEY, PROXY_SECTION, PASS_WORD_REGKEY, "~" & EncryptionRC2.StringEncrypt(password))
        End If
    End Sub

    ''' <summary>
    ''' Writes the address and credentials first through the three-argument overload, then stores
    ''' the domain and the enabled flag.
    ''' </summary>
    Public Shared Sub SaveSettings(ByVal Address As String, ByVal Username As String, ByVal password As String, ByVal pProxyEnabled As Boolean, ByVal domain As String)
        SaveSettings(Address, Username, password)
        SaveSetting(REGKEY, PROXY_SECTION, DOMAIN_REGKEY, domain)
        SetProxyEnabled(pProxyEnabled)

    End Sub

    ''' <summary>
    ''' Returns a proxy only when an address is stored and the Enabled flag reads true. Otherwise it
    ''' returns Nothing.
    ''' </summary>
    Public Shared Function GetProxy() As WebProxy

        If ProxyExist() And ProxyEnabled() Then
            Dim result As New WebProxy(getAddress, True)
            ' With no stored username, the proxy uses the current user's default credentials
            ' instead of a NetworkCredential.
            If getUserName() = "" Then
                result.UseDefaultCredentials = True
            Else
                result.Credentials = New NetworkCredential(getUserName, getPassword, getDomain)
            End If
            result.BypassProxyOnLocal = True
            GetProxy = result
        Else
            GetProxy = Nothing
        End If
    End Function

    ''' <summary>
    ''' Any SecurityException raised while reading settings or assigning the proxy is swallowed, so
    ''' decompression is still switched on.
    ''' </summary>
    Public Shared Sub SetWebService(ByRef ws As System.Web.Services.Protocols.SoapHttpClientProtocol)
        Try
            If ProxyExist() And ProxyEnabled() Then
                ws.Proxy = GetProxy()
            End If
        Catch ex As System.Security.SecurityException 'Do not remove this try catch.
        End Try
        ws.EnableDecompression = True
    End Sub

    ''' <summary>
    ''' A proxy counts as configured only when the stored address is non-empty. No other field is
    ''' checked.
    ''' </summary>
    Public Shared Function ProxyExist() As Boolean
        If getAddress() = "" Then
            ProxyExist = False
        Else
            ProxyExist = True
        End If
    End Function

    Public Shared Function ProxyEnabled() As Boolean
        ' SaveSetting stores the Boolean as text such as "True", which CBool reads back. The
        ' default of "0" leaves the proxy disabled when the flag was never saved.
        Return CBool(GetSetting(REGKEY, PROXY_SECTION, "Enabled", "0"))
    End Function
    Public Shared Sub SetProxyEnabled(ByVal value As Boolean)
        SaveSetting(REGKEY, PROXY_SECTION, "Enabled", value)
    End Sub

    Public Shared Function getUserName() As String
        Try

            Dim str As String = GetSetting(REGKEY, PROXY_SECTION, USERNAME_REGKEY, "")
            ' A value such as "~xyz" has its first character dropped and "xyz" is decrypted.
            ' Values without the marker are returned unchanged. Any failure yields an empty
            ' username, which makes GetProxy fall back to default credentials.
            If str.IndexOf("~") = 0 Then 'Descrypt Current Version
                Return EncryptionRC2.StringDecrypt(str.Substring(1, str.Length - 1))
            Else 'Old Username
                Return str
            End If
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Follows the same "~" rule as getUserName but has no Try block, so an exception from
    ''' StringDecrypt reaches the caller.
    ''' </summary>
    Public Shared Function getPassword() As String
        Dim str As String = GetSetting(REGKEY, PROXY_SECTION, PASS_WORD_REGKEY, "")
        If str.IndexOf("~") = 0 Then 'Descrypt Current Version
            Return EncryptionRC2.StringDecrypt(str.Substring(1, str.Length - 1))
        Else 'Old Password
            Return str
        End If
    End Function

    Public Shared Function getAddress() As String
        Return GetSetting(REGKEY, PROXY_SECTION, ADDRESS_REGKEY, "")
    End Function

    Public Shared Function getDomain() As String
        Return GetSetting(REGKEY, PROXY_SECTION, DOMAIN_REGKEY, "")
    End Function

    ''' <summary>
    ''' Returns True once any response arrives. The response body is read and then discarded.
    ''' </summary>
    Public Shared Function SendMessage(ByVal URL As String, ByVal Content As String) As Boolean
        'Send Message
        Dim request As WebRequest = WebRequest.Create(URL)
        If ProxyExist() And ProxyEnabled() Then request.Proxy = GetProxy()
        ' With empty Content, no body is written and the request method stays at its default.
        If Content <> "" Then
            Dim byteContent() = System.Text.Encoding.UTF8.GetBytes(Content.ToCharArray)
            request.Method = "POST"
            request.ContentType = "text/xml"
            request.ContentLength = byteContent.Length
            Dim os As System.IO.Stream = request.GetRequestStream
            os.Write(byteContent, 0, byteContent.Length)
            os.Close()
        End If

        Dim response As WebResponse
        Try
            response = request.GetResponse
        Catch ex As Exception
            ' Any failure to get a response is reported in a message box and turns into False
            ' rather than an exception.
            MsgBox(ex.Message, MsgBoxStyle.Information, "The Key", False)
            Return False
        End Try

        ' An upper bound of 2048 gives a 2049-byte buffer. Len's starting value is overwritten by
        ' the first Read.
        Dim DATA() As Byte = New [Byte](2048) {}
        Dim Len As Integer = 2048
        Dim rStream As System.IO.Stream = response.GetResponseStream

        Do
            Len = rStream.Read(DATA, 0, DATA.Length)
        Loop Until Len <= 0
        response.Close()
        Return True

    End Function

    ''' <summary>
    ''' Posts data and returns the whole response text. Any exception is shown in a message box and
    ''' produces an empty string.
    ''' </summary>
    Public Shared Function GetRepsonse(ByVal url As String, ByVal data As String) As String
        Try
            Dim req As WebRequest = WebRequest.Create(url)
            req.Method = "POST"

            If ProxyExist() And ProxyEnabled() Then req.Proxy = GetProxy()


            Dim swriter As New System.IO.StreamWriter(req.GetRequestStream())
            ' WriteLine sends the data followed by a line terminator.
            swriter.WriteLine(data)
            swriter.Close()

            Dim wResp As WebResponse = req.GetResponse()

            Dim sReader As New System.IO.StreamReader(wResp.GetResponseStream())
            Dim responseText As String = sReader.ReadToEnd()
            sReader.Close()
            Return responseText

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "The Key", False)
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' If the first URL fails to respond, the download is retried once with url2. That inner call
    ''' gets no fallback of its own.
    ''' </summary>
    Public Shared Function DownloadFile(ByVal URL As String, ByVal filename As String, Optional ByVal url2 As String = "") As Boolean

        Dim request As WebRequest = WebRequest.Create(URL)

        ' Only the Enabled flag is checked here. When no address is stored, GetProxy returns
        ' Nothing, and that value is assigned to the request.
        If ProxyEnabled() Then
            request.Proxy = GetProxy()
        End If

        Dim response As WebResponse
        Try
            response = request.GetResponse
        Catch ex As Exception
            If url2 <> "" Then
                Return DownloadFile(url2, filename)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Information, "The Key", False)
                Return False
            End If

        End Try
        Try
            Dim rStream As System.IO.Stream = response.GetResponseStream

            ' FileMode.Create truncates an existing file, so a partial earlier download is
            ' overwritten.
            Using f As System.IO.FileStream = IO.File.Open(filename, IO.FileMode.Create, IO.FileAccess.Write), Writer As New IO.BinaryWriter(f)

                Dim DATA() As Byte = New [Byte](2048) {}
                Dim Len As Integer = 2048

                Do
                    Len = rStream.Read(DATA, 0, DATA.Length)
                    Writer.Write(DATA, 0, Len)
                Loop Until Len <= 0

                Writer.Flush()
            End Using
        Finally
            ' The response is closed even when opening or writing the file throws.
            response.Close()
        End Try
        Return True
    End Function

End Class

''' <summary>
''' Downloads to a file like Proxy.DownloadFile but without a timeout, recording the last error
''' message and reporting progress through UpdateProgress.
''' </summary>
Class Download

    Public Event UpdateProgress(ByVal Percent As Integer)
    Public LastError As String

    ''' <summary>
    ''' This field persists across calls on the same instance and starts at 0, so no event fires for
    ''' 0% on the first download.
    ''' </summary>
    Dim _LastProgess As Integer

    Public Function DownloadFile(ByVal URL As String, ByVal filename As String, Optional ByVal url2 As String = "") As Boolean
        Dim FullCount As Long
        Dim request As WebRequest = WebRequest.Create(URL)
        request.Timeout = System.Threading.Timeout.Infinite
        If Proxy.ProxyExist() And Proxy.ProxyEnabled() Then
            request.Proxy = Proxy.GetProxy()
        End If

        Dim response As WebResponse
        Try
            response = request.GetResponse
        Catch ex As Exception
            If url2 <> "" Then
                Return DownloadFile(url2, filename)
            Else
                ' LastError is set only when no fallback URL remains. A failing url2 sets it in
                ' the inner call.
                LastError = ex.Message
                MsgBox(ex.Message, MsgBoxStyle.Information, "The Key", False)
                Return False
            End If

        End Try

        ' ContentLength is -1 when the server does not send a length. The FileSize > 0 check then
        ' keeps Percent at 0.
        Dim FileSize As Long = response.ContentLength

        Try
            Dim rStream As System.IO.Stream = response.GetResponseStream

            Using f As System.IO.FileStream = IO.File.Open(filename, IO.FileMode.Create, IO.FileAccess.Write), Writer As New IO.BinaryWriter(f)

                Dim DATA() As Byte = New [Byte](2048) {}
                Dim Len As Integer = 2048
                Dim Percent As Integer
                Do
                    Len = rStream.Read(DATA, 0, DATA.Length)
                    If Len <= 0 Then Exit Do
                    Writer.Write(DATA, 0, Len)
                    FullCount = FullCount + Len
                    ' Percent is computed in Double and rounded into an Integer. For example, with
                    ' FileSize 4096 and FullCount 2049, 100 / 4096 * 2049 is about 50.02, giving
                    ' 50.
                    Percent = If(FileSize > 0, 100 / FileSize * FullCount, 0)
                    ' The event is raised only when the whole percentage changes, not on every
                    ' 2049-byte read.
                    If _LastProgess <> Percent Then
                        _LastProgess = Percent
                        RaiseEvent UpdateProgress(Percent)
                    End If
                Loop

                Writer.Flush()
            End Using
        Finally
            response.Close()
        End Try
        Return True
    End Function

End Class
