' Books a new client appointment for the selected advisor, or edits one passed in, and writes it
' to a diary calendar. The constructor sets the mode: with no argument the form's own calendar
' info is bound to the diary data set; with outside calendar info, new appointments go only into
' that collection; with an existing Appointment the fields are preloaded for editing. On OK the
' date and time controls are combined and an Exchange mailbox check may run before the appointment
' is updated or added. In the form's own calendar mode the diary is then synchronised with
' Exchange or Outlook, or saved. The AppointmentAdded handler fills in missing keys on new diary
' rows and caches the UID and product id that the public properties return, while the validation
' handlers enable OK only when the date and both times pass.
Imports Infragistics.Win.UltraWinSchedule

Public Class ClientAppointment

#Region "Member Variables"

  ''' <summary>
  ''' Created lazily by DiaryAdapter; declared WithEvents so that its AppointmentAdded event reaches
  ''' the handler below.
  ''' </summary>
  Private WithEvents _diaryAdapter As crmDBA.Diary
  Private _dbSettings As crmDBA.DataAccess.DBSetting
  Private _exchangeServer As crmLinks.ExchangeServer
  ''' <summary>
  ''' Nothing means the setting has not been read yet; UseExchangeServer fills it once and reuses
  ''' it.
  ''' </summary>
  Private _useExhangeServer As Nullable(Of Boolean)
  Private _exchangeServerAddress As String

  ''' <summary>
  ''' Set only by the constructor that takes calendar info; when it is set, btnOK adds the
  ''' appointment here and does no binding, synchronising or saving.
  ''' </summary>
  Private _ultraCalendarInfo As UltraCalendarInfo 'used in ultraCalendar control to display appts
  ''' <summary>
  ''' Advisor captured at load; btnOK compares it with the current choice to decide between editing
  ''' in place and creating a new appointment.
  ''' </summary>
  Private _previousAdvisor As String

#Region "Time Stuff"
  Private _finishDateTime As DateTime
#End Region

  Private _appointment As Appointment
  Private _appointmentUID As String
  Private _productID As String

