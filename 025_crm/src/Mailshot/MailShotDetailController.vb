' Narrows a mailshot's contact table to the rows that can be sent to, and describes that filtering
' to the user. The constructor keeps the source table and an empty copy of its columns.
' PeformFilterAndGetDescription empties that copy and refills it from the source on each call,
' according to the report type and the delivery mode. SetSelectedValues and FilteredRowCount act
' on the filtered copy, while OriginalRowCount reads the source. General ad-hoc reports are
' checked only for valid email addresses, and other reports are filtered on consent columns.
Imports crmDBA
Imports crmDBA.Mailshot

Namespace Mailshot

Public NotInheritable Class MailShotDetailController

    Private _filterddata As New DataTable
    Private _data As DataTable
    Private _logger As IsoloatedStorageTextFileLogger
    Private _report As IMailShotReportInfo

    Public Sub New(ByVal data As DataTable, report As IMailShotReportInfo, logger As IsoloatedStorageTextFileLogger)

        _data = data
        ' Clone copies the columns but no rows, so the filtered table starts empty and later
        ' ImportRow and Merge calls fit its schema.
        _filterddata = data.Clone
        _report = report

        _logger = logger
    End Sub

    Public ReadOnly Property Logger As IsoloatedStorageTextFileLogger
        Get
            Return _logger
        End Get
    End Property

    Public ReadOnly Property FilteredData As DataTable
        Get
            Return _filterddata
        End Get
    End Property

    Public ReadOnly Property Data As DataTable
        Get
            Return _data
        End Get
    End Property


    ''' <summary>
    ''' Only the filtered rows change. Rows added by ImportRow or Merge are copies, so IsSelected in
    ''' the source table stays as it was.
    ''' </summary>
    Public Sub SetSelectedValues(value As Boolean)

        For Each row As DataRow In _filterddata.Rows
            row("IsSelected") = value
        Next
    End Sub

    Public Function FilteredRowCount() As Integer
        Return _filterddata.Select.Length
    End Function


    Public Function OriginalRowCount() As Integer
        ' This counts only the source rows whose IsSelected is True, not every source row.
        Return _data.Select("IsSelected = True").Length
    End Function


    ''' <summary>
    ''' With no filtered rows, the message also gives the source's selected count. Otherwise it
    ''' gives the filtered total alone.
    ''' </summary>
    Public Function IsSelectedRowCountMessage() As String
        Dim originalCount As Integer
        Dim filteredCount As Integer = FilteredRowCount()
        originalCount = OriginalRowCount()

        If filteredCount = 0 Then
            originalCount = OriginalRowCount()
            Return "Original rows " & originalCount & " filtered/selected rows " & filteredCount
        End If

        Return "Total filtered rows " & filteredCount
    End Function


    Private Function IsGeneralreport() As Boolean

        ' A report is general only when it is an AdHockMailShotReportInfo with Type General. Every
        ' other report goes through the consent filters.
        If TypeOf _report Is AdHockMailShotReportInfo AndAlso CType(_report, AdHockMailShotReportInfo).Type = crmDBA.Mailshot.Type.General Then Return True
        Return False
    End Function


    Public Function PeformFilterAndGetDescription(ByVal mode As String) As String
        ' Clearing first makes each call replace the previous result instead of adding to it.
        _filterddata.Clear()

        If IsGeneralreport() Then
            ' For general reports, letter mode copies every row. Any other mode keeps only rows
            ' with a non-empty, valid Email.
            If mode.ToLower() = "letter" Then

                _filterddata.Merge(_data)
            Else
                For Each row As DataRow In _data.Rows
                    If Not String.IsNullOrEmpty(row("Email").ToString) AndAlso GlobalApp.IsEmailValid(row("Email").ToString) Then
                        _filterddata.ImportRow(row)
                    End If
                Next
                ' The description is returned only if rows were dropped. For example, 10 source
                ' rows with 8 valid emails returns the message, and 10 of 10 returns an empty
                ' string.
                If Not _data.Select.Length = _filterddata.Rows.Count Then
                    Return "List has been filtered to show only records with valid email addresses"
                End If
            End If
            Return String.Empty


        Else
            Select Case mode.ToLower
                Case "email"
                    For Each row As DataRow In _data.Select(GetEmailFilter())
                        If Not String.IsNullOrEmpty(row("Email").ToString) AndAlso GlobalApp.IsEmailValid(row("Email").ToString) Then
                            _filterddata.ImportRow(row)
                        End If
                    Next
                    _logger.Write("Filtered dataset record count", _filterddata.Rows.Count.ToString)
                    Return "List has been filtered according to the client(s) consent to receiving email communication "
                Case "letter"
                    For Each row As DataRow In _data.Select(GetMailFilter())
                        _filterddata.ImportRow(row)
                    Next
                    _logger.Write("Filtered dataset record count", _filterddata.Rows.Count.ToString)
                    Return "List has been filtered according to the client(s) consent to receiving communication by letter"
                ' For an unknown mode the filtered table stays empty, because it was cleared
                ' above.
                Case Else
                    GlobalFunctions.MsgBox("Mail shots are not currently set up for " & mode, MsgBoxStyle.Information, "The Key", False)
                    Return String.Empty
            End Select

        End If

    End Function


    Private Shared Function GetEmailFilter() As String
        ' This is a DataTable.Select expression. It needs email consent 'Yes' and excludes Email
        ' values of 'none' or an empty string.
        Return "CanContactByEmail = 'Yes' AND (Not Email IN('none',''))"
    End Function


    Private Shared Function GetMailFilter() As String
        Return "CanContactByMail = 'Yes'"
    End Function
End Class
End Namespace
