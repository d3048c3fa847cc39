' Shows a fact-find snapshot in a ClientFactFind screen, read-only by default, and lets permitted
' users edit it and save the result as a new snapshot. ViewData must run first, since it stores
' the client data that editing, saving and closing reuse. Edit rebuilds the screen as editable and
' sets the global editing flag. Save or closing the form clears that flag and restores the
' read-only state, and SetButtonState flips the buttons at each switch.
Option Strict On

Imports crm.FactFindNew
Imports crmDBA.Client
Public Class SnapShotViewer
    Private MyClientDataSet As crmDBA.Client
    Private MyScreen As ClientFactFind
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Marks the data read-only before building the screen, so the screen loads in that state;
    ''' MyScreen stays unset until editing starts.
    ''' </summary>
    Public Sub ViewData(ByVal cd As crmDBA.Client)
        ' Save the Client data object so we can tell when things change
        MyClientDataSet = cd
        cd.ClientReadOnly = True
        Dim cff As New ClientFactFind(cd, Me)
        Me.Controls.Add(cff)
        Me.Width = cff.Width
        Me.Height = cff.Height
        ScreenUtils.SetReadOnly(True, Me, Me.SnapshotPanel)
        cff.MakeNotesVisible()
    End Sub

    Private Sub SetButtonState()
        SnapshotPanel.BringToFront()
        ' Each call flips both buttons, so it must run exactly once per switch between viewing and
        ' editing; print preview follows the Edit button and is shown while viewing.
        SaveButton.Enabled = Not (SaveButton.Enabled)
        EditButton.Enabled = Not (EditButton.Enabled)
        SnapshotPanel.TabIndex = 0
        MyScreen.btnPrintPreview.Visible = EditButton.Enabled
    End Sub
    Private Sub EditSnapshot()

        GlobalApp.IsFactFindSnapshotEditing = True

        If Me.Controls.Count > 0 Then
            For Each cl As Control In Me.Controls
                ' The read-only screen from ViewData is removed and disposed before the editable
                ' one is added.
                If cl.GetType Is GetType(ClientFactFind) Then Me.Controls.Remove(cl) : cl.Dispose()
            Next
        End If


        ' Save the Client data object so we can tell when things change
        MyClientDataSet.ClientReadOnly = False

        Dim cff As New ClientFactFind(MyClientDataSet, Me, False)

        If Not MyScreen Is Nothing Then MyScreen = Nothing
        MyScreen = cff

        Me.Controls.Add(cff)

        cff.TabIndex = 1
        Me.Width = cff.Width
        Me.Height = cff.Height
        cff.MakeNotesVisible()
        SetButtonState()
    End Sub
    Private Sub SaveSnapshot()
        MyScreen.SaveScreen()
        ' SaveScreen first copies the screen into the dataset; because the Edit click accepted
        ' changes, HasChanges here reflects only edits made in this session.
        If MyScreen.Controller.ClientData.DB.HasChanges Then GlobalApp.ClientData.SaveFactFindSnaphot("Manual Alteration", MyScreen.Controller.ClientData)
        GlobalApp.IsFactFindSnapshotEditing = False
        ScreenUtils.SetReadOnly(True, Me, Me.SnapshotPanel)
        SetButtonState()
        MyClientDataSet.ClientReadOnly = True
    End Sub

    Private Sub EditButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditButton.Click
        EditSnapshot()
        ' Accepting changes right after the screen is rebuilt makes the loaded state the baseline
        ' for the HasChanges checks when saving and closing.
        If MyScreen.Controller.ClientData.DB.HasChanges Then MyScreen.Controller.ClientData.DB.AcceptChanges()
    End Sub
    Private Sub SnapShotViewer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only Sesame users are prompted, and only while editing, since Save is enabled
        ' only then. Choosing No closes the form without saving.
        If GlobalApp.User.UserSettings.GetCDversion = SystemInfo.UserSettings.eCDversion.Sesame And SaveButton.Enabled = True Then
            MyScreen.SaveScreen()
            If MyScreen.Controller.ClientData.DB.HasChanges Then
                Dim myDialogResult As System.Windows.Forms.DialogResult
                myDialogResult = MessageBox.Show("Do you want to save changes before closing the screen?" & vbCrLf & _
                    "Choose 'Yes' to save changes" & vbCrLf & _
                    "Choose 'No' to discard changes" & vbCrLf & _
                    "Choose 'Cancel' to stay on the screen", _
                    "Edit snapshot", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

                If myDialogResult = System.Windows.Forms.DialogResult.Cancel Then
                    e.Cancel = True
                ElseIf myDialogResult = System.Windows.Forms.DialogResult.Yes Then
                    SaveSnapshot()
                End If
            End If
        End If
        ' Also reached after No, so leaving edit mode without saving still clears the flag and
        ' restores read-only; after Yes, SaveSnapshot has already disabled Save.
        If Not e.Cancel AndAlso SaveButton.Enabled Then
            GlobalApp.IsFactFindSnapshotEditing = False
            MyClientDataSet.ClientReadOnly = True
        End If
    End Sub

    Private Sub SnapShotViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Editing is offered only when the user-settings flag tested here is set, the
        ' AllowSnapshotEditing setting equals "true" in any letter case, and the user lacks
        ' read-only client access.
        SnapshotPanel.Visible = GlobalApp.User.UserSettings.isSesame And GlobalApp.User.GetValue("AllowSnapshotEditing", String.Empty).ToLower.Equals("true") And Not GlobalApp.CurrentUser.ReadOnly_Access_To_Client_Data
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        SaveSnapshot()
    End Sub
End Class
