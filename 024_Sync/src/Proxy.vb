' Keeps proxy settings in the per-user store used by SaveSetting and GetSetting, and applies them
' to outgoing web requests. SaveSettings and SetProxyEnabled write the values, and the get
' functions read them back. GetProxy combines them into a WebProxy only when an address is stored
' and the enabled flag is set. SendMessage, GetRepsonse and both DownloadFile methods create a
' WebRequest, attach that proxy and report failures in a message box, and the Download class also
' raises a progress event.
Option Strict On
Option Explicit On 

Imports System.Text
Imports System.Net
Imports System.IO
Imports System.Web.Services.Protocols


Public Class Proxy
    Const PROXY As String = "Proxy"
    ''' <summary>
    ''' Application name passed to every SaveSetting and GetSetting call here; reads use the same
    ''' names as writes, so renaming this or the keys below leaves stored values unreachable.
    ''' </summary>
    Public Const REGKEY As String = "thekey"
    Public Const PASS_WORD_REGKEY As String = "password" 'not to be changed
    Public Const USERNAME_REGKEY As String = "Username" 'not to be changed
    Public Const ADDRESS_REGKEY As String = "Address" 'not to be changed
    Public Const DOMAIN_REGKEY As String = "domain" 'not to be changed

    Public Shared Function IsNetworkConnected() As Boolean
        Return My.Computer.Network.IsAvailable
    End Function

    ''' <summary>
    ''' Stores the address as given, and stores the user name and password encrypted behind a
    ''' leading "~" marker; empty values are stored empty. Both strings must not be Nothing, since
    ''' Equals is called on them.
    ''' </summary>
    Public Shared Sub SaveSettings(ByVal Address As String, ByVal Username As String, ByVal password As String)

        SaveSetting(REGKEY, PROXY, ADDRESS_REGKEY, Address)
        If Username.Equals(String.Empty) Then
            SaveSetting(REGKEY, PROXY, USERNAME_REGKEY, String.Empty)
        Else
            SaveSetting(REGKEY, PROXY, USERNAME_REGKEY, "~" & crmDBA.EncryptionRC2.StringEncrypt(Username))
        End If

        If password.Equals(String.Empty) Then
            SaveSetting(REGKEY, PROXY, PASS_WORD_REGKEY, String.Empty)
        Else
            SaveSetting(REGKEY, PROXY, PASS_WORD_REGKEY, "~" & crmDBA.EncryptionRC2.StringEncrypt(password))
        End If

    End Sub

    Public Shared Sub SaveSettings(ByVal Address As String, ByVal Username As String, _
                                ByVal password As String, ByVal pProxyEnabled As Boolean, _
                                ByVal domain As String)
        SaveSettings(Address, Username, password)
        SaveSetting(REGKEY, PROXY, DOMAIN_REGKEY, domain)
        SetProxyEnabled(pProxyEnabled)
    End Sub

    Public Shared Function GetProxy() As WebProxy

        If ProxyExist() And ProxyEnabled() Then
            ' Nothing is built unless an address is stored and the flag is enabled. The True
            ' argument already requests bypass for local addresses, and BypassProxyOnLocal below
            ' sets the same flag.
            Dim _WebProxy As New WebProxy(getAddress, True)
            ' With no stored user name, the proxy uses the current user's default credentials;
            ' otherwise it uses the user, the decrypted password and the domain.
            If getUserName() = "" Then
                _WebProxy.UseDefaultCredentials = True
            Else
                _WebProxy.Credentials = New NetworkCredential(getUserName, getPassword, getDomain)
            End If

            _WebProxy.BypassProxyOnLocal = True

            Return _WebProxy
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Assigns the stored proxy to a SOAP client when one is configured and ignores a
    ''' SecurityException raised while doing so. It turns on response decompression in every case.
    ''' </summary>
    Public Shared Sub SetWebService(ByRef ws As SoapHttpClientProtocol)
        Try
            If ProxyExist() And ProxyEnabled() Then
                ws.Proxy = GetProxy()
            End If
        Catch ex As System.Security.SecurityException
        End Try
        ws.EnableDecompression = True
    End Sub


    Public Shared Function ProxyExist() As Boolean
        If getAddress() = "" Then Return False Else Return True
    End Function

    ''' <summary>
    ''' A missing Enabled value defaults to "0", meaning disabled; SetProxyEnabled stores CStr of a
    ''' Boolean, "True" or "False", which CBool also accepts.
    ''' </summary>
    Public Shared Function ProxyEnabled() As Boolean
        Return CBool(GetSetting(REGKEY, PROXY, "Enabled", "0"))
    End Function

    Public Shared Sub SetProxyEnabled(ByVal value As Boolean)
        SaveSetting(REGKEY, PROXY, "Enabled", CStr(value))
    End Sub

    ''' <summary>
    ''' A value starting with "~" is decrypted after removing the marker, so "~abc" passes "abc" to
    ''' StringDecrypt; any other value, including empty, is returned as stored. Any exception yields
    ''' "", which GetProxy treats as no credentials.
    ''' </summary>
    Public Shared Function getUserName() As String

        Try
            Dim str As String = GetSetting(REGKEY, PROXY, USERNAME_REGKEY, "")
            If str.IndexOf("~") = 0 Then
                Return (crmDBA.EncryptionRC2.StringDecrypt(str.Substring(1, str.Length - 1)))
            Else
                Return str
            End If
        Catch ex As Exception
            Return ""
        End Try

    End Function


    ''' <summary>
    ''' Uses the same marker rule as getUserName, but decryption exceptions reach the caller instead
    ''' of yielding "".
    ''' </summary>
    Public Shared Function getPassword() As String
        Dim str As String = GetSetting(REGKEY, PROXY, PASS_WORD_REGKEY, "")
        If str.IndexOf("~") = 0 Then
            Return (crmDBA.EncryptionRC2.StringDecrypt(str.Substring(1, str.Length - 1)))
        Else
            Return str
        End If
    End Function

    Public Shared Function getAddress() As String
        Return GetSetting(REGKEY, PROXY, ADDRESS_REGKEY, "")
    End Function

    Public Shared Function getDomain() As String
        Return GetSetting(REGKEY, PROXY, DOMAIN_REGKEY, "")
    End Function


    ''' <summary>
    ''' Sends Content as a UTF-8 text/xml POST, or when Content is empty, a request with the default
    ''' method and no body.
    ''' </summary>
    Public Shared Function SendMessage(ByVal URL As String, ByVal Content As String) As Boolean
        Dim Buffer() As Byte
        Dim webStream As System.IO.Stream
        Dim ReadCount As Integer

        Dim webReq As WebRequest = WebRequest.Create(URL)

        'check to see if we are using a proxy
        If ProxyExist() And ProxyEnabled() Then webReq.Proxy = GetProxy()

        If Not Content = "" Then
            Dim mybuffer As Byte() = System.Text.Encoding.UTF8.GetBytes(Content.ToCharArray)

            webReq.Method = "POST"
            webReq.ContentType = "text/xml"
            webReq.ContentLength = mybuffer.Length

            ' Obtains the stream and write the data to the page. 
            Dim mystream As Stream = webReq.GetRequestStream()
            mystream.Write(mybuffer, 0, mybuffer.Length)

            mystream.Close()
        End If

        Dim webResp As System.Net.WebResponse
        Try
            ' A failure to get a response, including an HTTP error status raised as WebException,
            ' shows the message and returns False; errors while writing the body are not caught
            ' here.
            webResp = webReq.GetResponse()
        Catch ex As Exception
            crmDBA.DataAccess.MsgBox(ex.Message, MsgBoxStyle.Information, "The Key")
            Return False
        End Try
        webStream = webResp.GetResponseStream()

        ' New Byte(2048) holds 2049 bytes; the loop reads until Read returns zero and discards the
        ' data, so True only means a response arrived.
        Buffer = New Byte(2048) {}

        ReadCount = 2048

        While True
            ReadCount = webStream.Read(Buffer, 0, Buffer.Length)

            If ReadCount > 0 Then
            Else
                Exit While
            End If
        End While

        webResp.Close()


        Return True

    End Function


    ''' <summary>
    ''' Posts data plus the line terminator added by WriteLine, with no content type, and returns
    ''' the whole body decoded by StreamReader. Any exception shows a message box and returns "",
    ''' the same as an empty response.
    ''' </summary>
    Public Shared Function GetRepsonse(ByVal url As String, ByVal data As String) As String
        Try
            Dim request As WebRequest = WebRequest.Create(url)
            request.Method = "POST"

            If ProxyExist() And ProxyEnabled() Then request.Proxy = GetProxy()

            Dim writer As StreamWriter = New StreamWriter(request.GetRequestStream())
            writer.WriteLine(data)
            writer.Close()

            Dim resp As System.Net.WebResponse = request.GetResponse
            Dim reader As StreamReader = New StreamReader(resp.GetResponseStream)
            Dim osResponse As String = reader.ReadToEnd

            reader.Close()
            Return osResponse
        Catch ex As Exception
            crmDBA.DataAccess.MsgBox(ex.Message, MsgBoxStyle.Information, "The Key")
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Saves the response of URL to filename, overwriting any existing file. If getting the
    ''' response fails and url2 is given, the download is retried once from url2; that call passes
    ''' no url2, so it stops there.
    ''' </summary>
    Public Shared Function DownloadFile(ByVal URL As String, ByVal filename As String, Optional ByVal url2 As String = "") As Boolean
        Dim Buffer() As Byte
        Dim webStream As System.IO.Stream
        Dim outStream As System.IO.Stream
        Dim ReadCount As Integer
        Dim webReq As WebRequest = WebRequest.Create(URL)
        ' Only the enabled flag is checked here; with no stored address, GetProxy returns Nothing
        ' and that is what gets assigned.
        If ProxyEnabled() Then webReq.Proxy = GetProxy()


        Dim webResp As System.Net.WebResponse
        Try
            webResp = webReq.GetResponse()
        Catch ex As Exception
            If url2 <> "" Then
                Return DownloadFile(url2, filename)
            Else
                crmDBA.DataAccess.MsgBox(ex.Message, MsgBoxStyle.Information, "The Key")
                Return False
            End If
        End Try

        webStream = webResp.GetResponseStream()
        Try
            ' Errors opening or writing the file propagate to the caller, while the Finally block
            ' still closes the response.
            outStream = System.IO.File.Open(filename, System.IO.FileMode.Create, System.IO.FileAccess.Write)
            Using mywriter As New System.IO.BinaryWriter(outStream)


                Buffer = New Byte(2048) {}

                ReadCount = 2048

                While True
                    ReadCount = webStream.Read(Buffer, 0, Buffer.Length)

                    If ReadCount > 0 Then
                        mywriter.Write(Buffer, 0, ReadCount)
                    Else
                        Exit While
                    End If
                End While

                mywriter.Flush()
            End Using
        Finally
            webResp.Close()
        End Try

        Return True
    End Function
