''' <summary>
''' Shows one user's diary in day, work-week, week or month views and keeps it in step with a
''' database dataset, with Outlook, or with an Exchange mailbox. On load it styles and docks the
''' three views, fills the owner combo, binds appointments when Exchange is off, offers contact
''' history for past client appointments, and then calls Go_Click to load the first owner. Picking
''' an owner and pressing Go runs DiaryOwnerChanged, which saves the loaded owner's diary before it
''' reads the new one. Toolbar clicks switch views and add, open, print or cancel appointments;
''' _isInToolClick and _suspendStateButtonProcessing keep state-button updates from re-entering the
''' click handler. PreviousSelectedDiaryOwner holds the owner whose data is loaded, and it decides
''' both what is saved and whether appointment actions are allowed.
''' </summary>
Public Class DiaryScheduler

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region " private variables "
    ''' <summary>
    ''' Set by the control overload of ShowScheduleControl to each view it makes visible.
    ''' </summary>
    Private _lastScheduleControlDisplayed As Infragistics.Win.UltraWinSchedule.UltraScheduleControlBase
    ''' <summary>
    ''' True while ultraToolbarsManager1_ToolClick is running. The handler ignores clicks that
    ''' arrive during that time, and VerifyToolbarStateButtons leaves the state buttons alone, so
    ''' checking a button from code is not handled as a fresh click.
    ''' </summary>
    Private _isInToolClick As Boolean
    ''' <summary>
    ''' Raised only while VerifyToolbarStateButtons checks a view button. During that time the
    ''' string overload of ShowScheduleControl skips view switching for Day, WorkWeek, Week and
    ''' Month.
    ''' </summary>
    Private _suspendStateButtonProcessing As Boolean
    ''' <summary>
    ''' When True, both AfterScroll handlers return before they shift any selected date ranges.
    ''' </summary>
    Private _suspendAutoSelect As Boolean
    ''' <summary>
    ''' Backing value for ViewStyle; the setter applies the matching look to the controls.
    ''' </summary>
    Private _viewStyle As Infragistics.Win.UltraWinSchedule.ViewStyle
    Private _DiarySelected As Boolean

#End Region

#Region " Public Calendar functions "

    ''' <summary>
    ''' Under Exchange this logs to the daily timing file and pushes the loaded owner's
    ''' appointments to their mailbox. Otherwise it syncs Outlook first, so the database update
    ''' writes the dataset as the sync left it.
    ''' </summary>
    Public Sub SaveDiary()
        If UseExchangeServer Then
            ' The owner comes from PreviousSelectedDiaryOwner, the owner whose appointments are
            ' loaded, not from the combo's current pick. DiaryOwnerChanged updates that value only
            ' after this save has run.
            Dim diaryUser As crmDBA.UserData.UsersRow = GlobalApp.User.GetUser(GlobalApp.User.FindUserByFullName(Me.PreviousSelectedDiaryOwner))
            ' A name that matches no user gives no row, so nothing is logged or sent to Exchange.
            If diaryUser Is Nothing Then
                Exit Sub
            End If
            ' The file is in the application folder, named ExchangeTimings plus the short date
            ' with its slashes removed, so each day gets its own file. The True argument appends
            ' to that day's file instead of replacing it.
            Using writer As New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\ExchangeTimings" & Now.ToShortDateString.Replace("/", String.Empty) & ".txt", True)
                writer.WriteLine("Action: Updating appointments for " & diaryUser.ToString)
                writer.WriteLine("Time: " & Now.ToShortTimeString)
                writer.WriteLine()
            End Using
            Dim email As String = diaryUser.Email
            ' An owner with an empty email is skipped quietly here, so their appointments are not
            ' pushed to Exchange.
            If email.Length > 0 Then
                Me.SyncroniseDiaryWithExchange(email)
            End If

        Else
            Me.SyncroniseDiaryWithOutlook()
            Me.DiaryAdapter.UpdateDiaryDataSet()
        End If
    End Sub

    ''' <summary>
    ''' Runs only when the Outlook link is enabled and the loaded diary is the logged-in user's own.
    ''' Errors are recorded through AddMIerror and LogError instead of being shown, so a failed sync
    ''' does not stop SaveDiary from going on to the database update.
    ''' </summary>
    Public Sub SyncroniseDiaryWithOutlook()
        If GlobalApp.Links.OUTLOOK_enabled Then
            ' Syncronise Outlook Calendar
            Try
                ' Only syncronize outlook if the we are display the current logged in users diary
                If IsOwnDiary() Then
                    ' A new link object is made on every sync; nothing is kept between calls.
                    Dim outlook As New crmLinks.OutlookLinks
                    outlook.SyncronizeCalendar(Me.DiaryAdapter.DiaryDataSet, Me.ultraCalendarInfo1.Appointments)
                End If

            Catch ex As Exception
                ' do not report 
                GlobalApp.AddMIerror("Outlook Syncronise error " & ex.ToString, "")
                GlobalFunctions.LogError("Outlook Syncronise error" & vbCrLf & ex.Message, False, True)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Points the shared ExchangeServer object at the owner's mailbox and syncs the diary dataset
    ''' with it. The mailbox is ExchangeServerAddress, which always ends in a slash unless the
    ''' setting is empty, followed by a name. With ExchangeMailboxFormat False only the text before
    ''' the first '@' is appended; with True the whole address is appended.
    ''' </summary>
    Private Sub SyncroniseDiaryWithExchange(ByVal emailAddress As String)

        If emailAddress.Length = 0 Then
            GlobalFunctions.MsgBox("Unable to create appointment no email address entered", MsgBoxStyle.Information, "The Key", False)
        End If
        ' Boolean.Parse accepts only "True" or "False", in any case and with surrounding spaces
        ' allowed. Any other stored text for this setting raises a FormatException here, outside
        ' the Try below.
        If Not Boolean.Parse(GlobalApp.User.GetValue("ExchangeMailboxFormat", "False")) Then
            ExchangeServer.Mailbox = Me.ExchangeServerAddress & emailAddress.Split("@"c)(0)
        Else
            ExchangeServer.Mailbox = Me.ExchangeServerAddress & emailAddress
        End If

        ' The sync is tried only when the mailbox reports itself active. A failure is logged
        ' rather than shown, so the caller carries on.
        If ExchangeServer.IsMailBoxActive Then
            Try
                ExchangeServer.SyncronizeCalendar(Me.DiaryAdapter.DiaryDataSet, Me.ultraCalendarInfo1.Appointments)
            Catch ex As Exception
                ' do not report 
                GlobalFunctions.LogError("Unable to Syncronize Calendar (Exchange Server)," & ex.Message, False, True)
                GlobalApp.AddMIerror("ExchangeServer.SyncronizeCalendar error " & ex.ToString, "")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Cache of the ExchangeServerAddress user setting, read on first use only.
    ''' </summary>
    Private _exchangeServerAddress As String
    ''' <summary>
    ''' Returns the cached setting with a trailing slash added when it lacks one: "server/path"
    ''' becomes "server/path/", and "server/path/" comes back unchanged. For an empty setting
    ''' LastIndexOf gives -1, which equals Length - 1, so an empty value comes back empty. Inside a
    ''' Get, assigning to the property name sets the return value; the cache itself is never
    ''' changed.
    ''' </summary>
    Private ReadOnly Property ExchangeServerAddress() As String
        Get
            If _exchangeServerAddress Is Nothing Then
                _exchangeServerAddress = GlobalApp.User.GetValue("ExchangeServerAddress", "")
            End If
            If _exchangeServerAddress.LastIndexOf("/") = _exchangeServerAddress.Length - 1 Then
                ExchangeServerAddress = _exchangeServerAddress
            Else
                ExchangeServerAddress = _exchangeServerAddress & "/"
            End If
        End Get
    End Property

    ''' <summary>
    ''' Nullable cache, so the setting is parsed once. The first read fixes Exchange or Outlook mode
    ''' for the life of the form.
    ''' </summary>
    Private _useExhangeServer As Boolean?
    Private ReadOnly Property UseExchangeServer() As Boolean
        Get
            If Not _useExhangeServer.HasValue Then
                _useExhangeServer = Boolean.Parse(GlobalApp.User.GetValue("UseExchangeServer", "False"))
            End If
            Return _useExhangeServer
        End Get
    End Property
    Private _exchangeServer As crmLinks.ExchangeServer
    ''' <summary>
    ''' Built on first use and then reused, so each sync only sets a new Mailbox on the same object.
    ''' Credentials come from user settings. A password starting with "~" has that character
    ''' stripped and the rest passed to StringDecrypt; any other value is used exactly as stored.
    ''' </summary>
    Private ReadOnly Property ExchangeServer() As crmLinks.ExchangeServer
        Get
            If _exchangeServer Is Nothing Then
                _exchangeServer = New crmLinks.ExchangeServer(False)

                Dim encryptedPassword As String = GlobalApp.User.GetValue("NetworkCredentialPassword", "")
                Dim decryptedPassword As String = Nothing
                If encryptedPassword.IndexOf("~") = 0 Then
                    decryptedPassword = crmDBA.EncryptionRC2.StringDecrypt(encryptedPassword.Substring(1))
                Else
                    decryptedPassword = encryptedPassword
                End If
                _exchangeServer.NetworkCredential = New System.Net.NetworkCredential( _
                    GlobalApp.User.GetValue("NetworkCredentialUsername", ""), _
                    decryptedPassword, _
                    GlobalApp.User.GetValue("NetworkCredentialDomain", "") _
                )
            End If
            Return _exchangeServer
        End Get
    End Property

    ''' <summary>
    ''' Declared WithEvents so _diaryAdapter_AppointmentAdded receives the adapter's
    ''' AppointmentAdded event.
    ''' </summary>
    Private WithEvents _diaryAdapter As crmDBA.Diary
    Private _dbSettings As crmDBA.DataAccess.DBSetting
    ''' <summary>
    ''' Created on first access with the global DB settings. Every dataset read and write in this
    ''' class goes through it, so one adapter and one DiaryDataSet serve the form for its whole
    ''' life.
    ''' </summary>
    Private ReadOnly Property DiaryAdapter() As crmDBA.Diary
        Get
            If Me._diaryAdapter Is Nothing Then
                _dbSettings = GlobalApp.DBsettings
                _diaryAdapter = New crmDBA.Diary(_dbSettings)
            End If
            Return Me._diaryAdapter
        End Get
    End Property
    ''' <summary>
    ''' Detaches the calendar from the dataset before DiaryOwnerChanged clears the Appointments
    ''' table. SetAppointmentBindings must run afterwards before any appointments show again.
    ''' </summary>
    Private Sub RemoveAppointmentBindings()
        Me.ultraCalendarInfo1.DataBindingsForAppointments.DataMember = Nothing
        Me.ultraCalendarInfo1.DataBindingsForAppointments.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Binds the calendar's appointments to the Appointments table and maps each appointment
    ''' property to a column, so edits made in the calendar become row changes in the dataset.
    ''' Form1_Load calls it once when Exchange is off. Under Exchange, DiaryOwnerChanged calls it
    ''' after each mailbox read.
    ''' </summary>
    Private Sub SetAppointmentBindings()
        ' Setup the data to appointments
        Me.ultraCalendarInfo1.DataBindingsForAppointments.SetDataBinding(
        Me.DiaryAdapter.DiaryDataSet,
        "Appointments")
        ' Define and set databindings for appointments.
        Me.ultraCalendarInfo1.DataBindingsForAppointments.SubjectMember = "Subject"
        Me.ultraCalendarInfo1.DataBindingsForAppointments.DescriptionMember = "Description"
        Me.ultraCalendarInfo1.DataBindingsForAppointments.StartDateTimeMember = "StartDateTime"
        Me.ultraCalendarInfo1.DataBindingsForAppointments.EndDateTimeMember = "EndDateTime"
        Me.ultraCalendarInfo1.DataBindingsForAppointments.AllDayEventMember = "AllDayEvent"
        Me.ultraCalendarInfo1.DataBindingsForAppointments.ReminderEnabledMember = "ReminderEnabled"
        Me.ultraCalendarInfo1.DataBindingsForAppointments.ReminderIntervalMember = "ReminderInterval"
        Me.ultraCalendarInfo1.DataBindingsForAppointments.ReminderUnitsMember = "ReminderUnits"
        Me.ultraCalendarInfo1.DataBindingsForAppointments.OwnerKeyMember = "OwnerKey"
        Me.ultraCalendarInfo1.DataBindingsForAppointments.RecurrenceIdMember = "RecurrenceId"
        Me.ultraCalendarInfo1.DataBindingsForAppointments.RecurrenceMember = "Recurrence"
        Me.ultraCalendarInfo1.DataBindingsForAppointments.OriginalStartDateTimeMember = "OriginalStartDateTime"
        ' AllProperties receives the appointment data that has no column of its own here.
        Me.ultraCalendarInfo1.DataBindingsForAppointments.AllPropertiesMember = "AllProperties"
        Me.ultraCalendarInfo1.DataBindingsForAppointments.DataKeyMember = "UserRef"
    End Sub

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Switches the calendar look and the toolbar style together. Office2003 gives the day, week
    ''' and month views solid borders in the nav-pane border colour. VisualStudio2005 makes their
    ''' borders transparent and removes them. Any other value is stored but changes nothing on
    ''' screen.
    ''' </summary>
    Public Property ViewStyle() As Infragistics.Win.UltraWinSchedule.ViewStyle
        Get
            Return Me._viewStyle
        End Get
        Set(ByVal Value As Infragistics.Win.UltraWinSchedule.ViewStyle)
            Me._viewStyle = Value

            Select Case Value
                Case Infragistics.Win.UltraWinSchedule.ViewStyle.Office2003
                    Me.ultraCalendarLook1.ViewStyle = Infragistics.Win.UltraWinSchedule.ViewStyle.Office2003
                    Me.ultraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
                    Me.ultraDayView1.Appearance.BorderColor = Infragistics.Win.Office2003Colors.OutlookNavPaneBorder
                    Me.ultraWeekView1.Appearance.BorderColor = Infragistics.Win.Office2003Colors.OutlookNavPaneBorder
                    Me.ultraMonthViewSingle1.Appearance.BorderColor = Infragistics.Win.Office2003Colors.OutlookNavPaneBorder
                    Me.ultraDayView1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
                    Me.ultraWeekView1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
                    Me.ultraMonthViewSingle1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
                Case Infragistics.Win.UltraWinSchedule.ViewStyle.VisualStudio2005
                    Me.ultraCalendarLook1.ViewStyle = Infragistics.Win.UltraWinSchedule.ViewStyle.VisualStudio2005
                    Me.ultraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.VisualStudio2005
                    Me.ultraDayView1.Appearance.BorderColor = System.Drawing.Color.Transparent
                    Me.ultraWeekView1.Appearance.BorderColor = System.Drawing.Color.Transparent
                    Me.ultraMonthViewSingle1.Appearance.BorderColor = System.Drawing.Color.Transparent
                    Me.ultraDayView1.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
                    Me.ultraWeekView1.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
                    Me.ultraMonthViewSingle1.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            End Select

        End Set
    End Property

