Imports GalnoRix.Intergration

''' <summary>
''' Plug-in entry point. A case that already holds the insurer's quote number (ApplicationData.QuoteRef)
''' sends an enquiry about that quote; any other sends a new quote request built from the client
''' and the property. The request goes as XML to the Elmelia service (setting ElmeliaUrl), which
''' answers with the quotes as IntergrationReturnedData XML.
''' </summary>
<IntegratorStartup()> _
Public Class Main
    Implements Iintegration

    Private _LastError As String = String.Empty
    Private _QuoteInformation As IntergrationReturnedData

    Public Function Start(ByVal ClientInfo As ClientInformation) As Boolean Implements Iintegration.Start
        Dim Request As String
        Try
            If Not String.IsNullOrEmpty(ClientInfo.ApplicationData.QuoteRef) Then
                Request = New EnquiryQuote(ClientInfo.UserName, ClientInfo.ApplicationData.QuoteRef).GetXML()
            Else
                Request = New quoteLanvalor(ClientInfo).GetXML()
            End If
        Catch ex As Exception
            _LastError = "Could not build the request: " & ex.Message
            Return False
        End Try

        Dim Reply As String
        Try
            Using Client As New Net.WebClient
                If Proxy.ProxyExist() And Proxy.ProxyEnabled() Then Client.Proxy = Proxy.GetProxy()
                Client.Headers(Net.HttpRequestHeader.ContentType) = "text/xml; charset=utf-8"
                Client.Encoding = Text.Encoding.UTF8
                Reply = Client.UploadString(My.Settings.ElmeliaUrl, Request)
            End Using
        Catch ex As Net.WebException
            _LastError = "The Elmelia service is not available: " & ex.Message
            LogWriter.WriteLog(1, _LastError, Nothing)
            Return False
        End Try

        Try
            Dim Serializer As New Xml.Serialization.XmlSerializer(GetType(IntergrationReturnedData))
            Using Reader As New IO.StringReader(Reply)
                _QuoteInformation = CType(Serializer.Deserialize(Reader), IntergrationReturnedData)
            End Using
        Catch ex As InvalidOperationException
            _LastError = "The Elmelia service sent an answer that could not be read."
            LogWriter.WriteLog(1, _LastError, Reply)
            Return False
        End Try
        Return True
    End Function

    Public ReadOnly Property LastError() As String Implements Iintegration.LastError
        Get
            Return _LastError
        End Get
    End Property

    Public ReadOnly Property QuoteInformation() As IntergrationReturnedData Implements Iintegration.QuoteInformation
        Get
            Return _QuoteInformation
        End Get
    End Property

End Class
