' Declares mailshot kinds, report kinds and the contract a mailshot report description meets: a
' validity check with a reason message, a report type, a name, a special number and a product-id
' check.
Namespace Mailshot
Public Enum Type
    general
    marketing
End Enum

Public Enum MailShotReportType
    UnKnown
    ProductsReviewByDate
    ProductsReviewNoDate
    ProductsExpireOrMatureByDate
    MortgageExpireOrMatureByDate
    CustomReport
End Enum

Public Interface IMailShotReportInfo
    Function isValid() As Boolean
    ReadOnly Property InvalidReasonMessage() As String
    Property ReportType() As MailShotReportType
    ReadOnly Property SpecialNumber() As Integer
    Property Name() As String
    Function HasProductId() As Boolean
End Interface
End Namespace