#End Region

  ''' <summary>
  ''' Binding happens only in the form's own calendar mode, with today selected; an empty date
  ''' defaults to now so that StartDateTime has a date to combine with.
  ''' </summary>
  Private Sub ClientAppointment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    If _ultraCalendarInfo Is Nothing Then
      Me.ultraCalendarInfo1.SelectedDateRanges.Clear()
      Me.ultraCalendarInfo1.AlternateSelectedDateRanges.Clear()
      Me.ultraCalendarInfo1.SelectedDateRanges.Add(DateTime.Today)
      Me.ultraCalendarInfo1.AlternateSelectedDateRanges.Add(DateTime.Today)
      SetAppointmentBindings()
    End If

    If ApptDate.HasValue = False Then
      ApptDate.DateValue = DateTime.Now
    End If

    _previousAdvisor = Advisor.SelectedItem
  End Sub

  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    'get the email address of the adviser's attendee, if one populated
    Dim advisorEmail As String = GlobalApp.User.GetUserByFullName(CType(Advisor.SelectedItem, String)).Email

    'says use exchange server
    If UseExchangeServer Then
      'retrieve the vbscript value....if the customerSetting value now exists us this for the test
      If Not Boolean.Parse(GlobalApp.User.GetValue("ExchangeMailboxFormat", "False")) Then
        ExchangeServer.Mailbox = ExchangeServerAddress & advisorEmail.Split("@"c)(0)
      Else
        ExchangeServer.Mailbox = ExchangeServerAddress & advisorEmail
      End If

      ' Returning here leaves DialogResult unset, so the dialog stays open for another advisor to
      ' be chosen.
      If Not ExchangeServer.IsMailBoxActive Then
        MessageBox.Show("The mailbox for the selected advisor is currently in-active, the" & ControlChars.CrLf & _
                "appointment can not be booked, please select another advisor.", "In-Active mailbox", MessageBoxButtons.OK)
        Return
      End If
    End If

    ' The existing appointment is edited in place only when the advisor is unchanged, compared
    ' case-insensitively; a changed advisor or no appointment creates a new one, and nothing here
    ' removes the old one.
    If Not _appointment Is Nothing AndAlso String.Compare(_previousAdvisor, CType(Advisor.SelectedItem, String), True) = 0 Then
      If AppointmentLocation.Items.Count > 0 Then
        _appointment.Location = AppointmentLocation.SelectedItem.ToString()
      End If
      _appointment.StartDateTime = StartDateTime
      _appointment.EndDateTime = FinishDateTime
      _appointment.Description = Description.Text
    Else
      Dim newAppointment As New Appointment(StartDateTime, FinishDateTime)
      If AppointmentLocation.Items.Count > 0 Then
        newAppointment.Location = AppointmentLocation.SelectedItem.ToString()
      End If

      ' Contact details come from the first client row, so a client must be loaded before OK is
      ' pressed.
      Dim row As crmDBA.ClientDataSet.ClientRow = GlobalApp.ClientData.DB.Client(0)

      Dim desc As New System.Text.StringBuilder()

      ' Any user text comes first, followed by a blank line, then the generated client summary.
      If Description.Text.Length <> 0 Then
        desc.AppendLine(Description.Text).AppendLine()
      End If
      desc.Append("Client Name: ").AppendLine(row.Salutation)
      desc.Append("Mobile: ").AppendLine(row.Mobile_Tel_No_1)
      desc.Append("Home: ").AppendLine(row.Home_Tel_No_1)
      desc.Append("Work: ").AppendLine(row.Work_Tel_No_1)
      desc.Append("Email Address: ").AppendLine(row.Email_1)

      If Not AppointmentLocation.SelectedItem Is Nothing Then
        desc.Append("Location of Appointment: ").AppendLine(AppointmentLocation.SelectedItem.ToString())
      End If

      desc.Append("Source of Lead: ").AppendLine(row.Source)
      desc.Append("Sub Source of Lead: ").AppendLine(row.Source_code)
      desc.Append("Appointment Booked By: ").AppendLine(GlobalApp.CurrentUser.User_Name)

      newAppointment.Description = desc.ToString()

      ' Outside calendar mode: the appointment is only added to the caller's collection, and
      ' saving is left to the caller.
      If Not _ultraCalendarInfo Is Nothing Then
        _appointment = _ultraCalendarInfo.Appointments.Add(newAppointment)
      Else
        ' This collection is bound to the diary data set's Appointments table, so the add puts a
        ' row there; the AppointmentAdded handler fills missing keys on new rows.
        _appointment = ultraCalendarInfo1.Appointments.Add(newAppointment)
        If UseExchangeServer Then
          ' Exchange sync runs only when the advisor has an email; this branch never calls
          ' UpdateDiaryDataSet, so without an email the appointment is only shown a message about.
          If advisorEmail.Length > 0 Then
            ExchangeServer.SyncronizeCalendar(DiaryAdapter.DiaryDataSet, ultraCalendarInfo1.Appointments)
          Else
            GlobalFunctions.MsgBox("Unable to create appointment no email address entered", _
            MsgBoxStyle.Information, "The Key", False)
          End If
        Else
          If GlobalApp.Links.OUTLOOK_enabled Then
            Try
              ' Outlook sync runs only when the logged-in user is the selected advisor, using a
              ' case-sensitive compare; a sync failure is logged and the save below still runs.
              If String.Compare(GlobalApp.CurrentUser.User_Name, CType(Advisor.SelectedItem, String)) = 0 Then
                Dim links As New crmLinks.OutlookLinks

                links.SyncronizeCalendar(DiaryAdapter.DiaryDataSet, ultraCalendarInfo1.Appointments)

              End If
            Catch ex As Exception
              GlobalApp.AddMIerror("Outlook Syncronise error " + ex.ToString, "")
              Call GlobalFunctions.LogError("Outlook Syncronise error" + System.Environment.NewLine + ex.Message, False, True)
            End Try
          End If
          DiaryAdapter.UpdateDiaryDataSet()
        End If
      End If
    End If
    ' Reached on every path except the inactive mailbox return, including when the appointment
    ' could not be synced for lack of an email.
    Me.DialogResult = Windows.Forms.DialogResult.OK
  End Sub

