' Edits one template row and its task list. LoadData fills the branch and type combos, binds the
' task grid to the row's UID, copies the row into the controls, then validates and applies the
' edit rights; SaveData writes the controls back into a row. Control edits and the task
' controller's HasChangedChildren event mark the form dirty and refresh the buttons. Task add,
' edit and delete go through WorkListTaskDetailController, and the grid is rebound after each. On
' closing, the dirty state and an optional save prompt become an OK or Cancel DialogResult.
Imports crm.Lib


Namespace Config.Workflow.Worklist
Public Class WorkListDetail
    Implements IDetailInterface(Of crmDBA.UserData.AdminTemplateRow)

#Region " Properties "

    ''' <summary>
    ''' Declared WithEvents so its HasChangedChildren event reaches Values_Changed and marks this
    ''' form dirty.
    ''' </summary>
    Private WithEvents _WorkListTaskController As New WorkListTaskDetailController

    Private _isDirty As Boolean
    Public hasChangedChildren As Boolean
    Private _ReadOnly As Boolean

#End Region

#Region " Methods & Procedures "

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub LoadData(ByVal Data As crmDBA.UserData.AdminTemplateRow) Implements IDetailInterface(Of crmDBA.UserData.AdminTemplateRow).LoadData

        ' Set first because RefreshGrid, LoadTemplate and isUserAllowedToEditScreen all read
        ' _Data.
        _Data = Data

        ' Stays True until the end, so the SelectedIndexChanged, TextChanged and SelectionChanged
        ' events raised while filling controls neither set _isDirty nor reload the task item.
        isLoading = True
        ' Added before the user's branches, so it is the item LoadTemplate selects for a template
        ' without a branch.
        Me.ComboBoxBranch.Items.Add("All")
        GlobalApp.User.FillBranchCombo(Me.ComboBoxBranch)

        ' Users limited to branch or own work cannot pick another branch.
        If GlobalApp.CurrentUser.View_BranchWorkOnly OrElse GlobalApp.CurrentUser.View_OwnWorkOnly Then ComboBoxBranch.Enabled = False

        Me.ComboBoxTypeList.Items.AddRange(GlobalApp.GlobalVars.ProductTypeArray())
        TextBoxDescription.AutoCompleteCustomSource = WorkListDetailController.getAutoCompleteList("name")

        ' The grid is bound before LoadTaskItem so that CurrentRow exists. IsValid's result is
        ' ignored here, but it puts error icons on empty fields. SetReadOnly then sets the
        ' buttons, and _isDirty is cleared last.
        RefreshGrid()
        LoadTemplate()
        LoadTaskItem()
        IsValid()
        SetReadOnly()
        _isDirty = False
        isLoading = False

    End Sub


    Public Sub SaveData(ByVal Data As crmDBA.UserData.AdminTemplateRow) Implements IDetailInterface(Of crmDBA.UserData.AdminTemplateRow).SaveData
        With Data
            ' "All" is stored as Nothing, which LoadTemplate shows as "All" again.
            If Me.ComboBoxBranch.Text.Equals("All") Then
                .Branch = Nothing
            Else
                .Branch = Me.ComboBoxBranch.Text
            End If
            .Name = Me.TextBoxDescription.Text
            .Product_Type = Me.ComboBoxTypeList.Text
        End With
    End Sub

    Private Sub RefreshGrid()
        ' If styling or fetching fails, the message is shown as information and the grid keeps its
        ' earlier data source.
        Try
            GridStyles.SetGridStyle(Me.DataGridViewTasks, False, True)
            Me.DataGridViewTasks.DataSource = WorkListDetailController.GetWorkListTaskItems(_Data.UID)
        Catch ex As Exception
            GlobalFunctions.MsgBox(ex.Message, MsgBoxStyle.Information, GlobalApp.AppName, False)
        End Try

    End Sub


    Private Sub LoadTemplate()
        ' A missing, empty or all-space branch selects "All".
        If _Data.Branch Is Nothing OrElse _Data.Branch.Trim.Equals(String.Empty) Then
            Me.ComboBoxBranch.SelectedItem = "All"
        Else
            Me.ComboBoxBranch.SelectedItem = _Data.Branch
        End If
        ' An unknown or empty type inserts a "Please Select" placeholder at index 0 and selects
        ' it. IsValid rejects it, and Values_Changed removes it once a real type is chosen.
        Dim intIndex As Integer = Me.ComboBoxTypeList.FindStringExact(_Data.Product_Type)
        If intIndex.Equals(-1) Then
            Me.ComboBoxTypeList.Items.Insert(0, "Please Select")
            Me.ComboBoxTypeList.SelectedIndex = 0
        Else
            Me.ComboBoxTypeList.SelectedIndex = intIndex
        End If
        Me.TextBoxDescription.Text = _Data.Name

    End Sub

    Private Sub LoadTaskItem()
        ' With no current row, TaskItem keeps whatever it showed before. Either way SetReadOnly is
        ' reapplied.
        If DataGridViewTasks.CurrentRow IsNot Nothing Then
            TaskItem.LoadData(WorkListDetailController.GetWorkListTaskItem(DataGridViewTasks.CurrentRow.Cells("UID").Value.ToString))
        End If
        SetReadOnly()
    End Sub

    Private Sub EnableTemplateButtons()
        ' Edit and delete need a row. OK and Add follow IsValid, so an incomplete template can't
        ' be confirmed or given tasks.
        If DataGridViewTasks.RowCount = 0 Then
            ButtonTaskDelete.Enabled = False
            ButtonTaskEdit.Enabled = False
        Else
            ButtonTaskEdit.Enabled = True
            ButtonTaskDelete.Enabled = True
        End If
        ButtonOk.Enabled = IsValid()
        ButtonTaskAdd.Enabled = IsValid()
    End Sub

    Private Function IsValid() As Boolean
        Dim valid As Boolean = True
        ' Old icons are cleared first and every field is checked, so each failing control gets its
        ' own icon. Example: branch "All", type "Please Select", description "  " flags type and
        ' description and returns False.
        ErrorProviderTask.Clear()

        If ComboBoxBranch.SelectedItem Is Nothing OrElse ComboBoxBranch.SelectedItem.Equals(String.Empty) Then
            Me.ErrorProviderTask.SetError(ComboBoxBranch, "A value is required for the Branch. ")
            valid = False
        End If

        If ComboBoxTypeList.SelectedItem Is Nothing OrElse ComboBoxTypeList.SelectedItem.Equals(String.Empty) OrElse _
                ComboBoxTypeList.SelectedItem.Equals("Please Select") Then
            Me.ErrorProviderTask.SetError(ComboBoxTypeList, "A value is required for the Type. ")
            valid = False
        End If

        If TextBoxDescription.Text.Trim.Equals(String.Empty) Then
            Me.ErrorProviderTask.SetError(TextBoxDescription, "A value is required for the Description.")
            valid = False
        End If

        Return valid

    End Function


    Private Sub SetReadOnly()

        ' The edit button stays enabled but is labelled "View", so tasks can still be opened.
        ' ButtonTaskEdit_Click then passes the read-only flag on.
        If Not isUserAllowedToEditScreen() Then
            TextBoxDescription.Enabled = False
            ComboBoxTypeList.Enabled = False
            ButtonTaskAdd.Enabled = False
            ButtonTaskDelete.Enabled = False
            Me.ButtonTaskEdit.Text = "View"
            Me.ButtonTaskEdit.Enabled = True
            Me.ComboBoxBranch.Enabled = False
        Else
            Me.EnableTemplateButtons()
        End If
    End Sub

    Private Function isUserAllowedToEditScreen() As Boolean

        ' Or evaluates both flags. A user with neither restriction always gets True. A branch-only
        ' user gets False only for a template with a null or "" branch, i.e. one shown as "All".
        If (GlobalApp.CurrentUser.View_BranchWorkOnly Or GlobalApp.CurrentUser.View_OwnWorkOnly) AndAlso _
                    (_Data.Branch Is Nothing OrElse _Data.Branch.Equals("")) Then
            Return False
        End If

        Return True

    End Function
