Imports crmDBA

''' <summary>
''' Tidies the provider names typed on cases: a wrong name is changed to the right one on every
''' case and commission, and kept as a renaming rule ("RP:" setting) that the product screen
''' applies on later saves.
''' </summary>
Public Class TidyProviders

    ''' <summary>
    ''' Both lists are filled from the cases as soon as the window loads.
    ''' </summary>
    Private Sub TidyProviders_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadProviders()
    End Sub

    ''' <summary>
    ''' The list and the combo receive the same names, so the correct name can be picked from the
    ''' existing ones or typed in. Clearing first lets the reload after a rename drop the old name.
    ''' </summary>
    Private Sub LoadProviders()
        lstProviders.Items.Clear()
        cboCorrectName.Items.Clear()
        Dim ds As DataSet = DataAccess.GetDataSet("SELECT DISTINCT Provider FROM ClientProducts WHERE Provider Is Not Null ORDER BY Provider", GlobalApp.DBsettings)
        If ds Is Nothing Then Exit Sub
        For Each row As DataRow In ds.Tables(0).Rows
            ' DISTINCT works on the stored values, so "ABC " and "ABC" come back as two rows.
            ' After trimming, the Contains test keeps one of them, and blank names are skipped.
            Dim name As String = DataAccess.dbnonull(row("Provider")).Trim
            If name <> "" AndAlso Not lstProviders.Items.Contains(name) Then
                lstProviders.Items.Add(name)
                cboCorrectName.Items.Add(name)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Table is placed in the SQL text, so only the two fixed table names from btnRename reach it.
    ''' Rows are matched by exact equality with OldName, and the Boolean from RunSQL is returned.
    ''' </summary>
    Private Function RunUpdate(ByVal Table As String, ByVal OldName As String, ByVal NewName As String) As Boolean
        Dim cmd As New SqlClient.SqlCommand("UPDATE " & Table & " SET Provider = @NewName WHERE Provider = @OldName")
        cmd.Parameters.Add(New SqlClient.SqlParameter("@NewName", SqlDbType.NVarChar, 255)).Value = NewName
        cmd.Parameters.Add(New SqlClient.SqlParameter("@OldName", SqlDbType.NVarChar, 255)).Value = OldName
        Return DataAccess.RunSQL(DataAccess.SqlCommandTextWithValues(cmd), GlobalApp.DBsettings)
    End Function

    Private Sub btnRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRename.Click
        If lstProviders.SelectedItem Is Nothing Then
            GlobalFunctions.MsgBox("Please select the name to change", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If
        Dim oldName As String = lstProviders.SelectedItem.ToString
        Dim newName As String = cboCorrectName.Text.Trim
        ' The comparison is case-sensitive, so changing "abc" to "ABC" is allowed.
        If newName = "" OrElse newName = oldName Then
            GlobalFunctions.MsgBox("Please enter the correct name", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If
        If GlobalFunctions.MsgBox(String.Format("Change ""{0}"" to ""{1}"" on every case?", oldName, newName), MsgBoxStyle.YesNo, "The Key", False) <> MsgBoxResult.Yes Then Exit Sub

        Cursor.Current = Cursors.WaitCursor
        ' AndAlso runs the Commissions update only after ClientProducts succeeds. If either fails,
        ' no rule is stored, but a ClientProducts update that already ran stays changed.
        If RunUpdate("ClientProducts", oldName, newName) AndAlso RunUpdate("Commissions", oldName, newName) Then
            ' The rule is keyed by the old name and is saved with the system data before the
            ' provider list is updated.
            GlobalApp.User.SetValue("RP:" & oldName, newName)
            GlobalApp.SaveSystemData()
            GlobalApp.Commission.UpdateProviderList(newName)
        Else
            GlobalFunctions.LogError("The provider name could not be changed", False, True)
        End If
        Cursor.Current = Cursors.Default
        LoadProviders()
    End Sub

    ''' <summary>
    ''' The window is shown modeless, where a DialogResult alone does not close it.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

End Class
