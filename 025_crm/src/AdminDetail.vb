''' <summary>
''' Edits one client admin work item for a product in a dialog. The constructor looks the row up,
''' Load copies it onto the controls, and Closing writes the chosen status back through
''' CompleteAdmin. CreateTask_Click creates or opens the linked task and then closes the form,
''' setting m_StopProcessing so that Closing skips saving after the row reference has been dropped.
''' </summary>
Public Class AdminDetail

    Public m_AdminID As String
    Public m_ProductID As String
    Public m_AdminRec As crmDBA.ClientDataSet.ClientAdminRow
    Private m_StopProcessing As Boolean = False

    Public Sub New(ByVal productID As String, ByVal adminID As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.m_AdminID = adminID
        Me.m_ProductID = productID
        ' The lookup combines the current client's ClientRef with both IDs, and the form then
        ' edits this row in place.
        m_AdminRec = GlobalApp.ClientData.DB.ClientAdmin.FindByClientRefProductIDID(GlobalApp.ClientData.ClientRef, productID, adminID)

    End Sub


    Private Sub AdminDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GroupName.Text = m_AdminRec.GroupName

        ' Because the description is data-bound, edits in Desc reach the row directly rather than
        ' waiting for Closing.
        Desc.DataBindings.Add(New Binding("Text", m_AdminRec, "description"))

        ' A Status of "n/a" selects the second option and a parsable date selects the third along
        ' with its date; any other value leaves the radio buttons at their designer state.
        If m_AdminRec.Status = "n/a" Then
            Me.RadioButton2.Checked = True
        End If

        If IsDate(m_AdminRec.Status) Then
            RadioButton3.Checked = True
            Me.CompleteDate.Value = CDate(m_AdminRec.Status)
        End If

        ' A TaskID with no matching task is cleared. A live TaskID turns the button into a viewer
        ' and disables the completed option.
        If m_AdminRec.TaskID <> "" Then
            Dim adminTaskRow As crmDBA.ClientDataSet.ClientTasksRow = GlobalApp.ClientData.DB.ClientTasks.FindByClientRefProductIDTaskID(GlobalApp.ClientData.ClientRef, Me.m_ProductID, m_AdminRec.TaskID)
            If adminTaskRow Is Nothing Then
                GlobalFunctions.MsgBox("The task associated with this work item has been deleted", MsgBoxStyle.Information, "The Key", False)
                m_AdminRec.TaskID = ""

            Else
                CreateTask.Text = "View Task"
                RadioButton3.Enabled = False

            End If
        End If

        '-- Check to see if client is read only or in the case of product locking 'Locked' --
        Dim ClientIsReadOnly As Boolean
        ClientIsReadOnly = GlobalApp.ClientData.ClientReadOnly
        Dim lockedBy As String = ""
        ' Product locking only counts when it is enabled for the user and the product reports
        ' Locked.
        If crmDBA.Client.isProductLockingEnabled(GlobalApp.User) AndAlso GlobalApp.ClientData.isProductLocked(Me.m_ProductID, lockedBy) = crmDBA.Client.LockedState.Locked Then
            ClientIsReadOnly = True
        End If
        If ClientIsReadOnly Then
            ScreenUtils.SetReadOnly(True, Me, CloseBtn)
        End If

    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        ' The date picker is visible only while the completed option is chosen.
        Me.CompleteDate.Visible = RadioButton3.Checked
    End Sub

    Private Sub CreateTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateTask.Click
        Dim taskID As String

        If m_AdminRec.TaskID = "" Then
            '-- No task - create one
            taskID = GlobalApp.ClientData.CreateTask(Me.m_ProductID, m_AdminRec.DocRef, Me.Desc.Text, Me.m_AdminRec.ID, 0, "", "", "", "Normal", "Outstanding", Nothing, Nothing, Nothing, Nothing)
            m_AdminRec.TaskID = taskID
        Else
            '-- Show existing task
            taskID = m_AdminRec.TaskID
        End If
        ' Dropping the row and setting the flag before Close matters, because Closing would
        ' otherwise read m_AdminRec while it is Nothing.
        m_AdminRec = Nothing
        Dim ob As New crm.TaskDetail(Me.m_ProductID, taskID)
        ob.ShowDialog()
        ob = Nothing
        m_StopProcessing = True
        Me.Close()

    End Sub

    Private Sub AdminDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If m_StopProcessing Then
            Exit Sub
        End If
        ' The first option clears Status. The second stores "n/a" and completes the item with the
        ' flag True and Date.MinValue.
        If RadioButton1.Checked Then
            m_AdminRec.Status = ""
        End If
        If RadioButton2.Checked Then
            m_AdminRec.Status = "n/a"
            GlobalApp.ClientData.CompleteAdmin(Me.m_ProductID, Me.m_AdminID, True, Date.MinValue)
        End If
        If RadioButton3.Checked Then
            If IsDate(CompleteDate.Text) Then
                GlobalApp.ClientData.CompleteAdmin(Me.m_ProductID, Me.m_AdminID, False, CDate(CompleteDate.Text))
            Else
                GlobalFunctions.MsgBox("Please enter completion date", MsgBoxStyle.Information, "The Key", False)
                ' Without a parsable date the close is cancelled, which keeps the dialog open for
                ' the date to be entered.
                e.Cancel = True
            End If
        End If

    End Sub


End Class
