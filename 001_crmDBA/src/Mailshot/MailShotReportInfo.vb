' Describes a standard mailshot report: its type, a date range and a product selection type, from
' which MailShotData builds the WHERE clause for each report type. Validation always passes.
Namespace Mailshot
Public Class MailShotReportInfo
    Inherits MailShotReportBase


    Private _advisorfilter As String
    Private _startdate As dateTime
    Private _enddate As dateTime
    Private _selectiontype As String ' product type if needed .....
    Private _invalidreasonmessage As String

    Public Sub New(ByVal reporttype As MailShotReportType, ByVal advisorfilter As String)
        MyBase.New(reporttype)
        _advisorfilter = advisorfilter
    End Sub

    Public Sub New()
    End Sub

    ''' <summary>
    ''' StartDate and EndDate bound BETWEEN clauses, which include both ends. If never set, they
    ''' stay at DateTime.MinValue.
    ''' </summary>
    Public Property StartDate() As DateTime
        Get
            Return _startdate
        End Get
        Set(ByVal value As DateTime)
            _startdate = value
        End Set
    End Property

    Public Property EndDate() As DateTime
        Get
            Return _enddate
        End Get
        Set(ByVal value As DateTime)
            _enddate = value
        End Set
    End Property

    Public Property SelectionType() As String
        Get
            Return _selectiontype
        End Get
        Set(ByVal value As String)
            _selectiontype = value
        End Set
    End Property

    Public Overrides ReadOnly Property InvalidReasonMessage() As String
        Get
            Return _invalidreasonmessage
        End Get
    End Property

    ''' <summary>
    ''' Always returns True, so InvalidReasonMessage is never assigned here and stays Nothing.
    ''' </summary>
    Public Overrides Function isValid() As Boolean
        Return True
    End Function

End Class
End Namespace
