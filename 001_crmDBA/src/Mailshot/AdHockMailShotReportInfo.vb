' Describes an ad hoc mailshot report that wraps caller-supplied SQL. It checks that a title and
' report type have been chosen, pulls the view name out of the SQL, and uses that name to decide
' whether rows carry a product ID. MailShotData reads the SQL, the table name and Type to build
' its own query.
Namespace Mailshot
Public Class AdHockMailShotReportInfo
    Inherits MailShotReportBase

    Private _reportsql as String
    Private _customreporttype As String
    Private _invalidreasonmessage as String
    Private _type as Type

    ''' <summary>
    ''' Only this constructor stores SQL and sets ReportType to CustomReport. The parameterless one
    ''' leaves the SQL Nothing and the report type at the base default.
    ''' </summary>
    Public Sub New (ByVal reportsql as String)
        MyBase.New(MailShotReportType.CustomReport)
        _reportsql = reportsql
    End Sub
    
    Public Sub New ()
    End Sub

    Public Property CustomReportType As String
        Get
            Return _customreporttype
        End Get
        Set(ByVal value As String)
            _customreporttype = value
        End Set
    End Property

    Public Overrides ReadOnly Property InvalidReasonMessage As String
        Get
            Return _invalidreasonmessage
        End Get
    End Property

    ''' <summary>
    ''' The checks run in order and stop at the first failure, which sets the text returned by
    ''' InvalidReasonMessage. A title or type made only of whitespace counts as missing.
    ''' </summary>
    Public Overrides Function isValid() As Boolean
        If String.IsNullOrEmpty (Name.Trim) Then
             _invalidreasonmessage = "Please select a report title. "
            Return False
        End If

        If String.IsNullOrEmpty (If(_customreporttype, "").Trim) Then
             _invalidreasonmessage = "Please select a report type. "
            Return False
        End If

        Return True
    End Function

    Public Property Type As Type
        Get
            Return _type
        End Get
        Set(ByVal value As type)
            _type = value
        End Set
    End Property

    Public Function GetReportSql () As String
        Return _reportsql
    End Function

    Public Function GetTableName () as String
        ' Takes the first word after "vwReports_". For "SELECT * FROM vwReports_Insurance WHERE
        ' ..." group 2 is "Insurance". Without such a view the result is "".
        Dim matches = System.Text.RegularExpressions.Regex.Match (_reportsql, "(vwReports_)(\w+)")
        If matches.Success
            return matches.Groups (2).Value
        End If

        Return ""
    End Function

    Public Overrides Function HasProductId() As Boolean
        Dim viewswithproductids As New List (Of String)
        viewswithproductids.Add ("Products") 
        viewswithproductids.Add ("Insurance") 
        viewswithproductids.Add ("Mortgages")
        viewswithproductids.Add("CaseAccounts")
 
        ' The match is exact and case-sensitive, so "Insurance" gives True while "insurance" or ""
        ' gives False.
        Return viewswithproductids.Contains (GetTableName)
    End Function

End Class
End Namespace
