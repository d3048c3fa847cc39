' Edits one complaint row for the current client. The constructor finds the row once and keeps it
' in m_ComRec. The Load handler copies each column into its control, and the Closing handler
' writes the controls back into that same row, so the row is the state the two share. Change,
' Leave and CheckedChanged handlers keep the derived labels and the enabled panels in step with
' the dates and check boxes. Load calls the date handlers itself at its end, so the labels are
' right before any edit. The close button may also send an email notice when the row is new.
Imports crmDBA
Public Class ComplaintDetail
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The complaint row being edited. It is set once in the constructor and then read and written
    ''' by Load, Closing and CloseWin_Click. Those handlers use it directly, so they rely on the
    ''' lookup having found a row.
    ''' </summary>
    Private m_ComRec As ClientDataSet.ComplaintRow

    ''' <summary>
    ''' The lookup uses the client reference held in GlobalApp.ClientData, together with UID. The
    ''' clientRef argument does not take part in the lookup.
    ''' </summary>
    Public Sub New(ByVal clientRef As String, ByVal UID As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        m_ComRec = GlobalApp.ClientData.DB.Complaint.FindByClientRefUID(GlobalApp.ClientData.ClientRef, UID)

        ' A failed lookup is logged through GlobalFunctions.LogError, and construction still goes
        ' on with m_ComRec left as Nothing.
        If m_ComRec Is Nothing Then
            GlobalFunctions.LogError("Error loading Complaint Record", False, True)
        End If

    End Sub

    'REMEMBER all code to populate form from the m_ComRec record must be in here
    Private Sub ComplaintDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Serves as the running position in both user-list scans below, because those loops walk
        ' rows, not indices.
        Dim i As Integer
        ' For a read-only client, the whole form is passed to ScreenUtils.SetReadOnly, with
        ' CloseWin passed alongside it.
        If GlobalApp.ClientData.ClientReadOnly Then
            ScreenUtils.SetReadOnly(True, Me, CloseWin)
        End If
        ' The complainant name comes from the first row of the Client table, not from the
        ' complaint row.
        Me.Complaintant.Text = GlobalApp.ClientData.DB.Client.Item(0).Salutation
        ' Details is data bound rather than copied, so Closing has no matching write for it.
        Me.Detail.DataBindings.Add("Text", m_ComRec, "Details")
        ' Each nullable column is tested with its IsXxxNull method before it is read, because
        ' typed row getters throw on a DBNull value.
        If Not m_ComRec.IsRedress_PaidNull Then Me.txtRedress.Text = m_ComRec.Redress_Paid
        If Not m_ComRec.IsMade_DateNull Then Me.dteMade.DateValue = m_ComRec.Made_Date
        If Not m_ComRec.IsRedress_Paid_DateNull Then Me.dteRedress.DateValue = m_ComRec.Redress_Paid_Date
        If Not m_ComRec.IsOutComeNull Then Me.OutCome.SelectedItem = m_ComRec.OutCome
        If Not m_ComRec.IsWithdrawnNull Then Me.Withdrawn.Checked = m_ComRec.Withdrawn
        ' Status, and the three type columns below, are read without a null test, so Load expects
        ' them to hold values.
        Me.Status.SelectedItem = m_ComRec.Status
        If Not m_ComRec.IsClosed_DateNull Then Me.dteClosed.DateValue = m_ComRec.Closed_Date
        If Not m_ComRec.IsUpheld_DateNull Then Me.dteUpheld.DateValue = m_ComRec.Upheld_Date
        Me.cboCustType.Text = m_ComRec.Customer_Type
        Me.cboBusType.Text = m_ComRec.Business_Type
        Me.cboCompType.Text = m_ComRec.Complaint_Type

        'If 375 is set in the CDVersion in the registry then show the outcome
        If CInt(GlobalApp.User.UserSettings.GetCDversion) = crmDBA.SystemInfo.UserSettings.eCDversion.FenvaDor Then
            Me.OutCome.Visible = True
            Me.dteUpheld.Visible = False
            Me.DateOrOutCome.Text = "Outcome"
            Me.Deadline.Visible = True
        Else
            Me.OutCome.Visible = False
            Me.dteUpheld.Visible = True
            Me.Deadline.Visible = False
        End If

        ' Chr(13) + Chr(10) pairs give the CR LF line breaks the label needs for its bullet lines.
        Me.lblNotes.Text = "NOTES: For Customer Type Small business should include complaints from: " + Microsoft.VisualBasic.Chr(13) + Microsoft.VisualBasic.Chr(10) + _
        "• Small business customers (with an annual turnover of less than £1 million a year)" + Microsoft.VisualBasic.Chr(13) + Microsoft.VisualBasic.Chr(10) + _
        "• Charities (with an annual income of less than £1 million)" + Microsoft.VisualBasic.Chr(13) + Microsoft.VisualBasic.Chr(10) + _
        "• Trustees of a trust (with net assets of less than £1 million)."

        ' Setting SelectedIndex to -1 after binding clears the first row that binding selects. If
        ' either GetUsers call throws, the rest of the block is skipped and the combo is left
        ' unbound; Closing detects this through DataSource Is Nothing.
        Try 'populate compliance officers
            Me.ComplianceOfficer.DataSource = GlobalApp.User.GetUsers(False, False, True, False, False)
            Me.ComplianceOfficer.SelectedIndex = -1
            Me.ComplaintAgainst.DataSource = GlobalApp.User.GetUsers(True, False, False, False, False)
            Me.ComplaintAgainst.SelectedIndex = -1
        Catch e2 As Exception
            'ignore no compliance offices
        End Try

        ' This is a linear, case-sensitive match of the stored UserRef against each bound row. If
        ' the match is the third row, i is 2 when Exit For runs. With no match, the index stays at
        ' -1.
        If Not m_ComRec.IsComplianceOfficer_UserRefNull Then
            i = 0
            For Each rUser As UserData.UsersRow In Me.ComplianceOfficer.Items
                If String.Compare(rUser.UserRef, m_ComRec.ComplianceOfficer_UserRef) = 0 Then
                    Me.ComplianceOfficer.SelectedIndex = i
                    Exit For
                End If
                i = i + 1
            Next
        End If

        ' Complaint-against holds either a user reference or free text. When a user reference is
        ' present it wins; otherwise any free text is shown as the combo's text.
        If Not m_ComRec.IsComplaintAgainst_UserRefNull Then
            i = 0
            For Each rUser As UserData.UsersRow In Me.ComplaintAgainst.Items
                If String.Compare(rUser.UserRef, m_ComRec.ComplaintAgainst_UserRef) = 0 Then
                    Me.ComplaintAgainst.SelectedIndex = i
                    Exit For
                End If
                i = i + 1
            Next
        ElseIf Not m_ComRec.IsComplaintAgainstNull Then
            ComplaintAgainst.Text = m_ComRec.ComplaintAgainst
        End If

        ' The FOS fields are loaded only when the referral flag is True. UpheldByFOS uses index 0
        ' for upheld, 1 for not upheld and 2 for unknown, which mirrors the Select Case in
        ' Closing.
        If Not m_ComRec.IsFOSReferralNull AndAlso m_ComRec.FOSReferral Then
            Me.ReferredToFOS.Checked = True
            ' The referral date goes through Text rather than DateValue, matching the Text that
            ' Closing passes to updateDate.
            If Not m_ComRec.IsRefer_FOS_DateNull Then Me.dteFOS.Text = m_ComRec.Refer_FOS_Date
            If Not m_ComRec.IsFOSDecisionDateNull Then Me.FOSDecisionDate.DateValue = m_ComRec.FOSDecisionDate
            If Not m_ComRec.IsFOSUpheldNull Then
                Me.UpheldByFOS.SelectedIndex = IIf(m_ComRec.FOSUpheld, 0, 1)
            Else
                Me.UpheldByFOS.SelectedIndex = 2
            End If
            If Not m_ComRec.IsFOSFeeNull Then Me.FOSFee.Text = m_ComRec.FOSFee.ToString
            If Not m_ComRec.IsFOSAmountPayOutNull Then Me.FOSAmountPayOut.Text = m_ComRec.FOSAmountPayOut.ToString
        Else
            Me.UpheldByFOS.SelectedIndex = -1
        End If


        ' The third-party fields load only when that referral flag is True. Otherwise the referral
        ' type selection is cleared.
        If Not m_ComRec.IsThirdPartyReferralNull AndAlso m_ComRec.ThirdPartyReferral Then
            Me.ReferredToThirdParty.Checked = True
            Me.ThirdPartyName.Text = m_ComRec.ThirdPartyName
            If Not m_ComRec.IsThirdPartyReferralDateNull Then Me.DateOfThirdPartyReferral.DateValue = m_ComRec.ThirdPartyReferralDate
            Me.ThirdPartyReferralType.SelectedItem = m_ComRec.ThirdPartyPartialOrFullReferral
            If Not m_ComRec.IsThirdPartyCompliantantNotifiedDateNull Then Me.DateComplaintantNotifiedOfThirdPartyReferral.DateValue = m_ComRec.ThirdPartyCompliantantNotifiedDate
        Else
            Me.ThirdPartyReferralType.SelectedIndex = -1
        End If

        ' The PII dates are shown only when PIINotified is True. Setting Checked here also enables
        ' the PII panel through its CheckedChanged handler.
        If Not m_ComRec.IsPIINotifiedNull AndAlso m_ComRec.PIINotified Then
            Me.PIINotified.Checked = True
            If Not m_ComRec.IsPIINotifiedDateNull Then Me.DatePIINotified.DateValue = m_ComRec.PIINotifiedDate
            If Not m_ComRec.IsPIIApprovedDateNull Then Me.DateApprovedByPII.DateValue = m_ComRec.PIIApprovedDate
        End If

        If Not m_ComRec.IsDateOfSaleNull Then Me.DateOfSale.DateValue = m_ComRec.DateOfSale

        ' If the stored value matches no list item, assigning SelectedItem leaves no selection.
        Me.CASStatus.SelectedItem = m_ComRec.CASStatusAtSale

        Me.Supervisor.Text = m_ComRec.Supervisor

        If Not m_ComRec.IsPaymentOfferedToClientNull Then Me.PaymentOfferedToClient.Checked = m_ComRec.PaymentOfferedToClient

        If Not m_ComRec.IsPaymentSentNull Then Me.PaymentSent.Checked = m_ComRec.PaymentSent

        If Not m_ComRec.IsReason_ManagingNull Then Me.ReasonManaging.Checked = m_ComRec.Reason_Managing

        If Not m_ComRec.IsReason_CallsNull Then Me.ReasonCalls.Checked = m_ComRec.Reason_Calls

        If Not m_ComRec.IsReason_LenderNull Then Me.ReasonLender.Checked = m_ComRec.Reason_Lender

        If Not m_ComRec.IsReason_ProductNull Then Me.ReasonProduct.Checked = m_ComRec.Reason_Product

        If Not m_ComRec.IsReason_UpdatesNull Then Me.ReasonUpdates.Checked = m_ComRec.Reason_Updates

        If Not m_ComRec.IsReason_MisleadNull Then Me.ReasonMislead.Checked = m_ComRec.Reason_Mislead

        If Not m_ComRec.IsReason_DocumentationNull Then Me.ReasonDocumentation.Checked = m_ComRec.Reason_Documentation

        If Not m_ComRec.IsReason_DelayedNull Then Me.ReasonDelayed.Checked = m_ComRec.Reason_Delayed

        If Not m_ComRec.IsReason_LostDocumentsNull Then Me.ReasonLostDocuments.Checked = m_ComRec.Reason_LostDocuments

        If Not m_ComRec.IsReason_BehaviourNull Then Me.ReasonBehaviour.Checked = m_ComRec.Reason_Behaviour

        If Not m_ComRec.IsReason_NoClearReasonNull Then Me.ReasonNoClearReason.Checked = m_ComRec.Reason_NoClearReason
        ' DateLetterSent is a string column. It is converted with CDate here and CStr in Closing,
        ' so the round trip follows the current culture's date format.
        If Not m_ComRec.IsDateLetterSentNull Then Me.DateLetterSent.DateValue = CDate(m_ComRec.DateLetterSent)
        If Not m_ComRec.IsDateFinalResponseSentNull Then Me.DateFinalResponseSent.DateValue = m_ComRec.DateFinalResponseSent

        ' These calls recompute the resolution text, the deadline text and the reasons panel from
        ' the dates that were just loaded.
        dteClosed_Changed(dteClosed)
        dteMade_Changed(dteMade)
        dteUpheld_Changed(dteUpheld)
    End Sub


    'REMEMBER all code to save changes in the form to the m_ComRec record must be in here
    Private Sub ComplaintDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' A missing made date defaults to now, so Made_Date is always written with a value.
        If Not Me.dteMade.HasValue Then Me.dteMade.DateValue = Date.Now
        m_ComRec.Status = Me.Status.Text

        DataAccess.updateDate(m_ComRec, "Made_Date", Me.dteMade.Text)
        DataAccess.updateDate(m_ComRec, "Closed_Date", Me.dteClosed.Text)
        DataAccess.updateDate(m_ComRec, "Upheld_Date", Me.dteUpheld.Text)
        DataAccess.updateDate(m_ComRec, "Redress_Paid_Date", Me.dteRedress.Text)

        DataAccess.updateString(m_ComRec, "Customer_Type", Me.cboCustType.Text)
        DataAccess.updateString(m_ComRec, "Business_Type", Me.cboBusType.Text)
        DataAccess.updateString(m_ComRec, "Complaint_Type", Me.cboCompType.Text)

        ' Non-numeric text leaves the stored redress amount unchanged instead of clearing it.
        If IsNumeric(Me.txtRedress.Text) Then DataAccess.updateString(m_ComRec, "Redress_Paid", Me.txtRedress.Text)
        ' Each referral block writes its flag first. When the flag is unchecked, every dependent
        ' column is set to null, so details from an earlier referral are dropped.
        m_ComRec.FOSReferral = Me.ReferredToFOS.Checked
        If Me.ReferredToFOS.Checked Then
            DataAccess.updateDate(m_ComRec, "Refer_FOS_Date", Me.dteFOS.Text)
            ' The decision date is written only when present, so clearing the picker keeps the
            ' earlier stored value.
            If Me.FOSDecisionDate.HasValue Then m_ComRec.FOSDecisionDate = Me.FOSDecisionDate.DateValue
            Select Case Me.UpheldByFOS.SelectedIndex
                Case 0
                    m_ComRec.FOSUpheld = True
                Case 1
                    m_ComRec.FOSUpheld = False
                Case Else
                    m_ComRec.SetFOSUpheldNull()
            End Select
            ' Any parse failure, such as empty text, turns the fee into null.
            Try
                m_ComRec.FOSFee = Double.Parse(Me.FOSFee.Text)
            Catch ex As Exception
                m_ComRec.SetFOSFeeNull()
            End Try
            ' Only FormatException is caught here. Empty or non-numeric text nulls the payout,
            ' while other parse errors propagate out of Closing.
            Try
                m_ComRec.FOSAmountPayOut = Double.Parse(Me.FOSAmountPayOut.Text)
            Catch ex2 As FormatException
                m_ComRec.SetFOSAmountPayOutNull()
            End Try
        Else
            m_ComRec.SetRefer_FOS_DateNull()
            m_ComRec.SetFOSDecisionDateNull()
            m_ComRec.SetFOSUpheldNull()
            m_ComRec.SetFOSFeeNull()
            m_ComRec.SetFOSAmountPayOutNull()
        End If
        m_ComRec.ThirdPartyReferral = Me.ReferredToThirdParty.Checked
        If Me.ReferredToThirdParty.Checked Then
            m_ComRec.ThirdPartyName = Me.ThirdPartyName.Text
            If Me.DateOfThirdPartyReferral.HasValue Then m_ComRec.ThirdPartyReferralDate = Me.DateOfThirdPartyReferral.DateValue
            ' SelectedItem is Nothing when nothing is chosen.
            m_ComRec.ThirdPartyPartialOrFullReferral = Me.ThirdPartyReferralType.SelectedItem
            If Me.DateComplaintantNotifiedOfThirdPartyReferral.HasValue Then m_ComRec.ThirdPartyCompliantantNotifiedDate = Me.DateComplaintantNotifiedOfThirdPartyReferral.DateValue
        Else
            ' The flag set just above is overwritten, so an unchecked third-party referral is
            ' stored as null rather than False.
            m_ComRec.SetThirdPartyReferralNull()
            m_ComRec.SetThirdPartyNameNull()
            m_ComRec.SetThirdPartyReferralDateNull()
            m_ComRec.SetThirdPartyPartialOrFullReferralNull()
            m_ComRec.SetThirdPartyCompliantantNotifiedDateNull()
        End If
        m_ComRec.PIINotified = Me.PIINotified.Checked
        If Me.PIINotified.Checked Then
            If Me.DatePIINotified.HasValue Then m_ComRec.PIINotifiedDate = Me.DatePIINotified.DateValue
            If Me.DateApprovedByPII.HasValue Then m_ComRec.PIIApprovedDate = Me.DateApprovedByPII.DateValue
        Else
            m_ComRec.SetPIINotifiedDateNull()
            m_ComRec.SetPIIApprovedDateNull()
        End If

        ' There are three cases. If the list did not load, no text was typed and a user is stored,
        ' nothing changes. If there is no selection, the text becomes the free-text name and the
        ' user reference is cleared. If a list row is selected, its UserRef is stored and the free
        ' text is cleared.
        If Me.ComplaintAgainst.DataSource Is Nothing AndAlso Me.ComplaintAgainst.Text.Length = 0 AndAlso Not m_ComRec.IsComplaintAgainst_UserRefNull Then
            ' The user list did not load and no name was typed, so the stored user is left as it is.
        ElseIf Me.ComplaintAgainst.SelectedIndex = -1 Then
            m_ComRec.ComplaintAgainst = Me.ComplaintAgainst.Text
            m_ComRec.SetComplaintAgainst_UserRefNull()
        Else
            m_ComRec.ComplaintAgainst_UserRef = CType(Me.ComplaintAgainst.SelectedItem, UserData.UsersRow).UserRef
            m_ComRec.SetComplaintAgainstNull()
        End If
        If Me.DateOfSale.HasValue Then m_ComRec.DateOfSale = Me.DateOfSale.DateValue
        m_ComRec.CASStatusAtSale = Me.CASStatus.SelectedItem
        ' The compliance officer is written only when one is selected, so clearing the combo never
        ' nulls the stored reference.
        If Me.ComplianceOfficer.SelectedIndex <> -1 Then m_ComRec.ComplianceOfficer_UserRef = CType(Me.ComplianceOfficer.SelectedItem, UserData.UsersRow).UserRef
        m_ComRec.Supervisor = Me.Supervisor.Text
        m_ComRec.PaymentOfferedToClient = Me.PaymentOfferedToClient.Checked
        m_ComRec.PaymentSent = Me.PaymentSent.Checked
        m_ComRec.Reason_Managing = Me.ReasonManaging.Checked
        m_ComRec.Reason_Calls = Me.ReasonCalls.Checked
        m_ComRec.Reason_Lender = Me.ReasonLender.Checked
        m_ComRec.Reason_Product = Me.ReasonProduct.Checked
        m_ComRec.Reason_Updates = Me.ReasonUpdates.Checked
        m_ComRec.Reason_Mislead = Me.ReasonMislead.Checked
        m_ComRec.Reason_Documentation = Me.ReasonDocumentation.Checked
        m_ComRec.Reason_Delayed = Me.ReasonDelayed.Checked
        m_ComRec.Reason_LostDocuments = Me.ReasonLostDocuments.Checked
        m_ComRec.Reason_Behaviour = Me.ReasonBehaviour.Checked
        m_ComRec.Reason_NoClearReason = Me.ReasonNoClearReason.Checked
        ' Outcome text is saved whether or not the Outcome combo is visible.
        m_ComRec.OutCome = Me.OutCome.Text
        m_ComRec.Withdrawn = Withdrawn.Checked
        If Me.DateLetterSent.HasValue Then m_ComRec.DateLetterSent = CStr(Me.DateLetterSent.DateValue)
        If Me.DateFinalResponseSent.HasValue Then m_ComRec.DateFinalResponseSent = Me.DateFinalResponseSent.DateValue

    End Sub

    ''' <summary>
    ''' A notice is sent only when a ComplaintEmail setting exists and the row's state is Added. The
    ''' body holds the salutation, the detail text and a trailer.
    ''' </summary>
    Private Sub CloseWin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseWin.Click
        If GlobalApp.User.GetValue("ComplaintEmail", "") <> "" Then
            If m_ComRec.RowState = DataRowState.Added Then
                Dim _Body As String = "New Complaint Created, " + GlobalApp.ClientData.DB.Client.Item(0).Salutation
                _Body = _Body + vbNewLine + Me.Detail.Text
                _Body = _Body + vbNewLine + vbNewLine + vbNewLine + "Notification sent by ""the key"""
                Dim rc As String
                Dim MI As New sollaVik.MI
                ' The proxy settings are applied to the service object before SendEmail is called.
                crmDBA.Proxy.SetWebService(MI)
                Try
                    rc = MI.SendEmail("YOUR_SERVICE_KEY", GlobalApp.User.GetValue("ComplaintEmail", ""), "New complaint notification", _Body)
                    ' Any reply other than "Success" is shown with the returned text. A thrown
                    ' exception is shown without detail. Neither case is rethrown, so the close
                    ' goes on.
                    If rc <> "Success" Then
                        GlobalFunctions.MsgBox("Error sending notification to " + GlobalApp.User.GetValue("ComplaintEmail", "") + ", " + rc, MsgBoxStyle.Information, "The Key", False)
                    End If
                Catch ex As Exception
                    GlobalFunctions.MsgBox("Error sending notification to " + GlobalApp.User.GetValue("ComplaintEmail", ""), MsgBoxStyle.Information, "The Key", False)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Choosing "Closed" stamps today as the closed date, replacing any earlier value. Both derived
    ''' displays are then refreshed.
    ''' </summary>
    Private Sub Status_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Status.SelectedIndexChanged
        If Not Me.dteMade.HasValue Then Me.dteMade.DateValue = Date.Now
        If Me.Status.Text = "Closed" Then
            Me.dteClosed.DateValue = Now.Date
        End If
        dteClosed_Changed(dteClosed)
        dteUpheld_Changed(dteUpheld)
    End Sub

    Private Sub dteUpheld_Changed(ByVal sender As Object) Handles dteUpheld.Changed
        ' The reasons panel is usable only while an upheld date is set.
        ReasonsForBeingUpheld.Enabled = dteUpheld.HasValue
    End Sub

    ''' <summary>
    ''' Whole days from made to closed, with partial days truncated. For example, 27 days gives
    ''' "Under 4 weeks", 28 through 56 gives "Between 4 and 8 weeks", and 57 gives "Over 8 weeks". A
    ''' closed date earlier than the made date gives a negative count, which falls in the first
    ''' band. The Else branch leaves DaysTakenToResolve as it was.
    ''' </summary>
    Private Sub dteClosed_Changed(ByVal sender As Object) Handles dteClosed.Changed
        If dteMade.HasValue AndAlso dteClosed.HasValue Then
            Dim tspan As System.TimeSpan = dteClosed.DateValue.Subtract(dteMade.DateValue)
            Dim _Days As Integer = tspan.Days
            DaysTakenToResolve.Text = _Days.ToString
            Select Case _Days
                Case Is < 28
                    WeeksTakenToResolve.Text = "Under 4 weeks to resolve"
                Case 28 To 56
                    WeeksTakenToResolve.Text = "Between 4 and 8 weeks to resolve"
                Case Is > 56
                    WeeksTakenToResolve.Text = "Over 8 weeks to resolve"
            End Select
        Else
            WeeksTakenToResolve.Text = "This complaint has not yet been closed"
        End If
    End Sub

    ''' <summary>
    ''' Leaving the picker re-runs the resolution calculation as well as the Changed event.
    ''' </summary>
    Private Sub dteClosed_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dteClosed.Leave
        dteClosed_Changed(dteClosed)
    End Sub

    Private Sub dteUpheld_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dteUpheld.Leave
        dteUpheld_Changed(dteUpheld)
    End Sub

    Private Sub ReferredToFOS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReferredToFOS.CheckedChanged
        ' Enables the FOS panel only while the referral is ticked. Setting Checked in Load also
        ' raises this handler.
        FOS.Enabled = ReferredToFOS.Checked
    End Sub

    Private Sub ReferredToThirdParty_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReferredToThirdParty.CheckedChanged
        ThirdParty.Enabled = ReferredToThirdParty.Checked
    End Sub

    Private Sub PIINotified_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PIINotified.CheckedChanged
        PII.Enabled = PIINotified.Checked
    End Sub

    ''' <summary>
    ''' Days are measured from the made date to the closed date, or to now while the complaint is
    ''' open, using the same 28 and 56 day bands. For example, a complaint made 60 days ago and
    ''' still open has exceeded the deadline. A change to the closed date alone does not call this
    ''' handler.
    ''' </summary>
    Private Sub dteMade_Changed(ByVal sender As Object) Handles dteMade.Changed
        Dim _DateToSubstract As Date
        If dteClosed.HasValue Then
            _DateToSubstract = dteClosed.DateValue
        Else
            _DateToSubstract = Date.Now
        End If
        If dteMade.HasValue Then
            Dim tspan As System.TimeSpan = _DateToSubstract.Subtract(dteMade.DateValue)
            Dim _Days As Integer = tspan.Days
            Select Case _Days
                Case Is < 28
                    Deadline.Text = "Complaint is within 4 week deadline"
                Case 28 To 56
                    Deadline.Text = "Complaint is within 8 week deadline"
                Case Is > 56
                    Deadline.Text = "Complaint has exceeded 8 week deadline"
            End Select
        Else
            Deadline.Text = Nothing
        End If
    End Sub

    Private Sub OutCome_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutCome.SelectedIndexChanged
        ' Picking "Upheld" stamps today as the upheld date, and any other choice clears it. The
        ' reasons panel is then updated to match.
        If Me.OutCome.SelectedItem = "Upheld" Then
            Me.dteUpheld.DateValue = Date.Now
        Else
            Me.dteUpheld.Clear()
        End If
        dteUpheld_Changed(dteUpheld)
    End Sub

    ''' <summary>
    ''' Text typed in Outcome, rather than picked from the list, clears the upheld date.
    ''' </summary>
    Private Sub OutCome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutCome.TextChanged
        ' A pick from the list leaves SelectedIndex at zero or above, so only free typing reaches
        ' this branch.
        If Me.OutCome.SelectedIndex = -1 Then
            Me.dteUpheld.Clear()
            dteUpheld_Changed(dteUpheld)
        End If
    End Sub
End Class
