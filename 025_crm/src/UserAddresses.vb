''' <summary>
''' Lists the users that have an address so one can be copied onto the user being edited
''' (UserDetails "Copy address"). The chosen user is Users.SelectedItem, a UsersRow.
''' </summary>
Public Class UserAddresses

    Private Sub UserAddresses_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Users.Items.Clear()
        If GlobalApp.User Is Nothing Then Exit Sub

        For Each user As crmDBA.UserData.UsersRow In GlobalApp.User.GetUsers(False, False, False)
            ' Users without a first address line or post code have nothing worth copying.
            If crmDBA.DataAccess.dbnonull(user("Address_Line1")).Trim = "" AndAlso crmDBA.DataAccess.dbnonull(user("Post_Code")).Trim = "" Then Continue For
            Users.Items.Add(user)
        Next

        btnOK.Enabled = False
    End Sub

    ''' <summary>
    ''' Rows are listed as "First Surname - line 1, post code".
    ''' </summary>
    Private Sub Users_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ListControlConvertEventArgs) Handles Users.Format
        Dim user As crmDBA.UserData.UsersRow = TryCast(e.ListItem, crmDBA.UserData.UsersRow)
        If user Is Nothing Then Exit Sub
        e.Value = String.Format("{0} {1} - {2}, {3}", _
                                crmDBA.DataAccess.dbnonull(user("Firstname")), _
                                crmDBA.DataAccess.dbnonull(user("Surname")), _
                                crmDBA.DataAccess.dbnonull(user("Address_Line1")), _
                                crmDBA.DataAccess.dbnonull(user("Post_Code")))
    End Sub

    Private Sub Users_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Users.SelectedIndexChanged
        Dim user As crmDBA.UserData.UsersRow = TryCast(Users.SelectedItem, crmDBA.UserData.UsersRow)
        btnOK.Enabled = user IsNot Nothing
        If user Is Nothing Then
            lblAddress.Text = ""
            Exit Sub
        End If

        Dim sb As New System.Text.StringBuilder
        For Each field As String In New String() {"Address_Line1", "Address_Line2", "Address_Line3", "Address_Line4", "Post_Code"}
            Dim line As String = crmDBA.DataAccess.dbnonull(user(field)).Trim
            If line <> "" Then sb.AppendLine(line)
        Next
        lblAddress.Text = sb.ToString
    End Sub

    Private Sub Users_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Users.DoubleClick
        If Users.SelectedItem IsNot Nothing Then Me.DialogResult = DialogResult.OK
    End Sub

End Class
