Imports System.IO
Imports System.IO.Compression

''' <summary>
''' Transfer.syncDatabase itself cannot run here: it reads the local Jet database through OleDb,
''' which Mono lacks. These are the rules its uploads and downloads rest on.
''' </summary>
Public Class SyncTests

    ''' <summary>
    ''' A document travels zlib-compressed (UploadFile/GetFile): what Compress sends, an inflater
    ''' on the server reads after the two-byte zlib header, and DeCompress gives back what came.
    ''' </summary>
    <Fact>
    Public Sub DocumentsTravelZlibCompressed()
        Dim document As Byte() = Text.Encoding.UTF8.GetBytes(New String("x"c, 5000) & "end of letter")
        Dim comp As New Sync.Compress

        Dim sent As Byte() = comp.Compress(document)

        Assert.True(sent.Length < document.Length)
        Assert.Equal(&H78, CInt(sent(0)))
        Dim inflated As New MemoryStream
        Using inflater As New DeflateStream(New MemoryStream(sent, 2, sent.Length - 2), CompressionMode.Decompress)
            inflater.CopyTo(inflated)
        End Using
        Assert.Equal(document, inflated.ToArray)
        Assert.Equal(document, comp.DeCompress(sent))
    End Sub

    ''' <summary>
    ''' The proxy credentials the program saves (crmDBA.Proxy) are the ones Sync's web service calls
    ''' read back, and the other way round: both use the one key.
    ''' </summary>
    <Fact>
    Public Sub ProxyCredentialsAreSharedWithTheProgram()
        Dim keys As String() = {"Address", "Username", "password"}
        Dim saved As New List(Of String)
        For Each k As String In keys
            saved.Add(GetSetting("thekey", "Proxy", k, ""))
        Next
        Try
            crmDBA.Proxy.SaveSettings("http://127.0.0.1:3128/", "broker", "s3cret")
            Assert.Equal("broker", Sync.Proxy.getUserName)
            Assert.Equal("s3cret", Sync.Proxy.getPassword)

            Sync.Proxy.SaveSettings("http://127.0.0.1:3128/", "office", "pa55")
            Assert.Equal("office", crmDBA.Proxy.getUserName)
            Assert.Equal("pa55", crmDBA.Proxy.getPassword)
        Finally
            For i As Integer = 0 To keys.Length - 1
                SaveSetting("thekey", "Proxy", keys(i), saved(i))
            Next
        End Try
    End Sub

End Class
