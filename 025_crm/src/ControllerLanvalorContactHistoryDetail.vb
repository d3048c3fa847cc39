' Edits one contact history row together with a Lanvalor row keyed by the same client ref and UID,
' showing them in two views and driving Save through an edit strip. LoadData must run first. It
' binds both rows and copies meeting outcome, date and time from the contact view into the outcome
' view, and only then turns on mirroring. After that, each outcome edit is copied back to the
' contact view, and every edit in either view recomputes whether Save is enabled. Save adds any
' still-detached row to its table, and Cancel rolls back changed rows.
Imports crmDBA.ClientDataSet


''' <summary>
''' Ties together the contact history view, the meeting outcome view and the edit strip for one
''' contact history entry and its matching Lanvalor row.
''' </summary>
Public Class ControllerLanvalorContactHistoryDetail

#Region " Private Declarations "
    Private WithEvents m_ViewLanvalorContactHistoryDetail As ViewLanvalorContactHistoryDetail = Nothing
    Private WithEvents m_ViewLanvalorMeetingOutcomeDetail As ViewLanvalorMeetingOutcomeDetail = Nothing
    Private WithEvents m_ViewEditStrip As IViewEditStrip = Nothing
    Private m_ContactHistoryRow As ContactHistoryRow = Nothing
    Private m_LanvalorContactHistoryRow As LanvalorContactHistoryRow = Nothing
    ''' <summary>
    ''' Stays False while LoadData fills the outcome view, so edit events raised during loading are
    ''' not mirrored back into the contact view.
    ''' </summary>
    Private mReflectMeetingOutcomeChanges As Boolean = False
#End Region

    Private Sub New()
    End Sub

#Region " Public Methods "

    Public Sub New(ByVal ViewLanvalorContactHistoryDetail As ViewLanvalorContactHistoryDetail, ByVal ViewLanvalorMeetingOutcomeDetail As ViewLanvalorMeetingOutcomeDetail, ByVal ViewEditStrip As IViewEditStrip)
        m_ViewLanvalorContactHistoryDetail = ViewLanvalorContactHistoryDetail
        m_ViewLanvalorMeetingOutcomeDetail = ViewLanvalorMeetingOutcomeDetail
        m_ViewEditStrip = ViewEditStrip
    End Sub

    Public Sub LoadData(ByVal Data As ContactHistoryRow)
        m_ContactHistoryRow = Data
        m_ViewLanvalorContactHistoryDetail.Data = m_ContactHistoryRow
        m_ViewLanvalorContactHistoryDetail.EditMode = True

        ' The Lanvalor row is found by client ref and UID. When none exists, a new detached row is
        ' built and is only added to its table on Save.
        m_LanvalorContactHistoryRow = GlobalApp.ClientData.DB.LanvalorContactHistory.FindByClientRefUID(m_ContactHistoryRow.ClientRef, m_ContactHistoryRow.UID)
        If m_LanvalorContactHistoryRow Is Nothing Then
            m_LanvalorContactHistoryRow = GlobalApp.ClientData.DB.LanvalorContactHistory.NewLanvalorContactHistoryRow
            m_LanvalorContactHistoryRow.ClientRef = m_ContactHistoryRow.ClientRef
            m_LanvalorContactHistoryRow.UID = m_ContactHistoryRow.UID
            ' A new Lanvalor row takes its loan amount from the client's mortgage fact find, or
            ' null when the fact find has none.
            With GlobalApp.ClientData.MortgageFactFindRow
                If Not .IsLoan_AmountNull Then
                    m_LanvalorContactHistoryRow.LoanAmount = .Loan_Amount
                Else
                    m_LanvalorContactHistoryRow.SetLoanAmountNull()
                End If
            End With
        End If

        With m_ViewLanvalorMeetingOutcomeDetail
            .Data = m_LanvalorContactHistoryRow
            .EditMode = True
            .MeetingOutcome = m_ViewLanvalorContactHistoryDetail.MeetingOutome
            .NextMeetingDateString = m_ViewLanvalorContactHistoryDetail.NextMeetingDateString
            .NextMeetingTimeString = m_ViewLanvalorContactHistoryDetail.NextMeetingTimeString
        End With
        m_ViewEditStrip.EditMode = True
        ' Sets the initial Save state from both views' validity.
        ViewsHaveEditActivity()
        mReflectMeetingOutcomeChanges = True
    End Sub

#End Region

