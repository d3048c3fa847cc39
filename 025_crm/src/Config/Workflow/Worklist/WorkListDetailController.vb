' Runs adding, editing and deleting of work-list templates through the WorkListDetail dialog, and
' looks up each template's task item rows in the shared user dataset. Add creates the template row
' before the dialog opens, so a cancelled add must remove that row again. Both the cancel path and
' Delete remove the task items first and the template row last. The lookup helpers filter
' AdminTemplateItems by UID or by TemplateID. The autocomplete helper collects one column's values
' from every template row.
Imports System.Text
Imports crmDBA.UserData

Namespace Config.Workflow.Worklist
    Public Class WorkListDetailController

#Region "Work List"
        Public Shared Sub Add()
            ' The new row is created for the current user's branch and exists before the user
            ' confirms anything.
            Dim WorkList As AdminTemplateRow = GlobalApp.User.CreateAdminTemplate(GlobalApp.CurrentUser.Branch)
            Dim dlg As New WorkListDetail
            dlg.LoadData(WorkList)
            dlg.Text = "Add Work List"
            If dlg.ShowDialog = DialogResult.OK Then
                dlg.SaveData(WorkList)
            Else
                ' Cancelling throws away the row created above: its task items are deleted first,
                ' then the template itself.
                Array.ForEach(Of AdminTemplateItemsRow)(GetWorkListTaskItems(WorkList.UID), AddressOf DeleteChild)
                WorkList.Delete()
            End If
        End Sub

        Public Shared Sub Edit(ByVal uid As String)
            Dim WorkList As AdminTemplateRow = GlobalApp.User.GetAdminTemplate(uid)
            Dim dlg As New WorkListDetail
            dlg.Text = "Edit Work List"
            dlg.LoadData(WorkList)
            If dlg.ShowDialog = DialogResult.OK Then
                dlg.SaveData(WorkList)
            End If
        End Sub

        Public Shared Sub Delete(ByVal uid As String)
            Dim WorkList As AdminTemplateRow = GlobalApp.User.GetAdminTemplate(uid)
            Dim sb As New StringBuilder
            sb.Append("Are you sure you wish to delete this item ")
            sb.Append(WorkList.Product_Type)
            sb.Append(" ")
            sb.Append(WorkList.Name)
            ' Nothing is deleted unless the user answers OK; the prompt names the template's
            ' Product_Type and Name.
            If GlobalFunctions.MsgBox(sb.ToString, MsgBoxStyle.OkCancel, "The Key", False) = MsgBoxResult.Ok Then
                Array.ForEach(Of AdminTemplateItemsRow)(GetWorkListTaskItems(WorkList.UID), AddressOf DeleteChild)
                WorkList.Delete()
            End If
        End Sub

#End Region

#Region "Child Items"
        Private Shared Sub DeleteChild(ByVal Item As AdminTemplateItemsRow)
            ' Rows already marked deleted are skipped, so the same item can be passed here more
            ' than once.
            If Item.RowState <> DataRowState.Deleted Then
                With Item
                    .BeginEdit()
                    .Delete()
                    .EndEdit()
                End With
            End If
        End Sub

        Private Shared Sub SaveChild(ByVal Item As AdminTemplateItemsRow)
            ' Only Compliance is copied onto the new item under the same TemplateID, and the new
            ' row is not returned.
            Dim itemTask As AdminTemplateItemsRow = GlobalApp.User.CreateAdminTemplateItem(Item.TemplateID)
            With itemTask
                .Compliance = Item.Compliance
            End With
        End Sub

        Public Shared Function GetWorkListTaskItem(ByVal uid As String) As AdminTemplateItemsRow
            ' A Nothing uid would throw on this Equals call before the check is reached.
            If uid.Equals(String.Empty) Then
                Throw New WorkFlowException("UID not supplied in the dataset")
            End If

            ' The lookup needs exactly one match: no match or several matches each raise a
            ' WorkFlowException.
            Dim index As AdminTemplateItemsRow() = GlobalApp.User.db.AdminTemplateItems.Select("UID = '" & uid & "'")
            If index Is Nothing OrElse index.Length = 0 Then
                Throw New WorkFlowException(uid & " not founds in the dataset")
            End If

            If index.Length > 1 Then
                Throw New WorkFlowException(uid & " has been found multiple times in the dataset")
            End If

            ' The same filter is run again and its first row is returned.
            Return GlobalApp.User.db.AdminTemplateItems.Select("UID = '" & uid & "'")(0)
        End Function

        Public Shared Function GetWorkListTaskItems(ByVal TemplateUID As String) As AdminTemplateItemsRow()
            ' The result is sorted by Seq in ascending order, and the array is empty when the
            ' template has no items.
            Return GlobalApp.User.db.AdminTemplateItems.Select("TemplateID = '" & TemplateUID & "' ", "Seq")
        End Function

        Public Shared Function GetWorkListTaskItemsView(ByVal TemplateUID As String) As DataRow()
            Return GlobalApp.User.db.AdminTemplateItems.Select("TemplateID = '" & TemplateUID & "' ", "Seq")
        End Function
#End Region
        Public Shared Function getAutoCompleteList(ByVal ColumnName As String) As AutoCompleteStringCollection

            Dim col As New AutoCompleteStringCollection

            For Each item As AdminTemplateRow In GlobalApp.User.db.AdminTemplate
                ' DBNull values and empty strings are left out of the list, but duplicates are
                ' added again.
                If Not IsDBNull(item.Item(ColumnName)) AndAlso Not item.Item(ColumnName).Equals(String.Empty) Then
                    col.Add(item.Item(ColumnName).ToString)
                End If
            Next
            Return col
        End Function
    End Class
End Namespace
