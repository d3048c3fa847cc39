Imports System.Data.Common


''' <summary>
''' Keeps proxy settings per user in the VB program-settings registry area, under application REGKEY
''' and section "Proxy", and applies them to web requests and downloads.
''' </summary>
Public Class Proxy


    Private Const PROXY_SECTION As String = "Proxy"
    Public Const REGKEY As String = "thekey"
    Public Const PASS_WORD_REGKEY As String = "password"
    Public Const USERNAME_REGKEY As String = "Username"
    Public Const ADDRESS_REGKEY As String = "Address"
    Public Const DOMAIN_REGKEY As String = "domain"

    Public Shared Function IsNetworkConnected() As Boolean
        Return My.Computer.Network.IsAvailable
    End Function

    ''' <summary>
    ''' An empty username or password is stored as empty. Anything else is encrypted and prefixed
    ''' with "~", the marker that getUserName and getPassword use to decide whether to decrypt.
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
    ''' Extends the three-value save with the domain and the enabled flag; the enabled flag is
    ''' written last.
    ''' </summary>
    Public Shared Sub SaveSettings(ByVal Address As String, ByVal Username As String, ByVal password As String, ByVal pProxyEnabled As Boolean, ByVal domain As String)
        SaveSettings(Address, Username, password)
        SaveSetting(REGKEY, PROXY_SECTION, DOMAIN_REGKEY, domain)
        SetProxyEnabled(pProxyEnabled)
    End Sub

    ''' <summary>
    ''' Returns Nothing unless an address is saved and the enabled flag is set. With no saved
    ''' username it uses the current Windows credentials. Otherwise it builds credentials from the
    ''' decrypted username and password and the saved domain. Local addresses bypass the proxy.
    ''' </summary>
    Public Shared Function GetProxy() As System.Net.WebProxy
        If Proxy.ProxyExist And Proxy.ProxyEnabled Then
            Dim myproxy As New System.Net.WebProxy(getAddress, True)
            If getUserName() = "" Then
                myproxy.UseDefaultCredentials = True
            Else
                myproxy.Credentials = New System.Net.NetworkCredential(getUserName, getPassword, getDomain)
            End If
            myproxy.BypassProxyOnLocal = True
            Return myproxy
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' A SecurityException while reading settings or assigning the proxy is swallowed, and the
    ''' service keeps its existing proxy. Decompression is enabled in every case.
    ''' </summary>
    Public Shared Sub SetWebService(ByRef ws As System.Web.Services.Protocols.SoapHttpClientProtocol)
        Try
            If Proxy.ProxyExist And Proxy.ProxyEnabled Then
                ws.Proxy = GetProxy()
            End If
        Catch ex As System.Security.SecurityException
        End Try
        ws.EnableDecompression = True
    End Sub
    Public Shared Function ProxyExist() As Boolean
        If getAddress() = "" Then
            Return False
        End If
        Return True
    End Function
    Public Shared Function ProxyEnabled() As Boolean
        ' The setting is stored as text; the default "0" and a stored "False" convert to False,
        ' and a stored "True" converts to True.
        Return GetSetting(REGKEY, PROXY_SECTION, "Enabled", "0")
    End Function
    Public Shared Sub SetProxyEnabled(ByVal value As Boolean)
        ' SaveSetting stores the Boolean as its text, "True" or "False", which ProxyEnabled
        ' converts back.
        SaveSetting(REGKEY, PROXY_SECTION, "Enabled", value)
    End Sub
    Public Shared Function getUserName() As String
        Try
            Dim temp As String = GetSetting(REGKEY, PROXY_SECTION, USERNAME_REGKEY, "")
            ' Only a leading "~" marks an encrypted value, and the text after it is decrypted. Any
            ' error yields an empty username, which GetProxy treats as a request to use default
            ' credentials.
            If temp.IndexOf("~") = 0 Then
                Return EncryptionRC2.StringDecrypt(temp.Substring(1, temp.Length - 1))
            Else
                Return temp
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Public Shared Function getPassword() As String
        Dim temp As String = GetSetting(REGKEY, PROXY_SECTION, PASS_WORD_REGKEY, "")
        ' Unlike getUserName, this function does not catch decryption errors, so they reach the
        ' caller.
        If temp.IndexOf("~") = 0 Then
            Return EncryptionRC2.StringDecrypt(temp.Substring(1, temp.Length - 1))
        Else
            Return temp
        End If
    End Function
    Public Shared Function getAddress() As String
        Return GetSetting(REGKEY, PROXY_SECTION, ADDRESS_REGKEY, "")
    End Function
    Public Shared Function getDomain() As String
        Return GetSetting(REGKEY, PROXY_SECTION, DOMAIN_REGKEY, "")
    End Function

    ''' <summary>
    ''' Posts Content as UTF-8 "text/xml" when it is non-empty; an empty Content sends the request
    ''' with the default method. Returns False, after showing a message, when no response is
    ''' obtained. Otherwise the body is read to the end and discarded, so True only means the server
    ''' answered. Errors while writing the request body are not caught here.
    ''' </summary>
    Public Shared Function SendMessage(ByVal URL As String, ByVal Content As String) As Boolean
        Dim wRequest As System.Net.WebRequest
        Dim byteArray() As Byte
        Dim dataStream As System.IO.Stream
        Dim oResponse As System.Net.WebResponse
        wRequest = System.Net.WebRequest.Create(URL)
        If Proxy.ProxyExist And Proxy.ProxyEnabled Then
            wRequest.Proxy = GetProxy()
        End If
        If Content <> "" Then
            byteArray = System.Text.Encoding.UTF8.GetBytes(Content.ToCharArray)
            wRequest.Method = "POST"
            wRequest.ContentType = "text/xml"
            wRequest.ContentLength = byteArray.Length
            Dim dataWrite As System.IO.Stream = wRequest.GetRequestStream()
            dataWrite.Write(byteArray, 0, byteArray.Length)
            dataWrite.Close()
        End If

        Try
            oResponse = wRequest.GetResponse()
        Catch ex As Exception
            DataAccess.MsgBox(ex.Message, MsgBoxStyle.Information, "The Key")
            Return False
        End Try
        dataStream = oResponse.GetResponseStream()
        ' A VB array declared with bound 2048 holds 2049 bytes, and Read is given that full
        ' length.
        Dim ArrayBuffer(2048) As Byte
        Dim Size As Integer = 2048
        Do
            Size = dataStream.Read(ArrayBuffer, 0, ArrayBuffer.Length)
        Loop Until Size <= 0
        oResponse.Close()
        Return True
    End Function

    ''' <summary>
    ''' Posts data followed by a line break and returns the whole response text. Any failure shows
    ''' the message and returns an empty string, so callers cannot tell a failure from an empty
    ''' reply.
    ''' </summary>
    Public Shared Function GetRepsonse(ByVal url As String, ByVal data As String) As String
        Try
            Dim wRequest As System.Net.WebRequest = System.Net.WebRequest.Create(url)
            wRequest.Method = "POST"
            If Proxy.ProxyExist And Proxy.ProxyEnabled Then
                wRequest.Proxy = GetProxy()
            End If
            Dim requestWriter As New System.IO.StreamWriter(wRequest.GetRequestStream())
            requestWriter.WriteLine(data)
            requestWriter.Close()

            Dim responseReader As New System.IO.StreamReader(wRequest.GetResponse().GetResponseStream())
            Dim fileContents As String = responseReader.ReadToEnd()
            responseReader.Close()
            Return fileContents
        Catch ex As Exception
            DataAccess.MsgBox(ex.Message, MsgBoxStyle.Information, "The Key")
            Return ""
        End Try
    End Function

    Public Shared Function DownloadFile(ByVal URL As String, ByVal filename As String, Optional ByVal url2 As String = "") As Boolean
        Dim wRequest As System.Net.WebRequest
        Dim dataStream As System.IO.Stream
        Dim oResponse As System.Net.WebResponse
        wRequest = System.Net.WebRequest.Create(URL)
        ' Only the enabled flag is checked here; when no address is saved, GetProxy returns
        ' Nothing and the request is sent without a proxy.
        If ProxyEnabled() Then

            wRequest.Proxy = GetProxy()
        End If

        Try
            oResponse = wRequest.GetResponse()
        Catch ex As Exception
            If url2 <> "" Then
                ' The retry passes no fallback URL, so at most one alternate address is tried, and
                ' a failure there shows its own message.
                Return DownloadFile(url2, filename)
            Else
                DataAccess.MsgBox(ex.Message, MsgBoxStyle.Information, "The Key")
                Return False
            End If

        End Try
        dataStream = oResponse.GetResponseStream()
        Try
            ' FileMode.Create creates or truncates the target. The Finally closes the response
            ' even if writing fails, and the exception still propagates.
            Using fStream As System.IO.FileStream = System.IO.File.Open(filename, System.IO.FileMode.Create, System.IO.FileAccess.Write), writer As New System.IO.BinaryWriter(fStream)
                Dim ArrayBuffer(2048) As Byte
                Dim Size As Integer = 2048
                Do
                    Size = dataStream.Read(ArrayBuffer, 0, ArrayBuffer.Length)
                    If Size > 0 Then
                        ' Only the Size bytes actually read are written, since the last read
                        ' usually fills just part of the buffer.
                        writer.Write(ArrayBuffer, 0, Size)
                    End If
                Loop Until Size <= 0
                writer.Flush()
            End Using
        Finally
            oResponse.Close()
        End Try
        Return True
    End Function

