''' <summary>
''' The advisors a report can be run for, ticked in a list. Users who may see only their own work
''' are offered just themselves. Text holds the ticked advisors' names, separated by commas.
''' </summary>
Public Class AdvisorList

    <System.ComponentModel.Browsable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property Text() As String
        Get
            ' The ticked names are joined with ", ". For example, ticking Ann and Bob gives "Ann,
            ' Bob".
            Dim names As New List(Of String)
            For Each item As Object In lstAdvisor.CheckedItems
                names.Add(item.ToString)
            Next
            Return String.Join(", ", names.ToArray())
        End Get
        Set(ByVal Value As String)
            ' Each list entry is ticked only if it matches exactly one of the trimmed
            ' comma-separated names, and all others are unticked. Nothing unticks every entry.
            For i As Integer = 0 To lstAdvisor.Items.Count - 1
                lstAdvisor.SetItemChecked(i, Value IsNot Nothing AndAlso Array.IndexOf(Value.Split(","c).Select(Function(s) s.Trim).ToArray(), lstAdvisor.Items(i).ToString) >= 0)
            Next
        End Set
    End Property

    Private Sub AdvisorList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Without a logged-in user the list is left as it is.
        If GlobalApp.User Is Nothing OrElse GlobalApp.CurrentUser Is Nothing Then Exit Sub
        lstAdvisor.Items.Clear()
        If GlobalApp.CurrentUser.View_OwnWorkOnly Then
            lstAdvisor.Items.Add(GlobalApp.CurrentUser.User_Name)
            Exit Sub
        End If
        ' This is a DataTable.Select filter over the loaded users: advisors only, and for
        ' branch-only users only their own branch, sorted by User_Name.
        Dim filter As String = "Advisor = True"
        If GlobalApp.CurrentUser.View_BranchWorkOnly Then filter &= " And Branch = " & crmDBA.DataAccess.dbS(GlobalApp.CurrentUser.Branch)
        For Each row As crmDBA.UserData.UsersRow In GlobalApp.User.db.Users.Select(filter, "User_Name")
            lstAdvisor.Items.Add(row.User_Name)
        Next
    End Sub

    Private Sub AdvisorList_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' The inner list follows the control's Enabled state.
        lstAdvisor.Enabled = Me.Enabled
    End Sub

End Class
