''' <summary>
''' Wraps a combo box that offers four fixed meeting outcomes, read and set either as display text
''' or as a ContactHistoryMeetingOutcome value. The items are filled once, either on Load or lazily
''' by either setter. The mPopulated flag guards this, so a setter called before Load still finds
''' the items in place. Every selection change raises OnValueChanged, including changes made by the
''' setters.
''' </summary>
Public Class ViewContactHistoryMeetingOutcome
    Public Event OnValueChanged()

    Private Sub ViewContactHistoryMeetingOutcome_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        cbo_Populate()
    End Sub


    <System.ComponentModel.Browsable(False)> _
    Public Property Value() As String
        Get
            Value = cbo.Text
        End Get
        Set(ByVal Value As String)
            ' Value must not be Nothing, because Trim is called on it. Blank or whitespace-only
            ' text clears the selection.
            If Value.Trim = "" Then
                cbo.SelectedIndex = -1
            Else
                cbo_Populate()
                ' The match must be exact. Text that matches none of the four items leaves the
                ' current selection as it was.
                For Each s As String In cbo.Items
                    If s = Value Then
                        cbo.SelectedItem = s
                        Exit For
                    End If
                Next
            End If
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Property ValueByEnum() As ContactHistoryMeetingOutcome
        Get
            ' The index follows the order in cbo_Populate. For example, index 2 ("Further
            ' meeting") gives FurtherMeeting, and -1 (nothing selected) gives None.
            Select Case cbo.SelectedIndex
                Case 0
                    Return ContactHistoryMeetingOutcome.SignUp
                Case 1
                    Return ContactHistoryMeetingOutcome.AppliedFor
                Case 2
                    Return ContactHistoryMeetingOutcome.FurtherMeeting
                Case 3
                    Return ContactHistoryMeetingOutcome.NoOutcome
                Case Else
                    Return ContactHistoryMeetingOutcome.None
            End Select
        End Get
        Set(ByVal Value As ContactHistoryMeetingOutcome)
            Select Case Value
                Case ContactHistoryMeetingOutcome.SignUp, ContactHistoryMeetingOutcome.AppliedFor, ContactHistoryMeetingOutcome.FurtherMeeting, ContactHistoryMeetingOutcome.NoOutcome
                    cbo_Populate()
                    ' The index is the enum value minus one, so this mirrors the getter only when
                    ' SignUp through NoOutcome have the values 1 through 4 in that order.
                    cbo.SelectedIndex = Value - 1
                Case Else
                    cbo.SelectedIndex = -1
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Once this is True, later calls add nothing, so setter calls do not clear and refill the
    ''' items.
    ''' </summary>
    Dim mPopulated As Boolean = False
    Private Sub cbo_Populate()
        If mPopulated = False Then
            With cbo.Items
                .Clear()
                .Add("Sign up")
                .Add("Applied for")
                .Add("Further meeting")
                .Add("No outcome")
            End With
            mPopulated = True
        End If
    End Sub

    Private Sub cbo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo.SelectedIndexChanged
        ' This is raised for programmatic changes from the setters as well as for user picks.
        RaiseEvent OnValueChanged()
    End Sub
End Class
