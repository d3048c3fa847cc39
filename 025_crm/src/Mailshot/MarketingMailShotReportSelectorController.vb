' Runs a mailshot report and shows its results. Each public Display method creates a new logger in
' the shared field and logs the report settings. It then fetches a DataTable, checks it and opens
' a modal detail screen. isDataTableValid and DisplayMailShotDetail both read that shared logger,
' so they run only after a Display method has set it. When the result is null or empty, the log is
' copied and deleted and no screen opens. GetAdvisorFilter is separate: it turns a checked list of
' advisors into an IN or NOT IN filter fragment.
Imports crmDBA.Mailshot

Namespace Mailshot
    Public Class MarketingMailShotReportSelectorController
        Private Shared logger As crmDBA.IsoloatedStorageTextFileLogger

        Public Shared Sub DisplayReportData(ByVal report As MailShotReportInfo)
            logger = New crmDBA.IsoloatedStorageTextFileLogger
            logger.Write("report started at ", Now.ToString)
            logger.WriteObjectAsXMLString("Report data", report)
            ' GetBranchFilter is called here without parentheses. It limits rows to the current
            ' user's branch when that user may only view their branch's work, and returns an empty
            ' string otherwise.
            Dim mailshots As DataTable = crmDBA.Mailshot.MailShotData.GetDataTableForMailShot(report, logger, GetBranchFilter)

            If isDataTableValid(mailshots) Then
                logger.Write("Unfiltered dataset record count ", mailshots.Rows.Count.ToString)
                DisplayMailShotDetail(mailshots, report)
            End If
        End Sub

        Private Shared Function GetBranchFilter() As String
            If GlobalApp.CurrentUser.View_BranchWorkOnly Then
                Return GlobalApp.CurrentUser.Branch
            Else
                Return String.Empty
            End If
        End Function

        Public Shared Sub DisplayAdHockReportData(ByVal report As AdHockMailShotReportInfo)
            logger = New crmDBA.IsoloatedStorageTextFileLogger
            logger.Write("report started at ", Now.ToString)
            logger.WriteObjectAsXMLString("Custom Report data", report)
            ' The ad hoc path passes no branch filter, so it is not limited to the user's branch.
            Dim mailshots As DataTable = crmDBA.Mailshot.MailShotData.GetDataTableForAdHockReport(report, logger)

            If isDataTableValid(mailshots) Then
                logger.Write("Unfiltered dataset record count ", mailshots.Rows.Count.ToString)
                DisplayMailShotDetail(mailshots, report)
            End If
        End Sub

        ''' <summary>
        ''' When this returns False, the user has already been told and the log has been closed out,
        ''' so callers simply stop.
        ''' </summary>
        Private Shared Function isDataTableValid(ByVal mailshots As DataTable) As Boolean
            If mailshots Is Nothing Then
                LogError("Error getting data, Please send your error report to support", False, True)
                logger.Write("EXIT", "Error getting data")
                ' The log is copied and deleted before returning, which ends this run's logging.
                MailShotCore.CopyAndDeleteLogFile(logger)
                Return False
            End If

            If mailshots.Rows.Count = 0 Then
                MsgBox("No records found", MsgBoxStyle.Information, "Marketing Mailshot", False)
                logger.Write("EXIT", "No records found")
                MailShotCore.CopyAndDeleteLogFile(logger)
                Return False
            End If
            Return True
        End Function

        Private Shared Sub DisplayMailShotDetail(ByVal mailshots As DataTable, ByVal report As IMailShotReportInfo)
            Dim screen As MailShotDetail = New MailShotDetail(mailshots, report, logger)
            ' Only values 1 and 2 preset the action text. Value 2 also defaults to creating a task
            ' rather than a communication. Any other value leaves the screen's own defaults.
            Select Case report.SpecialNumber
                Case 1 : screen.Action.Text = "Review Due"
                Case 2 : screen.Action.Text = "Please complete Review Date" : screen.CreateTask.Checked = True : screen.CreateComm.Checked = False
            End Select

            screen.ShowDialog()
            ' ShowDialog does not dispose the form when it closes, so it is disposed here once the
            ' dialog returns.
            screen.Dispose()
            screen = Nothing
        End Sub

        ''' <summary>
        ''' An empty result means no advisor restriction. Every item must be an AdvisorData, because
        ''' the loops below cast to that type.
        ''' </summary>
        Public Shared Function GetAdvisorFilter(ByRef advisorlist As CheckedListBox) As String
            'return an empty string if no advisors are checked
            If advisorlist.Items.Count = advisorlist.CheckedItems.Count _
            Or advisorlist.Enabled = False _
            Or advisorlist.CheckedItems.Count = 0 Then

                Return String.Empty
            Else
                Dim CheckedCount As Integer = advisorlist.CheckedItems.Count
                Dim UnCheckedCount As Integer = (advisorlist.Items.Count - CheckedCount)
                Dim AdvisorFilter As Text.StringBuilder = New Text.StringBuilder(" Advisor ")

                Dim ChkAdvisor As AdvisorData
                Dim Advisor As AdvisorData

                ' The shorter list is written out. With 10 advisors and 3 checked, 3 < 7, so the
                ' result is " Advisor IN ('a','b','c')". With 6 checked, 6 < 4 is false, so NOT IN
                ' lists the 4 unchecked advisors. A 5/5 split also uses NOT IN.
                If CheckedCount < UnCheckedCount Then
                    'use the 'in' clause
                    AdvisorFilter.Append("IN (")
                    For Each ChkAdvisor In advisorlist.CheckedItems
                        AdvisorFilter.Append("'")
                        ' Each single quote is doubled so that an apostrophe in a Ref cannot end
                        ' the quoted literal early.
                        AdvisorFilter.Append(Replace(ChkAdvisor.Ref, "'", "''"))
                        AdvisorFilter.Append("',")
                    Next
                Else
                    'use the not in clause
                    AdvisorFilter.Append("NOT IN (")
                    For Each Advisor In advisorlist.Items
                        If advisorlist.CheckedItems.Contains(Advisor) = False Then
                            AdvisorFilter.Append("'")
                            AdvisorFilter.Append(Replace(Advisor.Ref, "'", "''"))
                            AdvisorFilter.Append("',")
                        End If
                    Next
                End If

                'remove last comma
                AdvisorFilter.Remove(AdvisorFilter.Length - 1, 1)
                ' This branch runs only when some, but not all, items are checked, so at least one
                ' entry was appended. The removal above therefore always cuts a trailing comma.
                AdvisorFilter.Append(")")

                Return AdvisorFilter.ToString
            End If

        End Function

    End Class

End Namespace
