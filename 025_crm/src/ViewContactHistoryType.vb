''' <summary>
''' Wraps a combo box listing contact history types, each flagged as a meeting or not, and exposes
''' the selection as text plus an IsMeeting flag. The items are loaded once from the current user's
''' "ContactHistoryType" list rows. When there is no user or no rows, five built-in types are used
''' instead. Loading runs on Load or lazily from the Value setter, guarded by mPopulated. Setting a
''' text that is not in the list inserts it at the top, and every selection change raises
''' OnValueChanged.
''' </summary>
Public Class ViewContactHistoryType

    ''' <summary>
    ''' Holds a list entry with its meeting flag. ToString supplies the text that the box displays
    ''' and that Value returns.
    ''' </summary>
    Private Class ContactHistory
        Public Description As String
        Public IsMeeting As Boolean
        Public Sub New(ByVal Description As String, ByVal IsMeeting As Boolean)
            Me.Description = Description
            Me.IsMeeting = IsMeeting
        End Sub
        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class
    Public Event OnValueChanged()

    Private Sub ViewContactHistoryType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        cbo_Populate()
    End Sub

    <System.ComponentModel.Browsable(False)> _
    Public Property Value() As String
        Get
            Value = cbo.Text
        End Get
        Set(ByVal Value As String)
            ' Filling first means a value set before Load is matched against the real list. The
            ' later Load call then adds nothing, because mPopulated is already True.
            cbo_Populate()
            If Value.Trim = "" Then
                cbo.SelectedIndex = -1
            Else
                Dim found As Boolean = False
                For Each ch As ContactHistory In cbo.Items
                    If ch.Description = Value Then
                        cbo.SelectedItem = ch
                        found = True
                        Exit For
                    End If
                Next
                ' A stored text no longer in the list is added at the top so it still shows. It
                ' counts as a meeting when it contains "meeting" in any letter case.
                If found = False Then
                    Dim tmp As New ContactHistory(Value, InStr(Value, "meeting", CompareMethod.Text) > 0)
                    ' The inserted item stays for the control's lifetime, because the list is
                    ' never refilled. For example, "Video meeting" is added with IsMeeting True.
                    cbo.Items.Insert(0, tmp)
                    cbo.SelectedItem = tmp
                End If
            End If
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property IsMeeting() As Boolean
        Get
            ' With nothing selected, the getter falls through and returns False, the Boolean
            ' default.
            If cbo.SelectedItem Is Nothing = False Then
                Return DirectCast(cbo.SelectedItem, ContactHistory).IsMeeting
            End If
        End Get
    End Property

    Dim mPopulated As Boolean = False
    Private Sub cbo_Populate()
        If mPopulated = False Then
            ' This stays Nothing when there is no user, and the fallback check below treats that
            ' the same as an empty result.
            Dim lists() As crmDBA.UserData.ListsRow = Nothing
            cbo.Items.Clear()
            If GlobalApp.User Is Nothing = False Then
                With GlobalApp.User
                    ' The three calls nest: the rows for the group are passed to the status call,
                    ' and its result goes to the sequence call.
                    lists = .GetListRowsInSequence(.GetListRowsByStatus(.GetListRowsByGroupName("ContactHistoryType"), "Active"))
                End With
                If Not lists Is Nothing Then
                    For Each oValueRow As crmDBA.UserData.ListsRow In lists
                        ' "Is a meeting" is kept in the row's XmlData as Setup's list writes it: the
                        ' check box's state, 1 when ticked. A row without it is not a meeting.
                        cbo.Items.Add(New ContactHistory(oValueRow.ItemValue, oValueRow.XmlDataValue("IsMeeting") = "1"))
                    Next
                End If
            End If
            ' The built-in types are used when there is no user or no matching rows, and only
            ' then.
            If lists Is Nothing OrElse lists.Length = 0 Then
                cbo.Items.Add(New ContactHistory("Telephone", False))
                cbo.Items.Add(New ContactHistory("Meeting - Branch", True))
                cbo.Items.Add(New ContactHistory("Meeting - Home Visit", True))
                cbo.Items.Add(New ContactHistory("Email", False))
                cbo.Items.Add(New ContactHistory("Post", False))
            End If

            ' This is set even after the fallback, so the list is not fetched again if a user
            ' becomes available later.
            mPopulated = True
        End If
    End Sub

    Private Sub cbo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo.SelectedIndexChanged
        ' This also fires when the Value setter selects an item, including one it has just
        ' inserted.
        RaiseEvent OnValueChanged()
    End Sub
End Class
