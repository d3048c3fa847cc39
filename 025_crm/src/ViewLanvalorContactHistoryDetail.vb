''' <summary>
''' Extends the base contact-history view with a public event that re-raises contact type changes
''' along with the new value. It also exposes the meeting outcome and the next meeting date and time
''' as properties, so an outside caller can read, set or clear them. The three meeting validation
''' hooks are overridden to accept any content.
''' </summary>
Public Class ViewLanvalorContactHistoryDetail
    Inherits ViewContactHistoryDetail

    ' Event
#Region " OnContactTypeChanged "
    Public Event OnContactTypeChanged(ByVal ContactType As String)
#End Region

    Protected Overrides Sub ContactType_HandleChange()
        MyBase.ContactType_HandleChange()
        ' Raised only after the base handler has run, so subscribers see the view as the base
        ' class leaves it after the change.
        RaiseEvent OnContactTypeChanged(ContactType.Value)
    End Sub

    Public ReadOnly Property ContactTypeIsMeeting() As Boolean
        Get
            Return ContactType.IsMeeting
        End Get
    End Property

    ''' <summary>
    ''' Reads and writes the outcome as an enum through the MeetingOutcome control instead of as a
    ''' raw value.
    ''' </summary>
    Public Property MeetingOutome() As ContactHistoryMeetingOutcome
        Get
            Return Me.MeetingOutcome.ValueByEnum
        End Get
        Set(ByVal value As ContactHistoryMeetingOutcome)
            Me.MeetingOutcome.ValueByEnum = value
        End Set
    End Property

    Public Property NextMeetingDateString() As String
        Get
            Return Me.dtlNextMeeting.DateString
        End Get
        Set(ByVal value As String)
            Me.dtlNextMeeting.DateString = value
        End Set
    End Property

    Public Sub ClearMeetingDate()
        Me.dtlNextMeeting.Clear()
    End Sub

    Public Property NextMeetingTimeString() As String
        Get
            Return Me.tmlNextMeeting.TimeString
        End Get
        Set(ByVal value As String)
            Me.tmlNextMeeting.TimeString = value
        End Set
    End Property

    Public Sub ClearMeetingTime()
        ' The time control is cleared with ClearTime, while the date control in ClearMeetingDate
        ' uses Clear.
        Me.tmlNextMeeting.ClearTime()

    End Sub

    ''' <summary>
    ''' Each of these three checks returns True, so the meeting outcome, date and time never block
    ''' validation in this view, whatever they hold.
    ''' </summary>
    Protected Overrides Function MeetingOutcome_IsValid() As Boolean
        Return True
    End Function

    Protected Overrides Function NextMeetingDate_IsValid() As Boolean
        Return True
    End Function

    Protected Overrides Function NextMeetingTime_IsValid() As Boolean
        Return True
    End Function


End Class