#Region "Bind UltraCalendarInfo to Appointments diary table"

  ''' <summary>
  ''' Built on first use with the global database settings and then reused, so every caller shares
  ''' one data set.
  ''' </summary>
  Private ReadOnly Property DiaryAdapter() As crmDBA.Diary
    Get

      If _diaryAdapter Is Nothing Then
        _dbSettings = GlobalApp.DBsettings
        _diaryAdapter = New crmDBA.Diary(_dbSettings)
      End If

      Return _diaryAdapter
    End Get
  End Property

  ''' <summary>
  ''' Clears the diary data set, then fills it with the selected advisor's diary; on failure it
  ''' shows the error and returns False, leaving the data set empty.
  ''' </summary>
  Private Function DataBindCalendarInfo() As Boolean
    Dim returnVal As Boolean = False

    'clear out any data
    DiaryAdapter.DiaryDataSet.Clear()

    Try
      DiaryAdapter.FillDiaryDataSetByUserRef(GlobalApp.User.GetUserByFullName(Advisor.SelectedItem).UserRef)

    Catch exp As Exception
      MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Return returnVal
    End Try

    Return True
  End Function

  Private Sub SetAppointmentBindings()

    ' Maps each appointment property to a column of the Appointments table; the column names must
    ' match that table exactly.
    ultraCalendarInfo1.DataBindingsForAppointments.SetDataBinding(DiaryAdapter.DiaryDataSet, "Appointments")

    ultraCalendarInfo1.DataBindingsForAppointments.SubjectMember = "Subject"
    ultraCalendarInfo1.DataBindingsForAppointments.DescriptionMember = "Description"
    ultraCalendarInfo1.DataBindingsForAppointments.StartDateTimeMember = "StartDateTime"
    ultraCalendarInfo1.DataBindingsForAppointments.EndDateTimeMember = "EndDateTime"
    ultraCalendarInfo1.DataBindingsForAppointments.AllDayEventMember = "AllDayEvent"
    ultraCalendarInfo1.DataBindingsForAppointments.ReminderEnabledMember = "ReminderEnabled"
    ultraCalendarInfo1.DataBindingsForAppointments.ReminderIntervalMember = "ReminderInterval"
    ultraCalendarInfo1.DataBindingsForAppointments.ReminderUnitsMember = "ReminderUnits"
    ultraCalendarInfo1.DataBindingsForAppointments.OwnerKeyMember = "OwnerKey"
    ultraCalendarInfo1.DataBindingsForAppointments.RecurrenceIdMember = "RecurrenceId"
    ultraCalendarInfo1.DataBindingsForAppointments.RecurrenceMember = "Recurrence"
    ultraCalendarInfo1.DataBindingsForAppointments.OriginalStartDateTimeMember = "OriginalStartDateTime"
    ultraCalendarInfo1.DataBindingsForAppointments.AllPropertiesMember = "AllProperties"
    ultraCalendarInfo1.DataBindingsForAppointments.DataKeyMember = "UserRef"  'this will maintain the appointment selected
  End Sub

