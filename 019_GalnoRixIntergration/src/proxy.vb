Option Strict Off
Option Explicit On

Imports System.Net
Imports System.Web.Services.Protocols
Imports Microsoft.VisualBasic.Devices
Imports System.Text
''' <summary>
''' Keeps proxy settings in VB application settings under the REGKEY application and the Proxy
''' section. It builds a WebProxy from those settings and applies it to web requests and SOAP
''' clients.
''' </summary>
Public Class Proxy
   Private Const PROXY As String = "Proxy"
   
   ''' <summary>
   ''' The application name passed to every SaveSetting and GetSetting call; the other constants are
   ''' key names within the Proxy section.
   ''' </summary>
   Public Const REGKEY As String = "thekey"
   Public Const PASS_WORD_REGKEY As String = "password"
   Public Const USERNAME_REGKEY As String = "Username"
   Public Const ADDRESS_REGKEY As String = "Address"
   Public Const DOMAIN_REGKEY As String = "domain"
   Public Shared Function IsNetworkConnected() As Boolean
      Return My.Computer.Network.IsAvailable
   End Function

   ''' <summary>
   ''' A non-empty username or password is stored as "~" followed by the StringEncrypt output; the
   ''' tilde tells getUserName and getPassword to decrypt. Passing Nothing for either throws
   ''' NullReferenceException at Equals.
   ''' </summary>
   Public Shared Sub SaveSettings(ByVal Address As String, ByVal Username As String, ByVal password As String)

      SaveSetting(REGKEY, PROXY, ADDRESS_REGKEY, Address)

      If Username.Equals(String.Empty) Then
         SaveSetting(REGKEY, PROXY, USERNAME_REGKEY, String.Empty)
      Else
         SaveSetting(REGKEY, PROXY, USERNAME_REGKEY, "~" & EncryptionRC2.StringEncrypt(Username))
      End If

      If (password.Equals(String.Empty)) Then
         SaveSetting(REGKEY, PROXY, PASS_WORD_REGKEY, String.Empty)
      Else
         SaveSetting(REGKEY, PROXY, PASS_WORD_REGKEY, "~" & EncryptionRC2.StringEncrypt(password))
      End If

   End Sub
    ''' <summary>
    ''' Calls the three-argument overload first, then also saves the domain and the enabled flag.
    ''' </summary>
    Public Shared Sub SaveSettings(ByVal Address As String, ByVal Username As String, ByVal password As String, ByVal pProxyEnabled As Boolean, ByVal domain As String)
        SaveSettings(Address, Username, password)
        SaveSetting(REGKEY, PROXY, DOMAIN_REGKEY, domain)
        SetProxyEnabled(pProxyEnabled)
   End Sub


   Public Shared Function GetProxy() As WebProxy
      ' Both a saved address and the Enabled flag are required; otherwise this returns Nothing.
      If (ProxyExist() And ProxyEnabled()) Then
          Dim wp As WebProxy
          wp = New WebProxy(getAddress(), True)

            ' An empty username sends the default credentials of the current security context;
            ' otherwise the username, the decrypted password and the domain are used.
            If getUserName() = "" Then
                wp.UseDefaultCredentials = True
            Else
                wp.Credentials = New NetworkCredential(getUserName(), getPassword(), getDomain())
            End If
            wp.BypassProxyOnLocal = True
            Return wp
      End If
      Return Nothing
   End Function

   ''' <summary>
   ''' A SecurityException raised while applying the proxy is ignored, so decompression is still
   ''' switched on.
   ''' </summary>
   Public Shared Sub SetWebService(ByRef ws As SoapHttpClientProtocol)
      Try
         If (ProxyExist() And ProxyEnabled()) Then
            ws.Proxy = GetProxy()
         End If
      Catch ex As System.Security.SecurityException

      End Try
      ' enable decompression
      ws.EnableDecompression = True
   End Sub

   Public Shared Function ProxyExist() As Boolean
      If (getAddress() = "") Then
         Return False
      End If
      Return True
   End Function

   Public Shared Function ProxyEnabled() As Boolean
      ' With Option Strict Off, the stored string converts to Boolean: SaveSetting writes True or
      ' False as text, and the default "0" converts to False.
      Return GetSetting(REGKEY, PROXY, "Enabled", "0")
   End Function

   Public Shared Sub SetProxyEnabled(ByVal value As Boolean)
      SaveSetting(REGKEY, PROXY, "Enabled", value)
   End Sub

   Public Shared Function getUserName() As String
      Try
         Dim datastr As String

         datastr = GetSetting(REGKEY, PROXY, USERNAME_REGKEY, "")
         ' A leading tilde marks an encrypted value; Substring drops it before decrypting, so "~X"
         ' decrypts X. Any failure returns an empty string.
         If datastr.IndexOf("~") = 0 Then
            Return EncryptionRC2.StringDecrypt(datastr.Substring(1, datastr.Length - 1))
         Else
            Return datastr
         End If
      Catch ex As Exception
         Return ""
      End Try
    End Function


   Public Shared Function getPassword() As String
      Dim datastr As String

      datastr = GetSetting(REGKEY, PROXY, PASS_WORD_REGKEY, "")
      ' Follows the same tilde rule as getUserName but has no Try, so a decryption or Base64 error
      ' reaches the caller.
      If datastr.IndexOf("~") = 0 Then
         Return EncryptionRC2.StringDecrypt(datastr.Substring(1, datastr.Length - 1))
      Else
         Return datastr
      End If
   End Function

   Public Shared Function getAddress() As String
      Return GetSetting(REGKEY, PROXY, ADDRESS_REGKEY, "")
   End Function

    Public Shared Function getDomain() As String
      Return GetSetting(REGKEY, PROXY, DOMAIN_REGKEY, "")
   End Function

   ''' <summary>
   ''' POSTs Content as UTF-8 text/xml when it is non-empty; otherwise the request keeps its default
   ''' method. Returns True for any response, or False after a message box if GetResponse fails.
   ''' </summary>
   Public Shared Function SendMessage(ByVal URL As String, ByVal Content As String) As Boolean
      Dim datastream As IO.Stream

      Dim request As WebRequest = WebRequest.Create(URL)

      If (ProxyExist() And ProxyEnabled()) Then
         request.Proxy = GetProxy()
      End If

      If Content <> "" Then
         Dim byteArray As Byte() = Encoding.UTF8.GetBytes(Content.ToCharArray)
         request.Method = "POST"
         request.ContentType = "text/xml"
         request.ContentLength = byteArray.Length
         ' Get the request Stream.
         Dim dataStream1 As IO.Stream = request.GetRequestStream()
         ' Write the data to the request stream.
         dataStream1.Write(byteArray, 0, byteArray.Length)
         dataStream1.Close()
      End If

      Dim Response As WebResponse
      Try
         Response = request.GetResponse
      Catch ex As Exception
         MsgBox(ex.Message)
         Return False
      End Try
      datastream = Response.GetResponseStream
      Dim buffer() As Byte = New Byte(2048) {}
      Dim size As Integer = 2048

      ' Reads until Read returns 0 so the whole response is consumed, then discards it, before the
      ' response is closed.
      Do
         size = datastream.Read(buffer, 0, buffer.Length)
      Loop While size > 0

      Response.Close()
      Return True
   End Function

   ''' <summary>
   ''' POSTs data followed by a line terminator, because WriteLine is used, and returns the full
   ''' response text; any error shows a message box and returns an empty string.
   ''' </summary>
   Public Shared Function GetRepsonse(ByVal url As String, ByVal data As String) As String
      Try
         Dim request As WebRequest = WebRequest.Create(url)
         request.Method = "POST"

         If (ProxyExist() And ProxyEnabled()) Then
            request.Proxy = GetProxy()
         End If

         Dim writer As IO.StreamWriter
         writer = New IO.StreamWriter(request.GetRequestStream())
         writer.WriteLine(data)
         writer.Close()

         Dim response As WebResponse = request.GetResponse()

         Dim reader As IO.StreamReader
         reader = New IO.StreamReader(response.GetResponseStream())
         Dim respStr As String = reader.ReadToEnd()
         reader.Close()

         Return respStr
      Catch ex As Exception
         MsgBox(ex.Message)
         Return ""
      End Try
   End Function
   ''' <summary>
   ''' Download a file to disk
   ''' </summary>
   ''' <param name="URL">Url where to get the file</param>
   ''' <param name="filename">file to save on disk</param>
   ''' <param name="url2">try this url if the first fails</param>
   ''' <returns></returns>
   Public Shared Function DownloadFile(ByVal URL As String, ByVal filename As String, Optional ByVal url2 As String = "") As Boolean
      ' Unlike the other methods, this checks only ProxyEnabled; GetProxy still returns Nothing
      ' when no address is saved.
      Dim request As WebRequest = WebRequest.Create(URL)
      If ProxyEnabled() Then
         request.Proxy = GetProxy()
      End If

      Dim Response As WebResponse
      Try
         Response = request.GetResponse
      Catch ex As Exception
         If url2 <> "" Then
            ' The fallback call passes no second URL, so only one retry happens.
            Return DownloadFile(url2, filename)
         End If
         MsgBox(ex.Message)
         Return False
      End Try

      Dim fs As IO.Stream = Nothing
      Try
          Dim datasteam As IO.Stream = Response.GetResponseStream()

          fs = IO.File.Open(filename, IO.FileMode.Create, IO.FileAccess.Write)

          Dim bw As New IO.BinaryWriter(fs)
          ' New Byte(2048) has 2049 elements because VB array bounds are inclusive; Read may fill
          ' fewer, so only size bytes are written.
          Dim buffer() As Byte = New Byte(2048) {}
          Dim size As Integer = 2048
          Do
             size = datasteam.Read(buffer, 0, buffer.Length)
             If size > 0 Then
                bw.Write(buffer, 0, size)
             End If
          Loop While size > 0

          bw.Flush()
          bw.Close()
          fs.Close()
          Response.Close()
          Return True
      Finally
         ' Runs after success too, closing the file and response a second time; if the copy fails,
         ' it still releases both.
         If fs IsNot Nothing Then fs.Close()
         Response.Close()
      End Try
   End Function
End Class
