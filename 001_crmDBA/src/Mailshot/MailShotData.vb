' Builds the SQL for mailshot reports and loads the result into a DataTable. Each of the two
' public entry points stores the caller's logger in a shared field. Each then assembles a SELECT
' from a constant column list plus a FROM or WHERE clause. Next it wraps the query with a contact
' condition and, for standard reports, a branch condition. Finally it passes the SQL to
' GetMailShotDataTable, which logs the statement and runs it against the shared DB settings. The
' filters are spliced in by replacing the text " WHERE ", so every clause builder emits that exact
' spaced form.
Imports System.Text
Imports crmDBA.DataAccess

Namespace Mailshot
Public NotInheritable Class MailShotData

    ''' <summary>
    ''' Shared by every call and overwritten by each entry point. GetMailShotDataTable writes to it,
    ''' so it must be assigned first, as both entry points do.
    ''' </summary>
    Private Shared _logger As IsoloatedStorageTextFileLogger

    ''' <summary>
    ''' The subquery spells "WHERE(" with no space before the bracket. The filter helpers look for "
    ''' WHERE ", so they leave it alone and only touch the clause appended later.
    ''' </summary>
    Private Const MailShotSQL As String = " SELECT ClientRef,ID,Type,Basis,Holder,[MailShot Email] as Email,Provider,(SELECT advisor FROM ClientProducts  WHERE(ClientProducts.ClientRef =vwReports_Products.ClientRef  AND ClientProducts.ID =vwReports_Products.ID)) as Advisor,[Can Contact By Mail] as CanContactByMail,[Can Contact By Email] as CanContactByEmail FROM vwReports_Products"
    ''' <summary>
    ''' Columns specific to the ad hoc report arrive through *, and the caller's FROM clause is
    ''' appended after this list.
    ''' </summary>
    Private Const AdHockMailShotSql As String = " SELECT *,ClientRef,Salutation as Holder,[MailShot Email] as Email,Advisor,[Can Contact By Mail] as CanContactByMail,[Can Contact By Email] as CanContactByEmail "
   
    Private Sub New()
    End Sub

    Public Shared Function GetDataTableForAdHockReport (adhockreportinfo As AdHockMailShotReportInfo, logger As IsoloatedStorageTextFileLogger) As DataTable
        _logger = logger
        Dim reportsql = adhockreportinfo.GetReportSql
        Dim filteredsql As string

        Dim mailshotsql = new System.Text.StringBuilder (AdHockMailShotSql)
        ' Example: report SQL over vwReports_Products adds ",ID " and then ",'Products' as Type ",
        ' so every row is tagged with the view name.
        If adhockreportinfo.HasProductId Then
            mailshotsql.Append (",ID ")
        End If

        mailshotsql.Append (",'").Append (adhockreportinfo.GetTableName()).Append ("' as Type ")

        ' Everything after the first " FROM " of the report SQL is reused, including any WHERE or
        ' ORDER BY it has.
        mailshotsql.Append (GetFromClause (reportsql))
        filteredsql = mailshotsql.ToString
        ' Only marketing reports are limited to contactable clients. No branch filter is applied
        ' on this path.
        If adhockreportinfo.Type = Type.marketing Then
            AddCanContactFilter (filteredsql)
        End If
        Return GetMailShotDataTable(filteredsql)
    End Function

    Public Shared Function GetDataTableForMailShot(ByVal mailshotreportinfo As MailShotReportInfo, ByVal logger As IsoloatedStorageTextFileLogger, branchfilter as String) As DataTable
        Dim WhereClause As String = String.Empty
        _logger = logger
        ' Report types without a case here, such as CustomReport, leave WhereClause empty, so the
        ' filters below add the query's only WHERE.
        Select Case mailshotreportinfo.ReportType
            Case MailShotReportType.MortgageExpireOrMatureByDate
                WhereClause = GetMortgageExpireOrMatureByDateReportWhereClause(mailshotreportinfo)
            Case MailShotReportType.ProductsExpireOrMatureByDate
                WhereClause = GetProductsExpireOrMatureByDateReportWhereClause(mailshotreportinfo)
            Case MailShotReportType.ProductsReviewByDate
                WhereClause = GetProductsReviewByDateReportWhereClause(mailshotreportinfo)
            Case MailShotReportType.ProductsReviewNoDate
                WhereClause = GetProductsReviewNoDateReportWhereClause(mailshotreportinfo)
            Case MailShotReportType.UnKnown
                Throw new MailShotException ("Unknown report type returned")
        End Select
        
        Dim mailshotsql = new StringBuilder (MailShotData.MailShotSQL)
        mailshotsql.Append (WhereClause)
        Dim filteredsql As String = mailshotsql.ToString
        ' The order shapes the final text. Each filter is inserted straight after WHERE, so the
        ' branch condition ends up first. For example, " WHERE ([Next Review Date] IS Null)"
        ' becomes " WHERE ( Branch = 'X') AND ([Can Contact ...] ...) AND ([Next Review Date] IS
        ' Null)".
        AddCanContactFilter (filteredsql)
        AddBranchFilter (filteredsql, branchfilter)
        Return GetMailShotDataTable(filteredsql)
    End Function

    Private Shared Function GetMailShotDataTable(sql as string) as DataTable
        AssertDBSetting()

        Dim table As New DataTable("MailShot")
        _logger.Write("Sql Statement", sql)
        Dim errormessage As String = ""
        ' errormessage is passed in, but failure is detected only by a Nothing result.
        Dim ds = GetDataSet (sql, _DBsettings, errormessage)
        ' On failure the caller gets an empty table with no columns rather than Nothing.
        If ds Is Nothing Then
            'already logged
            LogError ("Error reading data form server, please check error.txt for more details")
        Else
            ' Merge copies both the schema and the rows of the first result table into the empty
            ' "MailShot" table.
            table.Merge (ds.Tables (0))

            Dim selectedColumn As New DataColumn("IsSelected", GetType(Boolean))
            ' Rows already present take the default when the column is added, so every row starts
            ' selected.
            selectedColumn.DefaultValue = True
            table.Columns.Add(selectedColumn)
        End If
        Return table
    End Function

    Private Shared Sub AssertDBSetting ()
        If _DBsettings Is Nothing Then
            Throw new MailShotException ("DBSetting must be set before accessing DataSet")
        End If
    End Sub


    Private Shared Function GetProductsReviewByDateReportWhereClause(ByVal reportinfo As MailShotReportInfo) As String
        Return " WHERE (" & "[Next Review Date] BETWEEN " & dbDf(reportinfo.StartDate, True) & _
                        " AND " & dbDf(reportinfo.EndDate, True) & ")"
    End Function


    Private Shared Function GetFromClause(ByVal Sql As String) As String
        ' With a limit of 2 the split happens only at the first " FROM ". A query with no such
        ' spaced text gives one part and an empty result.
        Dim split() As String = Sql.Split(New String() {" FROM "}, 2, StringSplitOptions.None)
        If split.Length > 1 Then
            Return " FROM " & split(1)
        Else
            Return String.Empty
        End If
    End Function

    Private Shared Function GetWhereClause(ByVal Sql As String) As String
        Dim split() As String = Sql.Split(New String() {" WHERE "}, 2, StringSplitOptions.None)
        If split.Length > 1 Then
            Return " WHERE " & split(1)
        Else
            Return String.Empty
        End If
    End Function

    Private Shared Function GetProductsExpireOrMatureByDateReportWhereClause(ByVal reportinfo As MailShotReportInfo) As String
        Return " WHERE " & " ([EndDate] BETWEEN " & dbDf(reportinfo.StartDate, True) & _
                       " AND " & dbDf(reportinfo.EndDate, True) & ")"
    End Function


    Private Shared Function GetMortgageExpireOrMatureByDateReportWhereClause(ByVal reportinfo As MailShotReportInfo) As String
        Return " WHERE (" & "[Type] = 'Mortgage' AND [BenefitEndDate] Between " & dbDf(reportinfo.StartDate, True) & _
                        " AND " & dbDf(reportinfo.EndDate, True) & ")"
    End Function

    Private Shared Function GetProductsReviewByDateAndTypeReportWhereClause(ByVal reportinfo As MailShotReportInfo) As String
        Return " WHERE [Type] = " & dbS(reportinfo.SelectionType) & " AND (" & "[Effective Date] BETWEEN " & dbDf(reportinfo.StartDate, True) & _
                        " AND " & dbDf(reportinfo.EndDate, True) & ")"
    End Function

    Private Shared Function GetProductsReviewNoDateReportWhereClause(ByVal reportinfo As MailShotReportInfo) As String
        Return " WHERE ([Next Review Date] IS Null)"
    End Function

    ''' <summary>
    ''' Works ByRef on the caller's string. Every " WHERE " gets the condition ANDed in front of the
    ''' existing clause. If there is none, a new WHERE is appended.
    ''' </summary>
    Private Shared Sub AddCanContactFilter (ByRef sql as String)
        If sql.Contains (" WHERE ") Then
            sql = sql.Replace (" WHERE ", " WHERE " & _
                                          " ([Can Contact By Mail] = 'Yes' OR [Can Contact By Email] = 'Yes') " & _
                              " AND ")
        Else 
            sql &= (" WHERE " & _
                                " ([Can Contact By Mail] = 'Yes' OR [Can Contact By Email] = 'Yes') ")

        End If
    End Sub 

    Private Shared Sub AddBranchFilter (ByRef sql as String, branch as String)
        ' In VB string comparison Nothing also equals String.Empty, so a missing branch adds no
        ' filter.
        If branch = String.Empty Then Exit Sub
        ' Single quotes are doubled before the value is embedded, so O'Neil becomes ( Branch =
        ' 'O''Neil').
        Dim branchfilter =String.Format (" ( Branch = '{0}')",branch.Replace("'", "''"))

        If sql.Contains (" WHERE ") Then
            sql = sql.Replace (" WHERE ", " WHERE " & branchfilter & " AND ")
        Else 
            sql &= (" WHERE " & branchfilter)

        End If
    End Sub 

End Class

''' <summary>
''' Raised for the UnKnown report type and when DB settings are missing.
''' </summary>
Public Class MailShotException
    Inherits exception

    Public Sub New (message as String)
        MyBase.New (message)
    End Sub

End Class

End Namespace