#End Region

  Private Sub Advisor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Advisor.SelectedIndexChanged
  End Sub

  ''' <summary>
  ''' Only blank fields are filled, so values already on the row are kept: UserRef from the selected
  ''' advisor, ClientRef from the current client, and UID from a new unique key.
  ''' </summary>
  Private Sub _diaryAdapter_AppointmentAdded(ByVal sender As Object, ByVal e As crmDBA.DiaryDataSet.AppointmentsRowChangeEvent) _
  Handles _diaryAdapter.AppointmentAdded
    If e.Row.UserRef.Length = 0 Then e.Row.UserRef = GlobalApp.User.GetUserByFullName(Advisor.SelectedItem).UserRef()
    If e.Row.ClientRef.Length = 0 Then e.Row.ClientRef = GlobalApp.ClientData.ClientRef

    If e.Row.UID.Length = 0 Then e.Row.UID = crmDBA.DataAccess.uniqueKey()
    _appointmentUID = e.Row.UID


    ' For this CD version the product is the first one found by status, in the order Tracking
    ' Lead, Cancelled, No Show; if none is found the user is warned and ProductId stays blank.
    If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.FenvaDor Then

      Dim clientProduct As crmDBA.ClientDataSet.ClientProductsRow

      clientProduct = GlobalApp.ClientData.GetProductByStatus("Tracking Lead", True)

      If clientProduct Is Nothing Then
        clientProduct = GlobalApp.ClientData.GetProductByStatus("Cancelled", True)
        If clientProduct Is Nothing Then
          clientProduct = GlobalApp.ClientData.GetProductByStatus("No Show", True)
        End If
      End If
      If Not clientProduct Is Nothing Then
        If e.Row.ProductId.Length = 0 Then e.Row.ProductId = clientProduct.ID()
      Else
        MessageBox.Show("There is currently no product with a status of Tracking Lead, Cancelled or" & ControlChars.NewLine & _
                        "No Show, this appointment will not be associated with a product.", "Product Not Found", MessageBoxButtons.OK, MessageBoxIcon.Warning)
      End If

    Else

      ' For other versions the first client product is used, and with no products ProductId stays
      ' as it was.
      If GlobalApp.ClientData.DB.ClientProducts.Rows.Count > 0 Then
        If e.Row.ProductId.Length = 0 Then e.Row.ProductId = GlobalApp.ClientData.DB.ClientProducts(0).ID()
      End If

    End If

    ' Cached so that ProductID returns it without reading the bound row.
    _productID = e.Row.ProductId

  End Sub

