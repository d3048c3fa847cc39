' Stand-in for the Infragistics schedule library (Infragistics.Win.UltraWinSchedule), an outside
' library no package registry serves: the calendar data behind the schedule views. The calendar
' holds the appointments (bound to the rows of a DataTable through the member names of
' DataBindingsForAppointments), the owners, the selected days and the selected appointments.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Infragistics.Win.UltraWinSchedule

    Public Enum PropertyIds
        Owner_Enabled
    End Enum

    ''' <summary>
    ''' One calendar day.
    ''' </summary>
    Public Class Day
        Private ReadOnly m_Date As Date

        Friend Sub New(ByVal value As Date)
            m_Date = value.Date
        End Sub

        Public ReadOnly Property [Date]() As Date
            Get
                Return m_Date
            End Get
        End Property
    End Class

    Public Class DateRange
        Private ReadOnly m_StartDate As Date
        Private ReadOnly m_EndDate As Date

        Friend Sub New(ByVal startDate As Date, ByVal endDate As Date)
            m_StartDate = startDate.Date
            m_EndDate = endDate.Date
        End Sub

        Public ReadOnly Property StartDate() As Date
            Get
                Return m_StartDate
            End Get
        End Property

        Public ReadOnly Property EndDate() As Date
            Get
                Return m_EndDate
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The days selected in a calendar, as ranges in the order they were added.
    ''' </summary>
    Public Class SelectedDateRanges
        Private ReadOnly m_Ranges As New List(Of DateRange)

        Friend Event Changed As EventHandler

        Public Sub Add(ByVal day As Date)
            Add(day, day)
        End Sub

        ''' <summary>
        ''' Selects startDate and the given number of days after it.
        ''' </summary>
        Public Sub Add(ByVal startDate As Date, ByVal additionalDays As Integer)
            Add(startDate, startDate.AddDays(additionalDays))
        End Sub

        Public Sub Add(ByVal startDate As Date, ByVal endDate As Date)
            If endDate < startDate Then
                Dim swap As Date = startDate
                startDate = endDate
                endDate = swap
            End If
            m_Ranges.Add(New DateRange(startDate, endDate))
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Sub Clear()
            m_Ranges.Clear()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Sub CopyTo(ByVal array() As DateRange, ByVal index As Integer)
            m_Ranges.CopyTo(array, index)
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return m_Ranges.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As DateRange
            Get
                Return m_Ranges(index)
            End Get
        End Property

        ''' <summary>
        ''' The number of different days in all ranges.
        ''' </summary>
        Public ReadOnly Property SelectedDaysCount() As Integer
            Get
                Return Days.Count
            End Get
        End Property

        ''' <summary>
        ''' The selected days in date order.
        ''' </summary>
        Friend ReadOnly Property Days() As List(Of Date)
            Get
                Dim result As New SortedSet(Of Date)
                For Each range As DateRange In m_Ranges
                    Dim d As Date = range.StartDate
                    While d <= range.EndDate
                        result.Add(d)
                        d = d.AddDays(1)
                    End While
                Next
                Return New List(Of Date)(result)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A person whose appointments the calendar shows; the unassigned owner has an empty key.
    ''' </summary>
    Public Class Owner
        Private m_Visible As Boolean = True
        Friend Calendar As UltraCalendarInfo

        Friend Sub New(ByVal key As String, ByVal name As String)
            Me.Key = key
            Me.Name = name
        End Sub

        Public ReadOnly Property Key As String
        Public Property Name As String

        Public Property Visible() As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal value As Boolean)
                m_Visible = value
                If Not Calendar Is Nothing Then Calendar.NotifyChanged(Me, PropertyIds.Owner_Enabled)
            End Set
        End Property
    End Class

    Public Class OwnersCollection
        Implements IEnumerable(Of Owner)

        Private ReadOnly m_Items As New List(Of Owner)
        Private ReadOnly m_Calendar As UltraCalendarInfo

        Friend Sub New(ByVal calendar As UltraCalendarInfo)
            m_Calendar = calendar
        End Sub

        Public Function Add(ByVal key As String, ByVal name As String) As Owner
            Dim owner As New Owner(key, name)
            If Not m_Calendar Is Nothing Then
                owner.Calendar = m_Calendar
                m_Items.Add(owner)
                m_Calendar.NotifyChanged(Me, Nothing)
            Else
                m_Items.Add(owner)
            End If
            Return owner
        End Function

        Friend Sub AddExisting(ByVal owner As Owner)
            m_Items.Add(owner)
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Owner
            Get
                Return m_Items(index)
            End Get
        End Property

        Friend Function Find(ByVal key As String) As Owner
            For Each owner As Owner In m_Items
                If String.Equals(owner.Key, key) Then Return owner
            Next
            Return Nothing
        End Function

        Public Function GetEnumerator() As IEnumerator(Of Owner) Implements IEnumerable(Of Owner).GetEnumerator
            Return m_Items.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' An appointment's reminder: DisplayInterval minutes before its start.
    ''' </summary>
    Public Class Reminder
        Private ReadOnly m_Appointment As Appointment

        Friend Sub New(ByVal appointment As Appointment)
            m_Appointment = appointment
        End Sub

        Public Property Enabled() As Boolean
            Get
                Return CBool(m_Appointment.GetValue(AppointmentField.ReminderEnabled))
            End Get
            Set(ByVal value As Boolean)
                m_Appointment.SetValue(AppointmentField.ReminderEnabled, value)
            End Set
        End Property

        Public Property DisplayInterval() As Integer
            Get
                Return CInt(m_Appointment.GetValue(AppointmentField.ReminderInterval))
            End Get
            Set(ByVal value As Integer)
                m_Appointment.SetValue(AppointmentField.ReminderInterval, value)
            End Set
        End Property
    End Class

    Friend Enum AppointmentField
        Subject
        Description
        StartDateTime
        EndDateTime
        AllDayEvent
        ReminderEnabled
        ReminderInterval
        ReminderUnits
        OwnerKey
        Location
    End Enum

    Partial Public Class Appointment
        Private ReadOnly m_Values As New Dictionary(Of AppointmentField, Object)
        Private m_IsRemoved As Boolean
        Private m_Row As DataRowView
        Friend Collection As AppointmentsCollection

        ''' <summary>
        ''' The data row the appointment is bound to, as a DataRowView; Nothing when unbound.
        ''' </summary>
        Public ReadOnly Property BindingListObject() As Object
            Get
                Return m_Row
            End Get
        End Property

        Friend Property Row() As DataRowView
            Get
                Return m_Row
            End Get
            Set(ByVal value As DataRowView)
                m_Row = value
            End Set
        End Property

        Private ReadOnly Property Calendar() As UltraCalendarInfo
            Get
                If Collection Is Nothing Then Return Nothing
                Return Collection.Calendar
            End Get
        End Property

        ''' <summary>
        ''' Reads a value from the bound row when its member is bound, else the appointment's own.
        ''' </summary>
        Friend Function GetValue(ByVal field As AppointmentField) As Object
            Dim column As String = BoundColumn(field)
            If Not column Is Nothing AndAlso Not IsDBNull(m_Row(column)) Then Return m_Row(column)
            Dim value As Object = Nothing
            If m_Values.TryGetValue(field, value) Then Return value
            Select Case field
                Case AppointmentField.StartDateTime, AppointmentField.EndDateTime
                    Return Date.MinValue
                Case AppointmentField.AllDayEvent, AppointmentField.ReminderEnabled
                    Return False
                Case AppointmentField.ReminderInterval, AppointmentField.ReminderUnits
                    ' The reminder's unit of a new appointment: minutes (0).
                    Return 0
                Case Else
                    Return ""
            End Select
        End Function

        Friend Sub SetValue(ByVal field As AppointmentField, ByVal value As Object)
            m_Values(field) = value
            Dim column As String = BoundColumn(field)
            If Not column Is Nothing Then m_Row(column) = If(value Is Nothing, DBNull.Value, value)
            If Not Calendar Is Nothing Then Calendar.NotifyChanged(Me, Nothing)
        End Sub

        ''' <summary>
        ''' Writes every bound value of the (not yet bound) appointment, its own or the default,
        ''' into a new row of the bound table.
        ''' </summary>
        Friend Sub WriteAllToRow(ByVal row As DataRow)
            For Each field As AppointmentField In [Enum].GetValues(GetType(AppointmentField))
                Dim column As String = Calendar.DataBindingsForAppointments.MemberFor(field)
                If String.IsNullOrEmpty(column) OrElse Not row.Table.Columns.Contains(column) Then Continue For
                Dim value As Object = GetValue(field)
                row(column) = If(value Is Nothing, DBNull.Value, value)
            Next
        End Sub

        Private Function BoundColumn(ByVal field As AppointmentField) As String
            If m_Row Is Nothing OrElse Calendar Is Nothing Then Return Nothing
            Dim column As String = Calendar.DataBindingsForAppointments.MemberFor(field)
            If String.IsNullOrEmpty(column) OrElse Not m_Row.Row.Table.Columns.Contains(column) Then Return Nothing
            Return column
        End Function

        Public Property StartDateTime() As Date
            Get
                Return CDate(GetValue(AppointmentField.StartDateTime))
            End Get
            Set(ByVal value As Date)
                SetValue(AppointmentField.StartDateTime, value)
            End Set
        End Property

        Public Property EndDateTime() As Date
            Get
                Return CDate(GetValue(AppointmentField.EndDateTime))
            End Get
            Set(ByVal value As Date)
                SetValue(AppointmentField.EndDateTime, value)
            End Set
        End Property

        Public Property Subject() As String
            Get
                Return CStr(GetValue(AppointmentField.Subject))
            End Get
            Set(ByVal value As String)
                SetValue(AppointmentField.Subject, value)
            End Set
        End Property

        Public Property Description() As String
            Get
                Return CStr(GetValue(AppointmentField.Description))
            End Get
            Set(ByVal value As String)
                SetValue(AppointmentField.Description, value)
            End Set
        End Property

        Public Property Location() As String
            Get
                Return CStr(GetValue(AppointmentField.Location))
            End Get
            Set(ByVal value As String)
                SetValue(AppointmentField.Location, value)
            End Set
        End Property

        Public Property AllDayEvent() As Boolean
            Get
                Return CBool(GetValue(AppointmentField.AllDayEvent))
            End Get
            Set(ByVal value As Boolean)
                SetValue(AppointmentField.AllDayEvent, value)
            End Set
        End Property

        ''' <summary>
        ''' Nothing for the calendar's unassigned owner.
        ''' </summary>
        Public Property Owner() As Owner
            Get
                If Calendar Is Nothing Then Return Nothing
                Return Calendar.Owners.Find(CStr(GetValue(AppointmentField.OwnerKey)))
            End Get
            Set(ByVal value As Owner)
                SetValue(AppointmentField.OwnerKey, If(value Is Nothing, "", value.Key))
            End Set
        End Property

        Public ReadOnly Property Reminder() As Reminder
            Get
                Return New Reminder(Me)
            End Get
        End Property

        Public Property IsSelected() As Boolean
            Get
                Return Not Calendar Is Nothing AndAlso Calendar.SelectedAppointments.Contains(Me)
            End Get
            Set(ByVal value As Boolean)
                If Calendar Is Nothing Then Exit Property
                If value Then
                    Calendar.SelectedAppointments.Add(Me)
                Else
                    Calendar.SelectedAppointments.Remove(Me)
                End If
            End Set
        End Property

        ''' <summary>
        ''' True once the appointment has been taken out of its collection; setting it True takes
        ''' it out (and deletes its bound row).
        ''' </summary>
        Public Property IsRemoved() As Boolean
            Get
                Return m_IsRemoved
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Not m_IsRemoved AndAlso Not Collection Is Nothing Then Collection.Remove(Me)
            End Set
        End Property

        Friend Sub MarkRemoved()
            m_IsRemoved = True
        End Sub
    End Class

    Partial Public Class AppointmentsCollection
        Friend Calendar As UltraCalendarInfo
        ''' <summary>
        ''' True while the calendar fills the collection from existing rows.
        ''' </summary>
        Friend Loading As Boolean

        Public Function Add(ByVal startDateTime As Date, ByVal endDateTime As Date, ByVal subject As String) As Appointment
            Dim appointment As New Appointment(startDateTime, endDateTime)
            appointment.Subject = subject
            Return Add(appointment)
        End Function

        Friend Sub Clear()
            For Each appointment As Appointment In New List(Of Appointment)(Me)
                m_Items.Remove(appointment)
            Next
            m_NextIndex = 0
        End Sub

        Private Sub OnAdded(ByVal appointment As Appointment)
            appointment.Collection = Me
            If Calendar Is Nothing Then Exit Sub
            If Not Loading Then Calendar.AddRow(appointment)
            Calendar.NotifyChanged(Me, Nothing)
        End Sub

        Private Sub OnRemoved(ByVal appointment As Appointment)
            If Calendar Is Nothing Then Exit Sub
            ' Its row leaves the bound list (a view of the rows not deleted), so the appointments
            ' of the rows after it move up one place.
            For Each other As Appointment In m_Items
                If other.BindingListIndex > appointment.BindingListIndex Then other.BindingListIndex -= 1
            Next
            m_NextIndex -= 1
            Calendar.SelectedAppointments.Remove(appointment)
            If Not appointment.Row Is Nothing Then
                Calendar.Unbinding = True
                Try
                    appointment.Row.Row.Delete()
                Finally
                    Calendar.Unbinding = False
                End Try
            End If
            Calendar.NotifyChanged(Me, Nothing)
        End Sub
    End Class

    Public Class SelectedAppointmentsCollection
        Implements IEnumerable(Of Appointment)

        Private ReadOnly m_Items As New List(Of Appointment)
        Private ReadOnly m_Calendar As UltraCalendarInfo

        Friend Sub New(ByVal calendar As UltraCalendarInfo)
            m_Calendar = calendar
        End Sub

        Friend Sub Add(ByVal appointment As Appointment)
            If Not m_Items.Contains(appointment) Then m_Items.Add(appointment)
            m_Calendar.NotifyChanged(Me, Nothing)
        End Sub

        Friend Sub Remove(ByVal appointment As Appointment)
            If m_Items.Remove(appointment) Then m_Calendar.NotifyChanged(Me, Nothing)
        End Sub

        Friend Function Contains(ByVal appointment As Appointment) As Boolean
            Return m_Items.Contains(appointment)
        End Function

        Public Sub Clear()
            m_Items.Clear()
            m_Calendar.NotifyChanged(Me, Nothing)
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Appointment
            Get
                Return m_Items(index)
            End Get
        End Property

        ''' <summary>
        ''' Enumerates a copy, so appointments can be removed while going through the selection.
        ''' </summary>
        Public Function GetEnumerator() As IEnumerator(Of Appointment) Implements IEnumerable(Of Appointment).GetEnumerator
            Return New List(Of Appointment)(m_Items).GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' Which data the appointments are bound to, and which column holds each of their values.
    ''' </summary>
    Public Class AppointmentsBindingInfo
        Private ReadOnly m_Calendar As UltraCalendarInfo
        Private m_DataSource As Object
        Private m_DataMember As String
        Private ReadOnly m_Members As New Dictionary(Of AppointmentField, String)

        Friend Sub New(ByVal calendar As UltraCalendarInfo)
            m_Calendar = calendar
        End Sub

        Public Property BindingContextControl As Control

        Public Property DataSource() As Object
            Get
                Return m_DataSource
            End Get
            Set(ByVal value As Object)
                m_DataSource = value
                m_Calendar.Rebind()
            End Set
        End Property

        Public Property DataMember() As String
            Get
                Return m_DataMember
            End Get
            Set(ByVal value As String)
                m_DataMember = value
                m_Calendar.Rebind()
            End Set
        End Property

        Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String)
            m_DataSource = dataSource
            m_DataMember = dataMember
            m_Calendar.Rebind()
        End Sub

        ''' <summary>
        ''' The bound table: the DataSource itself, or its table named DataMember.
        ''' </summary>
        Friend ReadOnly Property Table() As DataTable
            Get
                If TypeOf m_DataSource Is DataTable Then Return DirectCast(m_DataSource, DataTable)
                Dim ds As DataSet = TryCast(m_DataSource, DataSet)
                If ds Is Nothing OrElse String.IsNullOrEmpty(m_DataMember) OrElse Not ds.Tables.Contains(m_DataMember) Then Return Nothing
                Return ds.Tables(m_DataMember)
            End Get
        End Property

        Friend Function MemberFor(ByVal field As AppointmentField) As String
            Dim member As String = Nothing
            m_Members.TryGetValue(field, member)
            Return member
        End Function

        Private Sub SetMember(ByVal field As AppointmentField, ByVal column As String)
            m_Members(field) = column
            m_Calendar.Rebind()
        End Sub

        Public Property SubjectMember() As String
            Get
                Return MemberFor(AppointmentField.Subject)
            End Get
            Set(ByVal value As String)
                SetMember(AppointmentField.Subject, value)
            End Set
        End Property

        Public Property DescriptionMember() As String
            Get
                Return MemberFor(AppointmentField.Description)
            End Get
            Set(ByVal value As String)
                SetMember(AppointmentField.Description, value)
            End Set
        End Property

        Public Property StartDateTimeMember() As String
            Get
                Return MemberFor(AppointmentField.StartDateTime)
            End Get
            Set(ByVal value As String)
                SetMember(AppointmentField.StartDateTime, value)
            End Set
        End Property

        Public Property EndDateTimeMember() As String
            Get
                Return MemberFor(AppointmentField.EndDateTime)
            End Get
            Set(ByVal value As String)
                SetMember(AppointmentField.EndDateTime, value)
            End Set
        End Property

        Public Property AllDayEventMember() As String
            Get
                Return MemberFor(AppointmentField.AllDayEvent)
            End Get
            Set(ByVal value As String)
                SetMember(AppointmentField.AllDayEvent, value)
            End Set
        End Property

        Public Property ReminderEnabledMember() As String
            Get
                Return MemberFor(AppointmentField.ReminderEnabled)
            End Get
            Set(ByVal value As String)
                SetMember(AppointmentField.ReminderEnabled, value)
            End Set
        End Property

        Public Property ReminderIntervalMember() As String
            Get
                Return MemberFor(AppointmentField.ReminderInterval)
            End Get
            Set(ByVal value As String)
                SetMember(AppointmentField.ReminderInterval, value)
            End Set
        End Property

        Public Property OwnerKeyMember() As String
            Get
                Return MemberFor(AppointmentField.OwnerKey)
            End Get
            Set(ByVal value As String)
                SetMember(AppointmentField.OwnerKey, value)
            End Set
        End Property

        Public Property ReminderUnitsMember() As String
            Get
                Return MemberFor(AppointmentField.ReminderUnits)
            End Get
            Set(ByVal value As String)
                SetMember(AppointmentField.ReminderUnits, value)
            End Set
        End Property

        ''' <summary>
        ''' Columns of the row that the stand-in keeps as they are: the recurrence and its original
        ''' start, the serialised extra properties and the row key.
        ''' </summary>
        Public Property RecurrenceIdMember As String
        Public Property RecurrenceMember As String
        Public Property OriginalStartDateTimeMember As String
        Public Property AllPropertiesMember As String
        Public Property DataKeyMember As String
    End Class

    Public Class OwnersBindingInfo
        Public Property BindingContextControl As Control
    End Class

    ''' <summary>
    ''' What changed in the calendar: the object that changed and, for an owner, which property.
    ''' </summary>
    Public Class PropChangeInfo
        Private ReadOnly m_Source As Object
        Private ReadOnly m_PropId As Object

        Friend Sub New(ByVal source As Object, ByVal propId As Object)
            m_Source = source
            m_PropId = propId
        End Sub

        Public Function FindSource(ByVal type As Type) As Object
            If Not m_Source Is Nothing AndAlso type.IsInstanceOfType(m_Source) Then Return m_Source
            Return Nothing
        End Function

        Public Function FindPropId(ByVal propId As PropertyIds) As Object
            If Not m_PropId Is Nothing AndAlso m_PropId.Equals(propId) Then Return Me
            Return Nothing
        End Function
    End Class

    Public Class CalendarInfoChangedEventArgs
        Inherits EventArgs

        Private ReadOnly m_PropChangeInfo As PropChangeInfo

        Friend Sub New(ByVal info As PropChangeInfo)
            m_PropChangeInfo = info
        End Sub

        Public ReadOnly Property PropChangeInfo() As PropChangeInfo
            Get
                Return m_PropChangeInfo
            End Get
        End Property
    End Class

    Public Delegate Sub CalendarInfoChangedEventHandler(ByVal sender As Object, ByVal e As CalendarInfoChangedEventArgs)

    Public Class DisplayAppointmentDialogEventArgs
        Inherits CancelEventArgs

        Private ReadOnly m_Appointment As Appointment

        Friend Sub New(ByVal appointment As Appointment)
            m_Appointment = appointment
        End Sub

        Public ReadOnly Property Appointment() As Appointment
            Get
                Return m_Appointment
            End Get
        End Property
    End Class

    Public Delegate Sub DisplayAppointmentDialogEventHandler(ByVal sender As Object, ByVal e As DisplayAppointmentDialogEventArgs)

    ''' <summary>
    ''' The calendar data the schedule views show.
    ''' </summary>
    Public Class UltraCalendarInfo
        Inherits Component

        Private ReadOnly m_Appointments As New AppointmentsCollection
        Private ReadOnly m_Owners As OwnersCollection
        Private ReadOnly m_UnassignedOwner As Owner
        Private ReadOnly m_SelectedAppointments As SelectedAppointmentsCollection
        Private ReadOnly m_SelectedDateRanges As New SelectedDateRanges
        Private ReadOnly m_AlternateSelectedDateRanges As New SelectedDateRanges
        Private ReadOnly m_DataBindingsForAppointments As AppointmentsBindingInfo
        Private ReadOnly m_DataBindingsForOwners As New OwnersBindingInfo
        Private ReadOnly m_Days As New Dictionary(Of Date, Day)
        Private m_ActiveDay As Day
        Private m_BoundTable As DataTable
        Private m_BoundView As DataView
        ''' <summary>
        ''' True while the calendar itself adds or deletes a bound row, so the table's events are
        ''' not taken for changes made by others.
        ''' </summary>
        Friend Unbinding As Boolean

        Public Event CalendarInfoChanged As CalendarInfoChangedEventHandler
        Public Event BeforeDisplayAppointmentDialog As DisplayAppointmentDialogEventHandler

        Public Sub New()
            MyBase.New()
            m_Appointments.Calendar = Me
            m_Owners = New OwnersCollection(Me)
            m_UnassignedOwner = New Owner("", "(Unassigned)")
            m_UnassignedOwner.Calendar = Me
            m_SelectedAppointments = New SelectedAppointmentsCollection(Me)
            m_DataBindingsForAppointments = New AppointmentsBindingInfo(Me)
            AddHandler m_SelectedDateRanges.Changed, AddressOf DateRanges_Changed
            AddHandler m_AlternateSelectedDateRanges.Changed, AddressOf DateRanges_Changed
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public ReadOnly Property Appointments() As AppointmentsCollection
            Get
                Return m_Appointments
            End Get
        End Property

        Public ReadOnly Property Owners() As OwnersCollection
            Get
                Return m_Owners
            End Get
        End Property

        ''' <summary>
        ''' The owners shown: the unassigned owner and every visible owner.
        ''' </summary>
        Public ReadOnly Property VisibleOwners() As OwnersCollection
            Get
                Dim visible As New OwnersCollection(Nothing)
                visible.AddExisting(m_UnassignedOwner)
                For Each owner As Owner In m_Owners
                    If owner.Visible Then visible.AddExisting(owner)
                Next
                Return visible
            End Get
        End Property

        Friend ReadOnly Property UnassignedOwner() As Owner
            Get
                Return m_UnassignedOwner
            End Get
        End Property

        Public ReadOnly Property SelectedAppointments() As SelectedAppointmentsCollection
            Get
                Return m_SelectedAppointments
            End Get
        End Property

        Public ReadOnly Property SelectedDateRanges() As SelectedDateRanges
            Get
                Return m_SelectedDateRanges
            End Get
        End Property

        ''' <summary>
        ''' A second day selection that the day view can show instead (UseAlternateSelectedDateRanges).
        ''' </summary>
        Public ReadOnly Property AlternateSelectedDateRanges() As SelectedDateRanges
            Get
                Return m_AlternateSelectedDateRanges
            End Get
        End Property

        Public ReadOnly Property DataBindingsForAppointments() As AppointmentsBindingInfo
            Get
                Return m_DataBindingsForAppointments
            End Get
        End Property

        Public ReadOnly Property DataBindingsForOwners() As OwnersBindingInfo
            Get
                Return m_DataBindingsForOwners
            End Get
        End Property

        ''' <summary>
        ''' Whether the user may add, change and delete appointments in the views.
        ''' </summary>
        Public Property AppointmentActionsEnabled As Boolean = True

        ''' <summary>
        ''' Whether appointments may repeat; the views show each stored appointment once.
        ''' </summary>
        Public Property AllowRecurringAppointments As Boolean

        Public Property ActiveDay() As Day
            Get
                Return m_ActiveDay
            End Get
            Set(ByVal value As Day)
                m_ActiveDay = value
                NotifyChanged(Me, Nothing)
            End Set
        End Property

        ''' <summary>
        ''' The day object of a date; with create False only a day already used is returned.
        ''' </summary>
        Public Function GetDay(ByVal value As Date, ByVal create As Boolean) As Day
            Dim day As Day = Nothing
            If m_Days.TryGetValue(value.Date, day) Then Return day
            If Not create Then Return Nothing
            day = New Day(value)
            m_Days(value.Date) = day
            Return day
        End Function

        Private Sub DateRanges_Changed(ByVal sender As Object, ByVal e As EventArgs)
            NotifyChanged(sender, Nothing)
        End Sub

        ''' <summary>
        ''' Tells the views and the program that something changed.
        ''' </summary>
        Friend Sub NotifyChanged(ByVal source As Object, ByVal propId As Object)
            RaiseEvent CalendarInfoChanged(Me, New CalendarInfoChangedEventArgs(New PropChangeInfo(source, propId)))
        End Sub

        ''' <summary>
        ''' Raises BeforeDisplayAppointmentDialog and, unless a handler cancels it, lets the user
        ''' edit the appointment's subject, times and description.
        ''' </summary>
        Friend Sub DisplayAppointmentDialog(ByVal appointment As Appointment, ByVal owner As IWin32Window)
            Dim args As New DisplayAppointmentDialogEventArgs(appointment)
            RaiseEvent BeforeDisplayAppointmentDialog(Me, args)
            If args.Cancel Then Exit Sub
            AppointmentDialog.Edit(appointment, owner, AppointmentActionsEnabled)
        End Sub

