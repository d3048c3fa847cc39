''' Represents the sourcing info from the Loan Guardian "external data" A.1 XSD. Currently only handles Applicant, Mortgage, Control and Lender.

<Serializable()> _
Public Class MortgageSourcingDataControl

    ''' <summary>
    ''' Only the calendar day survives serialization, because CurrentDate is written as an xs:date,
    ''' so any time portion is dropped.
    ''' </summary>
    Private currentDateField As Date

    ''' <summary>
    ''' Only the time of day is serialized, through the xs:time mapping on CurrentTime, so the date
    ''' part is lost on a round trip.
    ''' </summary>
    Private currentTimeField As Date

    ''' <summary>
    ''' Plain Decimal with no Specified partner, so it is always written, as 0 when never set.
    ''' </summary>
    Private messageVersionField As Decimal

    Private sourceField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
    Public Property CurrentDate() As Date
        Get
            Return Me.currentDateField
        End Get
        Set(ByVal value As Date)
            Me.currentDateField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="time")> _
    Public Property CurrentTime() As Date
        Get
            Return Me.currentTimeField
        End Get
        Set(ByVal value As Date)
            Me.currentTimeField = value
        End Set
    End Property

    '''<remarks/>
    Public Property MessageVersion() As Decimal
        Get
            Return Me.messageVersionField
        End Get
        Set(ByVal value As Decimal)
            Me.messageVersionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Source() As String
        Get
            Return Me.sourceField
        End Get
        Set(ByVal value As String)
            Me.sourceField = value
        End Set
    End Property


End Class
