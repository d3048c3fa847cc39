' Lets the user move open or all clients, products or tasks from one user to another, either every
' listed item or only the selected ones. LoadData must run first: it stores the client and
' system-data objects and fills the lists, and only then does _loadComplete let the combo handlers
' reload. UpdateItemsToReassign rebinds the item list to match the item type, status and from-user
' combos. EnableOKbutton and UpdateCount keep the OK button and count label in step. btnOK_Click
' checks the rules, confirms and calls the reassign object's Start, while its progress events
' drive the progress window.
Imports crmDBA.Clients.ReassignWork

Public Class ReassignWork
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that m_ClientReassign_Progess can receive progress reports while
    ''' Start runs.
    ''' </summary>
    Dim WithEvents m_ClientReassign As New crmDBA.Clients.ReassignWork
    Dim m_client As crmDBA.Client, m_sysData As crmDBA.SystemData
    Dim progress As New ProgressBar

    Private _clientDataGrid As DataGrid
    Private _clientRefColumnIndex As Integer
    ''' <summary>
    ''' Stays False until LoadData ends. Setting cboItemType.Text and cboStatus.SelectedIndex inside
    ''' LoadData raises change events, and this flag keeps those handlers from rebinding before the
    ''' explicit UpdateItemsToReassign call.
    ''' </summary>
    Private _loadComplete As Boolean

    Public Sub New()
        MyBase.New()

        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Must be called before the form is used, since every search and user lookup goes through
    ''' m_client and m_sysData. The current user's ref goes to FillCombo for the from-user list. A
    ''' user limited to their own work gets that combo disabled, so it keeps whatever FillCombo
    ''' chose.
    ''' </summary>
    Public Sub LoadData(ByVal client As crmDBA.Client, ByVal sysData As crmDBA.SystemData, ByVal itemType As crmDBA.Clients.ReassignWork.ItemsToTransfer)
        m_client = client
        m_sysData = sysData
        cboItemType.Text = itemType.ToString
        m_sysData.FillCombo(cboFromUser, False, GlobalApp.CurrentUser.UserRef, False, False, False, False, False)
        If GlobalApp.CurrentUser.View_OwnWorkOnly Then cboFromUser.Enabled = False
        cboStatus.SelectedIndex = crmDBA.Clients.Search.ItemStatus.OpenOnly
        UpdateItemsToReassign()
        _loadComplete = True
    End Sub

    Public Property ClientDataGrid() As DataGrid
        Get
            Return _clientDataGrid
        End Get
        Set(ByVal Value As DataGrid)
            _clientDataGrid = Value
        End Set
    End Property

    Public Property ClientRefColumnIndex() As Integer
        Get
            Return _clientRefColumnIndex
        End Get
        Set(ByVal Value As Integer)
            _clientRefColumnIndex = Value
        End Set
    End Property


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The user names are compared as display text. Both are turned into refs through
        ' FindUserByName only for the checks that follow.
        If cboFromUser.Text.Equals(cboToUser.Text) Then
            GlobalFunctions.MsgBox("Cannot assign " & cboItemType.Text & " to the same user.", MsgBoxStyle.Information, "The Key", False)
            cboFromUser.Focus()
            Exit Sub
        End If

        ' Both users must have the same Advisor flag, so after this check the to-user shares the
        ' from-user's type.
        If m_sysData.GetUser(GetFromUserRef).Advisor <> m_sysData.GetUser(GetToUserRef).Advisor Then
            GlobalFunctions.MsgBox("Unable to assign work, users must be of the same type (Advisor/Administrator)", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If

        ' Products move only between advisors. Because of the check above, testing the from-user
        ' alone covers both users.
        If GetItemType = ItemsToTransfer.Products And Not m_sysData.GetUser(GetFromUserRef).Advisor Then
            GlobalFunctions.MsgBox("Administrator work can only be transfered at Client or Task level", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If

        Dim i As Integer
        If chkAllItems.Checked Then
            i = ItemsToReassign.Items.Count
        Else
            i = ItemsToReassign.SelectedItems.Count
        End If

        ' For example, with All checked and 12 rows listed, the prompt says "reassign 12 Clients".
        ' Answering No leaves everything unchanged.
        If GlobalFunctions.MsgBox("You are about to reassign " & i.ToString & " " & cboItemType.Text & ", Are you sure?", MsgBoxStyle.YesNo, "The Key", False) = MsgBoxResult.No Then Exit Sub

        progress.Show()
        If chkAllItems.Checked Then
            m_ClientReassign.Start(m_client, GetItemType, GetStatus, GetFromUserRef, GetToUserRef, cboToUser.Text)
        Else

            ' Sized to the number of selected rows, filled from index 0. Each selected item is a
            ' DataRowView because the list is bound to a DataTable.
            Dim arrID(ItemsToReassign.SelectedItems.Count - 1) As String
            Dim o As Integer = 0

            Dim col As String
            ' The key column has to match the ValueMember set in UpdateItemsToReassign for the
            ' same item type.
            Select Case GetItemType()
                Case ItemsToTransfer.Clients
                    col = "ClientRef"
                Case ItemsToTransfer.Products
                    col = "ID"
                Case ItemsToTransfer.Tasks
                    col = "TaskID"
                Case Else
                    col = "ClientRef"
            End Select

            For Each item As DataRowView In ItemsToReassign.SelectedItems
                arrID(o) = item.Row(col)
                o += 1
            Next

            m_ClientReassign.Start(m_client, GetItemType, GetStatus, GetFromUserRef, GetToUserRef, cboToUser.Text, arrID)
        End If
        ' Start's return is treated as completion. The bar is forced to 100 whatever the last
        ' Progess value was.
        progress.updateBar(100)
        GlobalFunctions.MsgBox("Reassign work completed", MsgBoxStyle.Information, "The Key", False)
        progress.Hide()

        Me.Close()
    End Sub


    Private Function GetFromUserRef() As String
        Return m_sysData.FindUserByName(Me.cboFromUser.Text)
    End Function

    Private Function GetToUserRef() As String
        Return m_sysData.FindUserByName(Me.cboToUser.Text)
    End Function

    ''' <summary>
    ''' Any text except "All" maps to OpenOnly.
    ''' </summary>
    Private Function GetStatus() As crmDBA.Clients.Search.ItemStatus
        If cboStatus.Text = "All" Then
            Return crmDBA.Clients.Search.ItemStatus.All
        Else
            Return crmDBA.Clients.Search.ItemStatus.OpenOnly
        End If
    End Function


    ''' <summary>
    ''' Matches the combo text against the enum names. Text that matches none of them falls through,
    ''' and the function returns the enum's default value.
    ''' </summary>
    Private Function GetItemType() As ItemsToTransfer
        Select Case cboItemType.Text
            Case ItemsToTransfer.Clients.ToString
                Return ItemsToTransfer.Clients
            Case ItemsToTransfer.Products.ToString
                Return ItemsToTransfer.Products
            Case ItemsToTransfer.Tasks.ToString
                Return ItemsToTransfer.Tasks
        End Select
    End Function


    ''' <summary>
    ''' Uses the same counting rule as the confirmation in btnOK_Click. With All checked it counts
    ''' every listed row, otherwise only the selected rows.
    ''' </summary>
    Private Sub UpdateCount()
        Dim i As Integer
        If chkAllItems.Checked Then
            i = ItemsToReassign.Items.Count
        Else
            i = ItemsToReassign.SelectedItems.Count
        End If

        lblItemCount.Text = "(" & i.ToString & " " & cboItemType.Text & " to be reassigned)"
    End Sub


    Private Sub cboStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStatus.SelectedIndexChanged
        If Not _loadComplete Then Exit Sub
        UpdateItemsToReassign()
        EnableOKbutton()
    End Sub

    ''' <summary>
    ''' Changing the item type also changes the key column and the to-user filter, so the whole list
    ''' is rebound.
    ''' </summary>
    Private Sub cboItemType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboItemType.SelectedIndexChanged
        If Not _loadComplete Then Exit Sub
        UpdateItemsToReassign()
        EnableOKbutton()
        Label6.Text = cboItemType.Text & ":"
        chkAllItems.Text = "All " & cboItemType.Text
    End Sub

    Private Sub cboFromUser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFromUser.SelectedIndexChanged
        If Not _loadComplete Then Exit Sub
        UpdateItemsToReassign()
        EnableOKbutton()
    End Sub


    ''' <summary>
    ''' Starts disabled and is enabled only when there is something to move: either All is checked
    ''' or a row is selected, and both user combos have a selection.
    ''' </summary>
    Private Sub EnableOKbutton()
        btnOK.Enabled = False
        If Not chkAllItems.Checked And ItemsToReassign.SelectedIndex = -1 Then Exit Sub
        If cboFromUser.SelectedIndex = -1 Then Exit Sub
        If cboToUser.SelectedIndex = -1 Then Exit Sub
        btnOK.Enabled = True
    End Sub

    ''' <summary>
    ''' Not guarded by _loadComplete, because it only re-evaluates the OK button.
    ''' </summary>
    Private Sub cboToUser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboToUser.SelectedIndexChanged
        EnableOKbutton()
    End Sub


    Private Sub m_ClientReassign_Progess(ByVal complete As Integer) Handles m_ClientReassign.Progess
        progress.updateBar(complete)
    End Sub


    Private Sub UpdateItemsToReassign()
        ' The DataSource is cleared first because a bound ListBox rejects Items.Clear.
        ItemsToReassign.DataSource = Nothing
        ItemsToReassign.Items.Clear()

        Select Case GetItemType()
            Case ItemsToTransfer.Clients
                ItemsToReassign.DataSource = m_client.Search.GetClientList(GetStatus, GetFromUserRef).Tables(0)
                ItemsToReassign.DisplayMember = "FullName"
                ItemsToReassign.ValueMember = "ClientRef"

                cboToUser.Items.Clear()
                m_sysData.FillCombo(cboToUser, False, "", False, False, False, False, False)
            Case ItemsToTransfer.Products
                Dim ds As New crmDBA.ClientDataSet.ClientProductsDataTable

                ' The search result is merged into a typed ClientProducts table before binding,
                ' and its Holder and ID columns drive the list.
                ds.Merge(m_client.Search.GetProductList(GetStatus, GetFromUserRef).Tables(0))

                ItemsToReassign.DataSource = ds
                ItemsToReassign.DisplayMember = "Holder"
                ItemsToReassign.ValueMember = "ID"

                cboToUser.Items.Clear()
                m_sysData.FillCombo(cboToUser, False, "", False, False, False, False, False)
            Case ItemsToTransfer.Tasks
                ItemsToReassign.DataSource = m_client.Search.GetTaskList(GetStatus, GetFromUserRef).Tables(0)
                ItemsToReassign.DisplayMember = "Description"
                ItemsToReassign.ValueMember = "TaskID"

                cboToUser.Items.Clear()
                ' Tasks pass True as the last FillCombo flag, while clients and products pass
                ' False.
                m_sysData.FillCombo(cboToUser, False, "", False, False, False, False, True)
        End Select
        ' Binding can leave the first row selected, so the selection is reset to keep the user
        ' from acting on a row they never picked.
        ItemsToReassign.SelectedIndex = -1

        UpdateCount()
    End Sub

    Private Sub ItemsToReassign_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemsToReassign.SelectedIndexChanged
        ' Picking a row unchecks All. When chkAllItems_CheckedChanged clears the selection, the
        ' index is -1, so this handler leaves the checkbox alone and the two controls don't loop.
        If ItemsToReassign.SelectedIndex <> -1 Then chkAllItems.Checked = False
        UpdateCount()
        EnableOKbutton()

    End Sub

    Private Sub chkAllItems_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllItems.CheckedChanged
        ' Checking All clears any row selection, so the count and Start use the full list.
        ' Unchecking it leaves the selection empty until the user picks rows.
        If chkAllItems.Checked Then ItemsToReassign.SelectedIndex = -1
        UpdateCount()
        EnableOKbutton()
    End Sub

    Private Sub ReassignWork_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets the captions from the designer's item-type text before LoadData runs. Later type
        ' changes add a trailing colon to the label.
        Label6.Text = cboItemType.Text
        chkAllItems.Text = "All " & Label6.Text
    End Sub

End Class