#End Region

    Private Sub AdminTemplate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' OK sets this flag and closes through its DialogResult. Forcing OK and dirty here tells
        ' the caller to save without asking.
        ' OK's DialogResult may close the form before its Click handler has run (Mono does).
        If DoSaveWithoutConformation OrElse Me.DialogResult = DialogResult.OK Then
            Me.DialogResult = DialogResult.OK
            Me._isDirty = True
        Else
            If _isDirty AndAlso IsValid() AndAlso GlobalFunctions.MsgBox _
            ("You have made changes to this Work Item would you like to save them ?", MsgBoxStyle.YesNo, GlobalApp.AppName, False) = MsgBoxResult.Yes Then
                Me.DialogResult = DialogResult.OK
                Me._isDirty = True
            Else
                Me.DialogResult = DialogResult.Cancel
                Me._isDirty = False
            End If
        End If
    End Sub

    Private Sub ButtonTaskEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonTaskEdit.Click
        If Not DataGridViewTasks.CurrentRow Is Nothing AndAlso Not isLoading Then
            ' The last argument opens the task read-only for users who cannot edit this screen.
            ' The grid is rebound afterwards to show any changes.
            WorkListTaskDetailController.Edit(DataGridViewTasks.CurrentRow.Cells("UID").Value.ToString, ComboBoxTypeList.SelectedIndex, Not isUserAllowedToEditScreen())
            RefreshGrid()
        End If
    End Sub

    Private Sub ButtonTaskAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTaskAdd.Click
        ' _Data.UID ties the new task to this template. Add is enabled only while IsValid passes,
        ' so the placeholder is not the selection here.
        WorkListTaskDetailController.Add(_Data.UID, ComboBoxTypeList.SelectedIndex)
        RefreshGrid()
    End Sub

    Private Sub ButtonTaskDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTaskDelete.Click
        ' Keeps the SelectionChanged events raised by deleting and rebinding from reloading
        ' TaskItem. An empty UID cell skips the delete.
        isLoading = True
        If DataGridViewTasks.CurrentRow IsNot Nothing Then
            Dim _triggerId As String = DataGridViewTasks.CurrentRow.Cells("UID").Value.ToString
            If Not _triggerId.Equals(String.Empty) Then
                WorkListTaskDetailController.Delete(_triggerId, Me)
                RefreshGrid()
            End If
        End If
        isLoading = False
    End Sub

    Private Sub DataGridViewTasks_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridViewTasks.DataError
        ' Data errors whose message mentions DBNull are ignored silently; any other error is shown
        ' to the user.
        If e.Exception.Message.Contains("DBNull") Then
        Else
            GlobalFunctions.MsgBox(e.Exception.Message.ToString, MsgBoxStyle.Information, GlobalApp.AppName, False)
        End If
    End Sub


    Private Sub DataGridViewTasks_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridViewTasks.SelectionChanged
        If Not isLoading Then LoadTaskItem()
    End Sub

    Private Sub Values_Changed(ByVal sender As Object, ByVal e As EventArgs) _
  Handles ComboBoxTypeList.SelectedIndexChanged, _
  TextBoxDescription.TextChanged, ComboBoxBranch.SelectedIndexChanged, _WorkListTaskController.HasChangedChildren
        If Not isLoading Then
            ' Every handled change marks the form dirty, including a changed child task.
            _isDirty = True
            If sender Is ComboBoxTypeList Then
                Dim index As Integer
                index = ComboBoxTypeList.FindStringExact("Please Select")
                ' Not while the placeholder is the selection (the list moves the selection before
                ' it takes an item out, which calls this again).
                If Not index.Equals(-1) AndAlso index <> ComboBoxTypeList.SelectedIndex Then
                    ComboBoxTypeList.Items.RemoveAt(index)
                End If
            End If
            ' Recomputes validity so OK and Add track each keystroke or selection.
            EnableTemplateButtons()
        End If
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles ButtonOk.Click
        ' Nothing in this form clears the flag again, so any later close of this instance also
        ' reports OK.
        DoSaveWithoutConformation = True
    End Sub

    Private _DoSaveWithoutConformation As Boolean = False

    Public Property DoSaveWithoutConformation() As Boolean
        Get
            Return _DoSaveWithoutConformation
        End Get
        Set(ByVal value As Boolean)
            _DoSaveWithoutConformation = value
        End Set
    End Property

    ''' <summary>
    ''' After closing, this is True only when the form ended with OK.
    ''' </summary>
    Public ReadOnly Property isDirty() As Boolean Implements IDetailInterface(Of crmDBA.UserData.AdminTemplateRow).isDirty
        Get
            Return _isDirty
        End Get
    End Property

    ''' <summary>
    ''' Applies ScreenUtils.SetReadOnly to the whole form. This is separate from SetReadOnly and
    ''' isUserAllowedToEditScreen, which never read _ReadOnly.
    ''' </summary>
    Public Property [ReadOnly]() As Boolean Implements IDetailInterface(Of crmDBA.UserData.AdminTemplateRow).ReadOnly
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)
            _ReadOnly = value
            ScreenUtils.SetReadOnly(_ReadOnly, Me)
        End Set
    End Property

#Region " Member Variables "
    Private _Data As crmDBA.UserData.AdminTemplateRow
    Dim isLoading As Boolean
#End Region


End Class
End Namespace
