Option Strict Off
Option Explicit On 
Imports System.Data.SqlClient

''' <summary>
''' Lets the user list, add and edit saved account logins belonging to the user in m_userRec, shown
''' in LoginsGrid. The New and Open buttons both go through OpenLoginItem, which fills a
''' UserLoginsDetail dialog, checks the account name against the user's other logins, writes the
''' fields back to a UserLogins row, and then calls RefreshUL to rebind the grid. Passwords are
''' written with a "~" prefix in front of the RC2-encrypted text. Because RefreshUL and
''' OpenLoginItem both read m_userRec.UserRef, m_userRec must be set before the form loads.
''' </summary>
Public Class UserLogin

    Public m_userRec As crmDBA.UserData.UsersRow

    Private Sub OpenLoginItem(ByVal NewRecord As Boolean)
        Dim rec As crmDBA.UserData.UserLoginsRow

        ' The dialog is disposed in the Finally block, so it is released on every path, including
        ' each early Exit Sub.
        Dim UserLoginsDetailForm As New UserLoginsDetail
        Try
            UserLoginsDetailForm.LoadDescriptions()
            If NewRecord = True Then
                If UserLoginsDetailForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' A new account name must not match any existing login row for this user; on a
                    ' match the method exits without creating a row.
                    If GlobalApp.User.db.UserLogins.Select("userref = " & crmDBA.DataAccess.dbS(Me.m_userRec.UserRef) & " AND AccountName = " & crmDBA.DataAccess.dbS(UserLoginsDetailForm.AccountName)).Length > 0 Then
                        MessageBox.Show("There is already an account with this name, please select another account", "Account Already Exists", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                    rec = GlobalApp.User.db.UserLogins.NewUserLoginsRow
                    rec.UID = crmDBA.DataAccess.uniqueKey()
                    rec.UserRef = Me.m_userRec.UserRef
                    rec.Created_By = GlobalApp.CurrentUser.UserRef
                Else
                    ' When the dialog is cancelled, the grid is rebound and nothing is written.
                    RefreshUL()
                    Exit Sub
                End If
            Else
                Try
                    ' Column 0 of the current grid row holds the account name, which is used with
                    ' UserRef as the lookup key. Any exception here, such as having no current
                    ' cell, is treated as no selection.
                    rec = GlobalApp.User.db.UserLogins.FindByUserRefAccountName(Me.m_userRec.UserRef, LoginsGrid.Item(LoginsGrid.CurrentCell.RowNumber, 0))
                Catch ex As Exception
                    GlobalFunctions.MsgBox("Please select an item", MsgBoxStyle.Information, "The Key", False)
                    Exit Sub
                End Try
                UserLoginsDetailForm.AccountName = rec.AccountName
                UserLoginsDetailForm.txtUserName.Text = rec.UserName
                ' A stored value starting with "~" is encrypted, so the first character is removed
                ' before decrypting; for example, "~xyz" decrypts "xyz". Any other value is shown
                ' as plain text.
                If rec.LoginPassWord.IndexOf("~") = 0 Then
                    UserLoginsDetailForm.txtPassword.Text = crmDBA.EncryptionRC2.StringDecrypt(rec.LoginPassWord.Substring(1, rec.LoginPassWord.Length - 1))
                Else
                    UserLoginsDetailForm.txtPassword.Text = rec.LoginPassWord
                End If
                UserLoginsDetailForm.txtNotes.Text = rec.Notes
                UserLoginsDetailForm.txtOther.Text = rec.OtherData
                If UserLoginsDetailForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' The duplicate check runs only when the name actually changed, compared
                    ' case-insensitively, so keeping a row's own name is never reported as a
                    ' clash.
                    If String.Compare(rec.AccountName, UserLoginsDetailForm.AccountName, True) = 0 Then
                    Else
                        If GlobalApp.User.db.UserLogins.Select("userref = " & crmDBA.DataAccess.dbS(Me.m_userRec.UserRef) & " AND AccountName = " & crmDBA.DataAccess.dbS(UserLoginsDetailForm.AccountName)).Length > 0 Then
                            MessageBox.Show("There is already an account with this name, please select another account", "Account Already Exists", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                    End If
                Else
                    RefreshUL()
                    Exit Sub
                End If
            End If

            crmDBA.DataAccess.updateString(rec, "AccountName", UserLoginsDetailForm.AccountName)
            crmDBA.DataAccess.updateString(rec, "UserName", UserLoginsDetailForm.txtUserName.Text)
            ' The password is always saved encrypted with the "~" prefix, so a plain-text value
            ' becomes encrypted the next time the row is saved.
            crmDBA.DataAccess.updateString(rec, "LoginPassWord", "~" & crmDBA.EncryptionRC2.StringEncrypt(UserLoginsDetailForm.txtPassword.Text))
            crmDBA.DataAccess.updateString(rec, "Notes", UserLoginsDetailForm.txtNotes.Text)
            crmDBA.DataAccess.updateString(rec, "OtherData", UserLoginsDetailForm.txtOther.Text)
            ' A new row is added to the table only after all its fields are set, so a cancel or a
            ' duplicate name leaves the table unchanged.
            If NewRecord = True Then
                GlobalApp.User.db.UserLogins.AddUserLoginsRow(rec)
            End If

            RefreshUL()
            rec = Nothing
        Finally
            UserLoginsDetailForm.Dispose()
        End Try
        UserLoginsDetailForm = Nothing
    End Sub

    Public Sub RefreshUL()
        ' With no loaded user data there is nothing to bind, so the grid is left as it is.
        If GlobalApp.User Is Nothing Then Exit Sub

        Me.LoginsGrid.DataBindings.Clear()
        Me.LoginsGrid.SetDataBinding(GlobalApp.User.GetAdvisorLogins(m_userRec.UserRef), "UserLogins")
        Try
            ' Errors from applying the grid style are ignored so that a styling failure does not
            ' block the refresh.
            GridStyles.SetGridStyle(Me.LoginsGrid, Me.LoginsTableStyle)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OpenLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenLogin.Click
        OpenLoginItem(False)
    End Sub

    Private Sub NewLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewLogin.Click
        OpenLoginItem(True)
    End Sub

    Private Sub LoginsGrid_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoginsGrid.CurrentCellChanged
        ' When there are visible rows, the whole current row is highlighted and focus moves to the
        ' Open button.
        If Me.LoginsGrid.VisibleRowCount > 0 Then
            LoginsGrid.Select(LoginsGrid.CurrentCell.RowNumber)
            OpenLogin.Focus()
        End If
    End Sub

    Private Sub UserLogin_Load( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load

        RefreshUL()
    End Sub
End Class

Public Class UserLoginDescription
    Public Name As String
    Public Username As String
    Public Password As String
    Public OtherData As String = ""
    Public Notes As String = ""
    Public Website As String = ""

    ''' <summary>
    ''' List controls display this object by its Name.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Name
    End Function


End Class
