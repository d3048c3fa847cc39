''' <summary>
''' The choice, before an offline sync, of the clients to take offline. A client taken offline is
''' locked online (LockedOffline, LockedBy) so that nobody changes it there until it is synced
''' back; the sync copies the locked clients.
''' </summary>
Public Module Synchronisation

    ''' <summary>
    ''' Lists the clients of the logged-in (online) user with the offline ones ticked, and saves
    ''' the locks the user changes. False when the user cancels or a client cannot be saved.
    ''' </summary>
    Public Function SelectClientsForOfflineAccess(ByVal user As crmDBA.SystemData, ByVal offlineSetting As crmDBA.DataAccess.DBSetting) As Boolean
        Dim search As New crmDBA.Clients.Search(user.m_DBsetting)
        Dim clients As DataSet = search.GetClientList(crmDBA.Clients.Search.ItemStatus.Openonly, user.CurrentUserRef)
        If clients Is Nothing Then
            GlobalFunctions.LogError("Unable to load the client list for offline access", False, True)
            Return False
        End If

        Dim online As New crmDBA.Client(user.m_DBsetting, user.CurrentUserRef, "")
        online.UserDataDS = user.db
        Dim refs As New List(Of String)
        Dim wasOffline As New List(Of Boolean)

        Using frm As New Form, list As New CheckedListBox, ok As New Button, cancel As New Button
            frm.Text = "Select the clients to work on offline (" & offlineSetting.Name & ")"
            frm.Size = New Size(420, 480)
            frm.StartPosition = FormStartPosition.CenterScreen
            list.Dock = DockStyle.Top
            list.Height = 380
            list.CheckOnClick = True
            ok.Text = "OK"
            ok.DialogResult = DialogResult.OK
            ok.Location = New Point(230, 400)
            cancel.Text = "Cancel"
            cancel.DialogResult = DialogResult.Cancel
            cancel.Location = New Point(315, 400)
            frm.Controls.AddRange(New Control() {list, ok, cancel})
            frm.AcceptButton = ok
            frm.CancelButton = cancel

            For Each row As DataRow In clients.Tables(0).Rows
                Dim clientRef As String = CStr(row("ClientRef"))
                Dim errorMessage As String = ""
                Dim locked As Boolean = False
                If online.Load(clientRef, errorMessage) Then locked = online.DB.Client(0).LockedOffline
                refs.Add(clientRef)
                wasOffline.Add(locked)
                list.Items.Add(crmDBA.DataAccess.dbnonull(row("FullName")), locked)
            Next

            If frm.ShowDialog() <> DialogResult.OK Then Return False

            For index As Integer = 0 To refs.Count - 1
                Dim offline As Boolean = list.GetItemChecked(index)
                If offline <> wasOffline(index) Then
                    Dim errorMessage As String = ""
                    If Not online.Load(refs(index), errorMessage) Then
                        GlobalFunctions.LogError(errorMessage, False, True)
                        Return False
                    End If
                    online.DB.Client(0).LockedOffline = offline
                    online.DB.Client(0).LockedBy = user.CurrentUserRef
                    If Not online.Save(True, "Offline access " & If(offline, "taken", "released"), True) Then Return False
                End If
            Next
        End Using
        Return True
    End Function

End Module