End Class

''' <summary>
''' Does the same download as Proxy.DownloadFile, but with no timeout. It also records LastError on
''' failure and raises UpdateProgress with whole-number percentages.
''' </summary>
Class Download
    Public Event UpdateProgress(ByVal Percent As Integer)
    Public LastError As String
    ''' <summary>
    ''' Holds the last percentage reported. It starts at 0 and is not reset between calls, so a
    ''' second download on the same instance raises no event until its percentage differs from the
    ''' last one.
    ''' </summary>
    Private _LastProgess As Integer
    Public Function DownloadFile(ByVal URL As String, ByVal filename As String, Optional ByVal url2 As String = "") As Boolean
        Dim wRequest As System.Net.WebRequest
        Dim dataStream As System.IO.Stream
        Dim oResponse As System.Net.WebResponse
        Dim p As Long
        wRequest = System.Net.WebRequest.Create(URL)
        wRequest.Timeout = System.Threading.Timeout.Infinite
        If Proxy.ProxyExist And Proxy.ProxyEnabled Then

            wRequest.Proxy = Proxy.GetProxy()
        End If

        Try
            oResponse = wRequest.GetResponse()
        Catch ex As Exception
            If url2 <> "" Then
                ' LastError is set here only when no fallback remains; the recursive call on url2
                ' sets it itself if that attempt fails.
                Return DownloadFile(url2, filename)
            Else
                LastError = ex.Message
                DataAccess.MsgBox(ex.Message, MsgBoxStyle.Information, "The Key")
                Return False
            End If

        End Try
        ' ContentLength is -1 when the server sends no length, and in that case no progress events
        ' are raised.
        Dim len As Long = oResponse.ContentLength
        dataStream = oResponse.GetResponseStream()
        Try
            Using fStream As System.IO.FileStream = System.IO.File.Open(filename, System.IO.FileMode.Create, System.IO.FileAccess.Write), writer As New System.IO.BinaryWriter(fStream)
                Dim ArrayBuffer(2048) As Byte
                Dim Size As Integer = 2048
                Do
                    Size = dataStream.Read(ArrayBuffer, 0, ArrayBuffer.Length)
                    If Size > 0 Then
                        writer.Write(ArrayBuffer, 0, Size)

                        p += Size
                        If len > 0 Then
                            ' Computes the percentage of len received so far, rounded. With len
                            ' 10000 and p 2049 after the first full read, 100 / 10000 * 2049 =
                            ' 20.49, which is reported as 20.
                            Dim l As Integer = Math.Round(100 / len * p)
                            ' The event is raised only when the rounded value changes, so many
                            ' small reads produce at most one event per percentage step.
                            If _LastProgess <> l Then
                                _LastProgess = l
                                RaiseEvent UpdateProgress(l)

                            End If
                        End If
                    End If

                Loop Until Size <= 0
                writer.Flush()
            End Using
        Finally
            oResponse.Close()
        End Try
        Return True
    End Function

End Class
