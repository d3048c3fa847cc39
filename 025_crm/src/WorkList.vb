' Displays one client product's administration work items as a tree grouped by group name, and
' lets the user open items, add work lists from templates, delete work lists, and close or reopen
' the product. Setting ProductID is the entry point. It looks up the product row, sets the button
' states, fills the template list and calls RefreshAdmin, which rebuilds the tree from
' m_ProductID. Opening an item, adding from a template and deleting all call RefreshAdmin
' afterwards. Closing is passed to the host through CloseWorkClick, while SetComplete switches the
' control to its closed state and marks outstanding tasks as not required.
Imports crmDBA

Public Class WorkList
	Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

#End Region

    Private m_ProductID As String
    ''' <summary>
    ''' Product row found for m_ProductID, which Complete_Click updates when reopening.
    ''' </summary>
    Private m_ProductRec As ClientDataSet.ClientProductsRow
    ''' <summary>
    ''' When True, RefreshAdmin hides Panel1 once the tree has items; Panel1 is shown whenever there
    ''' are none.
    ''' </summary>
    Private m_AutoHideBar As Boolean

    Public Event CloseWorkClick()
    Public Event ItemOpened()

    Public Property AutoHideBar() As Boolean
        Get
            Return m_AutoHideBar
        End Get
        Set(ByVal value As Boolean)
            m_AutoHideBar = value
        End Set
    End Property

    Public Property ProductID() As String
        Get
            Return m_ProductID
        End Get
        Set(ByVal Value As String)
            Dim row As DataRow
            Dim ds As DataSet

            m_ProductID = Value

            ' Setting Nothing only stores the value and leaves the controls as they were.
            If IsNothing(m_ProductID) Then Exit Property

            m_ProductRec = GlobalApp.ClientData.DB.ClientProducts.FindByClientRefID(GlobalApp.ClientData.ClientRef, m_ProductID)

            ' An unknown product empties the tree and disables the whole control instead of
            ' showing stale items.
            If m_ProductRec Is Nothing Then
                AdminTree.Nodes.Clear()
                Me.Enabled = False
            Else
                Me.Enabled = True
                ' BizComplete stays enabled when NewBusiness is null, so only an explicit False
                ' disables it.
                If m_ProductRec.IsNewBusinessNull Then
                    BizComplete.Enabled = True
                Else
                    BizComplete.Enabled = m_ProductRec.NewBusiness
                End If
                ' A stored completion date puts the Complete button into "Re Open" mode;
                ' Complete_Click reads the button text to decide which action to take.
                If Not m_ProductRec.IsNewBusinessCompleteNull Then
                    BizComplete.Text = "New Business Complete " & m_ProductRec.NewBusinessComplete
                    Complete.Text = "Re Open"
                    ReasonForClosing.Enabled = False
                Else
                    Complete.Text = "Close Product"
                    ReasonForClosing.Enabled = True
                End If

                TempleList.Items.Clear()
                TempleList.Text = ""
                ' With a non-empty branch, templates are requested filtered by that branch;
                ' otherwise only the product type is passed.
                If GlobalApp.CurrentUser.Branch.Length > 0 Then
                    ds = GlobalApp.User.GetAdminTemplates(m_ProductRec.Type, GlobalApp.CurrentUser.Branch, "")
                Else
                    ds = GlobalApp.User.GetAdminTemplates(m_ProductRec.Type)
                End If

                For Each row In ds.Tables(0).Rows
                    TempleList.Items.Add(row("name"))
                Next

                RefreshAdmin()
            End If
        End Set
    End Property

    Private Sub AdminTree_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles AdminTree.AfterSelect
        Dim row As ClientDataSet.ClientTasksRow
        Dim AdminRow As ClientDataSet.ClientAdminRow
        Dim frmDetail As AdminDetail
        Dim frmTask As TaskDetail

        ' Only mouse selections open an item, so keyboard navigation and selection set in code do
        ' not pop up dialogs.
        If e.Action <> TreeViewAction.ByMouse Then Exit Sub
        ' Group nodes have no Tag, so only work-item nodes get past this check.
        If e.Node.Tag Is Nothing Then Exit Sub

        AdminRow = GlobalApp.ClientData.DB.ClientAdmin.FindByClientRefProductIDID(GlobalApp.ClientData.ClientRef, ProductID, e.Node.Tag)

        ' Items linked to an existing task open the task dialog and jump past AdminDetail. If the
        ' task no longer exists, the message is shown and the code falls through to the item's own
        ' AdminDetail.
        If AdminRow.TaskID <> "" Then
            row = GlobalApp.ClientData.DB.ClientTasks.FindByClientRefProductIDTaskID(GlobalApp.ClientData.ClientRef, m_ProductID, AdminRow.TaskID)
            If row Is Nothing Then
                GlobalFunctions.MsgBox("The task associated with this work item has been deleted", MsgBoxStyle.Information, "The Key", False)
            Else
                frmTask = New TaskDetail(m_ProductID, AdminRow.TaskID)
                frmTask.ShowDialog()
                frmTask = Nothing
                GoTo Final
            End If
        End If

        frmDetail = New AdminDetail(m_ProductID, e.Node.Tag)
        frmDetail.ShowDialog()
        frmDetail = Nothing
' Both paths refresh the tree so that status changes made in the dialog show up, then notify the
' host.
Final:
        AdminRow = Nothing
        row = Nothing
        RefreshAdmin()
        RaiseEvent ItemOpened()
    End Sub

    Private Sub CreateFromTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateFromTemplate.Click
        Dim TreeNode As TreeNode

        ' A duplicate is detected only when a top-level group node's text equals the selected
        ' template name.
        For Each TreeNode In AdminTree.Nodes
            If TreeNode.Text = TempleList.Text Then
                GlobalFunctions.MsgBox("This work list has already been added", MsgBoxStyle.Information, "The Key", False)
                Exit Sub
            End If
        Next

        GlobalApp.ClientData.CreateAdminItems(m_ProductID, TempleList.Text)
        RefreshAdmin()
    End Sub

    Public Sub RefreshAdmin(Optional ByVal OnlyCompliance As Boolean = False)
        Dim row As ClientDataSet.ClientAdminRow
        Dim CurrentGroup As String
        Dim GroupNode As New TreeNode
        Dim AdminNode As TreeNode
        Dim TaskRow As ClientDataSet.ClientTasksRow
        Dim AdminTable() As ClientDataSet.ClientAdminRow
        Dim FoundTask As Boolean = True

        AdminTree.Nodes.Clear()

        ' OnlyCompliance is passed straight through to GetAdminByProduct. A Nothing result shows
        ' Panel1 and leaves the tree empty.
        AdminTable = GlobalApp.ClientData.GetAdminByProduct(m_ProductID, OnlyCompliance)
        If AdminTable Is Nothing Then
            Panel1.Visible = True
            Exit Sub
        End If

        CurrentGroup = String.Empty
        ' Groups are built from consecutive rows, so rows must arrive ordered by GroupName. For
        ' example, groups A, A, B give node A with two children, then B; A, B, A would give two
        ' separate A nodes.
        For Each row In AdminTable
            If CurrentGroup <> row("GroupName") Then
                ' The previous group always has at least one child at this point, so it is added
                ' to the tree before a fresh node is started; the last group is added after the
                ' loop.
                If GroupNode.GetNodeCount(True) > 0 Then
                    AdminTree.Nodes.Add(GroupNode)
                    GroupNode = Nothing
                    GroupNode = New TreeNode
                End If
                CurrentGroup = row("GroupName")
                GroupNode.Text = row("GroupName")
                If row.Compliance Then
                    GroupNode.ImageIndex = 2
                Else
                    GroupNode.ImageIndex = 4
                End If
            End If
            AdminNode = New TreeNode
            AdminNode.Text = row.Description
            AdminNode.Tag = row("ID")
            ' An empty status marks a pending item, shown in red.
            If row.Status = "" Then
                AdminNode.ImageIndex = 1
                AdminNode.ForeColor = Color.Red
                ' A pending item whose linked task is still live is highlighted with its due date
                ' and clears FoundTask. A linked task marked "Not Required" greys the item out
                ' instead.
                If row.TaskID <> "" Then
                    TaskRow = GlobalApp.ClientData.DB.ClientTasks.FindByClientRefProductIDTaskID(GlobalApp.ClientData.ClientRef, m_ProductID, row.TaskID)
                    If Not TaskRow Is Nothing Then
                        If TaskRow.Status = "Not Required" Then
                            AdminNode.ImageIndex = 3
                            AdminNode.ForeColor = Color.Gray
                            AdminNode.Text &= ", not required"
                        Else
                            AdminNode.Text &= ", task due " & TaskRow.DateDue
                            AdminNode.BackColor = Color.Yellow
                            FoundTask = False
                        End If
                    End If
                End If
            ElseIf IsDate(row.Status) Then
                AdminNode.ImageIndex = 0
                AdminNode.Text += ", Completed " & row("status")
            ElseIf row.Status = "n/a" Then
                AdminNode.ImageIndex = 3
                AdminNode.ForeColor = Color.Gray
                AdminNode.Text &= ", not required"
            End If
            GroupNode.Nodes.Add(AdminNode)
        Next

        If AdminTable.Length > 0 Then
            AdminTree.Nodes.Add(GroupNode)
            If m_AutoHideBar Then Panel1.Visible = False
        Else
            Panel1.Visible = True
        End If

        AdminTree.ExpandAll()

        AdminTree.EndUpdate()

        ' When the user setting CompleteWorkListToClose is "True", the product cannot be closed
        ' while any pending item has a live task.
        If GlobalApp.User.GetValue("CompleteWorkListToClose", "") = "True" Then
            Complete.Enabled = FoundTask
            ReasonForClosing.Enabled = FoundTask
        End If
    End Sub
    Private Sub Complete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Complete.Click
        ' The button text chosen in the ProductID setter or SetComplete decides between closing
        ' and reopening.
        If Complete.Text = "Close Product" Then
            If GlobalFunctions.MsgBox("Are you sure you wish to close this piece of work?", MsgBoxStyle.OkCancel, "The Key", False) = MsgBoxResult.Ok Then
                ReasonForClosing.Enabled = False
                ' Only ReasonForClosing is disabled here; the host handling the event is expected
                ' to call SetComplete.
                RaiseEvent CloseWorkClick() ' the rest of the code is handeled by the form the event is sent to
            End If
        Else
            If GlobalFunctions.MsgBox("Are you sure you wish to re open this piece of work?", MsgBoxStyle.OkCancel, "The Key", False) = MsgBoxResult.Ok Then
                ' Reopening clears the completion date on the product row, which turns the button
                ' back into "Close Product".
                m_ProductRec.SetNewBusinessCompleteNull()
                Complete.Text = "Close Product"
                ReasonForClosing.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Called once the product is closed. It disables closing and switches the buttons to the
    ''' reopen state.
    ''' </summary>
    Public Sub SetComplete(ByVal NewBusinessComplete As DateTime)
        Dim row As ClientDataSet.ClientTasksRow, TaskRow As ClientDataSet.ClientTasksRow
        Dim ds As DataSet

        Me.Complete.Enabled = False
        Me.ReasonForClosing.Enabled = False

        Complete.Text = "Re Open"
        BizComplete.Text = "New Business Complete " & NewBusinessComplete

        ds = GlobalApp.ClientData.GetTasksByProduct(m_ProductID)

        ' Each "Outstanding" task from the product's task set is looked up again in
        ' GlobalApp.ClientData.DB by client, product and task ID, and its status is changed on
        ' that row.
        For Each row In ds.Tables("ClientTasks").Rows
            If row.Status = "Outstanding" Then
                TaskRow = GlobalApp.ClientData.DB.ClientTasks.FindByClientRefProductIDTaskID(GlobalApp.ClientData.ClientRef, m_ProductID, row.TaskID)
                If Not IsNothing(TaskRow) Then TaskRow.Status = "Not Required"
            End If
        Next

        row = Nothing
        TaskRow = Nothing
        ds = Nothing
    End Sub
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        ' Without a current user or user settings, Delete keeps the visibility it was given at
        ' design time.
        If GlobalApp.CurrentUser Is Nothing Then
            Return
        End If
        If GlobalApp.User Is Nothing Then
            Return
        End If

        ' Delete is shown only when working online and the user has the Delete_Data right.
        If Not GlobalApp.WorkingOffline AndAlso GlobalApp.CurrentUser.Delete_Data Then
            Delete.Visible = True
        Else
            Delete.Visible = False
        End If
    End Sub

    Private Sub Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delete.Click
        If AdminTree.SelectedNode Is Nothing Then
            GlobalFunctions.MsgBox("Please select the worklist you wish to delete", MsgBoxStyle.Information, "The Key", False)
        Else
            Dim GroupNode As TreeNode = AdminTree.SelectedNode
            ' Selecting a work item targets its parent group, so a whole work list is always
            ' deleted, never a single item.
            If GroupNode.Parent IsNot Nothing Then GroupNode = GroupNode.Parent
            If GlobalFunctions.MsgBox("Are you sure you want to delete the worklist '" & GroupNode.Text & "'?", MsgBoxStyle.YesNo, "The Key", False) = MsgBoxResult.Yes Then
                ' The selected group node's text is passed as the worklist name.
                GlobalApp.ClientData.DeleteAdminItems(m_ProductID, GroupNode.Text)
                RefreshAdmin()
            End If
        End If
    End Sub

End Class
