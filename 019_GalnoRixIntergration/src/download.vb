''' <summary>
''' Streams a web response to a file, using the saved Proxy settings, and raises UpdateProgress with
''' a whole percentage each time that value changes. If the request fails it tries the fallback URL
''' once; otherwise it records LastError, shows a message box and returns False.
''' </summary>
Friend Class Download
    Private _LastProgess As Integer
    Public LastError As String
    Public Event UpdateProgress(ByVal Percent As Integer)
    Public Function DownloadFile(ByVal URL As String, ByVal filename As String, Optional ByVal url2 As String = "") As Boolean
        Dim request As Net.WebRequest = Net.WebRequest.Create(URL)
        ' There is no timeout, so a stalled server blocks the caller indefinitely.
        request.Timeout = System.Threading.Timeout.Infinite
        If Proxy.ProxyExist() And Proxy.ProxyEnabled() Then
            request.Proxy = Proxy.GetProxy()
        End If

        Dim Response As Net.WebResponse
        Try
            Response = request.GetResponse
        Catch ex As Exception
            If url2 <> "" Then
                ' The retry passes no fallback URL, so it is attempted only once, and its own
                ' errors take this same path.
                Return DownloadFile(url2, filename)
            End If
            LastError = ex.Message
            MsgBox(ex.Message)
            Return False
        End Try

        Dim total As Long

        Dim size As Long = Response.ContentLength

        Dim datasteam As IO.Stream = Response.GetResponseStream()

        Dim fs As IO.Stream = IO.File.Open(filename, IO.FileMode.Create, IO.FileAccess.Write)

        Dim bw As New IO.BinaryWriter(fs)
        Try
            Dim buffer() As Byte = New Byte(2048) {}
            Dim readsize As Integer = 2048
            Do
                readsize = datasteam.Read(buffer, 0, buffer.Length)
                If readsize > 0 Then
                    bw.Write(buffer, 0, readsize)
                    total += readsize
                    ' Percent of ContentLength: 2049 of 10000 bytes gives 100/10000*2049 = 20.49,
                    ' which rounds to 20. An unknown length (-1) reports 0.
                    Dim p As Integer = If(size > 0, CInt(100 / size * total), 0)
                    If _LastProgess <> p Then
                        _LastProgess = p
                        RaiseEvent UpdateProgress(p)
                    End If
                End If
            Loop While readsize > 0

            bw.Flush()
        Finally
            bw.Close()
            fs.Close()
            Response.Close()
        End Try
        Return True
    End Function
End Class
