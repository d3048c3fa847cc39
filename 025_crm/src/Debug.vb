''' <summary>
''' Shows four global application flags as check boxes when the form loads and writes them back when
''' the close button is clicked. Turning client mode off first copies the current user's reference
''' into the client data. That test must run before ClientMode is overwritten, because it compares
''' the old value with the box.
''' </summary>
Public Class Debug

    Private Sub Debug_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckBoxSecond.Checked = GlobalApp.SecondaryInstance
        CheckBoxClientReadOnly.Checked = GlobalApp.ClientData.ClientReadOnly
        CheckBoxClientMode.Checked = GlobalApp.ClientData.ClientMode
        CheckBoxOffline.Checked = GlobalApp.WorkingOffline
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click

        GlobalApp.SecondaryInstance = CheckBoxSecond.Checked

        GlobalApp.ClientData.ClientReadOnly = CheckBoxClientReadOnly.Checked

        If Me.CheckBoxClientMode.Checked = False And GlobalApp.ClientData.ClientMode = True Then
            GlobalApp.ClientData.CurrentUserRef = GlobalApp.CurrentUser.UserRef
        End If

        GlobalApp.ClientData.ClientMode = CheckBoxClientMode.Checked

        GlobalApp.WorkingOffline = CheckBoxOffline.Checked

    End Sub
End Class