#Region " Private Methods "

    Private Sub m_ViewLanvalorContactHistoryDetail_OnContactTypeChanged(ByVal ContactType As String) Handles m_ViewLanvalorContactHistoryDetail.OnContactTypeChanged
        ' The outcome view is required only while the contact type is a meeting.
        m_ViewLanvalorMeetingOutcomeDetail.Required = m_ViewLanvalorContactHistoryDetail.ContactTypeIsMeeting
    End Sub

    Private Sub m_ViewLanvalorMeetingOutcomeDetail_EditActivity() Handles m_ViewLanvalorMeetingOutcomeDetail.EditActivity
        If mReflectMeetingOutcomeChanges Then
            m_ViewLanvalorContactHistoryDetail.MeetingOutome = m_ViewLanvalorMeetingOutcomeDetail.MeetingOutcome
            Select Case m_ViewLanvalorMeetingOutcomeDetail.MeetingOutcome
                Case ContactHistoryMeetingOutcome.FurtherMeeting
                    ' A further-meeting outcome with a blank or whitespace-only date clears the
                    ' contact view's meeting date rather than copying the blank; any other outcome
                    ' clears it too.
                    If m_ViewLanvalorMeetingOutcomeDetail.NextMeetingDateString.Trim = String.Empty Then
                        m_ViewLanvalorContactHistoryDetail.ClearMeetingDate()
                    Else
                        m_ViewLanvalorContactHistoryDetail.NextMeetingDateString = m_ViewLanvalorMeetingOutcomeDetail.NextMeetingDateString
                    End If
                Case Else
                    m_ViewLanvalorContactHistoryDetail.ClearMeetingDate()
            End Select

            ' The time is copied for every outcome, even when the date was just cleared.
            m_ViewLanvalorContactHistoryDetail.NextMeetingTimeString = m_ViewLanvalorMeetingOutcomeDetail.NextMeetingTimeString
        End If

        m_ViewEditStrip.SaveEnabled = ViewsDataIsValid()
    End Sub

    Private Sub ViewsHaveEditActivity() Handles m_ViewLanvalorContactHistoryDetail.EditActivity
        m_ViewEditStrip.SaveEnabled = ViewsDataIsValid()
    End Sub

    Private Function ViewsDataIsValid() As Boolean
        ' One invalid view is enough to keep Save disabled.
        If Not m_ViewLanvalorContactHistoryDetail.IsValid OrElse Not m_ViewLanvalorMeetingOutcomeDetail.IsValid Then
            Return False
        End If
        Return True
    End Function

#Region " Edit Strip "

    Private Sub m_ViewEditStrip_OnSaveClick() Handles m_ViewEditStrip.OnSaveClick
        If ViewsDataIsValid() Then
            ' The rows are read back from the views; rows already in a table are left there, since
            ' adding an attached row again would throw.
            m_ContactHistoryRow = m_ViewLanvalorContactHistoryDetail.Data
            m_LanvalorContactHistoryRow = m_ViewLanvalorMeetingOutcomeDetail.Data
            If m_ContactHistoryRow IsNot Nothing AndAlso m_ContactHistoryRow.RowState = DataRowState.Detached Then
                GlobalApp.ClientData.DB.ContactHistory.AddContactHistoryRow(m_ContactHistoryRow)
            End If
            If m_LanvalorContactHistoryRow IsNot Nothing AndAlso m_LanvalorContactHistoryRow.RowState = DataRowState.Detached Then
                GlobalApp.ClientData.DB.LanvalorContactHistory.AddLanvalorContactHistoryRow(m_LanvalorContactHistoryRow)
            End If
        End If
    End Sub

    Private Sub m_ViewEditStrip_OnCancelClick() Handles m_ViewEditStrip.OnCancelClick
        ' RejectChanges restores a modified row's original values. The contact row is rolled back
        ' only when Modified. The Lanvalor row is also rolled back when Added, which removes it
        ' from its table.
        If m_ContactHistoryRow IsNot Nothing AndAlso m_ContactHistoryRow.RowState = DataRowState.Modified Then m_ContactHistoryRow.RejectChanges()
        If (m_LanvalorContactHistoryRow IsNot Nothing AndAlso _
            m_LanvalorContactHistoryRow.RowState = DataRowState.Modified) Or _
             m_LanvalorContactHistoryRow.RowState = DataRowState.Added Then
            m_LanvalorContactHistoryRow.RejectChanges()
        End If
    End Sub

#End Region

#End Region

End Class
