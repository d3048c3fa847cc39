''' <summary>
''' The users of the system for those who may edit users: each one is opened, or a new one
''' created, in UserDetails, which saves the system data itself. The second tab holds the
''' current user's own logins to outside services.
''' </summary>
Public Class SetupUsers

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' The logins edited on the second tab are kept in the system data.
    ''' </summary>
    Public Overrides Function SaveScreen() As Boolean
        GlobalApp.SaveSystemData()
        Return False
    End Function

    Private Sub RefreshUsers()
        Dim view As New DataView(GlobalApp.User.db.Users, "", "User_Name", DataViewRowState.CurrentRows)
        UsersGrid.DataSource = view
        OpenUser.Enabled = view.Count > 0
    End Sub

    Private Function SelectedUserRef() As String
        If UsersGrid.CurrentRow Is Nothing Then Return ""
        Dim drv As DataRowView = TryCast(UsersGrid.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Return ""
        Return crmDBA.DataAccess.dbnonull(drv("UserRef"))
    End Function

    Private Sub OpenSelectedUser()
        Dim userRef As String = SelectedUserRef()
        If userRef = "" Then
            GlobalFunctions.MsgBox("Please select a user", MsgBoxStyle.Information, "The Key", False)
            Return
        End If
        Using frm As New UserDetails(userRef)
            frm.ShowDialog(Me.FindForm)
        End Using
        RefreshUsers()
    End Sub

    Private Sub SetupUsers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Header1.Title = "Setup - " & GlobalApp.User.GetValue("UserGroupingLabel", "Branch/Team") & " Users"
        colBranch.HeaderText = GlobalApp.User.GetValue("UserGroupingLabel", "Branch/Team")
        RefreshUsers()
    End Sub

    ''' <summary>
    ''' The new row is added at once; UserDetails drops it again when its editing is cancelled.
    ''' </summary>
    Private Sub NewUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewUser.Click
        Dim newUserRow As crmDBA.UserData.UsersRow = GlobalApp.User.CreateUser()
        Using frm As New UserDetails(newUserRow.UserRef)
            frm.IsNew = True
            frm.ShowDialog(Me.FindForm)
        End Using
        RefreshUsers()
    End Sub

    Private Sub OpenUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenUser.Click
        OpenSelectedUser()
    End Sub

    Private Sub UsersGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles UsersGrid.CellDoubleClick
        If e.RowIndex >= 0 Then OpenSelectedUser()
    End Sub

End Class
