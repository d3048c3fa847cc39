' Stand-in for the Infragistics schedule library (Infragistics.Win.UltraWinSchedule), an outside
' library no package registry serves. It holds only the members the program calls: a collection of
' appointments kept in the order of the rows they are bound to, and each appointment's recurrence.
' The calendar, its views and the rest of the appointment are in UltraWinScheduleCalendar.vb and
' UltraWinScheduleViews.vb.
Imports System.Collections.Generic

Namespace Infragistics.Win.UltraWinSchedule

    Public Enum RecurrencePatternFrequency
        Daily
        Weekly
        Monthly
        Yearly
    End Enum

    ''' <summary>
    ''' How a recurrence ends. NoEndDate is the name the Outlook link uses for NoLimit.
    ''' </summary>
    Public Enum RecurrenceRangeLimit
        NoLimit
        NoEndDate = NoLimit
        EndDate
        LimitByNumberOfOccurrences
    End Enum

    Public Class AppointmentRecurrence
        Public Property PatternFrequency As RecurrencePatternFrequency
        Public Property RangeStartDate As Date
        Public Property RangeEndDate As Date
        Public Property RangeLimit As RecurrenceRangeLimit
        Public Property RangeMaxOccurrences As Integer
        Public Property OccurrenceDuration As TimeSpan
    End Class

    ''' <summary>
    ''' One appointment; its times, texts and state, and its binding to a data row, are in
    ''' UltraWinScheduleCalendar.vb.
    ''' </summary>
    Partial Public Class Appointment
        Friend BindingListIndex As Integer = -1

        Public Sub New(ByVal startDateTime As Date, ByVal endDateTime As Date)
            Me.StartDateTime = startDateTime
            Me.EndDateTime = endDateTime
        End Sub

        ''' <summary>
        ''' Nothing for a single appointment.
        ''' </summary>
        Public Property Recurrence As AppointmentRecurrence
    End Class

    ''' <summary>
    ''' The appointments, each remembering the position of its row in the bound list (the order in
    ''' which they were added); removing one from a collection with no calendar leaves the
    ''' positions of the others as they are.
    ''' </summary>
    Partial Public Class AppointmentsCollection
        Implements IEnumerable(Of Appointment)

        Private ReadOnly m_Items As New List(Of Appointment)
        Private m_NextIndex As Integer

        Public Function Add(ByVal appointment As Appointment) As Appointment
            appointment.BindingListIndex = m_NextIndex
            m_NextIndex += 1
            m_Items.Add(appointment)
            OnAdded(appointment)
            Return appointment
        End Function

        Public Sub Remove(ByVal appointment As Appointment)
            If m_Items.Remove(appointment) Then
                appointment.MarkRemoved()
                OnRemoved(appointment)
            End If
        End Sub

        ''' <summary>
        ''' The calendar the collection belongs to adds or deletes the bound data row here.
        ''' </summary>
        Partial Private Sub OnAdded(ByVal appointment As Appointment)
        End Sub

        Partial Private Sub OnRemoved(ByVal appointment As Appointment)
        End Sub

        Public ReadOnly Property Count As Integer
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
        ''' The appointment bound to the row at this position, or Nothing when none is (any more).
        ''' </summary>
        Public Function GetAppointmentFromBindingListIndex(ByVal index As Integer) As Appointment
            For Each appointment As Appointment In m_Items
                If appointment.BindingListIndex = index Then Return appointment
            Next
            Return Nothing
        End Function

        Public Function GetEnumerator() As IEnumerator(Of Appointment) Implements IEnumerable(Of Appointment).GetEnumerator
            Return m_Items.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.GetEnumerator()
        End Function
    End Class

End Namespace
