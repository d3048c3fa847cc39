''' <summary>
''' Edits one contact history row in a form control, copying the row into the controls when Data is
''' set and copying the controls back into the row when Data is read, in both cases only at run
''' time. Each input has a Changed handler, an IsValid test and a HandleChange routine that sets or
''' clears its error mark on ep. Changes cascade: the contact type enables the meeting outcome, and
''' a further-meeting outcome enables the next meeting date, time and CreateTask. Reading Data does
''' not validate, so IsValid combines the per-field tests separately.
''' </summary>
Public Class ViewContactHistoryDetail
    Implements crm.IViewDetailEdit(Of crmDBA.ClientDataSet.ContactHistoryRow)

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

#Region " Custom Event "

    ''' <summary>
    ''' Raised by every Changed handler after it refreshes its error mark. It also fires while Data
    ''' is being set, because ContactType_HandleChange calls MeetingOutcome_Changed.
    ''' </summary>
    Public Event EditActivity() Implements crm.IViewDetailEdit(Of crmDBA.ClientDataSet.ContactHistoryRow).EditActivity

#End Region

#Region " The data that this control displays "

    ''' <summary>
    ''' The row being edited. When it is Nothing, the setter blanks every control and the getter
    ''' returns Nothing without writing anything.
    ''' </summary>
    Private mDataRow As crmDBA.ClientDataSet.ContactHistoryRow = Nothing
    Public Property Data() As crmDBA.ClientDataSet.ContactHistoryRow Implements crm.IViewDetailEdit(Of crmDBA.ClientDataSet.ContactHistoryRow).Data
        Get
            ' In the designer the write-back is skipped and the stored field is returned as it is.
            If System.ComponentModel.LicenseManager.UsageMode = ComponentModel.LicenseUsageMode.Runtime Then
                If Not mDataRow Is Nothing Then
                    With mDataRow
                        ' A blank time box marks a date-only contact through HasContactTime rather
                        ' than through a midnight time.
                        .HasContactTime = (tmlContact.TimeString.Trim <> "")
                        If .HasContactTime Then
                            ' Takes the day from one control and the hours and minutes from the
                            ' other, so seconds are always zero: a time of 9:30 gives the chosen
                            ' day at 9:30:00.
                            .ContactDateTime = New Date(dtlContact.DateValue.Year, dtlContact.DateValue.Month, dtlContact.DateValue.Day, tmlContact.TimeOfDay.Hours, tmlContact.TimeOfDay.Minutes, 0)
                        Else
                            .ContactDateTime = dtlContact.DateValue
                        End If
                        .ContactType = ContactType.Value
                        .Purpose = txtPurpose.Text
                        ' Clear the meeting fields first, so a contact that is no longer a meeting,
                        ' or no longer a further meeting, keeps no old outcome or next meeting.
                        .MeetingOutcome = ""
                        .SetNextMeetingDateTimeNull()
                        .HasNextMeetingTime = False
                        ' Enabled is set from ContactType.IsMeeting, so this is the test for a
                        ' meeting contact. The next meeting date is enabled only for a further
                        ' meeting.
                        If MeetingOutcome.Enabled Then
                            .MeetingOutcome = MeetingOutcome.Value
                            ' A blank next meeting date leaves NextMeetingDateTime null and
                            ' HasNextMeetingTime False, as cleared above, even for a further
                            ' meeting. IsValid is what reports that case.
                            If dtlNextMeeting.Enabled AndAlso dtlNextMeeting.DateString.Trim <> "" Then
                                .HasNextMeetingTime = (tmlNextMeeting.TimeString.Trim <> "")
                                If .HasNextMeetingTime Then
                                    .NextMeetingDateTime = New Date(dtlNextMeeting.DateValue.Year, dtlNextMeeting.DateValue.Month, dtlNextMeeting.DateValue.Day, tmlNextMeeting.TimeOfDay.Hours, tmlNextMeeting.TimeOfDay.Minutes, 0)
                                Else
                                    .NextMeetingDateTime = dtlNextMeeting.DateValue
                                End If

                            End If
                        End If
                    End With
                End If
            End If

            ' This is the same row object the setter received, now updated in place from the
            ' controls.
            Return mDataRow
        End Get
        Set(ByVal Value As crmDBA.ClientDataSet.ContactHistoryRow)
            ' mDataRow changes only at run time, so assigning Data in the designer has no effect.
            If System.ComponentModel.LicenseManager.UsageMode = ComponentModel.LicenseUsageMode.Runtime Then
                mDataRow = Value
                If Not mDataRow Is Nothing Then
                    With mDataRow
                        dtlContact.DateValue = .ContactDateTime
                        ' The time box is filled only when HasContactTime is set, so a date-only
                        ' contact shows an empty time.
                        If .HasContactTime Then
                            tmlContact.TimeOfDay = .ContactDateTime.TimeOfDay
                        Else
                            tmlContact.TimeString = ""
                        End If
                        ContactType.Value = .ContactType
                        If Not .IsMeetingOutcomeNull Then
                            MeetingOutcome.Value = .MeetingOutcome
                        Else
                            MeetingOutcome.Value = ""
                        End If
                        If Not .IsPurposeNull Then
                            txtPurpose.Text = .Purpose
                        Else
                            txtPurpose.Text = ""
                        End If
                        ' MeetingOutcome, Purpose and NextMeetingDateTime are checked for null
                        ' before they are read. A null next meeting blanks both the date box and
                        ' the time box.
                        If Not .IsNextMeetingDateTimeNull Then
                            dtlNextMeeting.DateValue = .NextMeetingDateTime
                            ' When HasNextMeetingTime is itself null, the time box keeps whatever
                            ' it held before.
                            If Not .IsHasNextMeetingTimeNull Then
                                If .HasNextMeetingTime Then
                                    tmlNextMeeting.TimeOfDay = .NextMeetingDateTime.TimeOfDay
                                Else
                                    tmlNextMeeting.TimeString = ""
                                End If
                            End If
                        Else
                            dtlNextMeeting.DateString = ""
                            tmlNextMeeting.TimeString = ""
                        End If
                    End With
                Else
                    ' With no row, every input is blanked, so the checks below flag the contact
                    ' date and the contact type as missing.
                    dtlContact.DateString = ""
                    tmlContact.TimeString = ""
                    ContactType.Value = ""
                    MeetingOutcome.Value = ""
                    txtPurpose.Text = ""
                    dtlNextMeeting.DateString = ""
                    tmlNextMeeting.TimeString = ""
                End If

                ' Runs the handlers so that error marks and enabled states match the values just
                ' loaded. ContactType_HandleChange also reaches the next meeting checks through
                ' MeetingOutcome_Changed.
                ContactDate_HandleChange()
                ContactType_HandleChange()
                MeetingOutcome_HandleChange()
            End If
        End Set
    End Property

    Public Property EditMode() As Boolean Implements crm.IViewDetailEdit(Of crmDBA.ClientDataSet.ContactHistoryRow).EditMode
        Get
            ' Always True, and the setter ignores its value, so this view is always in edit mode.
            Return True = True
        End Get
        Set(ByVal Value As Boolean)
            ' Don't write anything here as this property never 
            ' changes and is always Edit Mode
        End Set
    End Property

    Public ReadOnly Property IsValid() As Boolean Implements crm.IViewDetailEdit(Of crmDBA.ClientDataSet.ContactHistoryRow).IsValid
        Get
            ' And does not short-circuit, so all five tests run. Each test only reads controls and
            ' sets no error marks.
            Return ContactDate_IsValid() And ContactType_IsValid() And MeetingOutcome_IsValid() And NextMeetingDate_IsValid() And NextMeetingTime_IsValid()
        End Get
    End Property


