' Stand-in for the Infragistics schedule library (Infragistics.Win.UltraWinSchedule), an outside
' library no package registry serves: the day, week and month views of a calendar, drawn on
' WinForms controls, its print document and the date picker pane of the Outlook-style sample.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace Infragistics.Win.UltraWinSchedule

    Public Enum ViewStyle
        [Default]
        Office2003
        VisualStudio2005
    End Enum

    Public Enum DayViewGroupingStyle
        Chronological
        DateWithinOwner
    End Enum

    Public Enum DayViewColumnScrolling
        ScrollByDay
    End Enum

    Public Enum OwnerDisplayStyle
        Merged
        Separate
    End Enum

    Public Enum SchedulePrintStyle
        Daily
        Weekly
        Monthly
    End Enum

    Public Enum SchedulePrintRange
        Specified
    End Enum

    Public Class BeforeScrollEventArgs
        Inherits CancelEventArgs
    End Class

    Public Class AfterScrollEventArgs
        Inherits EventArgs
    End Class

    Public Class CancelableAppointmentsEventArgs
        Inherits CancelEventArgs

        Private ReadOnly m_Appointments As List(Of Appointment)

        Friend Sub New(ByVal appointments As List(Of Appointment))
            m_Appointments = appointments
        End Sub

        Public ReadOnly Property Appointments() As List(Of Appointment)
            Get
                Return m_Appointments
            End Get
        End Property
    End Class

    Public Class BeforeAppointmentResizedEventArgs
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

    Public Delegate Sub BeforeScrollEventHandler(ByVal sender As Object, ByVal e As BeforeScrollEventArgs)
    Public Delegate Sub AfterScrollEventHandler(ByVal sender As Object, ByVal e As AfterScrollEventArgs)
    Public Delegate Sub CancelableAppointmentsEventHandler(ByVal sender As Object, ByVal e As CancelableAppointmentsEventArgs)
    Public Delegate Sub BeforeAppointmentResizedEventHandler(ByVal sender As Object, ByVal e As BeforeAppointmentResizedEventArgs)

    ''' <summary>
    ''' A view of some days of a calendar: one column (or cell) per day with its appointments. A
    ''' click selects a day or an appointment, a double-click opens the appointment, Delete
    ''' removes the selected appointments (when the calendar allows it).
    ''' </summary>
    Public MustInherit Class UltraScheduleControlBase
        Inherits Control
        Implements ISupportInitialize

        Private m_CalendarInfo As UltraCalendarInfo
        Private m_CalendarLook As UltraCalendarLook
        Private ReadOnly m_Appearance As New Infragistics.Win.Appearance
        Private m_BorderStyle As Infragistics.Win.UIElementBorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        ''' <summary>
        ''' Where each shown appointment was drawn, for hit testing.
        ''' </summary>
        Protected ReadOnly AppointmentBounds As New List(Of KeyValuePair(Of Rectangle, Appointment))
        ''' <summary>
        ''' Where each shown day was drawn.
        ''' </summary>
        Protected ReadOnly DayBounds As New List(Of KeyValuePair(Of Rectangle, Date))
        Private m_Initializing As Boolean

        Protected Sub New()
            MyBase.New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = SystemColors.Window
            AddHandler m_Appearance.Changed, Sub(s, e) Invalidate()
        End Sub

        Public Property CalendarInfo() As UltraCalendarInfo
            Get
                Return m_CalendarInfo
            End Get
            Set(ByVal value As UltraCalendarInfo)
                If Not m_CalendarInfo Is Nothing Then RemoveHandler m_CalendarInfo.CalendarInfoChanged, AddressOf Calendar_Changed
                m_CalendarInfo = value
                If Not value Is Nothing Then AddHandler value.CalendarInfoChanged, AddressOf Calendar_Changed
                Invalidate()
            End Set
        End Property

        Public Property CalendarLook() As UltraCalendarLook
            Get
                If m_CalendarLook Is Nothing Then m_CalendarLook = New UltraCalendarLook
                Return m_CalendarLook
            End Get
            Set(ByVal value As UltraCalendarLook)
                If Not m_CalendarLook Is Nothing Then RemoveHandler m_CalendarLook.Changed, AddressOf Look_Changed
                m_CalendarLook = value
                If Not value Is Nothing Then AddHandler value.Changed, AddressOf Look_Changed
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property Appearance() As Infragistics.Win.Appearance
            Get
                Return m_Appearance
            End Get
        End Property

        Public Property BorderStyle() As Infragistics.Win.UIElementBorderStyle
            Get
                Return m_BorderStyle
            End Get
            Set(ByVal value As Infragistics.Win.UIElementBorderStyle)
                m_BorderStyle = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The owner new appointments go to: the first visible owner (the unassigned one when
        ''' there are no others).
        ''' </summary>
        Public ReadOnly Property ActiveOwner() As Owner
            Get
                If m_CalendarInfo Is Nothing Then Return Nothing
                Dim owners As OwnersCollection = m_CalendarInfo.VisibleOwners
                Return If(owners.Count > 1, owners(1), owners(0))
            End Get
        End Property

        Private Sub Calendar_Changed(ByVal sender As Object, ByVal e As CalendarInfoChangedEventArgs)
            If Not m_Initializing Then Invalidate()
        End Sub

        Private Sub Look_Changed(ByVal sender As Object, ByVal e As EventArgs)
            Invalidate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            m_Initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            m_Initializing = False
            Invalidate()
        End Sub

        ''' <summary>
        ''' The days the view shows, in order.
        ''' </summary>
        Protected MustOverride Function VisibleDays() As List(Of Date)

        ''' <summary>
        ''' The appointments of a day, by start time.
        ''' </summary>
        Protected Function AppointmentsOn(ByVal day As Date) As List(Of Appointment)
            Dim result As New List(Of Appointment)
            If m_CalendarInfo Is Nothing Then Return result
            For Each appointment As Appointment In m_CalendarInfo.Appointments
                If appointment.StartDateTime.Date <= day AndAlso (appointment.EndDateTime.Date >= day OrElse appointment.StartDateTime.Date = day) Then result.Add(appointment)
            Next
            result.Sort(Function(a, b) a.StartDateTime.CompareTo(b.StartDateTime))
            Return result
        End Function

        Protected Function AppointmentBackColor(ByVal appointment As Appointment) As Color
            If appointment.IsSelected Then
                Dim selected As Color = CalendarLook.SelectedAppointmentAppearance.BackColor
                Return If(selected.IsEmpty, SystemColors.Highlight, selected)
            End If
            Return If(CalendarLook.ViewStyle = ViewStyle.VisualStudio2005, Color.FromArgb(230, 230, 240), Color.FromArgb(255, 244, 188))
        End Function

        Protected Function HeaderBackColor() As Color
            Return If(CalendarLook.ViewStyle = ViewStyle.VisualStudio2005, SystemColors.Control, Color.FromArgb(158, 190, 245))
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            AppointmentBounds.Clear()
            DayBounds.Clear()
            e.Graphics.Clear(BackColor)
            PaintDays(e.Graphics)
            If m_BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid Then
                Using pen As New Pen(If(m_Appearance.BorderColor.IsEmpty, SystemColors.ControlDark, m_Appearance.BorderColor))
                    e.Graphics.DrawRectangle(pen, 0, 0, Width - 1, Height - 1)
                End Using
            End If
        End Sub

        ''' <summary>
        ''' Draws the days into DayBounds cells and their appointments into AppointmentBounds.
        ''' </summary>
        Protected MustOverride Sub PaintDays(ByVal g As Graphics)

        ''' <summary>
        ''' Draws one appointment box with its time and subject.
        ''' </summary>
        Protected Sub PaintAppointment(ByVal g As Graphics, ByVal appointment As Appointment, ByVal bounds As Rectangle)
            Using brush As New SolidBrush(AppointmentBackColor(appointment))
                g.FillRectangle(brush, bounds)
            End Using
            g.DrawRectangle(SystemPens.ControlDarkDark, bounds)
            Dim caption As String = If(appointment.AllDayEvent, "", appointment.StartDateTime.ToString("HH:mm") & " ") & appointment.Subject
            TextRenderer.DrawText(g, caption, Font, bounds, If(appointment.IsSelected, SystemColors.HighlightText, ForeColor), TextFormatFlags.Left Or TextFormatFlags.WordBreak Or TextFormatFlags.EndEllipsis)
            AppointmentBounds.Add(New KeyValuePair(Of Rectangle, Appointment)(bounds, appointment))
        End Sub

        Protected Function AppointmentAt(ByVal location As Point) As Appointment
            For index As Integer = AppointmentBounds.Count - 1 To 0 Step -1
                If AppointmentBounds(index).Key.Contains(location) Then Return AppointmentBounds(index).Value
            Next
            Return Nothing
        End Function

        Protected Function DayAt(ByVal location As Point) As Date?
            For Each cell As KeyValuePair(Of Rectangle, Date) In DayBounds
                If cell.Key.Contains(location) Then Return cell.Value
            Next
            Return Nothing
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            If m_CalendarInfo Is Nothing Then Exit Sub
            Dim appointment As Appointment = AppointmentAt(e.Location)
            If Not appointment Is Nothing Then
                If (ModifierKeys And Keys.Control) = 0 Then m_CalendarInfo.SelectedAppointments.Clear()
                appointment.IsSelected = True
            Else
                m_CalendarInfo.SelectedAppointments.Clear()
                Dim day As Date? = DayAt(e.Location)
                If day.HasValue Then SelectDay(day.Value, e.Location)
            End If
        End Sub

        ''' <summary>
        ''' A click on a day makes it the active, selected day.
        ''' </summary>
        Protected Overridable Sub SelectDay(ByVal day As Date, ByVal location As Point)
            m_CalendarInfo.ActiveDay = m_CalendarInfo.GetDay(day, True)
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            If m_CalendarInfo Is Nothing Then Exit Sub
            Dim appointment As Appointment = AppointmentAt(PointToClient(MousePosition))
            If Not appointment Is Nothing Then m_CalendarInfo.DisplayAppointmentDialog(appointment, FindForm())
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Delete AndAlso Not m_CalendarInfo Is Nothing AndAlso m_CalendarInfo.AppointmentActionsEnabled Then
                For Each appointment As Appointment In m_CalendarInfo.SelectedAppointments
                    appointment.IsRemoved = True
                Next
            End If
        End Sub
    End Class

    ''' <summary>
    ''' The selected days side by side, with half-hour slots from 08:00 to 18:00; an appointment
    ''' can be dragged to another time or day, or made longer or shorter by its lower edge.
    ''' </summary>
    Public Class UltraDayView
        Inherits UltraScheduleControlBase

        ''' <summary>
        ''' Only the hours from 08:00 to 18:00 are drawn, in fixed half-hour slots and with no
        ''' vertical scrolling, unlike the Infragistics day view, which can scroll through all the
        ''' hours of the day.
        ''' </summary>
        Private Const FirstHour As Integer = 8
        Private Const LastHour As Integer = 18
        Private Const HeaderHeight As Integer = 20
        Private Const TimeWidth As Integer = 45

        Private ReadOnly m_SelectedVisibleDays As New List(Of Day)
        Private m_SelectedTimeSlotRange As DateRangeWithTime
        Private m_DragAppointment As Appointment
        Private m_DragResize As Boolean

        Public Event BeforeAppointmentsMoved As CancelableAppointmentsEventHandler
        Public Event BeforeAppointmentResized As BeforeAppointmentResizedEventHandler

        Public Property GroupingStyle As DayViewGroupingStyle
        Public Property ColumnScrolling As DayViewColumnScrolling
        ''' <summary>
        ''' The most day columns shown at once.
        ''' </summary>
        Public Property PreferredInViewColumnCount As Integer = 7
        ''' <summary>
        ''' Shows the calendar's alternate day selection instead of its main one.
        ''' </summary>
        Public Property UseAlternateSelectedDateRanges As Boolean

        ''' <summary>
        ''' Days selected whole (by a click on their heading).
        ''' </summary>
        Public ReadOnly Property SelectedVisibleDays() As List(Of Day)
            Get
                Return m_SelectedVisibleDays
            End Get
        End Property

        ''' <summary>
        ''' The time slot last clicked.
        ''' </summary>
        Public ReadOnly Property SelectedTimeSlotRange() As DateRangeWithTime
            Get
                If m_SelectedTimeSlotRange Is Nothing Then
                    Dim start As Date = Date.Today.AddHours(FirstHour)
                    If Not CalendarInfo Is Nothing AndAlso Not CalendarInfo.ActiveDay Is Nothing Then start = CalendarInfo.ActiveDay.Date.AddHours(FirstHour)
                    m_SelectedTimeSlotRange = New DateRangeWithTime(start, start.AddMinutes(30))
                End If
                Return m_SelectedTimeSlotRange
            End Get
        End Property

        Protected Overrides Function VisibleDays() As List(Of Date)
            Dim days As New List(Of Date)
            If Not CalendarInfo Is Nothing Then
                days = If(UseAlternateSelectedDateRanges, CalendarInfo.AlternateSelectedDateRanges, CalendarInfo.SelectedDateRanges).Days
            End If
            If days.Count = 0 Then days.Add(Date.Today)
            If days.Count > Math.Max(1, PreferredInViewColumnCount) Then days = days.GetRange(0, Math.Max(1, PreferredInViewColumnCount))
            Return days
        End Function

        Private ReadOnly Property SlotHeight() As Integer
            Get
                Return Math.Max(12, (Height - HeaderHeight) \ ((LastHour - FirstHour) * 2))
            End Get
        End Property

        Private Function ColumnWidth(ByVal dayCount As Integer) As Integer
            Return Math.Max(1, (Width - TimeWidth) \ dayCount)
        End Function

        Private Function YOf(ByVal time As Date) As Integer
            Dim minutes As Double = (time.TimeOfDay.TotalMinutes - FirstHour * 60)
            minutes = Math.Max(0, Math.Min((LastHour - FirstHour) * 60, minutes))
            Return HeaderHeight + CInt(minutes / 30 * SlotHeight)
        End Function

        Private Function TimeAt(ByVal day As Date, ByVal y As Integer) As Date
            Dim slot As Integer = Math.Max(0, Math.Min((LastHour - FirstHour) * 2 - 1, (y - HeaderHeight) \ SlotHeight))
            Return day.AddHours(FirstHour).AddMinutes(slot * 30)
        End Function

        Protected Overrides Sub PaintDays(ByVal g As Graphics)
            Dim days As List(Of Date) = VisibleDays()
            Dim width As Integer = ColumnWidth(days.Count)
            For slot As Integer = 0 To (LastHour - FirstHour) * 2 - 1
                Dim y As Integer = HeaderHeight + slot * SlotHeight
                g.DrawLine(If(slot Mod 2 = 0, SystemPens.ControlDark, SystemPens.ControlLight), 0, y, Me.Width, y)
                If slot Mod 2 = 0 Then TextRenderer.DrawText(g, (FirstHour + slot \ 2).ToString("00") & ":00", Font, New Point(2, y + 1), ForeColor)
            Next
            For index As Integer = 0 To days.Count - 1
                Dim day As Date = days(index)
                Dim x As Integer = TimeWidth + index * width
                Dim header As New Rectangle(x, 0, width, HeaderHeight)
                Using brush As New SolidBrush(HeaderBackColor())
                    g.FillRectangle(brush, header)
                End Using
                If m_SelectedVisibleDays.Exists(Function(d) d.Date = day) Then g.DrawRectangle(SystemPens.Highlight, header.X, header.Y, header.Width - 1, header.Height - 1)
                TextRenderer.DrawText(g, day.ToString("ddd d MMM"), Font, header, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                g.DrawLine(SystemPens.ControlDark, x, 0, x, Height)
                DayBounds.Add(New KeyValuePair(Of Rectangle, Date)(New Rectangle(x, 0, width, Height), day))
                Dim allDayTop As Integer = HeaderHeight
                For Each appointment As Appointment In AppointmentsOn(day)
                    If appointment.AllDayEvent Then
                        PaintAppointment(g, appointment, New Rectangle(x + 2, allDayTop, width - 4, SlotHeight - 2))
                        allDayTop += SlotHeight
                    Else
                        Dim top As Integer = YOf(appointment.StartDateTime)
                        Dim bottom As Integer = If(appointment.EndDateTime.Date > day, Height - 1, YOf(appointment.EndDateTime))
                        PaintAppointment(g, appointment, New Rectangle(x + 2, top, width - 4, Math.Max(SlotHeight - 2, bottom - top)))
                    End If
                Next
            Next
            If Not m_SelectedTimeSlotRange Is Nothing AndAlso days.Contains(m_SelectedTimeSlotRange.StartDateTime.Date) Then
                Dim x As Integer = TimeWidth + days.IndexOf(m_SelectedTimeSlotRange.StartDateTime.Date) * width
                Dim top As Integer = YOf(m_SelectedTimeSlotRange.StartDateTime)
                g.DrawRectangle(SystemPens.Highlight, x + 1, top, width - 3, Math.Max(2, YOf(m_SelectedTimeSlotRange.EndDateTime) - top))
            End If
        End Sub

        Protected Overrides Sub SelectDay(ByVal day As Date, ByVal location As Point)
            MyBase.SelectDay(day, location)
            m_SelectedVisibleDays.Clear()
            If location.Y < HeaderHeight Then
                m_SelectedVisibleDays.Add(CalendarInfo.GetDay(day, True))
            Else
                Dim start As Date = TimeAt(day, location.Y)
                m_SelectedTimeSlotRange = New DateRangeWithTime(start, start.AddMinutes(30))
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            m_DragAppointment = Nothing
            If CalendarInfo Is Nothing OrElse Not CalendarInfo.AppointmentActionsEnabled Then Exit Sub
            For Each cell As KeyValuePair(Of Rectangle, Appointment) In AppointmentBounds
                If cell.Key.Contains(e.Location) AndAlso Not cell.Value.AllDayEvent Then
                    m_DragAppointment = cell.Value
                    m_DragResize = e.Y >= cell.Key.Bottom - 4
                End If
            Next
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim appointment As Appointment = m_DragAppointment
            m_DragAppointment = Nothing
            If appointment Is Nothing Then Exit Sub
            Dim day As Date? = DayAt(e.Location)
            If Not day.HasValue Then Exit Sub
            Dim time As Date = TimeAt(day.Value, e.Y)
            If m_DragResize Then
                Dim newEnd As Date = time.AddMinutes(30)
                If newEnd = appointment.EndDateTime OrElse newEnd <= appointment.StartDateTime Then Exit Sub
                Dim args As New BeforeAppointmentResizedEventArgs(appointment)
                RaiseEvent BeforeAppointmentResized(Me, args)
                If Not args.Cancel Then appointment.EndDateTime = newEnd
            Else
                Dim offset As TimeSpan = time - TimeAt(appointment.StartDateTime.Date, YOf(appointment.StartDateTime))
                If offset = TimeSpan.Zero Then Exit Sub
                Dim args As New CancelableAppointmentsEventArgs(New List(Of Appointment)(New Appointment() {appointment}))
                RaiseEvent BeforeAppointmentsMoved(Me, args)
                If args.Cancel Then Exit Sub
                appointment.StartDateTime = appointment.StartDateTime.Add(offset)
                appointment.EndDateTime = appointment.EndDateTime.Add(offset)
            End If
        End Sub
    End Class

    ''' <summary>
    ''' A start and end time.
    ''' </summary>
    Public Class DateRangeWithTime
        Private ReadOnly m_StartDateTime As Date
        Private ReadOnly m_EndDateTime As Date

        Friend Sub New(ByVal startDateTime As Date, ByVal endDateTime As Date)
            m_StartDateTime = startDateTime
            m_EndDateTime = endDateTime
        End Sub

        Public ReadOnly Property StartDateTime() As Date
            Get
                Return m_StartDateTime
            End Get
        End Property

        Public ReadOnly Property EndDateTime() As Date
            Get
                Return m_EndDateTime
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A view that shows whole weeks from its first visible day and scrolls by a week (mouse
    ''' wheel or Page Up/Down).
    ''' </summary>
    Public MustInherit Class UltraScrollingScheduleControl
        Inherits UltraScheduleControlBase

        Private m_FirstVisibleDay As Date = StartOfWeek(Date.Today)

        Public Event BeforeScroll As BeforeScrollEventHandler
        Public Event AfterScroll As AfterScrollEventHandler

        Public Property MaximumOwnersInView As Integer = 1
        Public Property OwnerDisplayStyle As OwnerDisplayStyle

        Protected Shared Function StartOfWeek(ByVal day As Date) As Date
            Return day.Date.AddDays(-((CInt(day.DayOfWeek) + 6) Mod 7))
        End Function

        Public ReadOnly Property FirstVisibleDay() As Day
            Get
                If CalendarInfo Is Nothing Then Return New Day(m_FirstVisibleDay)
                Return CalendarInfo.GetDay(m_FirstVisibleDay, True)
            End Get
        End Property

        Protected Sub SetFirstVisibleDay(ByVal day As Date)
            m_FirstVisibleDay = StartOfWeek(day)
            Invalidate()
        End Sub

        Protected ReadOnly Property FirstDate() As Date
            Get
                Return m_FirstVisibleDay
            End Get
        End Property

        Protected MustOverride ReadOnly Property WeekCount() As Integer

        Protected Overrides Function VisibleDays() As List(Of Date)
            Dim days As New List(Of Date)
            For index As Integer = 0 To WeekCount * 7 - 1
                days.Add(m_FirstVisibleDay.AddDays(index))
            Next
            Return days
        End Function

        Private Sub ScrollWeeks(ByVal weeks As Integer)
            Dim before As New BeforeScrollEventArgs
            RaiseEvent BeforeScroll(Me, before)
            If before.Cancel Then Exit Sub
            m_FirstVisibleDay = m_FirstVisibleDay.AddDays(7 * weeks)
            Invalidate()
            RaiseEvent AfterScroll(Me, New AfterScrollEventArgs)
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            ScrollWeeks(If(e.Delta > 0, -1, 1))
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Return keyData = Keys.PageUp OrElse keyData = Keys.PageDown OrElse MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.PageUp Then ScrollWeeks(-1)
            If e.KeyCode = Keys.PageDown Then ScrollWeeks(1)
        End Sub

        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Visible AndAlso Not CalendarInfo Is Nothing AndAlso Not CalendarInfo.ActiveDay Is Nothing Then
                Dim active As Date = CalendarInfo.ActiveDay.Date
                If active < m_FirstVisibleDay OrElse active >= m_FirstVisibleDay.AddDays(WeekCount * 7) Then SetFirstVisibleDay(active)
            End If
        End Sub

        ''' <summary>
        ''' Draws the weeks as rows of seven day cells listing their appointments.
        ''' </summary>
        Protected Overrides Sub PaintDays(ByVal g As Graphics)
            Dim days As List(Of Date) = VisibleDays()
            Dim cellWidth As Integer = Math.Max(1, Width \ 7)
            Dim cellHeight As Integer = Math.Max(1, Height \ WeekCount)
            Dim lineHeight As Integer = Font.Height + 2
            For index As Integer = 0 To days.Count - 1
                Dim day As Date = days(index)
                Dim cell As New Rectangle((index Mod 7) * cellWidth, (index \ 7) * cellHeight, cellWidth, cellHeight)
                DayBounds.Add(New KeyValuePair(Of Rectangle, Date)(cell, day))
                Dim isActive As Boolean = Not CalendarInfo Is Nothing AndAlso Not CalendarInfo.ActiveDay Is Nothing AndAlso CalendarInfo.ActiveDay.Date = day
                Using brush As New SolidBrush(If(isActive, Color.FromArgb(255, 250, 220), HeaderBackColor()))
                    g.FillRectangle(brush, cell.X, cell.Y, cell.Width, lineHeight)
                End Using
                TextRenderer.DrawText(g, day.ToString("ddd d MMM"), Font, New Rectangle(cell.X, cell.Y, cell.Width, lineHeight), ForeColor, TextFormatFlags.Right)
                g.DrawRectangle(SystemPens.ControlDark, cell)
                Dim top As Integer = cell.Y + lineHeight
                For Each appointment As Appointment In AppointmentsOn(day)
                    If top + lineHeight > cell.Bottom Then Exit For
                    PaintAppointment(g, appointment, New Rectangle(cell.X + 2, top, cell.Width - 4, lineHeight - 1))
                    top += lineHeight
                Next
            Next
        End Sub
    End Class

    Public Class UltraWeekView
        Inherits UltraScrollingScheduleControl

        Protected Overrides ReadOnly Property WeekCount() As Integer
            Get
                Return 1
            End Get
        End Property
    End Class

    Public Class UltraMonthViewSingle
        Inherits UltraScrollingScheduleControl

        Protected Overrides ReadOnly Property WeekCount() As Integer
            Get
                Return 6
            End Get
        End Property

        ''' <summary>
        ''' Shows again the weeks of the active day's month.
        ''' </summary>
        Public Sub ResetVisibleWeeks()
            Dim active As Date = Date.Today
            If Not CalendarInfo Is Nothing AndAlso Not CalendarInfo.ActiveDay Is Nothing Then active = CalendarInfo.ActiveDay.Date
            SetFirstVisibleDay(New Date(active.Year, active.Month, 1))
        End Sub
    End Class

    ''' <summary>
    ''' Prints the calendar's appointments from StartDate to EndDate, a page per day, week or
    ''' month (PrintStyle).
    ''' </summary>
    Public Class UltraSchedulePrintDocument
        Inherits PrintDocument

        Private m_PageStart As Date

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public Property CalendarInfo As UltraCalendarInfo
        Public Property CalendarLook As UltraCalendarLook
        Public Property StartDate As Date = Date.Today
        Public Property EndDate As Date = Date.Today
        Public Property PrintRange As SchedulePrintRange
        Public Property PrintStyle As SchedulePrintStyle

        Private Function PageEnd(ByVal start As Date) As Date
            Select Case PrintStyle
                Case SchedulePrintStyle.Weekly
                    Return start.AddDays(7)
                Case SchedulePrintStyle.Monthly
                    Return New Date(start.Year, start.Month, 1).AddMonths(1)
                Case Else
                    Return start.AddDays(1)
            End Select
        End Function

        Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
            MyBase.OnBeginPrint(e)
            m_PageStart = StartDate.Date
        End Sub

        ''' <summary>
        ''' Each page here gets only a title and a plain text list of the appointments that start in
        ''' its range, cut off at the bottom margin, whereas the Infragistics print document draws
        ''' the day, week or month schedule itself.
        ''' </summary>
        Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            Dim pageEnd As Date = Me.PageEnd(m_PageStart)
            Dim y As Single = e.MarginBounds.Top
            Using titleFont As New Font("Arial", 14, FontStyle.Bold), textFont As New Font("Arial", 10)
                Dim title As String = m_PageStart.ToString("dddd d MMMM yyyy")
                If PrintStyle <> SchedulePrintStyle.Daily Then title &= " - " & pageEnd.AddDays(-1).ToString("dddd d MMMM yyyy")
                e.Graphics.DrawString(title, titleFont, Brushes.Black, e.MarginBounds.Left, y)
                y += titleFont.GetHeight(e.Graphics) * 1.5F
                If Not CalendarInfo Is Nothing Then
                    Dim appointments As New List(Of Appointment)
                    For Each appointment As Appointment In CalendarInfo.Appointments
                        If appointment.StartDateTime >= m_PageStart AndAlso appointment.StartDateTime < pageEnd Then appointments.Add(appointment)
                    Next
                    appointments.Sort(Function(a, b) a.StartDateTime.CompareTo(b.StartDateTime))
                    For Each appointment As Appointment In appointments
                        If y > e.MarginBounds.Bottom Then Exit For
                        Dim line As String = appointment.StartDateTime.ToString("ddd dd/MM HH:mm") & " - " & appointment.EndDateTime.ToString("HH:mm") & "  " & appointment.Subject
                        e.Graphics.DrawString(line, textFont, Brushes.Black, e.MarginBounds.Left, y)
                        y += textFont.GetHeight(e.Graphics)
                    Next
                End If
            End Using
            m_PageStart = pageEnd
            e.HasMorePages = m_PageStart <= EndDate.Date
        End Sub
    End Class

End Namespace

Namespace UltraWinSchedule_Outlook_CS

    ''' <summary>
    ''' The date picker beside the Outlook-style calendar: the days picked become the calendar's
    ''' selected days (and its active day).
    ''' </summary>
    Public Class OutlookCalendarPane
        Inherits UserControl

        Private WithEvents m_Month As New MonthCalendar
        Private m_CalendarInfo As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo

        Public Sub New()
            MyBase.New()
            m_Month.Dock = DockStyle.Top
            m_Month.MaxSelectionCount = 42
            Controls.Add(m_Month)
        End Sub

        Public Property CalendarInfo() As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
            Get
                Return m_CalendarInfo
            End Get
            Set(ByVal value As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo)
                m_CalendarInfo = value
            End Set
        End Property

        Public Property CalendarLook As Infragistics.Win.UltraWinSchedule.UltraCalendarLook

        Public Property ViewStyle() As Infragistics.Win.UltraWinSchedule.ViewStyle
            Get
                If CalendarLook Is Nothing Then Return Infragistics.Win.UltraWinSchedule.ViewStyle.Default
                Return CalendarLook.ViewStyle
            End Get
            Set(ByVal value As Infragistics.Win.UltraWinSchedule.ViewStyle)
                If CalendarLook Is Nothing Then CalendarLook = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook
                CalendarLook.ViewStyle = value
                m_Month.TitleBackColor = If(value = Infragistics.Win.UltraWinSchedule.ViewStyle.Office2003, Color.FromArgb(158, 190, 245), SystemColors.ActiveCaption)
            End Set
        End Property

        Private Sub m_Month_DateSelected(ByVal sender As Object, ByVal e As DateRangeEventArgs) Handles m_Month.DateSelected
            If m_CalendarInfo Is Nothing Then Exit Sub
            m_CalendarInfo.SelectedDateRanges.Clear()
            m_CalendarInfo.SelectedDateRanges.Add(e.Start, e.End)
            m_CalendarInfo.AlternateSelectedDateRanges.Clear()
            m_CalendarInfo.AlternateSelectedDateRanges.Add(e.Start, e.End)
            m_CalendarInfo.ActiveDay = m_CalendarInfo.GetDay(e.Start, True)
        End Sub
    End Class

End Namespace