#Region "Binding"

        ''' <summary>
        ''' Fills the appointments from the bound table's rows, in row order.
        ''' </summary>
        Friend Sub Rebind()
            If Not m_BoundTable Is Nothing Then
                RemoveHandler m_BoundTable.RowChanged, AddressOf BoundTable_RowChanged
                RemoveHandler m_BoundTable.RowDeleted, AddressOf BoundTable_RowDeleted
                RemoveHandler m_BoundTable.TableCleared, AddressOf BoundTable_TableCleared
            End If
            m_SelectedAppointments.Clear()
            m_Appointments.Clear()
            m_BoundTable = m_DataBindingsForAppointments.Table
            m_BoundView = Nothing
            If Not m_BoundTable Is Nothing Then
                m_BoundView = New DataView(m_BoundTable, "", "", DataViewRowState.CurrentRows)
                m_Appointments.Loading = True
                Try
                    For Each rowView As DataRowView In m_BoundView
                        AddBoundAppointment(rowView)
                    Next
                Finally
                    m_Appointments.Loading = False
                End Try
                AddHandler m_BoundTable.RowChanged, AddressOf BoundTable_RowChanged
                AddHandler m_BoundTable.RowDeleted, AddressOf BoundTable_RowDeleted
                AddHandler m_BoundTable.TableCleared, AddressOf BoundTable_TableCleared
            End If
            NotifyChanged(m_Appointments, Nothing)
        End Sub

        Private Sub AddBoundAppointment(ByVal rowView As DataRowView)
            Dim appointment As New Appointment(Date.MinValue, Date.MinValue)
            appointment.Row = rowView
            appointment.Collection = m_Appointments
            m_Appointments.Add(appointment)
        End Sub

        Private Function ViewOf(ByVal row As DataRow) As DataRowView
            For Each rowView As DataRowView In m_BoundView
                If rowView.Row Is row Then Return rowView
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' A new appointment gets a new row in the bound table, filled from its values before it
        ''' is added (the table's required columns, and the handlers of its added rows, see them).
        ''' </summary>
        Friend Sub AddRow(ByVal appointment As Appointment)
            If m_BoundTable Is Nothing Then Exit Sub
            Dim row As DataRow = m_BoundTable.NewRow()
            appointment.WriteAllToRow(row)
            Unbinding = True
            Try
                m_BoundTable.Rows.Add(row)
            Finally
                Unbinding = False
            End Try
            appointment.Row = ViewOf(row)
        End Sub

        Private Sub BoundTable_RowChanged(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
            If Unbinding OrElse e.Action <> DataRowAction.Add Then
                If e.Action = DataRowAction.Change Then NotifyChanged(m_Appointments, Nothing)
                Exit Sub
            End If
            ' A row added by someone else joins the calendar.
            Dim rowView As DataRowView = ViewOf(e.Row)
            If rowView Is Nothing Then Exit Sub
            m_Appointments.Loading = True
            Try
                AddBoundAppointment(rowView)
            Finally
                m_Appointments.Loading = False
            End Try
        End Sub

        Private Sub BoundTable_RowDeleted(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
            If Unbinding Then Exit Sub
            For Each appointment As Appointment In New List(Of Appointment)(m_Appointments)
                If Not appointment.Row Is Nothing AndAlso appointment.Row.Row Is e.Row Then
                    appointment.Row = Nothing
                    m_Appointments.Remove(appointment)
                End If
            Next
        End Sub

        Private Sub BoundTable_TableCleared(ByVal sender As Object, ByVal e As DataTableClearEventArgs)
            Rebind()
        End Sub

#End Region

    End Class

    ''' <summary>
    ''' The look shared by the schedule views.
    ''' </summary>
    Public Class UltraCalendarLook
        Inherits Component

        Private m_ViewStyle As ViewStyle = ViewStyle.Default
        Private ReadOnly m_SelectedAppointmentAppearance As New Infragistics.Win.Appearance

        Public Event Changed As EventHandler

        Public Sub New()
            MyBase.New()
            AddHandler m_SelectedAppointmentAppearance.Changed, Sub(s, e) RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public Property ViewStyle() As ViewStyle
            Get
                Return m_ViewStyle
            End Get
            Set(ByVal value As ViewStyle)
                m_ViewStyle = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public ReadOnly Property SelectedAppointmentAppearance() As Infragistics.Win.Appearance
            Get
                Return m_SelectedAppointmentAppearance
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The built-in appointment dialog, shown when a view's appointment is opened and no handler
    ''' of BeforeDisplayAppointmentDialog cancels it.
    ''' </summary>
    Friend NotInheritable Class AppointmentDialog
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Only the subject, the start and end times and the description can be edited here. The
        ''' Infragistics appointment dialog also offers the location, the reminder and the
        ''' recurrence.
        ''' </summary>
        Public Shared Sub Edit(ByVal appointment As Appointment, ByVal owner As IWin32Window, ByVal editable As Boolean)
            Using frm As New Form, subject As New TextBox, start As New DateTimePicker, finish As New DateTimePicker, description As New TextBox, ok As New Button, cancel As New Button
                frm.Text = "Appointment"
                frm.FormBorderStyle = FormBorderStyle.FixedDialog
                frm.ClientSize = New Drawing.Size(360, 260)
                subject.SetBounds(10, 10, 340, 22)
                subject.Text = appointment.Subject
                For Each picker As DateTimePicker In New DateTimePicker() {start, finish}
                    picker.Format = DateTimePickerFormat.Custom
                    picker.CustomFormat = "dd/MM/yyyy HH:mm"
                Next
                start.SetBounds(10, 40, 165, 22)
                finish.SetBounds(185, 40, 165, 22)
                If appointment.StartDateTime > DateTimePicker.MinimumDateTime Then start.Value = appointment.StartDateTime
                If appointment.EndDateTime > DateTimePicker.MinimumDateTime Then finish.Value = appointment.EndDateTime
                description.Multiline = True
                description.SetBounds(10, 70, 340, 140)
                description.Text = appointment.Description
                ok.Text = "OK"
                ok.DialogResult = DialogResult.OK
                ok.SetBounds(190, 225, 75, 25)
                ok.Enabled = editable
                cancel.Text = "Cancel"
                cancel.DialogResult = DialogResult.Cancel
                cancel.SetBounds(275, 225, 75, 25)
                frm.Controls.AddRange(New Control() {subject, start, finish, description, ok, cancel})
                frm.AcceptButton = ok
                frm.CancelButton = cancel
                If frm.ShowDialog(owner) = DialogResult.OK Then
                    appointment.Subject = subject.Text
                    appointment.StartDateTime = start.Value
                    appointment.EndDateTime = finish.Value
                    appointment.Description = description.Text
                End If
            End Using
        End Sub
    End Class

End Namespace
