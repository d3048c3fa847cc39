''' <summary>
''' The training and competence record of one user: the events (courses, audits, supervision,
''' qualifications) with their CPD hours, each entered through AdvisorTCDetail. The rows live in
''' the system data and are stored with it.
''' </summary>
Public Class TrainingAndCompetence

    ''' <summary>
    ''' The user whose record is shown; set before the control loads.
    ''' </summary>
    Public m_userRec As crmDBA.UserData.UsersRow

    ''' <summary>
    ''' Does nothing until both the system data and the user are set. The grid is rebound to a fresh
    ''' copy each time, and OpenEvent is enabled only when there are rows.
    ''' </summary>
    Public Sub RefreshTC()
        If GlobalApp.User Is Nothing OrElse m_userRec Is Nothing Then Exit Sub
        EventsGrid.DataSource = GlobalApp.User.GetAdvisorTC(m_userRec.UserRef).Tables(0)
        OpenEvent.Enabled = EventsGrid.Rows.Count > 0
    End Sub

    ''' <summary>
    ''' The grid shows a copy, so the system data's row is found by its UID.
    ''' </summary>
    Private Function SelectedEvent() As crmDBA.UserData.AdvisorTCRow
        If EventsGrid.CurrentRow Is Nothing Then Return Nothing
        Dim drv As DataRowView = TryCast(EventsGrid.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Return Nothing
        ' The UID is passed through dbS before going into the filter expression. With no match,
        ' Nothing is returned and OpenTCItem asks the user to select an item.
        Dim rows() As DataRow = GlobalApp.User.db.AdvisorTC.Select("UID = " & crmDBA.DataAccess.dbS(crmDBA.DataAccess.dbnonull(drv("UID"))))
        If rows.Length = 0 Then Return Nothing
        Return CType(rows(0), crmDBA.UserData.AdvisorTCRow)
    End Function

    ''' <summary>
    ''' NewRecord true starts the date at today; false pre-fills the form from the selected row. An
    ''' Exit Sub inside the Using disposes the form and skips the refresh.
    ''' </summary>
    Private Sub OpenTCItem(ByVal NewRecord As Boolean)
        If m_userRec Is Nothing Then Exit Sub
        Dim rec As crmDBA.UserData.AdvisorTCRow = Nothing
        Using frm As New AdvisorTCDetail
            If NewRecord Then
                frm.EventDate.DateValue = Now.Date
            Else
                rec = SelectedEvent()
                If rec Is Nothing Then
                    GlobalFunctions.MsgBox("Please select an item", MsgBoxStyle.Information, "The Key", False)
                    Exit Sub
                End If
                frm.ETypeList.Text = crmDBA.DataAccess.dbnonull(rec("Event_Type"))
                ' A null date leaves the form's own default date in place.
                If Not IsDBNull(rec("Event_Date")) Then frm.EventDate.DateValue = rec.Event_Date
                frm.txtNotes.Text = crmDBA.DataAccess.dbnonull(rec("Notes"))
                frm.txtCPDhours.Text = crmDBA.DataAccess.dbnonull(rec("CPD_hours"))
            End If

            ' Cancel leaves the row and the table untouched.
            If frm.ShowDialog(Me.FindForm) <> DialogResult.OK Then Exit Sub

            If NewRecord Then
                ' A new row gets its UID, owner and creator before the form's values are written.
                rec = GlobalApp.User.db.AdvisorTC.NewAdvisorTCRow
                rec.UID = crmDBA.DataAccess.uniqueKey()
                rec.UserRef = m_userRec.UserRef
                rec.Created_Date = Now
                rec.Created_By = GlobalApp.CurrentUser.UserRef
            End If
            ' An existing row is changed in place, so the edit lands on the system data row found
            ' by SelectedEvent, not on the grid's copy.
            crmDBA.DataAccess.updateString(rec, "Event_Type", frm.ETypeList.Text)
            crmDBA.DataAccess.updateDate(rec, "Event_Date", frm.EventDate.DateString)
            crmDBA.DataAccess.updateString(rec, "Notes", frm.txtNotes.Text)
            crmDBA.DataAccess.updateNumeric(rec, "CPD_hours", frm.txtCPDhours.Text)
            ' The new row is added only after its fields are filled.
            If NewRecord Then GlobalApp.User.db.AdvisorTC.AddAdvisorTCRow(rec)
        End Using
        ' Nothing is saved here; the refresh only shows the change.
        RefreshTC()
    End Sub

    Private Sub NewEvent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewEvent.Click
        OpenTCItem(True)
    End Sub

    Private Sub OpenEvent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenEvent.Click
        OpenTCItem(False)
    End Sub

    Private Sub EventsGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles EventsGrid.CellDoubleClick
        ' RowIndex is -1 for the header row, which is ignored.
        If e.RowIndex >= 0 Then OpenTCItem(False)
    End Sub

    Private Sub TrainingAndCompetence_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RefreshTC()
    End Sub

End Class
