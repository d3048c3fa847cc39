Namespace Config.Workflow.Worklist
''' <summary>
''' The work-list templates (per product type, optionally per branch) that cases are given. Each
''' is added, edited with its tasks, or deleted through WorkListDetailController; the hosting
''' setup screen saves the system data.
''' </summary>
Public Class WorkFlowList

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Branch-limited users see their own branch's templates and those for all branches.
    ''' </summary>
    Private Sub RefreshList()
        ' Without a loaded user the list is left exactly as it was, and Edit and Delete keep their
        ' previous state.
        If GlobalApp.User Is Nothing Then Exit Sub
        Dim filter As String = ""
        ' Either restriction narrows the list in the same way. The filter keeps templates whose
        ' Branch equals the user's branch (the value is passed through dbS first) or whose Branch
        ' is null. With no restriction the filter stays "" and every template is listed.
        If GlobalApp.CurrentUser.View_BranchWorkOnly OrElse GlobalApp.CurrentUser.View_OwnWorkOnly Then
            filter = "Branch = " & crmDBA.DataAccess.dbS(GlobalApp.CurrentUser.Branch) & " or Branch is null"
        End If
        ' Rows are sorted by product type and then by name. CurrentRows leaves deleted rows out,
        ' so a template removed from the table disappears on the next refresh.
        Dim view As New DataView(GlobalApp.User.db.AdminTemplate, filter, "Product_Type, Name", DataViewRowState.CurrentRows)
        WorkListGrid.DataSource = view
        ' Edit and Delete are turned off when the filtered view is empty, because no row could be
        ' selected.
        ButtonEdit.Enabled = view.Count > 0
        ButtonDelete.Enabled = view.Count > 0
    End Sub

    ''' <summary>
    ''' Returns "" when no grid row is current or the row is not bound to a DataRowView. The click
    ''' handlers treat "" as "nothing selected" and do nothing.
    ''' </summary>
    Private Function SelectedUID() As String
        If WorkListGrid.CurrentRow Is Nothing Then Return ""
        Dim drv As DataRowView = TryCast(WorkListGrid.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Return ""
        Return crmDBA.DataAccess.dbnonull(drv("UID"))
    End Function

    Private Sub WorkFlowList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The column header is taken from the user's setting and defaults to "Branch/Team".
        colBranch.HeaderText = GlobalApp.User.GetValue("UserGroupingLabel", "Branch/Team")
        RefreshList()
    End Sub

    Private Sub ButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd.Click
        ' The list is rebuilt after the controller returns, so added, edited or deleted templates
        ' show at once.
        WorkListDetailController.Add()
        RefreshList()
    End Sub

    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        Dim uid As String = SelectedUID()
        If uid = "" Then Exit Sub
        WorkListDetailController.Edit(uid)
        RefreshList()
    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        Dim uid As String = SelectedUID()
        If uid = "" Then Exit Sub
        WorkListDetailController.Delete(uid)
        RefreshList()
    End Sub

    Private Sub WorkListGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles WorkListGrid.CellDoubleClick
        ' Header cells give RowIndex -1 and are ignored. A double click on a data row does the
        ' same as the Edit button.
        If e.RowIndex >= 0 Then ButtonEdit_Click(sender, e)
    End Sub

End Class
End Namespace
