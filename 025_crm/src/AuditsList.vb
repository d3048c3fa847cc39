''' <summary>
''' Compliance audits of advisors: the history of the branch loaded in the compliance data, or the
''' audits still open in every branch. An audit is opened in AdvisorAuditDetail and saved with its
''' branch; completing it stamps the firm's last audit date.
''' </summary>
Public Class AuditsList

    ''' <summary>
    ''' BranchHistory shows the loaded branch's audits from the compliance data. OpenAudits runs a
    ''' search across every branch instead.
    ''' </summary>
    Public Enum DisplayMode
        BranchHistory
        OpenAudits
    End Enum

    ''' <summary>
    ''' The mode stays BranchHistory until LoadData sets it.
    ''' </summary>
    Private m_Mode As DisplayMode = DisplayMode.BranchHistory
    ''' <summary>
    ''' This is the shared compliance data. Opening an audit in OpenAudits mode can load a different
    ''' branch into it.
    ''' </summary>
    Private m_Compliance As crmDBA.Compliance.BranchInformation

    ''' <summary>
    ''' LoadData must run before the grid shows anything, because RefreshAudits does nothing while
    ''' m_Compliance is Nothing.
    ''' </summary>
    Public Sub LoadData(ByVal Mode As DisplayMode, ByVal Compliance As crmDBA.Compliance.BranchInformation)
        m_Mode = Mode
        m_Compliance = Compliance
        NewAudit.Visible = (m_Mode = DisplayMode.BranchHistory)
        colBranch.Visible = (m_Mode = DisplayMode.OpenAudits)
        RefreshAudits()
    End Sub

    Private Sub RefreshAudits()
        If m_Compliance Is Nothing Then Exit Sub
        Select Case m_Mode
            Case DisplayMode.BranchHistory
                ' The view is over the live audit table, newest first. CurrentRows leaves out
                ' deleted rows.
                AuditGrid.DataSource = New DataView(m_Compliance.data.AdvisorAudit, "", "Created_Date DESC", DataViewRowState.CurrentRows)
            Case DisplayMode.OpenAudits
                Dim ds As DataSet = m_Compliance.Search.GetOpenAuditsDataSet("")
                ' If the search fails, the grid keeps its previous data.
                If ds Is Nothing Then Exit Sub
                ' Open audits are ordered by branch, then by response-required date.
                AuditGrid.DataSource = New DataView(ds.Tables(0), "", "Branch, ResponseRequiredDate", DataViewRowState.CurrentRows)
        End Select
        OpenAudit.Enabled = AuditGrid.Rows.Count > 0
    End Sub

    ''' <summary>
    ''' An open audit of another branch loads that branch first, so the row edited is the one the
    ''' compliance data saves.
    ''' </summary>
    Private Function SelectedAudit() As crmDBA.ComplianceData.AdvisorAuditRow
        If AuditGrid.CurrentRow Is Nothing Then Return Nothing
        Dim drv As DataRowView = TryCast(AuditGrid.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Return Nothing
        ' In OpenAudits mode the grid row comes from the search result, not from
        ' m_Compliance.data. If that branch fails to load, nothing is opened.
        If m_Mode = DisplayMode.OpenAudits Then
            If Not m_Compliance.LoadBranch(crmDBA.DataAccess.dbnonull(drv("Branch"))) Then
                GlobalFunctions.LogError(m_Compliance.UserErrorMessage, False, True)
                Return Nothing
            End If
        End If
        ' In both modes the editable row is looked up by UID in the compliance data. No match
        ' returns Nothing.
        Dim rows() As DataRow = m_Compliance.data.AdvisorAudit.Select("UID = " & crmDBA.DataAccess.dbS(crmDBA.DataAccess.dbnonull(drv("UID"))))
        If rows.Length = 0 Then Return Nothing
        Return CType(rows(0), crmDBA.ComplianceData.AdvisorAuditRow)
    End Function

    Private Sub OpenAuditItem(ByVal Row As crmDBA.ComplianceData.AdvisorAuditRow, ByVal IsNew As Boolean)
        Using frm As New AdvisorAuditDetail
            frm.LoadData(Row)
            If frm.ShowDialog(Me.FindForm) = DialogResult.OK Then
                frm.SaveData(Row)
                ' The firm's date is set before SaveBranch, so it is stored in the same save. This
                ' is skipped if the branch has no firm row.
                If frm.Completed AndAlso m_Compliance.data.Firms.Rows.Count > 0 Then
                    m_Compliance.data.Firms(0).LastAuditDate = Now.Date
                End If
                If Not m_Compliance.SaveBranch() Then
                    GlobalFunctions.LogError(m_Compliance.UserErrorMessage, False, True)
                End If
            ElseIf IsNew Then
                ' Rejecting a newly added row removes it from the table, so a cancelled new audit
                ' leaves nothing behind.
                Row.RejectChanges()
            End If
        End Using
        RefreshAudits()
    End Sub

    Private Sub NewAudit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewAudit.Click
        ' A new audit needs a loaded branch, and an empty Branch means none is loaded.
        If m_Compliance Is Nothing OrElse m_Compliance.Branch = "" Then Exit Sub
        Dim row As crmDBA.ComplianceData.AdvisorAuditRow = m_Compliance.AddAdvisorAudit()
        ' The current user is recorded as the auditor.
        row.Auditor = GlobalApp.CurrentUser.UserRef
        OpenAuditItem(row, True)
    End Sub

    Private Sub OpenAudit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenAudit.Click
        Dim row As crmDBA.ComplianceData.AdvisorAuditRow = SelectedAudit()
        If row IsNot Nothing Then OpenAuditItem(row, False)
    End Sub

    Private Sub AuditGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles AuditGrid.CellDoubleClick
        ' Header double-clicks (RowIndex -1) are ignored.
        If e.RowIndex >= 0 Then OpenAudit_Click(sender, e)
    End Sub

End Class
