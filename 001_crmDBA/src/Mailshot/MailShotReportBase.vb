' Base for mailshot report descriptions, holding the report type and title and exposing them
' through IMailShotReportInfo. Subclasses supply validation and the failure message. The base
' derives a numeric code from the report type and assumes by default that rows carry a product ID.
Namespace Mailshot
Public MustInherit Class MailShotReportBase
    Implements IMailShotReportInfo

    private _reporttype As MailShotReportType
    private _name As String

    Public MustOverride Function isValid() As Boolean Implements IMailShotReportInfo.isValid
    Public MustOverride ReadOnly Property InvalidReasonMessage() As String Implements IMailShotReportInfo.InvalidReasonMessage

    Public Property ReportType() As MailShotReportType Implements IMailShotReportInfo.ReportType
        Get
            Return _reporttype
        End Get
        Set(ByVal value As MailShotReportType)
            _reporttype = value
        End Set
    End Property

    ''' <summary>
    ''' Maps the review reports to fixed codes: ProductsReviewByDate gives 1, ProductsReviewNoDate
    ''' gives 2, and every other type gives 0. The value follows any later change to ReportType.
    ''' </summary>
    Public ReadOnly Property SpecialNumber() As Integer Implements IMailShotReportInfo.SpecialNumber
        Get
            Select Case ReportType
                Case MailShotReportType.ProductsReviewByDate
                    Return 1
                Case MailShotReportType.ProductsReviewNoDate
                    Return 2
                Case Else
                    Return 0
            End Select
        End Get
    End Property

    Public Property Name As String Implements IMailShotReportInfo.Name
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value
        End Set
    End Property

    Public Sub New(ByVal reporttype As MailShotReportType)
        _reporttype = reporttype
    End Sub
    
    ''' <summary>
    ''' Leaves ReportType at the enum's default value until it is set.
    ''' </summary>
    Public Sub New ()
        
    End Sub

    ''' <summary>
    ''' MailShotData appends an ID column only when this is True. AdHockMailShotReportInfo narrows
    ''' it by view name.
    ''' </summary>
    Public Overridable Function HasProductId () As Boolean Implements IMailShotReportInfo.HasProductId
        Return True
    End Function

End Class
End Namespace