#End Region

    Private Sub ContactDate_Changed(ByVal sender As Object) Handles dtlContact.Changed
        ContactDate_HandleChange()
        RaiseEvent EditActivity()
    End Sub
    Private Function ContactDate_IsValid() As Boolean
        Return (dtlContact.DateString.Trim <> String.Empty)
    End Function
    Private Sub ContactDate_HandleChange()
        If ContactDate_IsValid() Then
            ep.SetError(dtlContact, "")
        Else
            ep.SetError(dtlContact, "The contact date must be entered")
        End If
    End Sub
    Private Sub ContactType_Changed() Handles ContactType.OnValueChanged, ContactType.OnValueChanged
        ContactType_HandleChange()
        RaiseEvent EditActivity()
    End Sub
    Protected Function ContactType_IsValid() As Boolean
        Return (ContactType.Value <> String.Empty)
    End Function
    Protected Overridable Sub ContactType_HandleChange()
        If ContactType_IsValid() Then
            ep.SetError(ContactType, "")
        Else
            ep.SetError(ContactType, "The contact type must be specified")
        End If
        ' IsMeeting decides whether an outcome is wanted. A non-meeting type disables the outcome,
        ' and MeetingOutcome_IsValid then passes even when the value is empty.
        MeetingOutcome.Enabled = ContactType.IsMeeting
        Me.lblMeetingOutcome.ForeColor = IIf(MeetingOutcome.Enabled, SystemColors.ControlText, SystemColors.GrayText)
        ' Runs even when Enabled has not changed, so the next meeting fields follow the new state
        ' and EditActivity is raised.
        MeetingOutcome_Changed()
    End Sub

    Private Sub MeetingOutcome_Changed() Handles MeetingOutcome.OnValueChanged
        MeetingOutcome_HandleChange()
        RaiseEvent EditActivity()
    End Sub

    Protected Overridable Function MeetingOutcome_IsValid() As Boolean
        If MeetingOutcome.Enabled AndAlso MeetingOutcome.Value = String.Empty Then
            Return False
        End If
        Return True
    End Function

    Private Sub MeetingOutcome_HandleChange()
        If MeetingOutcome_IsValid() Then
            ep.SetError(MeetingOutcome, "")
        Else
            ep.SetError(MeetingOutcome, "The meeting outcome must be specified")
        End If
        ' The next meeting fields apply only when the outcome is enabled and equals
        ' FurtherMeeting. A FurtherMeeting value left over under a non-meeting type still disables
        ' them.
        Dim FurtherMeeting As Boolean = (MeetingOutcome.Enabled And MeetingOutcome.ValueByEnum = ContactHistoryMeetingOutcome.FurtherMeeting)

        Me.lblNextMeetingDate.ForeColor = IIf(FurtherMeeting, SystemColors.ControlText, SystemColors.GrayText)
        dtlNextMeeting.Enabled = FurtherMeeting

        Me.lblNextMeetingTime.ForeColor = Me.lblNextMeetingDate.ForeColor
        tmlNextMeeting.Enabled = FurtherMeeting

        CreateTask.Enabled = FurtherMeeting

        ' Both checks depend on the Enabled flags just set. Disabling the fields clears their
        ' errors, and enabling them with blank boxes shows errors.
        NextMeetingDate_HandleChange()
        NextMeetingTime_HandleChange()
    End Sub

    Private Sub NextMeetingDate_Changed(ByVal sender As Object) Handles dtlNextMeeting.Changed
        NextMeetingDate_HandleChange()
        RaiseEvent EditActivity()
    End Sub
    Protected Overridable Function NextMeetingDate_IsValid() As Boolean
        If (dtlNextMeeting.Enabled AndAlso dtlNextMeeting.DateString.Trim = String.Empty) Then
            Return False
        End If
        Return True
    End Function
    Private Sub NextMeetingDate_HandleChange()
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
    ''' <summary>
    ''' Unlike the contact time, the next meeting time is required whenever its box is enabled,
    ''' which happens only for a further meeting.
    ''' </summary>
    Protected Overridable Function NextMeetingTime_IsValid() As Boolean
        If tmlNextMeeting.Enabled AndAlso tmlNextMeeting.TimeString.Trim = String.Empty Then
            Return False
        End If
        Return True
    End Function
    Private Sub NextMeetingTime_HandleChange()
        If NextMeetingTime_IsValid() Then
            ep.SetError(tmlNextMeeting, "")
        Else
            ep.SetError(tmlNextMeeting, "Next meeting time must be specified")
        End If
    End Sub
End Class