#End Region
#Region " Private Functions "

    ''' <summary>
    ''' Passing Nothing hides all three views and returns; the string overload does this before it
    ''' shows the next view. For a real control it hides the others, shows this one, records it and
    ''' re-checks the toolbar buttons.
    ''' </summary>
    Private Sub ShowScheduleControl(ByVal scheduleControl As Infragistics.Win.UltraWinSchedule.UltraScheduleControlBase)
        '
        ' Purpose:
        '   Shows the passed in schedule control and hides the
        '   others by making the other visible props false.
        '
        '
        ' Params:
        '   scheduleControl As the UltraScheduleControl to display (by turning visible true.)
        '

        If Not scheduleControl Is Nothing Then
            ' A view that is already visible returns at once, so nothing is hidden and the toolbar
            ' is not touched when nothing would change.
            If scheduleControl.Visible Then Exit Sub
        End If

        ' hide the other controls.
        Me.ultraDayView1.Visible = False
        Me.ultraWeekView1.Visible = False
        Me.ultraMonthViewSingle1.Visible = False

        If scheduleControl Is Nothing Then Exit Sub

        ' Display the schedule control.
        scheduleControl.Visible = True

        ' Save the last visible schedule control.
        Me._lastScheduleControlDisplayed = scheduleControl

        Me.VerifyToolbarStateButtons()
    End Sub

    ''' <summary>
    ''' Checks the Day, Week or Month state button for whichever view is visible, testing them in
    ''' that order; the first visible view wins. The WorkWeek button is never checked here because
    ''' the work week is shown in the day view. Nothing happens while a tool click is being handled.
    ''' </summary>
    Private Sub VerifyToolbarStateButtons()
        '
        ' Purpose:
        '   Function flips the toolbar button state buttons to match
        '   current view being displayed, for synchronization.
        '

        ' no need to do this if in tool click
        If Me._isInToolClick Then Exit Sub
        Try
            ' Held for the whole check, so the string overload of ShowScheduleControl ignores the
            ' view change that checking a button may cause. Finally clears it even when a lookup
            ' throws.
            Me._suspendStateButtonProcessing = True

            Dim button As Infragistics.Win.UltraWinToolbars.StateButtonTool = Nothing

            If Me.ultraDayView1.Visible Then
                button = Me.ultraToolbarsManager1.Tools("Day")
            ElseIf Me.ultraWeekView1.Visible Then
                button = Me.ultraToolbarsManager1.Tools("Week")
            Else
                If Me.ultraMonthViewSingle1.Visible Then
                    button = Me.ultraToolbarsManager1.Tools("Month")
                End If
            End If

            If Not button Is Nothing Then button.Checked = True
        Finally
            Me._suspendStateButtonProcessing = False
        End Try
    End Sub

#End Region