#Region "Start and Finish times"

  ''' <summary>
  ''' Takes the date from ApptDate and the hours and minutes from tmlStart, with seconds set to
  ''' zero; for example a date D with start 9:30 gives D at 09:30:00.
  ''' </summary>
  Public Overloads Property StartDateTime() As DateTime
    Get
      Return New DateTime(ApptDate.DateValue.Year, ApptDate.DateValue.Month, ApptDate.DateValue.Day, tmlStart.Hours, tmlStart.Minutes, 0)
    End Get
    Set(ByVal value As DateTime)
      ApptDate.DateValue = value
      tmlStart.TimeOfDay = value.TimeOfDay()
    End Set
  End Property

  ''' <summary>
  ''' Uses the same ApptDate as the start, and the setter changes only the time. An appointment from
  ''' 23:00 on D to 01:00 on D+1 therefore reloads as finishing at 01:00 on D, which start-time
  ''' validation then flags.
  ''' </summary>
  Public Overloads Property FinishDateTime() As DateTime
    Get
      Return New DateTime(ApptDate.DateValue.Year, ApptDate.DateValue.Month, ApptDate.DateValue.Day, tmlFinish.Hours, tmlFinish.Minutes, 0)

    End Get

    Set(ByVal value As DateTime)
      tmlFinish.TimeOfDay = value.TimeOfDay()
    End Set

  End Property

#End Region

#Region "Exchange Server Details Properties"

  ''' <summary>
  ''' The setting is read once, then a trailing slash is added: "srv" becomes "srv/" and "srv/"
  ''' stays as it is. For an empty value LastIndexOf returns -1, which equals Length - 1, so it
  ''' stays empty.
  ''' </summary>
  Private ReadOnly Property ExchangeServerAddress() As String
    Get
      Dim result As String

      If _exchangeServerAddress Is Nothing Then
        _exchangeServerAddress = GlobalApp.User.GetValue("ExchangeServerAddress", "")
      End If

      result = _exchangeServerAddress

      If result.LastIndexOf("/") <> (result.Length - 1) Then
        result += "/"
      End If

      Return result
    End Get
  End Property

  ''' <summary>
  ''' Boolean.Parse throws FormatException if the stored text is not True or False.
  ''' </summary>
  Private ReadOnly Property UseExchangeServer() As Boolean
    Get
      If Not _useExhangeServer.HasValue Then
        _useExhangeServer = Boolean.Parse(GlobalApp.User.GetValue("UseExchangeServer", "False"))
      End If

      Return _useExhangeServer.Value
    End Get
  End Property

  ''' <summary>
  ''' A password stored with a leading "~" has the rest of its text passed to StringDecrypt; any
  ''' other value is used as it stands. The credential is built once per form.
  ''' </summary>
  Private ReadOnly Property ExchangeServer() As crmLinks.ExchangeServer
    Get
      If _exchangeServer Is Nothing Then
        _exchangeServer = New crmLinks.ExchangeServer(False)
        Dim tempPass As String = GlobalApp.User.GetValue("NetworkCredentialPassword", "")
        Dim pass As String = Nothing
        If tempPass.IndexOf("~") = 0 Then
          pass = crmDBA.EncryptionRC2.StringDecrypt(tempPass.Substring(1))
        Else
          pass = tempPass
        End If
        _exchangeServer.NetworkCredential = New System.Net.NetworkCredential( _
              GlobalApp.User.GetValue("NetworkCredentialUsername", ""), pass, _
              GlobalApp.User.GetValue("NetworkCredentialDomain", ""))
      End If
      Return _exchangeServer
    End Get
  End Property

#End Region

  Private Sub DataBindTimeValues()

  End Sub

  ''' <summary>
  ''' Every constructor fills the advisor combo and office locations and selects the first advisor,
  ''' before Load captures _previousAdvisor.
  ''' </summary>
  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call.
    GlobalApp.User.FillCombo(Advisor, True, "", False, False, True, True, False)
    AppointmentLocation.DataSource = GlobalApp.User.GetListRowsByGroupName("OfficeLocations")
    Advisor.SelectedIndex = 0

  End Sub

  ''' <summary>
  ''' Outside calendar mode: Load skips binding because this field is set.
  ''' </summary>
  Public Sub New(ByVal ultraCalendarInfo As UltraCalendarInfo)
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    _ultraCalendarInfo = ultraCalendarInfo

    GlobalApp.User.FillCombo(Advisor, True, "", False, False, True, True, False)
    AppointmentLocation.DataSource = GlobalApp.User.GetListRowsByGroupName("OfficeLocations")
    Advisor.SelectedIndex = 0

  End Sub

  ''' <summary>
  ''' Edit mode: the StartDateTime setter sets both the date and the start time, so it must run
  ''' before FinishDateTime, which sets only the finish time.
  ''' </summary>
  Public Sub New(ByVal appointment As Appointment)
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    GlobalApp.User.FillCombo(Advisor, True, "", False, False, True, True, False)
    AppointmentLocation.DataSource = GlobalApp.User.GetListRowsByGroupName("OfficeLocations")
    Advisor.SelectedIndex = 0

    _appointment = appointment

    AppointmentLocation.Text = appointment.Location

    DataBindTimeValues()
    StartDateTime = appointment.StartDateTime
    FinishDateTime = appointment.EndDateTime

    Description.Text = appointment.Description

  End Sub

  Public ReadOnly Property Appointment() As Appointment
    Get
      Return _appointment
    End Get
  End Property

  ''' <summary>
  ''' Prefers the UID cached by AppointmentAdded; otherwise it reads the UID column through the
  ''' bound row, so the appointment must come from a bound collection for the DataRowView cast to
  ''' succeed. Without an appointment it returns an empty string.
  ''' </summary>
  Public ReadOnly Property AppointmentUID() As String
    Get
      If Not _appointmentUID Is Nothing Then
        Return _appointmentUID
      End If

      If _appointment Is Nothing Then
        Return String.Empty
      End If

      Dim view As DataRowView = CType(_appointment.BindingListObject, DataRowView)

      _appointmentUID = CType(view.Row("UID"), String)

      Return _appointmentUID
    End Get
  End Property

  ''' <summary>
  ''' Same lookup as AppointmentUID, but a DBNull ProductId returns an empty string without caching,
  ''' so the row is read again on the next call.
  ''' </summary>
  Public ReadOnly Property ProductID() As String
    Get
      If Not _productID Is Nothing Then
        Return _productID
      End If

      If _appointment Is Nothing Then
        Return String.Empty
      End If

      Dim view As DataRowView = CType(Appointment.BindingListObject, DataRowView)

      If view.Row("ProductId") Is DBNull.Value Then
        Return String.Empty
      End If

      _productID = CType(view.Row("ProductId"), String)

      Return _productID
    End Get
  End Property

#Region "Validation"

#Region "Appointment Date"

  Private Sub ApptDate_Changed(ByVal sender As Object) Handles ApptDate.Changed
    ApptDate_HandleChange()
    AssessApptValidity()
  End Sub

  Private Sub ApptDate_HandleChange()
    Dim Msg As String = String.Empty
    ApptDate_IsValid(Msg)
    ep.SetError(ApptDate, Msg)
  End Sub

  Private Function ApptDate_IsValid(ByRef Msg As String) As Boolean

    Msg = String.Empty
    Dim Valid As Boolean = True

    ' Valid is always True here, so each test reduces to the bracketed condition.
    If Valid = (ApptDate.DateString.Trim = String.Empty) Then
      Msg = "Appointment date must be specified"
    End If

    Return Msg = String.Empty

  End Function

#End Region

#Region "Start and End Time"

  ''' <summary>
  ''' Both times are rechecked on any change because each rule compares one time with the other.
  ''' </summary>
  Private Sub Time_OnChanged() Handles tmlStart.OnTimeChanged, tmlFinish.OnTimeChanged
    tmlStart_HandleChange()
    tmlFinish_HandleChange()
    AssessApptValidity()
  End Sub

