''' <summary>
''' Builds the data for a quote request. EnquiryQuote fills the XMLEnquiry resource template with a
''' username and the other party's quote reference, then logs the finished XML. quoteLanvalor turns
''' client information into exactly two customer entries, a Y/N joint-application flag, an address
''' and a fresh GUID quote reference.
''' </summary>
Public NotInheritable Class EnquiryQuote
#Region " Private Variables "
    Private _username As String
    Private _theirQuoteNumer As String
#End Region
#Region " Constructor "
    Public Sub New(ByVal username As String, ByVal theirQuoteNumer As String)
        _username = username
        _theirQuoteNumer = theirQuoteNumer
    End Sub
#End Region
#Region " Methods "
    Friend Function GetXML() As String
        Dim x As String = My.Resources.XMLEnquiry
        ' Every occurrence of each placeholder is replaced with the value as given, so a username
        ' containing XML special characters is inserted unescaped.
        x = x.Replace("{UN}", _username)
        x = x.Replace("{theirQuoteREF}", _theirQuoteNumer)
        Intergration.LogWriter.WriteLog(5, "Enquiry Quote XML created OK", x)
        Return x
    End Function
#End Region
End Class

Public NotInheritable Class quoteLanvalor
    ''' <summary>
    ''' Bound 1 gives two slots, indexes 0 and 1, so both customers always exist.
    ''' </summary>
    Private _clients(1) As customer
    Private _address As addressType
    Private quote_referenceField As String

#Region " Constructor "
    Private _joint_application As String
    Public Sub New(ByVal ClientInfo As Intergration.ClientInformation)
        _clients(0) = New customer(ClientInfo.Clients(0))
        _joint_application = "N"
        ' With any count other than two, slot 1 holds an empty client and the flag stays "N".
        If ClientInfo.Clients.Count = 2 Then
            _clients(1) = New customer(ClientInfo.Clients(1))
            _joint_application = "Y"
        Else
            _clients(1) = New customer(New Intergration.Client)
        End If

        _address = New addressType(ClientInfo)


        ' Each new instance gets a different reference.
        quote_referenceField = System.Guid.NewGuid().ToString()
    End Sub
#End Region
#Region " Properties "
    Public ReadOnly Property customer() As customer()
        Get
            Return _clients
        End Get
    End Property


    Public ReadOnly Property joint_application() As String
        Get
            Return _joint_application
        End Get
    End Property


    Public ReadOnly Property address() As addressType
        Get
            Return _address
        End Get
    End Property

    Public ReadOnly Property quote_reference() As String
        Get
            Return quote_referenceField
        End Get
    End Property
#End Region
End Class
