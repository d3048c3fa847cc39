' Drives the add, edit and delete dialogs for the task items of a workflow template and keeps
' their Seq numbers in order. Add and Edit open WorkListTaskDetaiDisplay modally. Only on OK do
' they shift the template's sequence numbers to make room and then save the form's values into a
' row. The shared HasChangedChildren event is raised after an add or a confirmed delete, but not
' after an edit.
#Region " Imports "
Imports System.Windows.Forms
Imports crmDBA.UserData
Imports Microsoft.VisualBasic
#End Region


Namespace Config.Workflow.Worklist
Public Class WorkListTaskDetailController

    ''' <summary>
    ''' Shared, so handlers stay attached across every dialog until removed; Add passes the form as
    ''' sender and Delete passes the message builder.
    ''' </summary>
    Public Shared Event HasChangedChildren As HasChangedChildrenEventHandler
    Public Delegate Sub HasChangedChildrenEventHandler(ByVal sender As Object, ByVal e As EventArgs)

    Public Shared Sub Add(ByVal templateUid As String, ByVal ProductTypeIndex As Integer)

        Dim F As New WorkListTaskDetaiDisplay
        F.SetProductTypeIndex = ProductTypeIndex
        ' Prefills the sequence box with one past the highest existing Seq, so a new task goes at
        ' the end unless the user changes it.
        F.TaskItem.NumericUpDownSeq.Value = GetNextSequencNumber(templateUid)
        F.LoadData(Nothing)
        F.Text = "Add Task Item"

        ' Display Detail Form
        If F.ShowDialog = DialogResult.OK Then
            Dim NewData As AdminTemplateItemsRow = GlobalApp.User.CreateAdminTemplateItem(templateUid)
            ' Items at or above the chosen number move up before the new row takes that number.
            ReOrderSequencNumber(NewData.TemplateID, CInt(F.TaskItem.NumericUpDownSeq.Value))
            F.SaveData(NewData)
            RaiseEvent HasChangedChildren(F, New EventArgs)
        End If

    End Sub

    Public Shared Sub Edit(ByVal id As String, ByVal ProductTypeIndex As Integer, ByVal isReadonly As Boolean)

        Dim F As New WorkListTaskDetaiDisplay
        F.SetProductTypeIndex = ProductTypeIndex
        Dim dataItem As AdminTemplateItemsRow = WorkListDetailController.GetWorkListTaskItem(id)
        F.LoadData(dataItem)
        F.ReadOnly = isReadonly
        F.Text = "Editing Task Item"
        If F.ShowDialog = DialogResult.OK Then
            With F
                ReOrderSequencNumber(dataItem.TemplateID, CInt(.TaskItem.NumericUpDownSeq.Value))
                .SaveData(dataItem)
            End With
        End If

    End Sub

    Public Shared Sub Delete(ByVal id As String, ByRef F As WorkListDetail)

        Dim dataRow As AdminTemplateItemsRow = WorkListDetailController.GetWorkListTaskItem(id)

        ' Construct Confirmation Message
        Dim StrMsg As New System.Text.StringBuilder
        StrMsg.Append("Are you sure you wish to delete this item [")
        StrMsg.Append(dataRow.Description)
        StrMsg.Append("] Seq ")
        StrMsg.Append(dataRow.Seq)

        ' Confirm Delete
        If GlobalFunctions.MsgBox(StrMsg.ToString, MsgBoxStyle.OkCancel, "The Key", False) = MsgBoxResult.Ok Then
            ' The grid is unbound before listeners hear of the change and before the row is marked
            ' deleted.
            F.DataGridViewTasks.DataSource = Nothing
            RaiseEvent HasChangedChildren(StrMsg, New EventArgs)
            dataRow.Delete()
        End If

    End Sub

    ''' <summary>
    ''' Returns one more than the highest non-null Seq, or 0 when none has a value: for Seqs 2,
    ''' null, 5 the running value goes 0, 3, 3, 6.
    ''' </summary>
    Private Shared Function GetNextSequencNumber(ByVal TemplateID As String) As Integer
        Dim AdminTemplateItemsList As New List(Of AdminTemplateItemsRow)(WorkListDetailController.GetWorkListTaskItems(TemplateID))
        Dim Seq As Integer = 0
        For Each NewTask As AdminTemplateItemsRow In AdminTemplateItemsList
            If Not NewTask.IsSeqNull AndAlso NewTask.Seq >= Seq Then
                Seq = NewTask.Seq + 1
            End If
        Next

        Return Seq
    End Function

    Private Shared Sub ReOrderSequencNumber(ByVal TemplateID As String, ByVal sequence As Integer)
        Dim AdminTemplateItemsList As New List(Of AdminTemplateItemsRow)(WorkListDetailController.GetWorkListTaskItems(TemplateID))
        Dim LoanNumberList As New Dictionary(Of String, Integer)
        Dim found As Boolean = False
        Dim nextSeq As Integer = sequence + 1
        ' Renumbers in list order, not Seq order: with sequence 3 and items holding 3, 4 and 5 in
        ' that order, they become 4, 5 and 6.
        For Each NewTask As AdminTemplateItemsRow In AdminTemplateItemsList
            If Not NewTask.IsSeqNull AndAlso NewTask.Seq >= sequence Then
                NewTask.Seq = nextSeq
                nextSeq += 1
            End If
        Next
    End Sub

    Public Shared Function getAutoCompleteList(ByVal ColumnName As String) As AutoCompleteStringCollection

        Dim AutoComplete As New AutoCompleteStringCollection
        For Each task As AdminTemplateItemsRow In GlobalApp.User.db.AdminTemplateItems
            ' Reading a column of a deleted DataRow throws, so deleted rows are skipped; null and
            ' empty values are left out too, but repeated values are kept.
            If task.RowState <> DataRowState.Deleted Then
                If Not IsDBNull(task.Item(ColumnName)) AndAlso Not task.Item(ColumnName).Equals(String.Empty) Then
                    AutoComplete.Add(task.Item(ColumnName).ToString)
                End If
            End If
        Next
        Return AutoComplete
    End Function

End Class
End Namespace