#Region "Start Time"
  Private Sub tmlStart_HandleChange()
    Dim Msg As String = String.Empty
    tmlStart_IsValid(Msg)
    ep.SetError(tmlStart, Msg)
  End Sub

  Protected Function tmlStart_IsValid(ByRef Msg As String) As Boolean
    Msg = String.Empty
    Dim Valid As Boolean = True

    If Valid = (Not tmlStart.TimeIsSet) Then
      Msg = "Appointment start time must be specified"
    ElseIf Valid = (tmlFinish.TimeIsSet AndAlso tmlStart.TimeOfDay > tmlFinish.TimeOfDay) Then
      Msg = "Start time must be earlier than finish time"
    End If

    Return Msg = String.Empty

  End Function

#End Region

#Region "Finish Time"

  Private Sub tmlFinish_HandleChange()
    Dim Msg As String = String.Empty
    tmlFinish_IsValid(Msg)
    ep.SetError(tmlFinish, Msg)
  End Sub

  Protected Function tmlFinish_IsValid(ByRef Msg As String) As Boolean
    Msg = String.Empty
    Dim Valid As Boolean = True

    If Valid = (Not tmlFinish.TimeIsSet) Then
      Msg = "Appointment finish time must be specified"
    ElseIf Valid = (tmlStart.TimeIsSet AndAlso tmlFinish.TimeOfDay < tmlStart.TimeOfDay) Then
      Msg = "Finish time must be later than start time"
    End If

    Return Msg = String.Empty

  End Function

#End Region

#End Region

  ''' <summary>
  ''' AndAlso stops at the first failing check and the shared message is discarded; the error icons
  ''' are set by the HandleChange methods, while this only enables or disables OK.
  ''' </summary>
  Private Sub AssessApptValidity()
    Dim Msg As String = Nothing
    btnOK.Enabled = (ApptDate_IsValid(Msg) AndAlso _
                     tmlStart_IsValid(Msg) AndAlso _
                     tmlFinish_IsValid(Msg))
  End Sub

  ''' <summary>
  ''' Leaving either time control reruns the same checks as a time change.
  ''' </summary>
  Private Sub tmlFinish_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmlFinish.Leave
    tmlStart_HandleChange()
    tmlFinish_HandleChange()
    AssessApptValidity()
  End Sub

  Private Sub tmlStart_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmlStart.Leave
    tmlStart_HandleChange()
    tmlFinish_HandleChange()
    AssessApptValidity()
  End Sub

#End Region

End Class
