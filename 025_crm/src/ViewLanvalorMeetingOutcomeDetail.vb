''' <summary>
''' A WinForms view for editing a Lanvalor contact-history row. It collects the meeting outcome,
''' loan amount, lender, SUNP type (aip/pam) and the next meeting date and time. Setting Required
''' enables the four outcome buttons and calls MeetingOutcome_HandleChange. That routine works out
''' which dependent groups are enabled from the chosen outcome and refreshes each field's
''' error-provider message. Every control change handler revalidates its own field and raises
''' EditActivity, and IsValid combines all six field checks. Only the loan amount, lender and SUNP
''' type are read from and written to the bound row; the outcome and next meeting are exposed
''' through separate properties.
''' </summary>
Public Class ViewLanvalorMeetingOutcomeDetail
    Implements IViewDetailEdit(Of crmDBA.ClientDataSet.LanvalorContactHistoryRow)

    Public Event EditActivity() Implements crm.IViewDetailEdit(Of crmDBA.ClientDataSet.LanvalorContactHistoryRow).EditActivity
    ''' <summary>
    ''' The bound row. When it is Nothing, the Data getter writes nothing back and returns Nothing.
    ''' </summary>
    Private mLanvalorDataRow As crmDBA.ClientDataSet.LanvalorContactHistoryRow = Nothing

    ''' <summary>
    ''' Every dependent requirement (SUNP type, sign-up details, next meeting) is ANDed with this
    ''' flag, so while it is False none of them is required and a None outcome is accepted.
    ''' </summary>
    Dim mRequired As Boolean = False
    Public WriteOnly Property Required() As Boolean
        Set(ByVal value As Boolean)
            mRequired = value
            'meeting outcome
            gbxMeetingOutcome.ForeColor = IIf(mRequired, SystemColors.Highlight, SystemColors.GrayText)
            rbSignUp.Enabled = mRequired
            rbSignUp.ForeColor = IIf(mRequired, SystemColors.ControlText, SystemColors.GrayText)
            rbSUNPApplied.Enabled = mRequired
            ' The other three outcome buttons copy rbSignUp's colour so that all four always
            ' match.
            rbSUNPApplied.ForeColor = rbSignUp.ForeColor
            rbFurtherMeeting.Enabled = mRequired
            rbFurtherMeeting.ForeColor = rbSignUp.ForeColor
            rbNoOutcome.Enabled = mRequired
            rbNoOutcome.ForeColor = rbSignUp.ForeColor
            ' Called directly with Nothing arguments so that dependent controls and error messages
            ' are recomputed even when no checked state changed; this also raises EditActivity.
            MeetingOutcome_Changed(Nothing, Nothing)
        End Set
    End Property
    Public Property Data() As crmDBA.ClientDataSet.LanvalorContactHistoryRow Implements crm.IViewDetailEdit(Of crmDBA.ClientDataSet.LanvalorContactHistoryRow).Data
        Get
            ' In designer mode, or with no row bound, the getter skips the write-back and returns
            ' the row unchanged.
            If System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Runtime AndAlso Not mLanvalorDataRow Is Nothing Then
                With mLanvalorDataRow
                    ' An empty numeric box is stored as a null LoanAmount column rather than zero.
                    If Me.numLoanAmount.HasValue Then
                        .LoanAmount = Me.numLoanAmount.ValueAsDouble
                    Else
                        .SetLoanAmountNull()
                    End If
                    ' A disabled lender box is stored as an empty string, so text left in it after
                    ' the outcome changes is discarded.
                    .Lender = IIf(Lender.Enabled, Lender.Value, "")
                    ' Select Case True takes the first matching case. A checked but disabled radio
                    ' button counts as no selection, so a stale AIP choice under a non-AppliedFor
                    ' outcome is saved as "".
                    Select Case True
                        Case rbAIP.Enabled And rbAIP.Checked
                            .SUNPtype = "aip"
                        Case rbPAM.Enabled And rbPAM.Checked
                            .SUNPtype = "pam"
                        Case Else
                            .SUNPtype = ""
                    End Select
                End With
            End If
            Return mLanvalorDataRow
        End Get
        Set(ByVal value As crmDBA.ClientDataSet.LanvalorContactHistoryRow)
            ' In designer mode the assigned row is ignored entirely and the field is not set.
            If System.ComponentModel.LicenseManager.UsageMode <> System.ComponentModel.LicenseUsageMode.Runtime Then Exit Property
            mLanvalorDataRow = value

            If Not mLanvalorDataRow Is Nothing Then
                With mLanvalorDataRow
                    If Not .IsLoanAmountNull Then
                        numLoanAmount.Value = .LoanAmount
                    Else
                        numLoanAmount.Value = Nothing
                    End If
                    If Not .IsLenderNull Then
                        Lender.Value = .Lender
                    Else
                        Lender.Value = ""
                    End If

                    ' Both buttons are cleared first. A stored value is trimmed and lower-cased,
                    ' so " AIP " checks rbAIP, while any other text leaves neither checked.
                    rbAIP.Checked = False
                    rbPAM.Checked = False
                    If Not .IsSUNPtypeNull Then
                        Select Case .SUNPtype.Trim.ToLower
                            Case "aip"
                                rbAIP.Checked = True
                            Case "pam"
                                rbPAM.Checked = True
                        End Select
                    End If
                End With
            Else
                'otherwise set everything to default
                numLoanAmount.Value = Nothing
                Lender.Value = ""
                rbAIP.Checked = False
                rbPAM.Checked = False
                ' Only this branch resets the outcome and next-meeting controls. A non-null row
                ' leaves them as they were, so callers set them through MeetingOutcome and the
                ' NextMeeting string properties.
                MeetingOutcome = ContactHistoryMeetingOutcome.None
                dtlNextMeeting.DateString = ""
                tmlNextMeeting.TimeString = ""
            End If
        End Set
    End Property
    ''' <summary>
    ''' Always reports edit mode; the setter ignores its value.
    ''' </summary>
    Public Property EditMode() As Boolean Implements crm.IViewDetailEdit(Of crmDBA.ClientDataSet.LanvalorContactHistoryRow).EditMode
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property
    Public ReadOnly Property IsValid() As Boolean Implements crm.IViewDetailEdit(Of crmDBA.ClientDataSet.LanvalorContactHistoryRow).IsValid
        Get
            ' The non-short-circuit And evaluates every check, although each one only reads
            ' control state.
            Return MeetingOutcome_IsValid() And LoanAmount_IsValid() And Lender_IsValid() And SUNPType_IsValid() _
            And NextMeetingDate_IsValid() And NextMeetingTime_IsValid()
        End Get
    End Property

    Public Property MeetingOutcome() As ContactHistoryMeetingOutcome
        Get
            ' The first checked button wins, and None is returned when no button is checked.
            Select Case True
                Case rbSignUp.Checked
                    Return ContactHistoryMeetingOutcome.SignUp
                Case rbSUNPApplied.Checked
                    Return ContactHistoryMeetingOutcome.AppliedFor
                Case rbFurtherMeeting.Checked
                    Return ContactHistoryMeetingOutcome.FurtherMeeting
                Case rbNoOutcome.Checked
                    Return ContactHistoryMeetingOutcome.NoOutcome
                Case Else
                    Return ContactHistoryMeetingOutcome.None
            End Select
        End Get
        Set(ByVal value As ContactHistoryMeetingOutcome)
            Dim oldValue As ContactHistoryMeetingOutcome

            ' The old value is captured so the dependent refresh below runs only when the outcome
            ' really changed. Setting Checked also triggers MeetingOutcome_Changed through the
            ' CheckedChanged handlers, and an enum value outside these cases changes nothing.
            oldValue = MeetingOutcome
            Select Case value
                Case ContactHistoryMeetingOutcome.SignUp
                    rbSignUp.Checked = True
                Case ContactHistoryMeetingOutcome.AppliedFor
                    rbSUNPApplied.Checked = True
                Case ContactHistoryMeetingOutcome.FurtherMeeting
                    rbFurtherMeeting.Checked = True
                Case ContactHistoryMeetingOutcome.NoOutcome
                    rbNoOutcome.Checked = True
                Case ContactHistoryMeetingOutcome.None
                    rbSignUp.Checked = False
                    rbSUNPApplied.Checked = False
                    rbFurtherMeeting.Checked = False
                    rbNoOutcome.Checked = False
            End Select
            If MeetingOutcome <> oldValue Then
                MeetingOutcome_Changed(Nothing, Nothing)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A user switching buttons fires CheckedChanged on both the old and the new button, so this
    ''' runs and raises EditActivity twice for each switch.
    ''' </summary>
    Private Sub MeetingOutcome_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSignUp.CheckedChanged, rbSUNPApplied.CheckedChanged, rbFurtherMeeting.CheckedChanged, rbNoOutcome.CheckedChanged
        MeetingOutcome_HandleChange()
        RaiseEvent EditActivity()
    End Sub
    Protected Function MeetingOutcome_IsValid() As Boolean
        ' An outcome is compulsory only when Required is set.
        If mRequired AndAlso MeetingOutcome = ContactHistoryMeetingOutcome.None Then
            Return False
        End If
        Return True
    End Function
    Protected Sub MeetingOutcome_HandleChange()
        'error provider
        If MeetingOutcome_IsValid() Then
            ' The error for the whole outcome group is anchored on rbSignUp.
            ep.SetError(rbSignUp, "")
        Else
            ep.SetError(rbSignUp, "You must choose a meeting outcome")
        End If

        'update other controls
        'SUNP type
        gbxSUNP.ForeColor = IIf(SUNPTypeRequired, SystemColors.Highlight, SystemColors.GrayText)
        ' The SUNP type choice and the Head Start link are enabled only when Required is set and
        ' the outcome is AppliedFor.
        rbAIP.Enabled = SUNPTypeRequired
        rbAIP.ForeColor = IIf(SUNPTypeRequired, SystemColors.ControlText, SystemColors.GrayText)
        rbPAM.Enabled = SUNPTypeRequired
        rbPAM.ForeColor = rbAIP.ForeColor
        lnkHeadStartCard.Enabled = SUNPTypeRequired
        ' Revalidates now that the AIP button's enabled state, which SUNPType_IsValid depends on,
        ' may have changed.
        SUNPType_HandleChange()
        'sign up sunp details
        gbxSignUpSUNP.ForeColor = IIf(SignUpSUNPRequired Or SUNPTypeRequired, SystemColors.Highlight, SystemColors.GrayText)
        ' The loan amount and lender fields are needed for both SignUp and AppliedFor outcomes.
        lblLoanAmount.ForeColor = IIf(SignUpSUNPRequired Or SUNPTypeRequired, SystemColors.ControlText, SystemColors.GrayText)
        numLoanAmount.Enabled = SignUpSUNPRequired Or SUNPTypeRequired
        lblLender.ForeColor = lblLoanAmount.ForeColor
        ' Lender copies numLoanAmount's enabled state before Lender_HandleChange runs. That call
        ' may then disable the loan amount again for a "Protection Only" lender, without affecting
        ' Lender itself.
        Lender.Enabled = numLoanAmount.Enabled
        LoanAmount_HandleChange()
        Lender_HandleChange()
        'next meeting
        Dim nextMeetingRequired As Boolean = mRequired And MeetingOutcome = ContactHistoryMeetingOutcome.FurtherMeeting
        ' The next meeting date and time are enabled only when Required is set and the outcome is
        ' FurtherMeeting.
        lblNextMeetingDate.ForeColor = IIf(nextMeetingRequired, SystemColors.ControlText, SystemColors.GrayText)
        dtlNextMeeting.Enabled = nextMeetingRequired
        lblNextMeetingTime.ForeColor = lblNextMeetingDate.ForeColor
        tmlNextMeeting.Enabled = nextMeetingRequired
        NextMeetingDate_HandleChange()
        NextMeetingTime_HandleChange()
    End Sub

    ''' <summary>
    ''' True only when Required is set and the outcome is AppliedFor; this drives SUNP type enabling
    ''' and, together with SignUpSUNPRequired, loan amount enabling.
    ''' </summary>
    Private ReadOnly Property SUNPTypeRequired() As Boolean
        Get
            Return mRequired And MeetingOutcome = ContactHistoryMeetingOutcome.AppliedFor
        End Get
    End Property
    Private ReadOnly Property SignUpSUNPRequired() As Boolean
        Get
            Return mRequired And MeetingOutcome = ContactHistoryMeetingOutcome.SignUp
        End Get
    End Property
    Private Sub LoanAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numLoanAmount.TextChanged
        LoanAmount_HandleChange()
        RaiseEvent EditActivity()
    End Sub
    ''' <summary>
    ''' The amount is checked only for SignUp or AppliedFor outcomes, and is invalid only when the
    ''' box is enabled and empty. For example, a "Protection Only" lender disables the box, so an
    ''' empty amount then passes.
    ''' </summary>
    Protected Function LoanAmount_IsValid() As Boolean
        If (rbSignUp.Checked OrElse rbSUNPApplied.Checked) Then
            Return Not (numLoanAmount.Enabled AndAlso Not numLoanAmount.HasValue)
        End If
        Return True
    End Function
    Protected Sub LoanAmount_HandleChange()
        If LoanAmount_IsValid() Then
            ep.SetError(numLoanAmount, "")
        Else
            ep.SetError(numLoanAmount, "The loan amount must be specified")
        End If
    End Sub
    Private Sub Lender_Changed() Handles Lender.OnValueChanged
        Lender_HandleChange()
        RaiseEvent EditActivity()
    End Sub
    Protected Function Lender_IsValid() As Boolean
        ' An empty lender is invalid only while the box is enabled.
        Return Not (Lender.Enabled AndAlso Lender.Value = String.Empty)
    End Function
    Protected Sub Lender_HandleChange()
        If Lender_IsValid() Then
            ep.SetError(Lender, "")

            ' A case-insensitive match, so "protection only" also disables the loan amount. This
            ' override is applied only when the lender is valid; any other lender restores the
            ' enabled state implied by the outcome.
            If String.Compare(Lender.Value, "Protection Only", True) = 0 Then
                numLoanAmount.Enabled = False
            Else
                numLoanAmount.Enabled = SignUpSUNPRequired Or SUNPTypeRequired
            End If
            ' Revalidates the amount because its enabled state may just have changed.
            LoanAmount_HandleChange()
        Else
            ep.SetError(Lender, "The lender must be specified")
        End If
    End Sub
    Private Sub SUNPType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPAM.CheckedChanged, rbAIP.CheckedChanged
        SUNPType_HandleChange()
        RaiseEvent EditActivity()
    End Sub
    Protected Function SUNPType_IsValid() As Boolean
        ' Parsed as (Not (AIP enabled AndAlso AIP unchecked)) Or PAM checked. For example, with
        ' both buttons enabled and neither checked this gives False Or False, which is invalid; a
        ' disabled AIP always passes.
        Return Not (rbAIP.Enabled AndAlso Not rbAIP.Checked) Or rbPAM.Checked
    End Function
    Protected Sub SUNPType_HandleChange()
        If SUNPType_IsValid() Then
            ' The SUNP type error is anchored on rbPAM.
            ep.SetError(rbPAM, "")
        Else
            ep.SetError(rbPAM, "The SUNP type must be specified")
        End If
    End Sub

    Private Sub NextMeetingDate_Changed(ByVal sender As Object) Handles dtlNextMeeting.Changed
        NextMeetingDate_HandleChange()
        RaiseEvent EditActivity()
    End Sub
    Protected Function NextMeetingDate_IsValid() As Boolean
        ' A date made only of blanks counts as missing while the control is enabled.
        If dtlNextMeeting.Enabled AndAlso dtlNextMeeting.DateString.Trim = String.Empty Then
            Return False
        End If
        Return True
    End Function
    Protected Sub NextMeetingDate_HandleChange()
        If NextMeetingDate_IsValid() Then
            ep.SetError(dtlNextMeeting, "")
        Else
            ep.SetError(dtlNextMeeting, "Next meeting date must be specified")
        End If
    End Sub
    Private Sub NextMeetingTime_Changed() Handles tmlNextMeeting.OnTimeChanged
        NextMeetingTime_HandleChange()
        RaiseEvent EditActivity()
    End Sub
    Protected Function NextMeetingTime_IsValid() As Boolean
        ' Same rule as the date: a blank time is invalid only while the control is enabled.
        If tmlNextMeeting.Enabled AndAlso tmlNextMeeting.TimeString.Trim = String.Empty Then
            Return False
        End If
        Return True
    End Function
    Protected Sub NextMeetingTime_HandleChange()
        If NextMeetingTime_IsValid() Then
            ep.SetError(tmlNextMeeting, "")
        Else
            ep.SetError(tmlNextMeeting, "Next meeting time must be specified")
        End If
    End Sub

    ''' <summary>
    ''' Passes the date control's string straight through; it is not copied into the bound row.
    ''' </summary>
    Public Property NextMeetingDateString() As String
        Get
            Return dtlNextMeeting.DateString
        End Get
        Set(ByVal value As String)
            dtlNextMeeting.DateString = value
        End Set
    End Property
    Public Property NextMeetingTimeString() As String
        Get
            Return tmlNextMeeting.TimeString
        End Get
        Set(ByVal value As String)
            tmlNextMeeting.TimeString = value
        End Set
    End Property
    Private Sub ViewLanvalorMeetingOutcomeDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The link text comes from the current user's settings, with a default when no value is
        ' stored, and is left as designed when there is no user.
        If Not GlobalApp.User Is Nothing Then
            lnkHeadStartCard.Text = GlobalApp.User.GetValue("HeadStartCardLinkText", "Apply for Head Start card")
        End If
    End Sub

    Private Sub lnkHeadStartCard_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHeadStartCard.LinkClicked
        Try

            ' The URL comes from the user's settings with an empty default, and is handed to
            ' Process.Start to open through the shell. Any exception, including a missing user, is
            ' caught below.
            System.Diagnostics.Process.Start(GlobalApp.User.GetValue("HeadStartCardLinkURL", ""))
        Catch ex As Exception
            ' The failure is reported as an informational message box rather than passed to the
            ' caller.
            GlobalFunctions.MsgBox("Unable to start web link " & ex.Message, MsgBoxStyle.Information, "The Key", False)
        End Try

    End Sub

End Class
