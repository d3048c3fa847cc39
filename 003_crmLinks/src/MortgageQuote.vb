Public Class MortgageQuote
    Inherits MortgageSourcingInfo

    Public Lender As String
    Public SourcingSystem As eSourcingSystemID

    Public ProviderID As Integer
    Public InitialCost As Double
    Public RateType As String
    Public Rate As Double
    ''' <summary>
    ''' New Date(0) equals Date.MinValue, the same as the type's default.
    ''' </summary>
    Public RateEnd As Date = New Date(0)
    Public ERC As String
    Public ERC_EndDate As Date
    Public Description As String
    Public Cashback As Double
    Public BrokerFee As Double
    Public Flexible As Boolean
    Public ProcFee As Double
    Public Regulated As String

    ''' <summary>
    ''' Every new quote starts with its own empty list.
    ''' </summary>
    Public Property Documents() As List(Of Document) = New List(Of Document)

    ''' <summary>
    ''' Quote fields are copied first and then the base copy runs, so the shared members set here
    ''' are written again by MyBase.Copy. Documents is not copied. String.Copy needs Lender,
    ''' RateType, ERC and Description set on the source.
    ''' </summary>
    Public Overloads Sub Copy(ByVal ObjectToCopy As MortgageQuote)
        With ObjectToCopy
            Lender = String.Copy(.Lender)
            SourcingSystem = .SourcingSystem
            ProviderID = .ProviderID
            InitialCost = .InitialCost
            RateType = String.Copy(.RateType)
            Rate = .Rate
            RateEnd = .RateEnd
            ERC = String.Copy(.ERC)
            ERC_EndDate = .ERC_EndDate
            Description = String.Copy(.Description)
            Cashback = .Cashback
            BrokerFee = .BrokerFee
            Flexible = .Flexible
            ProcFee = .ProcFee

            isBuyToLet = .isBuyToLet
            Valuation = .Valuation
            PropertyType = .PropertyType
            BusinessType = .BusinessType
            LTV = .LTV
            Regulated = .Regulated
        End With
        MyBase.Copy(ObjectToCopy)
    End Sub

End Class

<Serializable()> _
Public Class Document
    Private mLocalFileLocation As String
    Private mDescription As String
    Private mSystemFile As Boolean
    Private mKeepFile As Boolean


    ''' <summary>
    ''' Both flags default to False when omitted.
    ''' </summary>
    Public Sub New(ByVal LocalFileLocation As String, ByVal Description As String, Optional ByVal KeepFile As Boolean = False, Optional ByVal SystemFile As Boolean = False)
        Me.LocalFileLocation = LocalFileLocation
        Me.Description = Description
        Me.SystemFile = SystemFile
        Me.KeepFile = KeepFile
    End Sub

    ''' <summary>
    ''' Needed so the serializer can create a Document without arguments.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Property LocalFileLocation() As String
        Get
            Return mLocalFileLocation
        End Get
        Set(ByVal value As String)
            mLocalFileLocation = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal value As String)
            mDescription = value
        End Set
    End Property

    Public Property SystemFile() As Boolean
        Get
            Return mSystemFile
        End Get
        Set(ByVal value As Boolean)
            mSystemFile = value
        End Set
    End Property

    Public Property KeepFile() As Boolean
        Get
            Return mKeepFile
        End Get
        Set(ByVal value As Boolean)
            mKeepFile = value
        End Set
    End Property

End Class