End Class

''' <summary>
''' Instance form of DownloadFile that reports progress through UpdateProgress and sets LastError
''' when a download fails with no fallback left; subscribe before calling.
''' </summary>
Class Download
    Public Event UpdateProgress(ByVal Percent As Integer)
    Public LastError As String
    ''' <summary>
    ''' Last percentage raised; it starts at 0, so no event fires until the rounded percentage moves
    ''' away from 0.
    ''' </summary>
    Dim _LastProgess As Integer

    Function DownloadFile(ByVal URL As String, ByVal filename As String, _
                            Optional ByVal url2 As String = "") As Boolean
        Dim Buffer() As Byte
        Dim webStream As System.IO.Stream
        Dim outStream As System.IO.Stream
        Dim ReadCount As Integer
        Dim Total As Long
        Dim webReq As WebRequest = WebRequest.Create(URL)
        ' An infinite timeout lets a slow server take any time to answer instead of failing after
        ' the default timeout.
        webReq.Timeout = System.Threading.Timeout.Infinite

        If Proxy.ProxyExist And Proxy.ProxyEnabled() Then webReq.Proxy = Proxy.GetProxy

        Dim webResp As System.Net.WebResponse
        Try
            webResp = webReq.GetResponse()
        Catch ex As Exception

            If url2 <> "" Then
                Return DownloadFile(url2, filename)
            Else
                LastError = ex.Message
                crmDBA.DataAccess.MsgBox(ex.Message, MsgBoxStyle.Information, "The Key")
                Return False
            End If

        End Try

        ' ContentLength is -1 when the server sends no length, and then no progress events are
        ' raised.
        Dim contentlength As Long = webResp.ContentLength
        webStream = webResp.GetResponseStream()
        Try
            outStream = System.IO.File.Open(filename, System.IO.FileMode.Create, System.IO.FileAccess.Write)
            Using mywriter As New System.IO.BinaryWriter(outStream)


                Buffer = New Byte(2048) {}

                ReadCount = 2048

                While True
                    ReadCount = webStream.Read(Buffer, 0, Buffer.Length)

                    If ReadCount > 0 Then
                        mywriter.Write(Buffer, 0, ReadCount)


                        'Raise an event to inform the program about progress
                        Total = Total + ReadCount
                        If contentlength > 0 Then
                            ' With contentlength 10000 and Total 2049 after the first read, 100 /
                            ' 10000 * 2049 is 20.49, which CInt rounds to 20; the event fires only
                            ' when this value changes.
                            Dim Percent As Integer = CInt(100 / contentlength * Total)

                            If Not _LastProgess = Percent Then
                                _LastProgess = Percent
                                RaiseEvent UpdateProgress(Percent)
                            End If
                        End If

                    Else
                        Exit While
                    End If
                End While

                mywriter.Flush()
            End Using
        Finally
            webResp.Close()
        End Try

        Return True
    End Function

End Class