#Region " Public Form Functions "

    ''' <summary>
    ''' Runs the start-up order: style, select today, dock and show the day view, wire the calendar,
    ''' fill the owner combo, bind or disable tools, offer contact history, and then load data
    ''' through Go_Click. Without a logged-in user nothing is set up.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        ' Purpose:
        '   Do any onload function.
        '

        If GlobalApp.User Is Nothing Then Exit Sub

        Me.ViewStyle = Infragistics.Win.UltraWinSchedule.ViewStyle.Office2003

        ' set the initial active day to the current day
        Me.ultraCalendarInfo1.SelectedDateRanges.Clear()
        Me.ultraCalendarInfo1.AlternateSelectedDateRanges.Clear()
        ' Today goes into both range sets. The Day and WorkWeek paths in ShowScheduleControl
        ' select through the alternate set, and the Week and Month paths through the primary set.
        Me.ultraCalendarInfo1.SelectedDateRanges.Add(System.DateTime.Today)
        Me.ultraCalendarInfo1.AlternateSelectedDateRanges.Add(System.DateTime.Today)

        ' set docking so they take up the full space.
        Me.ultraDayView1.Dock = DockStyle.Fill
        Me.ultraWeekView1.Dock = DockStyle.Fill
        Me.ultraMonthViewSingle1.Dock = DockStyle.Fill

        ' set Day view to be initially displayed.
        Me.ShowScheduleControl(Me.ultraDayView1)

        InitializeScheduleProperties()
        Me.DataBindDiaryOwner()

        ' Under Exchange the plain add tool is disabled, and binding waits for DiaryOwnerChanged,
        ' which fills the dataset from the mailbox first.
        If UseExchangeServer Then
            Dim t As Infragistics.Win.UltraWinToolbars.ToolBase = Me.ultraToolbarsManager1.Tools("AddAppointment")
            t.SharedProps.Enabled = False
        Else
            SetAppointmentBindings()
        End If

        '
        ' Add an appointment for currently selected client.
        '
        If Not (GlobalApp.ClientData.ClientRef Is Nothing OrElse GlobalApp.ClientData.ClientRef.Length = 0) Then
            ' With a client loaded, the "for client" tool is captioned with its salutation. Each
            ' "&" is doubled so the toolbar shows it as text and not as a shortcut marker, so "A &
            ' B" appears as typed. The tool starts disabled, and Go_Click enables it once the
            ' diary has loaded.
            Dim t As Infragistics.Win.UltraWinToolbars.ToolBase = Me.ultraToolbarsManager1.Tools("AddAppointmentFor")
            If GlobalApp.ClientData.DB.Client.Count > 0 Then
                t.SharedProps.Caption = "Add Appointment for " & Replace(GlobalApp.ClientData.DB.Client(0).Salutation, "&", "&&")
            End If
            t.SharedProps.Enabled = False
        End If
        ' For the logged-in user's own diary, each past client appointment with no contact history
        ' is offered in turn. Abort stops the prompts. OK opens a contact-history form on a new
        ' row that has the appointment's client, a fresh UID and the current time.
        If Me.DiaryOwner.SelectedText.Length > 0 AndAlso String.Compare(GlobalApp.User.GetUserByFullName(Me.DiaryOwner.SelectedText).UserRef, GlobalApp.CurrentUser.UserRef, True) = 0 Then
            For Each row As crmDBA.DiaryDataSet.AppointmentsRow In Me.DiaryAdapter.DiaryDataSet.Appointments
                If row.ContactHistoryUID.Length = 0 AndAlso row.ClientRef.Length > 0 AndAlso DateTime.Compare(row.StartDateTime, System.DateTime.Today) < 0 Then
                    Dim headingDialog As New AppointmentContactHistoryDialog(row.Description, row.StartDateTime)
                    Dim result As DialogResult = headingDialog.ShowDialog()
                    If result = Windows.Forms.DialogResult.Abort Then
                        Exit For
                    ElseIf result = Windows.Forms.DialogResult.OK Then
                        Dim contactDetailsRow As crmDBA.ClientDataSet.ContactHistoryRow = GlobalApp.ClientData.DB.ContactHistory.NewContactHistoryRow
                        With contactDetailsRow
                            .ClientRef = row.ClientRef
                            .UID = crmDBA.DataAccess.uniqueKey()
                            .ContactDateTime = Now
                        End With


                        ' The factory picks the form for the product version, and the form is
                        ' disposed as soon as Display returns.
                        Dim contactHistoryDetailForm As IFormContactHistoryDetail = ContactHistoryDetailFormFactory_Create()
                        contactHistoryDetailForm.Display(contactDetailsRow)
                        CType(contactHistoryDetailForm, Windows.Forms.Form).Dispose()
                    End If
                End If
            Next
        End If
        ' DataBindDiaryOwner set this to the combo's first pick. Clearing it makes
        ' DiaryOwnerChanged treat the first Go as a real change, and under Exchange it also makes
        ' that method skip saving a previous owner.
        Me.PreviousSelectedDiaryOwner = Nothing
        Me.Go_Click(Nothing, Nothing)


    End Sub

    ''' <summary>
    ''' Only the Lanvalor version gets its own contact-history form; every other version uses the
    ''' default form.
    ''' </summary>
    Private Function ContactHistoryDetailFormFactory_Create() As IFormContactHistoryDetail
        Dim cdVersion As crmDBA.SystemInfo.UserSettings.eCDversion = GlobalApp.User.UserSettings.GetCDversion()
        If cdVersion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor Then
            Return New frmLanvalorContactHistoryDetail
        Else
            Return New frmContactHistoryDetail
        End If
    End Function

    ''' <summary>
    ''' Fills the owner combo. Under Exchange, a user who may see others' work gets an empty string
    ''' where the current user's reference is passed otherwise. An exception shows a message and
    ''' returns False. Users limited to their own work then have the combo and Go disabled, so the
    ''' initial pick is the only diary they can load.
    ''' </summary>
    Private Function DataBindDiaryOwner() As Boolean
        '
        ' Purpose:
        '   fill codes and related data.
        '

        Try
            If Me.UseExchangeServer And Not GlobalApp.CurrentUser.View_OwnWorkOnly Then
                GlobalApp.User.FillCombo(DiaryOwner, True, "", False, False, True, True, False)
            Else
                GlobalApp.User.FillCombo(DiaryOwner, True, GlobalApp.CurrentUser.UserRef, False, False, True, True, False)
            End If

            ' Records the combo's initial pick as the loaded owner; Form1_Load clears it again
            ' before calling Go_Click.
            Me.PreviousSelectedDiaryOwner = CStr(DiaryOwner.SelectedItem)
        Catch e As Exception
            MessageBox.Show(e.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        '
        '   privilege not allowed combos.
        If GlobalApp.CurrentUser.View_OwnWorkOnly Then
            DiaryOwner.Enabled = False
            Go.Enabled = False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Empties the whole diary dataset, then refills it with the selected owner's rows by UserRef.
    ''' Any exception from the lookup or the fill is shown and returns False, and by then the
    ''' dataset has already been cleared.
    ''' </summary>
    Private Function DataBindCalendarInfo() As Boolean
        '
        ' Purpose:
        '   fill data to calendar info.
        '
        Me.DiaryAdapter.DiaryDataSet.Clear()
        Try
            Dim ownerName As String = CStr(Me.DiaryOwner.SelectedItem)
            Me.DiaryAdapter.FillDiaryDataSetByUserRef(GlobalApp.User.GetUserByFullName(ownerName).UserRef)

        Catch e As Exception
            MessageBox.Show(e.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Attaches the navigation pane and the day view to the shared calendar info and allows
    ''' recurring appointments. The day view groups dates within each owner, scrolls one day at a
    ''' time and aims for 6 visible columns.
    ''' </summary>
    Private Sub InitializeScheduleProperties()
        Me.OutlookCalendarPane1.CalendarInfo = Me.ultraCalendarInfo1
        Me.ultraDayView1.CalendarInfo = Me.ultraCalendarInfo1
        Me.ultraCalendarInfo1.AllowRecurringAppointments = True

        ' Set grouping style for the DayView control.
        Me.ultraDayView1.GroupingStyle = Infragistics.Win.UltraWinSchedule.DayViewGroupingStyle.DateWithinOwner
        ' Specify horizontal (column) scrolling options for the DayViewControl
        Me.ultraDayView1.ColumnScrolling = Infragistics.Win.UltraWinSchedule.DayViewColumnScrolling.ScrollByDay
        ' Specify number of columns to be viewable (even when owner grouping)
        Me.ultraDayView1.PreferredInViewColumnCount = 6

        ' Change selcted appointment appearance
        ' We'll use the same color as the sytem highlight for appointments.
        Me.ultraDayView1.CalendarLook.SelectedAppointmentAppearance.BackColor = SystemColors.Highlight
    End Sub

    ''' <summary>
    ''' Steps back one day at a time to the Monday on or before the date, then selects Monday to
    ''' Friday as one range. A Thursday goes back three days to Monday, and the range ends on the
    ''' Friday after. Sunday needs the most steps, six, so the seven passes always reach a Monday.
    ''' </summary>
    Private Sub SelectWorkWeek(ByVal [date] As DateTime, ByVal alternate As Boolean)
        Dim workweekdate As DateTime = [date]
        For i As Integer = 0 To 7 - 1
            If workweekdate.DayOfWeek = DayOfWeek.Monday Then
                Exit For
            End If
            workweekdate = workweekdate.AddDays(-1)
        Next

        ' sort out the start of the work week for this location.

        Dim range As Infragistics.Win.UltraWinSchedule.SelectedDateRanges = IIf(alternate, Me.ultraCalendarInfo1.AlternateSelectedDateRanges, Me.ultraCalendarInfo1.SelectedDateRanges)
        range.Clear()

        ' Add a range for Monday to Friday
        range.Add(workweekdate, workweekdate.AddDays(4))
    End Sub

    ''' <summary>
    ''' Replaces the chosen range set with just the active day, or with today when no day is active.
    ''' </summary>
    Private Sub SelectActiveDay(ByVal alternate As Boolean)
        Dim range As Infragistics.Win.UltraWinSchedule.SelectedDateRanges = IIf(alternate, Me.ultraCalendarInfo1.AlternateSelectedDateRanges, Me.ultraCalendarInfo1.SelectedDateRanges)

        range.Clear()

        Dim activeDate As DateTime = If(Me.ultraCalendarInfo1.ActiveDay Is Nothing, System.DateTime.Today, Me.ultraCalendarInfo1.ActiveDay.Date)

        ' Add a range for just the active day.
        range.Add(activeDate, 0)
    End Sub

#End Region
    ''' <summary>
    ''' Key of the last view tool clicked, starting as "Today". DeleteAppointment replays it to
    ''' restore the view after cancelling.
    ''' </summary>
    Private currentScheduleControl As String = "Today"
    ''' <summary>
    ''' Central handler for every toolbar tool, chosen by Tool.Key. It works out the active date
    ''' once, using today when no day is active, then dispatches. _isInToolClick is set for the
    ''' whole body and cleared in Finally, so clicks raised from inside are ignored until it
    ''' returns, early Exit Sub included.
    ''' </summary>
    Private Sub ultraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles ultraToolbarsManager1.ToolClick
        '
        ' Purpose:
        '   Handle custom tool clicks.
        '
        Dim allDayEvent As Boolean

        ' tell schedule component that we are in a tool click, so don't process
        ' state button toggling.
        If Me._isInToolClick Then Exit Sub
        ' set ActiveDay to current day if nothing active.
        Try
            Me._isInToolClick = True
            Dim activeDay As Infragistics.Win.UltraWinSchedule.Day = Me.ultraCalendarInfo1.ActiveDay
            Dim activeDate As DateTime = If(activeDay IsNot Nothing, activeDay.Date, System.DateTime.Today)

            Select Case e.Tool.Key

                Case "Today"

                    ' "Today" makes today the active day and reselects around it, while the
                    ' visible view stays the same.
                    Me.ShowScheduleControl(e.Tool.Key, activeDay, activeDate)
                    Me.currentScheduleControl = e.Tool.Key
                Case "Day", "WorkWeek", "Week", "Month"

                    Me.ShowScheduleControl(e.Tool.Key, activeDay, activeDate)
                    Me.currentScheduleControl = e.Tool.Key
                Case "menuMain_File_Exit"

                Case "Color"

                Case "AddAppointment", "AddAppointmentFor"

                    Dim selectedAppointments As Infragistics.Win.UltraWinSchedule.SelectedAppointmentsCollection = Me.ultraCalendarInfo1.SelectedAppointments

                    ' A new appointment needs a time slot, so any selected appointment stops the
                    ' add with a prompt.
                    If selectedAppointments.Count > 0 Then
                        MessageBox.Show("You currently have an appointment selected, please select a" & vbNewLine & "time slot for the new appointment you wish to make", "Select a time slot", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If

                    Dim startDateTime As DateTime = activeDate
                    Dim finishDateTime As DateTime = activeDate
                    Dim designatedOwner As Infragistics.Win.UltraWinSchedule.Owner = Nothing

                    ' In the day view, selecting whole days makes an all-day event from the first
                    ' to the last selected day; selecting Tuesday to Thursday gives Tuesday's date
                    ' to Thursday's date. Otherwise the selected time-slot range gives the start
                    ' and end, and the active owner becomes the appointment's owner.
                    If Me.ultraDayView1.Visible Then
                        ' Set the appointment range depending on which
                        ' days were selected.
                        If Me.ultraDayView1.SelectedVisibleDays.Count > 0 Then

                            ' Determine the start date from the first selected day.
                            startDateTime = Me.ultraDayView1.SelectedVisibleDays(0).Date
                            ' Determine the end date from the last selected day.
                            finishDateTime = Me.ultraDayView1.SelectedVisibleDays(Me.ultraDayView1.SelectedVisibleDays.Count - 1).Date

                            allDayEvent = True

                        Else
                            startDateTime = Me.ultraDayView1.SelectedTimeSlotRange.StartDateTime
                            finishDateTime = Me.ultraDayView1.SelectedTimeSlotRange.EndDateTime

                            allDayEvent = False

                            ' Use the active owner to set for desigated owner.
                            designatedOwner = Me.ultraDayView1.ActiveOwner
                        End If

                    ElseIf Me.ultraWeekView1.Visible Then

                        ' Week and month views use the active date as both start and end, and
                        ' allDayEvent keeps its default of False.
                        startDateTime = activeDate
                        finishDateTime = activeDate

                        designatedOwner = Me.ultraWeekView1.ActiveOwner

                    ElseIf Me.ultraMonthViewSingle1.Visible Then
                        startDateTime = activeDate
                        finishDateTime = activeDate

                        designatedOwner = Me.ultraMonthViewSingle1.ActiveOwner

                    End If

                    ' The owner is the combo's current selection. With no matching user the add
                    ' stops before anything is created.
                    Dim owner As crmDBA.UserData.UsersRow = GlobalApp.User.GetUserByFullName(CStr(Me.DiaryOwner.SelectedItem))
                    If owner Is Nothing Then Exit Sub

                    Dim newAppointment As Infragistics.Win.UltraWinSchedule.Appointment = Nothing
                    ' The client branch runs only when a client row is loaded; otherwise even
                    ' "AddAppointmentFor" adds a plain "New Appointment".
                    If String.Compare(e.Tool.Key, "AddAppointmentFor", True) = 0 AndAlso GlobalApp.ClientData.DB.Client.Count > 0 Then
                        Dim strLocation As String = String.Empty
                        Dim strAppointmentUID As String = String.Empty
                        Dim strProductId As String = String.Empty
                        Dim strLocationText As crmDBA.UserData.ListsRow = Nothing
                        Dim dsViewer As System.Data.DataRowView = Nothing
                        ' Under Exchange the ClientAppointment dialog creates the appointment,
                        ' with the advisor fixed to the diary owner. Cancelling leaves
                        ' newAppointment as Nothing, so no ClientRef, tasks or emails follow.
                        If Me.UseExchangeServer Then
                            Using Appointment As New ClientAppointment(Me.ultraCalendarInfo1)
                                With Appointment
                                    .Advisor.SelectedItem = Me.DiaryOwner.SelectedItem
                                    .Advisor.Enabled = False
                                    .StartDateTime = startDateTime
                                    .FinishDateTime = finishDateTime

                                    If .ShowDialog() = DialogResult.OK Then
                                        startDateTime = .StartDateTime
                                        finishDateTime = .FinishDateTime
                                        strLocation = .AppointmentLocation.Text
                                        newAppointment = .Appointment
                                        dsViewer = newAppointment.BindingListObject
                                        strAppointmentUID = .AppointmentUID
                                        strProductId = .ProductID
                                        strLocationText = .AppointmentLocation.SelectedItem
                                    End If
                                End With
                            End Using
                        Else

                            ' Adding through the bound collection creates a dataset row. The UID
                            ' and ProductID read back here are the ones that row holds after being
                            ' added, which _diaryAdapter_AppointmentAdded fills in when they are
                            ' empty.
                            newAppointment = Me.ultraCalendarInfo1.Appointments.Add(startDateTime, finishDateTime, "New Appointment for " & GlobalApp.ClientData.DB.Client(0).Salutation)
                            dsViewer = newAppointment.BindingListObject
                            strAppointmentUID = CStr(dsViewer("UID"))
                            strProductId = crmDBA.DataAccess.dbnonull(dsViewer("ProductID"))

                        End If
                        ' Sets the row's ClientRef to the loaded client even when AppointmentAdded
                        ' had already filled it.
                        If Not dsViewer Is Nothing Then dsViewer("ClientRef") = GlobalApp.ClientData.ClientRef
                        If Not newAppointment Is Nothing Then
                            ' Only for Exchange with the SolteDex version. The client must have at
                            ' least one product; otherwise this stops before any task or email,
                            ' even though the appointment already exists.
                            If Me.UseExchangeServer AndAlso GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.SolteDex Then

                                If GlobalApp.ClientData.DB.ClientProducts.Count = 0 Then
                                    GlobalFunctions.MsgBox("No Product Found, No Tasks Created", MsgBoxStyle.Information, "The Key", False)
                                    Exit Sub
                                End If

                                ' Three tasks share the appointment UID and location: an undated
                                ' introduction call, a confirmation dated one day before the start
                                ' (a 10:00 start gives 10:00 the day before), and feedback dated
                                ' at the start. The feedback task's returned id links the product
                                ' status history entry.
                                GlobalApp.ClientData.CreateTask(strProductId, "", "Introduction Call", "", 0, "", owner.UserRef, "", "Normal", "Outstanding", strAppointmentUID, strLocation, Nothing, Nothing)
                                GlobalApp.ClientData.CreateTask(strProductId, "", "Confirm Appointment", "", 0, startDateTime.AddDays(-1).ToString, owner.UserRef, "", "Normal", "Outstanding", strAppointmentUID, strLocation, Nothing, Nothing)
                                Dim NewAppointmentTaskLinkID As String = GlobalApp.ClientData.CreateTask(strProductId, "", "Appointment Feedback", "", 0, startDateTime.ToString, owner.UserRef, "", "Normal", "Outstanding", strAppointmentUID, strLocation, Nothing, Nothing)

                                Dim task As crmDBA.ClientDataSet.ClientProductsRow = Nothing
                                Dim Stage As String = "Appointment Booked"
                                ' The product moves to "Appointment Booked" only when its id
                                ' resolves. The history entry is written and the status set before
                                ' the status actions are applied.
                                task = GlobalApp.ClientData.GetProductByProductId(strProductId)
                                If Not task Is Nothing Then
                                    GlobalApp.ClientData.CreateProductStatusHistory(strProductId, Stage, NewAppointmentTaskLinkID)
                                    task.Status = Stage
                                    GlobalApp.ClientData.ApplyProductStatusChangedStatusActions(strProductId)
                                End If

                            End If
                            ' Runs for every client appointment that was created, in both modes
                            ' and every version, after the SolteDex-only steps.
                            GlobalFunctions.CreateAppointmentBookedTasks(strProductId, owner.UserRef, startDateTime, strAppointmentUID)
                            GlobalFunctions.SendAppointmentConfirmationEmails(owner, GlobalApp.ClientData.DB.Client(0), strLocationText, startDateTime, "Confirmation of appointment for " & startDateTime.ToString)
                        End If
                    Else
                        newAppointment = Me.ultraCalendarInfo1.Appointments.Add(startDateTime, finishDateTime, "New Appointment")
                    End If

                    ' Owner and all-day are set last for both client and plain appointments. In
                    ' the day view, designatedOwner is still Nothing when whole days were
                    ' selected.
                    If Not newAppointment Is Nothing Then
                        newAppointment.Owner = designatedOwner

                        newAppointment.AllDayEvent = allDayEvent
                    End If

                ' Prints the alternate selection, from its first range's start to its last range's
                ' end, in the style that matches the visible view: daily, weekly or monthly.
                Case "Print"

                    '
                    ' Implement a print operation...
                    ' 
                    Me.UltraSchedulePrintDocument1.CalendarInfo = Me.ultraCalendarInfo1
                    Me.UltraSchedulePrintDocument1.CalendarLook = Me.ultraCalendarLook1

                    Me.UltraSchedulePrintDocument1.PrintRange = Infragistics.Win.UltraWinSchedule.SchedulePrintRange.Specified

                    Dim selectedDateRanges As Infragistics.Win.UltraWinSchedule.SelectedDateRanges = Me.ultraCalendarInfo1.AlternateSelectedDateRanges
                    Me.UltraSchedulePrintDocument1.StartDate = selectedDateRanges(0).StartDate
                    Me.UltraSchedulePrintDocument1.EndDate = selectedDateRanges(selectedDateRanges.Count - 1).EndDate

                    If Me.ultraDayView1.Visible Then
                        Me.UltraSchedulePrintDocument1.PrintStyle = Infragistics.Win.UltraWinSchedule.SchedulePrintStyle.Daily
                    ElseIf Me.ultraWeekView1.Visible Then
                        Me.UltraSchedulePrintDocument1.PrintStyle = Infragistics.Win.UltraWinSchedule.SchedulePrintStyle.Weekly
                    ElseIf Me.ultraMonthViewSingle1.Visible Then
                        Me.UltraSchedulePrintDocument1.PrintStyle = Infragistics.Win.UltraWinSchedule.SchedulePrintStyle.Monthly
                    End If
                    PrintPreviewDialog1.Document = Me.UltraSchedulePrintDocument1
                    PrintPreviewDialog1.ShowDialog(Me)

                Case "ViewStyle_Office2003"

                    Me.ViewStyle = Infragistics.Win.UltraWinSchedule.ViewStyle.Office2003

                Case "ViewStyle_VisualStudio2005"

                    Me.ViewStyle = Infragistics.Win.UltraWinSchedule.ViewStyle.VisualStudio2005

                Case "Syncronise"

                    Me.SyncroniseDiaryWithOutlook()

                ' Opens the client of the first selected appointment that has a ClientRef. The
                ' client is loaded only when none is current or a different one is, and then the
                ' ClientContact screen opens. A failed load shows its error and stops. If no
                ' appointment qualifies, a message says so.
                Case "OpenClient"

                    Dim selectedAppointments As Infragistics.Win.UltraWinSchedule.SelectedAppointmentsCollection = Me.ultraCalendarInfo1.SelectedAppointments
                    If selectedAppointments.Count = 0 Then

                        MessageBox.Show("Please select an appointment for a particular client", "", MessageBoxButtons.OK)
                        Exit Sub

                    End If

                    For Each Appointment As Infragistics.Win.UltraWinSchedule.Appointment In selectedAppointments
                        Dim ClientRef As String = String.Empty
                        Dim dv As DataRowView = Appointment.BindingListObject
                        If dv("ClientRef") IsNot DBNull.Value Then ClientRef = CStr(dv("ClientRef"))

                        If Appointment.IsSelected AndAlso ClientRef.Length > 0 Then
                            If GlobalApp.ClientData.ClientRef Is Nothing OrElse GlobalApp.ClientData.ClientRef.Length = 0 OrElse String.Compare(GlobalApp.ClientData.ClientRef, ClientRef, True) <> 0 Then
                                Dim strError As String = Nothing

                                If Not GlobalApp.ClientData.Load(ClientRef, strError) Then
                                    MessageBox.Show(strError, "Error Loading Client", MessageBoxButtons.OK)
                                    Exit Sub
                                End If

                            End If
                            Main.MoveToScreen("ClientContact", "")
                            Exit Sub
                        End If
                    Next
                    MessageBox.Show("The current selected appointment does not belong to a client", "", MessageBoxButtons.OK)
                ' Asks once, then handles each selected appointment. Client appointments are
                ' removed in both modes, and every appointment is removed when Exchange is off;
                ' under Exchange an appointment with no client stays. Each client appointment then
                ' sends cancellation emails and runs the task and product updates for the product
                ' version.
                Case "DeleteAppointment"

                    '
                    ' Remove the current appointment.
                    '
                    Dim selectedAppointments As Infragistics.Win.UltraWinSchedule.SelectedAppointmentsCollection = Me.ultraCalendarInfo1.SelectedAppointments
                    If selectedAppointments.Count = 0 Then Exit Sub

                    If MessageBox.Show("Are you sure you wish to cancel the selected appointment(s)?", "Cancel Appointment", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
                    ' The last selected appointment's start becomes the selected day once
                    ' cancelling is done.
                    Dim newActiveDate As DateTime = selectedAppointments.Item(selectedAppointments.Count - 1).StartDateTime
                    For Each appointment As Infragistics.Win.UltraWinSchedule.Appointment In selectedAppointments
                        Dim ClientRef As String = String.Empty
                        Dim rowAppointment As crmDBA.DiaryDataSet.AppointmentsRow = CType(DirectCast(appointment.BindingListObject, System.Data.DataRowView).Row, crmDBA.DiaryDataSet.AppointmentsRow)

                        If Not rowAppointment.IsClientRefNull Then ClientRef = rowAppointment.ClientRef
                        Dim userRef As String = rowAppointment.UserRef
                        Dim appointmentUID As String = rowAppointment.UID
                        Dim productId As String = rowAppointment.ProductId
                        ' Read while the appointment is still in the diary: removing a new one
                        ' takes its row away.
                        Dim startDateTime As DateTime = appointment.StartDateTime
                        Dim location As String = appointment.Location
                        ' Removal happens only after every field the emails and tasks need has
                        ' been copied out of the row.
                        If appointment.IsSelected AndAlso (ClientRef.Length > 0 OrElse Not Me.UseExchangeServer) Then
                            appointment.IsRemoved = True
                        End If
                        ' Loading the client makes it the current client, so the emails and the
                        ' Client(0) lookups below refer to this appointment's client.
                        If ClientRef.Length > 0 Then
                            If GlobalApp.ClientData.Load(ClientRef, Nothing) Then
                                Dim usersRow As crmDBA.UserData.UsersRow = GlobalApp.User.GetUser(userRef)
                                GlobalFunctions.SendAppointmentCancellationEmails(usersRow, GlobalApp.ClientData.DB.Client(0), GlobalApp.User.GetListRowByLocation(location), startDateTime, "Cancellation of appointment for " & startDateTime.ToString)
                                If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.SolteDex Then

                                    Dim task As crmDBA.ClientDataSet.ClientProductsRow = GlobalApp.ClientData.GetProductByProductId(productId)
                                    If Not task Is Nothing Then
                                        GlobalApp.ClientData.CreateProductStatusHistory(productId, "Cancelled", "")
                                        task.Status = "Cancelled"
                                        GlobalApp.ClientData.ApplyProductStatusChangedStatusActions(productId)
                                    Else
                                        Dim msg As String = "No product found, product status not updated to Cancelled"
                                        GlobalFunctions.MsgBox(msg, MsgBoxStyle.Information, "The Key", False)
                                    End If
                                    ' For SolteDex the product moves to "Cancelled", and all tasks
                                    ' tied to this appointment's UID are deleted. One "Cancelled"
                                    ' task then goes to the client's Admin2Ref user.
                                    GlobalApp.ClientData.DeleteTasksByAppointmentUID(appointmentUID)
                                    GlobalApp.ClientData.CreateTask(productId, "", "Cancelled", "", 0, "", GlobalApp.ClientData.DB.Client(0).Admin2Ref, "", "Normal", "Outstanding", Nothing, Nothing, Nothing, Nothing)


                                Else
                                    ' Other versions create cancelled tasks with an empty product
                                    ' id for the combo's diary owner. With no such user, a message
                                    ' says nothing was processed.
                                    Dim EstimateOwner As crmDBA.UserData.UsersRow = GlobalApp.User.GetUserByFullName(CStr(Me.DiaryOwner.SelectedItem))
                                    If Not IsNothing(EstimateOwner) Then
                                        GlobalFunctions.CreateAppointmentCancelledTasks(String.Empty, EstimateOwner.UserRef)
                                    Else
                                        GlobalFunctions.MsgBox("Cancelled Tasks not processed, no advisor", MsgBoxStyle.Information, "The Key", False)
                                    End If
                                End If
                            End If
                        End If
                    Next

                    ' Clears the selection and resets both range sets to the new active date, then
                    ' replays the last view key so that view's own selection rules apply again.
                    selectedAppointments.Clear()

                    Me.ultraCalendarInfo1.SelectedDateRanges.Clear()
                    Me.ultraCalendarInfo1.AlternateSelectedDateRanges.Clear()
                    Me.ultraCalendarInfo1.SelectedDateRanges.Add(newActiveDate)
                    Me.ultraCalendarInfo1.AlternateSelectedDateRanges.Add(newActiveDate)

                    Me.ShowScheduleControl(Me.currentScheduleControl, activeDay, activeDate)


            End Select
        Finally
            Me._isInToolClick = False
        End Try
    End Sub

    ''' <summary>
    ''' Maps a tool key to a view and a selection. Day and WorkWeek share the day view and select in
    ''' the alternate ranges, with a Monday-to-Friday range around currentDate for WorkWeek. Week
    ''' and Month select the active day in the primary ranges. "Today" changes only the active day
    ''' and the selection, and day comes back ByRef as today's Day.
    ''' </summary>
    Private Sub ShowScheduleControl(ByVal controlName As String, ByRef day As Infragistics.Win.UltraWinSchedule.Day, ByRef currentDate As DateTime)

        Dim button As Infragistics.Win.UltraWinToolbars.StateButtonTool

        Select Case controlName

            Case "Today"
                '
                ' set active day
                '
                day = Me.ultraCalendarInfo1.GetDay(DateTime.Today, True)
                Me.ultraCalendarInfo1.ActiveDay = day

                '
                ' Set selected date range, based on workweek or day view.
                '
                button = Me.ultraToolbarsManager1.Tools("WorkWeek")
                If button.Checked Then
                    Me.SelectWorkWeek(DateTime.Today, True)
                Else
                    Me.SelectActiveDay(True)
                End If

            Case "Day", "WorkWeek", "Week", "Month"

                ' View keys are ignored while VerifyToolbarStateButtons is checking a button, so
                ' its own toggle cannot swap the view.
                If Me._suspendStateButtonProcessing Then Exit Select

                ' Set currently visible control to hide by making it invisible.
                Me.ShowScheduleControl(DirectCast(Nothing, Infragistics.Win.UltraWinSchedule.UltraScheduleControlBase))

                '
                ' make sure selected date range only contains active date,
                ' except when a workweek is selected.
                '
                If String.Compare(controlName, "Day", True) = 0 OrElse String.Compare(controlName, "WorkWeek", True) = 0 Then
                    If String.Compare(controlName, "WorkWeek", True) = 0 Then
                        Me.SelectWorkWeek(currentDate, True)
                    Else
                        Me.SelectActiveDay(True)
                    End If

                    Me.ShowScheduleControl(Me.ultraDayView1)

                Else

                    Me.SelectActiveDay(False)

                    If String.Compare(controlName, "Week", True) = 0 Then
                        Me.ShowScheduleControl(Me.ultraWeekView1)
                    ElseIf String.Compare(controlName, "Month", True) = 0 Then
                        ' The month view's visible weeks are reset and its docking reapplied
                        ' before it is shown.
                        Me.ultraMonthViewSingle1.ResetVisibleWeeks()
                        Me.ultraMonthViewSingle1.Dock = DockStyle.Fill
                        Me.ShowScheduleControl(Me.ultraMonthViewSingle1)
                    End If
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Returns unless the change comes from the owners collection, from an owner, or from an
    ''' owner's Enabled property. With exactly one visible owner the week and month views merge
    ''' owners; otherwise they show each owner separately.
    ''' </summary>
    Private Sub ultraCalendarInfo1_CalendarInfoChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.CalendarInfoChangedEventArgs) Handles ultraCalendarInfo1.CalendarInfoChanged
        '
        ' Purpose:
        '   Handles changes in the team view to adjust grouping style
        '   and set OwnerDisplayStyle to proper value.
        '
        ' NOTES: this sample handles changes in the enabled state on the
        '        owners collection, the owner itself and the enabled state.  
        '        In a full application this exact code would better be placed
        '        in owners collection change event to react to more prop ids
        '        (i.e. enabled). Again as descibed elsewhere this is not the 
        '        only way to handle needed ownerdispaly style changes, but is 
        '        included here to provide an example.
        '
        '        See comment on CalendarInfoChanged method in the 
        '        Disconnecting Owner Collection topic within the help file
        '        for more detail about handling owners collection change 
        '        notifications. 
        '
        ' Entry:  
        '   Sender - data objects send this message.
        '   e      - EventArgs.
        '
        If e.PropChangeInfo.FindSource(GetType(Infragistics.Win.UltraWinSchedule.OwnersCollection)) Is Nothing AndAlso _
              (e.PropChangeInfo.FindSource(GetType(Infragistics.Win.UltraWinSchedule.Owner)) Is Nothing AndAlso _
               e.PropChangeInfo.FindPropId(Infragistics.Win.UltraWinSchedule.PropertyIds.Owner_Enabled) Is Nothing) Then
            Exit Sub
        End If


        '
        ' Look at all owners collection setting's to change the view if needed.
        '
        If Me.ultraCalendarInfo1.VisibleOwners.Count = 1 Then
            ' day view's grouping style 
            Me.ultraDayView1.GroupingStyle = Infragistics.Win.UltraWinSchedule.DayViewGroupingStyle.Chronological
            ' remaining views owner display style.
            Me.ultraWeekView1.OwnerDisplayStyle = Infragistics.Win.UltraWinSchedule.OwnerDisplayStyle.Merged
            Me.ultraMonthViewSingle1.OwnerDisplayStyle = Infragistics.Win.UltraWinSchedule.OwnerDisplayStyle.Merged
        Else
            ' day view's grouping style 
            Me.ultraDayView1.GroupingStyle = Infragistics.Win.UltraWinSchedule.DayViewGroupingStyle.DateWithinOwner
            ' remaining views owner display style.
            Me.ultraWeekView1.OwnerDisplayStyle = Infragistics.Win.UltraWinSchedule.OwnerDisplayStyle.Separate
            Me.ultraMonthViewSingle1.OwnerDisplayStyle = Infragistics.Win.UltraWinSchedule.OwnerDisplayStyle.Separate
        End If

        ' set it back since we've adjust it just for this sample.
        Me.ultraDayView1.GroupingStyle = Infragistics.Win.UltraWinSchedule.DayViewGroupingStyle.Chronological
    End Sub

#Region " Supress Owner Code "

    ''' <summary>
    ''' Shifts every selected range by the same number of days: it copies the ranges out, clears the
    ''' collection and re-adds each one moved. With days = 7, a Monday-to-Friday range becomes the
    ''' next Monday-to-Friday. A Nothing collection or zero days changes nothing.
    ''' </summary>
    Private Sub OffsetSelection(ByVal selectedDateRanges As Infragistics.Win.UltraWinSchedule.SelectedDateRanges, ByVal days As Integer)
        If selectedDateRanges Is Nothing Then Exit Sub

        If days = 0 Then Exit Sub

        ' An upper bound of Count - 1 gives exactly Count slots, and an empty collection gives an
        ' empty array.
        Dim dates(selectedDateRanges.Count - 1) As Infragistics.Win.UltraWinSchedule.DateRange
        selectedDateRanges.CopyTo(dates, 0)

        selectedDateRanges.Clear()

        For i As Integer = 0 To dates.GetLength(0) - 1
            Dim range As Infragistics.Win.UltraWinSchedule.DateRange = dates(i)
            selectedDateRanges.Add(range.StartDate.AddDays(days), range.EndDate.AddDays(days))
        Next i

    End Sub

    ''' <summary>
    ''' BeforeScroll stores the first visible day in Tag, so the difference in whole days is the
    ''' scroll distance. The primary ranges move by that distance. The alternate ranges move by
    ''' their own selected-day count in the direction of the scroll, so a forward scroll of 7 days
    ''' with one alternate day selected moves them 1 day.
    ''' </summary>
    Private Sub ultraWeekView1_AfterScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.AfterScrollEventArgs) Handles ultraWeekView1.AfterScroll
        '
        ' Purpose:
        '   Adjust selected date range as necessary after scroll to days.
        '   event params
        ' Entry:
        '   Sender - object that sent the message.
        '   e      - BeforeScroll params
        '
        Dim control As Infragistics.Win.UltraWinSchedule.UltraWeekView = sender

        ' Besides this flag, scrolls that happen while the view lacks focus are skipped, so only
        ' scrolling by the user moves the selection.
        If Me._suspendAutoSelect Then Exit Sub

        ' Only process this event if the user was responsible
        ' for the scroll caused by them scrolling with the scroll bar.
        If Not control.Focused Then Exit Sub

        ' Only a DateTime in Tag, the value BeforeScroll stores, is used to work out the offset.
        If Me.ultraWeekView1.Tag.GetType() Is GetType(DateTime) Then

            Dim firstDay As DateTime = CType(Me.ultraWeekView1.Tag, DateTime)
            ' Both dates are whole days, so TotalDays is already a whole number, and CType only
            ' changes its type.
            Dim offset As Integer = CType(Me.ultraWeekView1.FirstVisibleDay.Date.Subtract(firstDay).TotalDays, Integer)

            ' adjust selected date ranges and their opposites.
            Me.OffsetSelection(Me.ultraCalendarInfo1.SelectedDateRanges, offset)
            Dim direction As Integer = CType(IIf(offset > 0, 1, -1), Integer)
            Me.OffsetSelection(Me.ultraCalendarInfo1.AlternateSelectedDateRanges, direction * Me.ultraCalendarInfo1.AlternateSelectedDateRanges.SelectedDaysCount)
        End If

    End Sub

    Private Sub ultraWeekView1_BeforeScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeScrollEventArgs) Handles ultraWeekView1.BeforeScroll
        '
        ' Purpose:
        '   need to save current first of week if sun or current january date.
        '
        '   Entry:
        '       Sender - control sending the message
        '       e      - params for this event.
        Me.ultraWeekView1.Tag = Me.ultraWeekView1.FirstVisibleDay.Date
    End Sub

    Private Sub ultraMonthViewSingle1_BeforeScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeScrollEventArgs) Handles ultraMonthViewSingle1.BeforeScroll
        '
        ' Purpose:
        '   need to save current first of month if sun or current first of month.
        '
        '   Entry:
        '       Sender - control sending the message
        '       e      - params for this event.
        Me.ultraMonthViewSingle1.Tag = Me.ultraMonthViewSingle1.FirstVisibleDay.Date
    End Sub

    ''' <summary>
    ''' Unlike the week view, both range sets move by the same number of days as the scroll.
    ''' </summary>
    Private Sub ultraMonthViewSingle1_AfterScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.AfterScrollEventArgs) Handles ultraMonthViewSingle1.AfterScroll
        '
        ' Purpose:
        '   Adjust selected date range as necessary after scroll to days.
        '   event params
        ' Entry:
        '   Sender - object that sent the message.
        '   e      - BeforeScroll params
        '
        Dim control As Infragistics.Win.UltraWinSchedule.UltraMonthViewSingle = sender
        ' Supress Event if it was not suer driven scroll.
        If Me._suspendAutoSelect Then Exit Sub

        ' Only process this event if the user was responsible
        ' for the scroll caused by them scrolling with the scroll bar.
        If Not control.Focused Then Exit Sub

        If Me.ultraMonthViewSingle1.Tag.GetType() Is GetType(Date) Then

            Dim firstDay As DateTime = CType(Me.ultraMonthViewSingle1.Tag, DateTime)
            Dim offset As Integer = CType(Me.ultraMonthViewSingle1.FirstVisibleDay.Date.Subtract(firstDay).TotalDays, Integer)

            ' adjust selected date ranges and their opposites.
            Me.OffsetSelection(Me.ultraCalendarInfo1.SelectedDateRanges, offset)
            Me.OffsetSelection(Me.ultraCalendarInfo1.AlternateSelectedDateRanges, offset)
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Name of the owner whose data is loaded. It reads as an empty string, never Nothing, so
    ''' callers use Length and comparisons without a null check.
    ''' </summary>
    Private Property PreviousSelectedDiaryOwner() As String
        Get
            If _previousSelectedDiaryOwner Is Nothing Then Return String.Empty
            Return _previousSelectedDiaryOwner
        End Get
        Set(ByVal value As String)
            _previousSelectedDiaryOwner = value
        End Set
    End Property

    Private _previousSelectedDiaryOwner As String

    ''' <summary>
    ''' Whether the diary shown is the logged-in user's: the owner box lists full names, so the
    ''' owner is found by name and compared by user reference.
    ''' </summary>
    Private Function IsOwnDiary() As Boolean
        Return String.Compare(GlobalApp.User.FindUserByFullName(Me.PreviousSelectedDiaryOwner), GlobalApp.CurrentUser.UserRef, True) = 0
    End Function

    ''' <summary>
    ''' Switches the loaded diary to the combo's owner; a case-insensitive match with the loaded
    ''' owner does nothing. Under Exchange it pushes the previous owner's appointments, unbinds and
    ''' empties the table, pulls the new owner's mailbox, rebinds, and logs each step to the daily
    ''' file. Otherwise SaveDiary stores the old diary and the database is read for the new one.
    ''' After that it records the owner, sets appointment actions and offers contact history.
    ''' </summary>
    Private Sub DiaryOwnerChanged()
        If String.Compare(Me.PreviousSelectedDiaryOwner, CStr(Me.DiaryOwner.SelectedItem), True) = 0 Then Exit Sub
        If Me.UseExchangeServer Then
            Dim diaryUser As crmDBA.UserData.UsersRow = GlobalApp.User.GetUser(GlobalApp.User.FindUserByFullName(CStr(Me.DiaryOwner.SelectedItem)))
            If diaryUser Is Nothing Then
                ' An unknown owner disables Panel1; only a known owner's mailbox read enables it
                ' again.
                Me.Panel1.Enabled = False
            End If
            If Me.PreviousSelectedDiaryOwner.Length > 0 Then
                '   need to Save appointments for previous diary owner.
                Dim prevuser As crmDBA.UserData.UsersRow = GlobalApp.User.GetUser(GlobalApp.User.FindUserByFullName(Me.PreviousSelectedDiaryOwner))
                If Not prevuser Is Nothing Then
                    Using writer As New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\ExchangeTimings" & Now.ToShortDateString.Replace("/", String.Empty) & ".txt", True)
                        writer.WriteLine("Action: Updating appointments for " & prevuser.ToString)
                        writer.WriteLine("Time: " & Now.ToShortTimeString)
                        writer.WriteLine()
                    End Using
                    Dim prevemail As String = prevuser.Email
                    If prevemail.Length > 0 Then
                        Me.SyncroniseDiaryWithExchange(prevemail)
                    Else
                        GlobalFunctions.MsgBox("No email address entered for user, no data saved", MsgBoxStyle.Information, "The Key", False)
                    End If
                End If
                ' The table is cleared with its bindings removed, so the next owner's appointments
                ' start from an empty table. Seconds gives only the seconds part of the elapsed
                ' time, 0 to 59.
                Dim clearStart As DateTime = Now
                Me.RemoveAppointmentBindings()
                Me.DiaryAdapter.DiaryDataSet.Appointments.Clear()
                Dim clearEnd As DateTime = Now
                Using writer As New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\ExchangeTimings" & Now.ToShortDateString.Replace("/", String.Empty) & ".txt", True)
                    writer.WriteLine("Action: Removing bindings for diary control and clearing dataset")
                    writer.WriteLine("Date: " & clearStart.ToString)
                    writer.WriteLine("Time taken to bind data: " & clearEnd.Subtract(clearStart).Seconds.ToString & " seconds")
                    writer.WriteLine()
                End Using
            End If

            If Not diaryUser Is Nothing Then
                Using writer As New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\ExchangeTimings" & Now.ToShortDateString.Replace("/", String.Empty) & ".txt", True)
                    writer.WriteLine("Action: Retrieving appointments for " & diaryUser.ToString)
                    writer.WriteLine("Time: " & Now.ToShortTimeString)
                    writer.WriteLine()
                End Using
                Dim email As String = diaryUser.Email
                ' Reading the new owner's mailbox fills the emptied Appointments table before it
                ' is bound again below.
                If email.Length > 0 Then
                    ' Read new user appointments into Diary Dataset
                    Me.SyncroniseDiaryWithExchange(email)
                Else
                    GlobalFunctions.MsgBox("No email address entered for user, no data saved", MsgBoxStyle.Information, "The Key", False)
                End If
                Me.Panel1.Enabled = True
            End If
            Dim bindStart As DateTime = Now
            ' Rebinding runs in every Exchange switch, whether or not the new owner was found.
            Me.SetAppointmentBindings()
            Dim bindEnd As DateTime = Now
            Using writer As New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\ExchangeTimings" & Now.ToShortDateString.Replace("/", String.Empty) & ".txt", True)
                writer.WriteLine("Action: Databind appointments to diary control")
                writer.WriteLine("Time: " & bindStart.ToShortTimeString)
                writer.WriteLine("Time taken to bind data: " & bindEnd.Subtract(bindStart).Seconds.ToString & " seconds")
                writer.WriteLine()
            End Using
        Else
            ' SaveDiary still sees the old owner in PreviousSelectedDiaryOwner, so the old diary
            ' is saved before DataBindCalendarInfo clears the dataset.
            Me.SaveDiary() ' will call functions to save dataset
            Me.DataBindCalendarInfo()
        End If
        ' Recorded only after the save and the load, so both of them worked with the old owner.
        Me.PreviousSelectedDiaryOwner = CStr(Me.DiaryOwner.SelectedItem)
        ' Appointment actions are allowed only on the logged-in user's own diary.
        If IsOwnDiary() Then
            '   need to determine if we are looking at other users diary.
            '   watch out this could get nasting, bearing in mind we
            '   do not want to save changes to appointments for other users.
            Me.ultraCalendarInfo1.AppointmentActionsEnabled = True
        Else
            Me.ultraCalendarInfo1.AppointmentActionsEnabled = False
        End If
        ' Offers contact history for the user's own past client appointments that have none. Yes
        ' loads the appointment's client and opens a form. When Display succeeds, the new history
        ' UID is written to the appointment row so it is not offered again. The client data is
        ' saved after each Yes, and Abort stops the prompts.
        If String.Compare(GlobalApp.User.GetUserByFullName(CStr(Me.DiaryOwner.SelectedItem)).UserRef, GlobalApp.CurrentUser.UserRef, True) = 0 Then
            ' The client that was current before the prompts; it is reloaded afterwards if the
            ' prompts switched to another one.
            Dim ClientRef As String = GlobalApp.ClientData.ClientRef
            For Each row As crmDBA.DiaryDataSet.AppointmentsRow In Me.DiaryAdapter.DiaryDataSet.Appointments
                If row.ContactHistoryUID.Length = 0 AndAlso row.ClientRef.Length > 0 AndAlso DateTime.Compare(row.StartDateTime, System.DateTime.Today) < 0 Then
                    Dim headingDialog As New AppointmentContactHistoryDialog(row.Description, row.StartDateTime)
                    Dim result As DialogResult = headingDialog.ShowDialog()
                    headingDialog.Dispose()
                    If result = Windows.Forms.DialogResult.Abort Then
                        Exit For
                    ElseIf result = Windows.Forms.DialogResult.Yes Then
                        ' Create a new contact history detail and add the details to the form.
                        GlobalApp.ClientData.Load(row.ClientRef, Nothing)
                        Dim contactDetailsRow As crmDBA.ClientDataSet.ContactHistoryRow = GlobalApp.ClientData.DB.ContactHistory.NewContactHistoryRow
                        With contactDetailsRow
                            .ClientRef = row.ClientRef
                            .UID = crmDBA.DataAccess.uniqueKey()
                            .ContactDateTime = Now
                        End With

                        Dim contactHistoryDetailForm As IFormContactHistoryDetail = ContactHistoryDetailFormFactory_Create()
                        If contactHistoryDetailForm.Display(contactDetailsRow) Then
                            row.ContactHistoryUID = contactDetailsRow.UID
                        End If
                        CType(contactHistoryDetailForm, Windows.Forms.Form).Dispose()
                        ' Save the contact
                        GlobalApp.ClientData.Save(True, "", True)


                    End If
                End If
            Next
            If Not ClientRef Is Nothing AndAlso ClientRef <> GlobalApp.ClientData.ClientRef Then
                GlobalApp.ClientData.Load(ClientRef, "")
            End If
        End If


    End Sub

    ''' <summary>
    ''' Fills in defaults on each new appointment row without overwriting anything already set. A
    ''' row whose KeyAppointment is explicitly False is left untouched. Every other row is marked as
    ''' created by this system. It then gets the diary owner's user, the currently loaded client, a
    ''' new UID and a product. For SolteDex the product is the most recently created one; otherwise
    ''' it is the first product row.
    ''' </summary>
    Private Sub _diaryAdapter_AppointmentAdded(ByVal sender As Object, ByVal e As crmDBA.DiaryDataSet.AppointmentsRowChangeEvent) Handles _diaryAdapter.AppointmentAdded
        '
        ' set keyAppointment to true , so we know when appointments are removed they where created using
        ' the system..and thefore should be removed by the system and not outlook or some other mechanism.
        '

        If Not e.Row.IsKeyAppointmentNull AndAlso Not e.Row.KeyAppointment Then Return
        e.Row.KeyAppointment = True

        '
        ' If the user reference is not set then default.
        '
        If e.Row.UserRef.Length = 0 Then
            e.Row.UserRef = GlobalApp.User.FindUserByFullName(CStr(Me.DiaryOwner.SelectedItem))
        End If

        '
        ' If the client reference is not set then default.
        '
        If e.Row.ClientRef.Length = 0 Then
            e.Row.ClientRef = GlobalApp.ClientData.ClientRef
        End If

        If e.Row.UID.Length = 0 Then
            e.Row.UID = crmDBA.DataAccess.uniqueKey()
        End If


        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.SolteDex Then
            Dim MostRecentProduct As crmDBA.ClientDataSet.ClientProductsRow = Nothing
            Dim SortedClientProducts As crmDBA.ClientDataSet.ClientProductsRow() = GlobalApp.ClientData.DB.ClientProducts.Select(String.Empty, "Created_Date DESC")
            If SortedClientProducts.Length > 0 Then
                MostRecentProduct = SortedClientProducts(0)
            End If

            If Not MostRecentProduct Is Nothing Then
                If e.Row.ProductId.Length = 0 Then
                    e.Row.ProductId = MostRecentProduct.ID
                End If


            End If
        Else
            If GlobalApp.ClientData.DB.ClientProducts.Rows.Count > 0 Then
                If e.Row.ProductId.Length = 0 Then
                    e.Row.ProductId = GlobalApp.ClientData.DB.ClientProducts(0).ID
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Looks the user up through FindUserByName, where the other lookups in this class use full
    ''' names.
    ''' </summary>
    Private ReadOnly Property User(ByVal username As String) As crmDBA.UserData.UsersRow
        Get
            Return GlobalApp.User.GetUser(GlobalApp.User.FindUserByName(username))
        End Get
    End Property
    ''' <summary>
    ''' Under Exchange the built-in dialog is always cancelled. For the first selected appointment
    ''' that has a client and is a KeyAppointment, ClientAppointment opens instead, with the advisor
    ''' shown as first name and surname. After the dialog it reloads the client. Unless start,
    ''' finish, advisor and location are all unchanged, it enables a reminder and creates
    ''' rescheduled tasks and emails. When Exchange is off the built-in dialog shows as normal.
    ''' </summary>
    Private Sub ultraCalendarInfo1_BeforeDisplayAppointmentDialog(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.DisplayAppointmentDialogEventArgs) Handles ultraCalendarInfo1.BeforeDisplayAppointmentDialog
        If UseExchangeServer Then
            e.Cancel = True
            'If we're showing a client appointment, find the details and add them to the appointment form.
            ' this should only be done for a client appoinment..

            Dim selectedAppointments As Infragistics.Win.UltraWinSchedule.SelectedAppointmentsCollection = Me.ultraCalendarInfo1.SelectedAppointments
            If selectedAppointments.Count = 0 Then
                Exit Sub
            End If
            Dim appointment As Infragistics.Win.UltraWinSchedule.Appointment = selectedAppointments.Item(0)
            Dim ClientRef As String = String.Empty
            Dim rowAppointment As crmDBA.DiaryDataSet.AppointmentsRow = CType(DirectCast(appointment.BindingListObject, System.Data.DataRowView).Row, crmDBA.DiaryDataSet.AppointmentsRow)

            If CObj(rowAppointment.ClientRef) IsNot DBNull.Value Then ClientRef = CStr(rowAppointment("ClientRef"))

            ' clientRef will not be set unless the appointment is a client appointment.
            ' check if KeyAppointment to ensure not an exchange appointment.
            If ClientRef Is Nothing Then Exit Sub
            If ClientRef.Length = 0 Then Exit Sub
            If Not rowAppointment.KeyAppointment Then Exit Sub

            Using appointmentDialog As New ClientAppointment(appointment)
                Dim advisor As crmDBA.UserData.UsersRow = GlobalApp.User.GetUser(rowAppointment.UserRef)
                ' The name is the first name and a space, then the surname. With no surname the
                ' trailing space is dropped, so "First" alone stays "First" and both together give
                ' "First Last".
                Dim advisorName As New System.Text.StringBuilder
                If Not advisor.IsFirstnameNull AndAlso advisor.Firstname.Length > 0 Then
                    advisorName.Append(advisor.Firstname).Append(" ")
                End If
                If Not advisor.IsSurnameNull Then
                    advisorName.Append(advisor.Surname)
                ElseIf advisorName.Length > 0 Then
                    advisorName.Remove(advisorName.Length - 1, 1)
                End If

                appointmentDialog.Advisor.SelectedItem = advisorName.ToString
                Dim StartDateTime As DateTime = appointment.StartDateTime
                Dim FinishDateTime As DateTime = appointment.EndDateTime
                Dim Location As String = appointment.Location

                If appointmentDialog.ShowDialog() = DialogResult.Cancel Then

                    Exit Sub
                End If

                Dim strError As String = Nothing
                If Not GlobalApp.ClientData.Load(ClientRef, strError) Then

                    Exit Sub
                End If

                Dim newOwner As crmDBA.UserData.UsersRow = GlobalApp.User.GetUserByFullName(CStr(appointmentDialog.Advisor.SelectedItem))
                Dim newLocation As crmDBA.UserData.ListsRow = CType(appointmentDialog.AppointmentLocation.SelectedItem, crmDBA.UserData.ListsRow)

                ' Choosing a different advisor removes the appointment from this diary.
                If String.Compare(advisor.UserRef, newOwner.UserRef, True) <> 0 Then appointment.IsRemoved = True
                ' When nothing changed, no reminder, tasks or emails are produced.
                If DateTime.Compare(StartDateTime, appointmentDialog.StartDateTime) = 0 AndAlso DateTime.Compare(FinishDateTime, appointmentDialog.FinishDateTime) = 0 AndAlso _
                    String.Compare(newOwner.UserRef, advisor.UserRef, True) = 0 AndAlso String.Compare(Location, newLocation.ItemValue, True) = 0 Then
                    Exit Sub
                End If

                ' will remind us in 15 minutes before  appointment, usefull when ringing before appointment.
                appointmentDialog.Appointment.Reminder.Enabled = True
                appointmentDialog.Appointment.Reminder.DisplayInterval = 15


                ' Create the rescheduled tasks,
                ' 
                ' If we are rescheduling product stage then something new needs to happen it may mean we have to change the task as not
                ' done to pick up new appointment date or product stage stuff is valid whereever we customise it.
                GlobalFunctions.CreateAppointmentReScheduledTasks(appointmentDialog.ProductID, newOwner.UserRef, appointmentDialog.StartDateTime, appointmentDialog.AppointmentUID, appointmentDialog.AppointmentLocation.Text)

                GlobalFunctions.SendAppointmentReScheduleConfirmationEmails(newOwner, GlobalApp.ClientData.DB.Client(0), newLocation, appointmentDialog.StartDateTime, "Re-schedule confirmation of appointment for " & appointmentDialog.StartDateTime.ToString)
            End Using
        End If

    End Sub

    ''' <summary>
    ''' Dragging appointments in the day view is always cancelled, so times change only through the
    ''' dialogs.
    ''' </summary>
    Private Sub ultraDayView1_BeforeAppointmentsMoved(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.CancelableAppointmentsEventArgs) Handles ultraDayView1.BeforeAppointmentsMoved
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Resizing appointments in the day view is always cancelled, for the same reason as dragging.
    ''' </summary>
    Private Sub ultraDayView1_BeforeAppointmentResized(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeAppointmentResizedEventArgs) Handles ultraDayView1.BeforeAppointmentResized
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Does nothing while no owner is selected. After the diary switches, the "for client" tool is
    ''' enabled if a client is current; Form1_Load had left it disabled.
    ''' </summary>
    Private Sub Go_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Go.Click
        If Me.DiaryOwner.SelectedIndex = -1 Then Exit Sub
        Me.DiaryOwnerChanged()
        If Not (GlobalApp.ClientData.ClientRef Is Nothing OrElse GlobalApp.ClientData.ClientRef.Length = 0) Then
            Dim t As Infragistics.Win.UltraWinToolbars.ToolBase = Me.ultraToolbarsManager1.Tools("AddAppointmentFor")

            t.SharedProps.Enabled = True
        End If

    End Sub

End Class
