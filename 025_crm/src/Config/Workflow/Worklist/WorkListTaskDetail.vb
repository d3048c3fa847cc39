' A Windows Forms user control that edits one worklist task row of an admin template. LoadData
' stores the row, fills the controls from it, fills the template and status lists, applies
' defaults and then clears the dirty flag. SaveData later writes the control values into whichever
' row it is given. Each tracked edit marks the control dirty and re-runs IsValid, which raises
' DataIsValid when a task owner and a description are both present. ProductTypeIndex should be set
' before LoadData, because the status list is read from that product entry.
Option Explicit On
Option Strict On
Imports crmDBA.UserData
Imports crmCommon.CRMDynamicReports

Namespace Config.Workflow.Worklist
Public Class WorkListTaskDetail
    Inherits System.Windows.Forms.UserControl
    Implements IDetailInterface(Of AdminTemplateItemsRow)

    ''' <summary>
    ''' Row currently shown; Nothing means a new task, so only empty lists and defaults are loaded.
    ''' </summary>
    Private _task As AdminTemplateItemsRow
    Private _ProductTypeIndex As Int32

    Public Event DataIsValid()
    Dim _isDirty As Boolean
    Private mReadOnly As Boolean = False

    Public Sub LoadData(ByVal task As AdminTemplateItemsRow) Implements IDetailInterface(Of AdminTemplateItemsRow).LoadData
        _task = task
        HelperLoadData()
        ' Reset after HelperLoadData because filling the controls fires the change handlers, which
        ' set the flag.
        _isDirty = False
    End Sub

    Public ReadOnly Property isDirty() As Boolean Implements IDetailInterface(Of AdminTemplateItemsRow).isDirty
        Get
            Return _isDirty
        End Get
    End Property

    Public Property [ReadOnly]() As Boolean Implements IDetailInterface(Of AdminTemplateItemsRow).ReadOnly
        Get
            Return mReadOnly
        End Get
        Set(ByVal value As Boolean)

            mReadOnly = value
            ' Pushes the flag to the child controls; IsValid also reads it to decide whether to
            ' show error markers.
            ScreenUtils.SetReadOnly(mReadOnly, Me)

        End Set
    End Property

    Public Sub SaveData(ByVal task As AdminTemplateItemsRow) Implements IDetailInterface(Of AdminTemplateItemsRow).SaveData
        task.Seq = Convert.ToInt32(NumericUpDownSeq.Value)
        task.Description = TextBoxDescription.Text

        ' Index 0 is the blank placeholder added by HelperFillStatusItems, so choosing it, or
        ' nothing (-1), stores a null status.
        If ComboBoxStatusList.SelectedIndex > 0 Then
            task.ProductStatus = ComboBoxStatusList.Text
        Else
            task.SetProductStatusNull()
        End If

        If ComboBoxTemplateList.SelectedIndex <> -1 Then
            ' Maps the displayed description back to a document reference through the user's
            ' document lookup.
            task.DocRef = GlobalApp.User.FindDocByDescription(ComboBoxTemplateList.Text).DocRef
        Else
            task.SetDocRefNull()
        End If

        task.Priority = ComboBoxPriority.SelectedItem.ToString
        task.Follow_Up_Days = NumberBoxDaysToNextTask.ValueAsInteger

        ' If neither option is checked, TaskFor is left unchanged; IsValid reports that case as
        ' invalid.
        If RadioButtonTaskForAdvisor.Checked Then
            task.TaskFor = "Advisor"
        ElseIf RadioButtonTaskForAdmin.Checked Then
            task.TaskFor = "Administrator"
        End If
    End Sub

    <System.ComponentModel.Browsable(True)> _
    Public WriteOnly Property ProductTypeIndex() As Int32
        Set(ByVal Value As Int32)
            _ProductTypeIndex = Value
        End Set
    End Property

    Private Sub HelperLoadData()
        ComboBoxTemplateList.Items.Clear()

        If _task IsNot Nothing Then

            TextBoxDescription.Text = _task.Description
            If Not _task.IsFollow_Up_DaysNull Then
                NumberBoxDaysToNextTask.Text = _task.Follow_Up_Days.ToString
            End If
            If Not _task.IsPriorityNull Then
                ComboBoxPriority.SelectedItem = _task.Priority
            End If
            If Not _task.IsSeqNull Then
                NumericUpDownSeq.Value = _task.Seq
            End If
            ' Case-insensitive substring checks, so "Administrator" checks only the admin button
            ' and "advisor" checks only the advisor button.
            RadioButtonTaskForAdvisor.Checked = _task.TaskFor.ToLower.Contains("advisor")
            RadioButtonTaskForAdmin.Checked = _task.TaskFor.ToLower.Contains("administrator")

            ' The template list was cleared above and is refilled here around the row's DocRef, or
            ' around an empty reference for a new task.
            GlobalApp.User.FillTemplateCombo(ComboBoxTemplateList, _task.DocRef)
        Else
            GlobalApp.User.FillTemplateCombo(ComboBoxTemplateList, String.Empty)
        End If

        TextBoxDescription.AutoCompleteCustomSource = WorkListTaskDetailController.getAutoCompleteList("Description")
        HelperFillStatusItems()
        ' Runs last so it fills only the gaps the row left: a blank days box becomes 3, and an
        ' unset priority selects the item at index 1.
        HelperSetDefaultValues()
    End Sub

    Private Sub HelperSetDefaultValues()
        If NumberBoxDaysToNextTask.Text.Equals(String.Empty) Then
            NumberBoxDaysToNextTask.Text = "3"
        End If

        If ComboBoxPriority.SelectedIndex.Equals(-1) Then
            ComboBoxPriority.SelectedIndex = 1
        End If
    End Sub

    Public Function IsValid() As Boolean
        Dim valid As Boolean = True

        ErrorProviderWorkListTask.Clear()
        ' Both checks always run so each problem gets its own marker; in read-only mode the
        ' markers are skipped, but the result is still False.
        If Not RadioButtonTaskForAdvisor.Checked And Not RadioButtonTaskForAdmin.Checked Then
            If Not [ReadOnly] Then
                ErrorProviderWorkListTask.SetError(PanelTaskFor, "Either an Advisor or Administrator must be selected")
            End If
            valid = False
        End If

        If TextBoxDescription.Text.Trim.Equals(String.Empty) Then
            If Not [ReadOnly] Then
                ErrorProviderWorkListTask.SetError(TextBoxDescription, "A value is required for the Description")
            End If
            valid = False
        End If

        Return valid
    End Function

    Private Sub HelperFillStatusItems()
        ComboBoxStatusList.Items.Clear()
        ComboBoxStatusList.Items.Add(" ")
        ' Reads _ProductTypeIndex, so that property must be set first; the leading space item
        ' keeps index 0 meaning "no status".
        ComboBoxStatusList.Items.AddRange(GlobalApp.GlobalVars.Products(_ProductTypeIndex).Status)
        If _task IsNot Nothing Then ComboBoxStatusList.SelectedItem = _task.ProductStatus
    End Sub

    Private Sub Isdiry_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumberBoxDaysToNextTask.TextChanged, ComboBoxPriority.SelectedValueChanged, ComboBoxStatusList.SelectedIndexChanged, TextBoxDescription.TextChanged, RadioButtonTaskForAdmin.CheckedChanged, NumericUpDownSeq.ValueChanged, RadioButtonTaskForAdvisor.CheckedChanged, ComboBoxTemplateList.SelectedIndexChanged
        ' Any change marks the data dirty; IsValid also refreshes the error markers before
        ' DataIsValid is raised.
        _isDirty = True
        If IsValid() Then RaiseEvent DataIsValid()
    End Sub

End Class
End Namespace
