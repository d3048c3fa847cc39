Namespace ErrorFileObserver
Public Structure ErrorItem
    Private _ErrorMessage As String
    Private _loggeddate As DateTime

    Public Sub New(ByVal message As String, ByVal [date] As DateTime)
        ErrorMessage = message
        LoggedDate = [date]
    End Sub

    ''' <summary>
    ''' The first line is the date and the remaining lines are the message. DateTime.Parse uses the
    ''' current culture and throws FormatException if the first line is not a date.
    ''' </summary>
    Public Sub LoadFromErrorTextFillEntry(ByVal value As String)
        'LoggedDate = y/m/d
        'Thread process id: 2154
        'Message: this and that
        'Error attacht!
        ' The log's lines end as the writer's platform ends them (CR LF or LF alone).
        Dim sa As String() = Split(value.Replace(vbCrLf, vbLf), vbLf)
        ' Rejoins every line after the first, e.g. "d", "A", "B" gives message "A" newline "B".
        ErrorMessage = String.Join(vbNewLine, sa, 1, sa.Length - 1)
        LoggedDate = [DateTime].Parse(sa(0))
    End Sub

    Public Property ErrorMessage() As String
        Get
            Return _ErrorMessage
        End Get
        Set(ByVal value As String)
            _ErrorMessage = value
        End Set
    End Property

    Public Property LoggedDate() As DateTime
        Get
            Return _loggeddate
        End Get
        Set(ByVal value As DateTime)
            _loggeddate = value
        End Set
    End Property

End Structure
End Namespace
