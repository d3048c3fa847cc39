' Edits one Report object in a Windows Forms user control. It binds the report's available fields,
' selected fields, filters and sort orders to list boxes and combos, and lets the user build
' filters, reorder columns, save and run the report. Set SelectedReport first, then call DataBind;
' Load calls it once. A field chosen in either list passes through FieldsChanged, which stores
' currentField and decides which value inputs are shown. ButtonFilterAdd_Click then reads
' whichever inputs are visible to build a Filter. Save raises ReportAdded, and Run raises
' LogMiEvent before showing a modal wait dialog.
Imports System.ComponentModel
Imports crmReports.KeyReporting

Public Class ReportControl
    ''' <summary>
    ''' Nearly every handler shares this field. When it is Nothing, DataBind disables the Sql, Run,
    ''' Save and sort buttons so they cannot be used against an empty report.
    ''' </summary>
    Dim _report As Report
    ''' <summary>
    ''' Only AND and OR are offered as ways to join filters; DataBind binds this array to
    ''' ComboBoxlogicaloperator.
    ''' </summary>
    Dim lops() As ELogicalOperator = {ELogicalOperator.AND, ELogicalOperator.OR}
    Dim targetListIndex As Integer
    Dim delListIndex As Integer
    Public Delegate Sub ReportAddedHandler()
    Public Delegate Sub LogMiEventHandler(ByVal MiEvent As Integer, ByVal Notes As String)
    ''' <summary>
    ''' Occurs when the report has been added or updated changes saved to DataBase
    ''' </summary>
    ''' <remarks>
    ''' Use this event to refresh the report list to include the new report 
    ''' </remarks>
    Public Event ReportAdded As ReportAddedHandler
    ''' <summary>
    ''' Log's calling User's actions
    ''' </summary>
    ''' <param name="MiEvent">Value from the MiEventTypes Enum</param>
    ''' <param name="Notes">any extra notes or information to add to the log entry</param>
    Public Event LogMiEvent As LogMiEventHandler
    ''' <summary>
    ''' These values are passed as the MiEvent argument of LogMiEvent; only
    ''' AdhockReports_ReportAdded is raised here, by ButtonRun_Click.
    ''' </summary>
    Private Enum MiEventTypes As Integer
        General_Error = 1
        AdhockReports_ReportAdded = 19
    End Enum
    ''' <summary>
    ''' Setting this does not refresh the controls; call DataBind afterwards so the lists and
    ''' buttons follow the new report.
    ''' </summary>
    Property SelectedReport() As KeyReporting.Report
        Get
            Return _report
        End Get
        Set(ByVal value As KeyReporting.Report)
            _report = value
        End Set
    End Property
    Dim af As New AdvancedFilters
    ''' <summary>
    ''' Rebinds every list to the current report, or clears the lists and disables the action
    ''' buttons when there is none. The sort order and logical operator combos are bound in both
    ''' cases, and validateLogialOps runs last so the operator combo is enabled only when filters
    ''' exist.
    ''' </summary>
    Public Overloads Sub DataBind()
        ' The marketing option stays hidden unless the report reports itself as available for
        ' marketing.
        CheckBoxSaveAsMarketingReport.Visible = False
        If Not _report Is Nothing Then
            ReportBindingSource.DataSource = _report
            NameTextBox.Text = _report.Name
            ' The tick mirrors the stored type, so a report already saved as Marketing loads with
            ' the box checked.
            CheckBoxSaveAsMarketingReport.Checked = (_report.Type = KeyReporting.ReportType.Marketing)
            If _report.IsAvaliableAsMarketingReport Then
                CheckBoxSaveAsMarketingReport.Visible = True
            Else
                CheckBoxSaveAsMarketingReport.Visible = False
            End If
            AvaliableFieldsBindingSource.DataSource = _report.AvaliableFields.GetFields
            SelectedFieldsBindingSource.DataSource = _report.SelectedFields.GetFields
            ListBoxFilters.DataSource = _report.Filters.GetFilters
            SortTypesBindingSource.DataSource = _report.SortTypes
            ButtonSql.Enabled = True
            ButtonRun.Enabled = True
            ButtonSave.Enabled = True
            ButtonSortAdd.Enabled = True
            SortOrderRemove.Enabled = True

            ' Gives the date-part combo a fresh AdvancedFilters list; DateTimePicker1 stays hidden
            ' until showdatePickers sees a Date field.
            Dim af As New AdvancedFilters
            ComboBoxAdvancedfilters.DataSource = af.filters
            ComboBoxAdvancedfilters.DisplayMember = "Name"
            DateTimePicker1.Visible = False

        Else
            ReportBindingSource.DataSource = Nothing
            NameTextBox.Text = ""
            CheckBoxSaveAsMarketingReport.Checked = False
            AvaliableFieldsBindingSource.DataSource = Nothing
            SelectedFieldsBindingSource.DataSource = Nothing
            ListBoxFilters.DataSource = Nothing
            SortTypesBindingSource.DataSource = Nothing
            ButtonSql.Enabled = False
            ButtonRun.Enabled = False
            ButtonSave.Enabled = False
            ButtonSortAdd.Enabled = False
            SortOrderRemove.Enabled = False
            Dim af As New AdvancedFilters
            ComboBoxAdvancedfilters.DataSource = af.filters
            ComboBoxAdvancedfilters.DisplayMember = "Name"
            DateTimePicker1.Visible = False
        End If
        ' Lists every ESortOrder value for the user to pick when adding a sort.
        SortOrderComboBox.DataSource = System.Enum.GetValues(GetType(ESortOrder))
        ComboBoxlogicaloperator.DataSource = lops
        validateLogialOps()

    End Sub
    Private Sub ReportControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataBind()
        ' ButtonSql is hidden after binding, even though DataBind still sets its Enabled state.
        ButtonSql.Visible = False
    End Sub
    Dim currentField As Field
    ''' <summary>
    ''' Handles the current-item change of both field lists. When the list is empty, bs.Current is
    ''' Nothing, so the method exits and currentField stays Nothing. Otherwise it loads operators
    ''' for the field's type and probable values from the report's view, then updates the sort and
    ''' filter buttons and the date inputs.
    ''' </summary>
    Private Sub FieldsChanged(ByRef bs As BindingSource)
        currentField = bs.Current
        If currentField Is Nothing Then Exit Sub
        ' currentField is assigned before the operator combo is rebound, so
        ' ComboBoxOperator_SelectedIndexChanged reads the new field if the rebinding triggers it.
        ComboBoxOperator.DataSource = Filter.GetOperators(currentField.Type)
        ' Clears the source and text first so a value typed for the previous field does not carry
        ' over to the new one.
        ComboBoxTop30.DataSource = Nothing
        ComboBoxTop30.Text = ""
        ComboBoxTop30.DataSource = Field.GetProbableValues(currentField, _report.ViewName)
        NameLabel3.Text = currentField.Name
        ' Image and Text fields cannot be sorted or filtered. For a Text field called Notes, the
        ' label reads "Sorting not avaliable on this data type Notes" and both add buttons are
        ' disabled.
        If (currentField.Type = EType.Image) Or (currentField.Type = EType.Text) Then
            NameLabel2.Text = "Sorting not avaliable on this data type " & currentField.Name
            ButtonSortAdd.Enabled = False
            ButtonFilterAdd.Enabled = False
        Else
            NameLabel2.Text = currentField.Name
            ButtonSortAdd.Enabled = True
            ButtonFilterAdd.Enabled = True
        End If
        validateLogialOps()
        showdatePickers(currentField)
    End Sub

#Region " report filters "
    ''' <summary>
    ''' Adds a sort on the current field in the chosen direction. ResetBindings makes the grid
    ''' re-read SortTypes, which the report changed directly.
    ''' </summary>
    Private Sub ButtonSortAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSortAdd.Click
        If Not currentField Is Nothing Then
            _report.AddSortOrder(currentField, SortOrderComboBox.SelectedItem)
            SortTypesBindingSource.ResetBindings(False)
        End If
    End Sub

    ''' <summary>
    ''' Builds a Filter from the value text, operator text and field name, then refines it by which
    ''' inputs are visible. Between is tested first because DateTimePicker1 is also visible in that
    ''' case. For example, a Date field with Between and both pickers shown goes to
    ''' SqlBetween(picker1, picker2). A Date field with Equals and one picker goes to
    ''' DatePartEquality. A chosen date part goes to DatePart(value, part name).
    ''' </summary>
    Private Sub ButtonFilterAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFilterAdd.Click
        If NameLabel2.Text = "" Then Exit Sub
        ' Detaching the list box here and reattaching it after the add makes it show the updated
        ' filter list.
        ListBoxFilters.DataSource = Nothing
        Dim f As New Filter(ComboBoxTop30.Text, ComboBoxOperator.Text, currentField.Name)
        If currentField.Type = EType.Boolean Then
            f.BoolValue(ComboBoxTop30.Text)
        End If
        ' Every new filter takes the join operator currently shown in the combo.
        f.Logical_Operator = ComboBoxlogicaloperator.SelectedValue
        If ComboBoxOperator.Text = "Between" AndAlso DateTimePicker2.Visible Then
            f.SqlBetween(DateTimePicker1.Value.ToString, DateTimePicker2.Value.ToString)
        ElseIf DateTimePicker1.Visible Then
            If (ComboBoxOperator.Text = "Equals") Or (ComboBoxOperator.Text = "Not Equals") Then
                f.DatePartEquality(DateTimePicker1.Value.ToString)
            Else
                f.DateQuery(DateTimePicker1.Value.ToString)
            End If
        ElseIf ComboBoxAdvancedFiltersValues.Visible Then
            f.DatePart(ComboBoxAdvancedFiltersValues.Text, ComboBoxAdvancedfilters.Text)
        End If
        _report.Filters.Add(f)
        ListBoxFilters.DataSource = _report.Filters.GetFilters
        ' After the first filter is added, the operator combo becomes enabled.
        validateLogialOps()
    End Sub

    ''' <summary>
    ''' Removes the selected filter, rebinds, then selects the entry before it. Removing index 2
    ''' selects index 1; removing index 0 sets -1, leaving nothing selected.
    ''' </summary>
    Private Sub Buttonfilterremove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonfilterremove.Click
        If ListBoxFilters.SelectedItem Is Nothing Then Exit Sub
        Dim removedIndex As Integer = ListBoxFilters.SelectedIndex
        _report.Filters.Remove(ListBoxFilters.SelectedItem)
        ListBoxFilters.DataSource = Nothing
        ListBoxFilters.DataSource = _report.Filters.GetFilters
        validateLogialOps()
        ListBoxFilters.SelectedIndex = removedIndex - 1
    End Sub

    Private Sub DeselectAllMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeselectAllMenuItem.Click
        If _report Is Nothing Then Exit Sub
        _report.SelectedFields.Clear()
        SelectedFieldsBindingSource.ResetBindings(False)
    End Sub

    ''' <summary>
    ''' Adds every item shown in the available list to the report's selected fields, then refreshes
    ''' the bound list.
    ''' </summary>
    Private Sub MenuItemShowall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemShowall.Click
        For Each f As Field In AvaliableFieldsListBox.Items
            _report.SelectedFields.Add(f)
        Next
        SelectedFieldsBindingSource.ResetBindings(False)
    End Sub
#End Region

#Region " logical operators"
    ''' <summary>
    ''' Called after every change to the filter list and at the end of DataBind, so the operator
    ''' combo tracks whether any filter exists.
    ''' </summary>
    Private Sub validateLogialOps()
        If ListBoxFilters.Items.Count = 0 Then
            ComboBoxlogicaloperator.Enabled = False
        Else
            ComboBoxlogicaloperator.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' For a Date field, swaps the value combo for DateTimePicker1 and offers date-part filters.
    ''' The picker's value is copied into ComboBoxTop30.Text because the Filter constructor takes
    ''' its value from that text. Any other type hides every date input.
    ''' </summary>
    Private Sub showdatePickers(ByRef field As Field)
        If field.Type = EType.Date Then
            DateTimePicker1.Visible = True
            ComboBoxTop30.Visible = False
            ComboBoxTop30.Text = DateTimePicker1.Value.ToString
            ComboBoxAdvancedfilters.Visible = True
        Else
            DateTimePicker1.Visible = False
            DateTimePicker2.Visible = False
            ComboBoxTop30.Visible = True
            ComboBoxAdvancedfilters.Visible = False
            ComboBoxAdvancedFiltersValues.Visible = False
        End If
    End Sub
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' Keeps the value text in step with the picker so a new filter receives the chosen date.
        ComboBoxTop30.Text = DateTimePicker1.Value.ToString
    End Sub
    ''' <summary>
    ''' Between shows both pickers and the label, takes the value text from the second picker, and
    ''' hides the date-part inputs. Any other operator hides the second picker, shows the date-part
    ''' combo only for Date fields, and resets that combo to its first entry; entry 0 means plain
    ''' date entry with DateTimePicker1.
    ''' </summary>
    Private Sub ComboBoxOperator_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxOperator.SelectedIndexChanged
        If ComboBoxOperator.Text = "Between" Then
            DateTimePicker1.Visible = True
            DateTimePicker2.Visible = True
            Label1.Visible = True
            ComboBoxTop30.Text = DateTimePicker2.Value.ToString
            ComboBoxAdvancedfilters.Visible = False
            ComboBoxAdvancedFiltersValues.Visible = False
        Else
            Label1.Visible = False
            DateTimePicker2.Visible = False
            If currentField.Type = EType.Date Then
                ComboBoxAdvancedfilters.Visible = True
            Else
                ComboBoxAdvancedfilters.Visible = False
            End If
            If ComboBoxAdvancedfilters.SelectedIndex <> -1 Then
                ComboBoxAdvancedfilters.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps the combo's text onto the report-level join operator, then rebinds the filter list so
    ''' its display reflects the change. It exits while no report is bound, which includes the
    ''' moment DataBind attaches lops to an empty control.
    ''' </summary>
    Private Sub SetLogicalFilter()
        If _report Is Nothing Then Exit Sub
        Dim s As String = ComboBoxlogicaloperator.SelectedValue.ToString
        If s = "AND" Then
            _report.Filters.Logical_Operator = ELogicalOperator.AND
        ElseIf s = "OR" Then
            _report.Filters.Logical_Operator = ELogicalOperator.OR
        ElseIf s = "NONE" Then
            _report.Filters.Logical_Operator = ELogicalOperator.NONE
        End If
        ListBoxFilters.DataSource = Nothing
        ListBoxFilters.DataSource = _report.Filters.GetFilters
    End Sub

    Private Sub ComboBoxlogicaloperator_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxlogicaloperator.SelectedIndexChanged
        SetLogicalFilter()
    End Sub
#End Region

#Region " Add To Selected fields Button click"
    ''' <summary>
    ''' Adds each selected available field through the binding source, then moves the selection one
    ''' past the first selected item, wrapping to 0 at the end. With 5 items, a BaseIndex of 2
    ''' selects 3, and a BaseIndex of 4 selects 0.
    ''' </summary>
    Private Sub AddFieldToSelectedFields_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If AvaliableFieldsListBox.SelectedItem Is Nothing Then Exit Sub
        Dim BaseIndex As Integer = AvaliableFieldsListBox.SelectedIndex
        For Each f As Field In AvaliableFieldsListBox.SelectedItems
            SelectedFieldsBindingSource.Add(f)
        Next
        ' In single-selection mode, setting SelectedIndex leaves exactly one item selected before
        ' multi-selection is restored.
        AvaliableFieldsListBox.SelectionMode = SelectionMode.One
        If (BaseIndex + 1) = AvaliableFieldsListBox.Items.Count Then
            AvaliableFieldsListBox.SelectedIndex = 0

        Else
            AvaliableFieldsListBox.SelectedIndex = BaseIndex + 1
        End If
        AvaliableFieldsListBox.SelectionMode = SelectionMode.MultiExtended
        SelectedFieldsBindingSource.ResetBindings(False)
    End Sub

    Private Sub DeleteSelectedFields_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Selected items are copied first because removing from the bound list while enumerating
        ' SelectedItems would change that collection mid-loop.
        Dim deleteList As New List(Of Field)
        For Each f As Field In SelectedFieldsListBox.SelectedItems
            deleteList.Add(f)
        Next
        For Each d As Field In deleteList
            _report.SelectedFields.Remove(d)
        Next
        SelectedFieldsBindingSource.ResetBindings(False)
    End Sub
#End Region

#Region "Save Button Click"
    ''' <summary>
    ''' Accepts letters, digits, underscores and spaces. At the first other character, it shows a
    ''' message naming that character and returns False, so "Q3-Sales" is rejected at '-'. An empty
    ''' name has no characters to reject and returns True.
    ''' </summary>
    Private Function ValidateReportName(ByVal name As String) As Boolean
        For Each c As Char In name
            If Not Char.IsLetterOrDigit(c) Then
                If c <> "_"c Then
                    If c <> " "c Then
                        MessageBox.Show("The " & c & " in " & name & " is not a valid character for a report name." & Environment.NewLine & Environment.NewLine & _
                                        "Use any Letter Digit Underscore or Space." & Environment.NewLine & Environment.NewLine & _
                                        "Please rename and try again.", "Reports name invalid", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                End If
            End If
        Next
        Return True
    End Function

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click

        ' The trimmed name is checked and then stored. The checkbox picks Marketing or General,
        ' and ReportAdded is raised only if Save returns without throwing. Any exception shows its
        ' message and no event is raised.
        Try
            If ValidateReportName(NameTextBox.Text.Trim) Then
                _report.Name = NameTextBox.Text.Trim
                If CheckBoxSaveAsMarketingReport.Checked Then
                    _report.Save(KeyReporting.ReportType.Marketing)
                Else
                    _report.Save(KeyReporting.ReportType.General)
                End If
                RaiseEvent ReportAdded()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region " Run Button Click"
    Private Sub ButtonRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRun.Click
        ' Logs the run with the view name and IsView flag before the data is fetched.
        RaiseEvent LogMiEvent(MiEventTypes.AdhockReports_ReportAdded, "view='" & _report.ViewName & "' isView=" & _report.IsView.ToString)
        Dim dw As New DialogWait(_report)
        ' Disables the top-level controls while the modal wait dialog is open. ShowDialog blocks,
        ' so they are re-enabled only after it closes.
        ControlState(False)
        dw.DisplayText.Text = "Getting data for " & _report.Name
        dw.ShowDialog()
        dw.Dispose()
        ControlState(True)
    End Sub
#End Region

    Private Sub Sql_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSql.Click
        Dim dv As New DialogView(_report.SqlString)
        dv.Text = "Sql View"
        dv.ShowDialog()
    End Sub

#Region "see above"
    ''' <summary>
    ''' Binds the value combo to the chosen AdvancedFilter's values. Index 0 shows the plain date
    ''' picker, and any other index shows the value combo; this choice decides which branch
    ''' ButtonFilterAdd_Click takes.
    ''' </summary>
    Private Sub ComboBoxAdvancedfilters_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxAdvancedfilters.SelectedIndexChanged
        ComboBoxAdvancedFiltersValues.DataSource = CType(ComboBoxAdvancedfilters.SelectedValue, AdvancedFilter).Values
        If ComboBoxAdvancedfilters.SelectedIndex = 0 Then
            ComboBoxAdvancedFiltersValues.Visible = False
            DateTimePicker1.Visible = True
        Else
            ComboBoxAdvancedFiltersValues.Visible = True
            DateTimePicker1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the field's name, type, description and probable previous values for the current view,
    ''' one value per line, in a DialogView.
    ''' </summary>
    Private Sub ButtonFieldInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFieldInfo.Click
        If AvaliableFieldsListBox.SelectedItem Is Nothing Then
            MessageBox.Show("Please select a field from the avaliable fields list", "Field Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim fi As Field = AvaliableFieldsListBox.SelectedItem
            Dim s As New Text.StringBuilder
            s.Append("Field Name:").Append(fi.Name).AppendLine()
            s.Append("Field Data Type:").Append(fi.Type.ToString).AppendLine()
            s.Append("Field Description: ").Append(fi.Description).AppendLine().AppendLine()
            s.Append("Probable Previous Values:").AppendLine()
            s.Append(String.Join(Environment.NewLine, Field.GetProbableValues(fi, _report.ViewName)))
            s.AppendLine()
            Dim dv As New DialogView(s.ToString)
            dv.Text = "Field info"
            dv.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Clears the selection first so that only this search's matches stay selected. Name matching
    ''' is a case-insensitive substring test, so "cust" matches "CustomerId". Type matching compares
    ''' the type's name exactly with the dialog's chosen value.
    ''' </summary>
    Private Sub ButtonSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSearch.Click
        Dim ds As New DialogSearch
        If ds.ShowDialog = Windows.Forms.DialogResult.OK Then
            AvaliableFieldsListBox.ClearSelected()
            Select Case ds.ComboBoxSearchType.Text
                Case "Name"
                    For i As Integer = 0 To AvaliableFieldsListBox.Items.Count - 1
                        If DirectCast(AvaliableFieldsListBox.Items(i), Field).Name.ToLower.IndexOf(ds.TextBoxValue.Text.ToLower) > -1 Then
                            AvaliableFieldsListBox.SelectedIndex = i
                        End If
                    Next
                Case "Type"
                    For i As Integer = 0 To AvaliableFieldsListBox.Items.Count - 1
                        If DirectCast(AvaliableFieldsListBox.Items(i), Field).Type.ToString = ds.ComboBoxvalues.Text Then
                            AvaliableFieldsListBox.SelectedIndex = i
                        End If
                    Next
            End Select
        End If
    End Sub

    Private Sub SortOrderRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SortOrderRemove.Click
        ' Removes the highlighted sort entry through its binding source, then refreshes the bound
        ' display.
        If SortTypesBindingSource.Current Is Nothing Then Exit Sub
        SortTypesBindingSource.RemoveCurrent()
        SortTypesBindingSource.ResetBindings(False)
    End Sub

    Private Sub AvaliableFieldsListBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AvaliableFieldsListBox.KeyDown
        ' Enter acts like the add button, and the Delete key below acts like the remove button.
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then AddFieldToSelectedFields_Click(Nothing, Nothing)
    End Sub

    Private Sub SelectedFieldsListBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SelectedFieldsListBox.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then DeleteSelectedFields_Click(Nothing, Nothing)
    End Sub

    Private Sub SelectedFieldsBindingSource_CurrentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectedFieldsBindingSource.CurrentChanged
        FieldsChanged(SelectedFieldsBindingSource)
    End Sub

    Private Sub AvaliableFieldsBindingSource_CurrentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvaliableFieldsBindingSource.CurrentChanged
        ' The available list reacts only while it has a selected item, unlike the selected list,
        ' which always forwards to FieldsChanged.
        If AvaliableFieldsListBox.SelectedItem Is Nothing Then Exit Sub
        FieldsChanged(AvaliableFieldsBindingSource)
    End Sub

    ''' <summary>
    ''' Walks Me.Controls only, so it toggles the top-level controls and their children follow their
    ''' containers.
    ''' </summary>
    Private Sub ControlState(ByVal state As Boolean)
        For Each cont As Control In Me.Controls
            cont.Enabled = state
        Next
    End Sub

#End Region

    Private Sub Search_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Search.Click
        ButtonSearch_Click(Nothing, Nothing)

    End Sub

    Private Sub DisplayFieldInfoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisplayFieldInfoToolStripMenuItem.Click
        ButtonFieldInfo_Click(Nothing, Nothing)

    End Sub

    Private Sub AddToSelectedFieldsListToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddToSelectedFieldsListToolStripMenuItem.Click
        AddFieldToSelectedFields_Click(Nothing, Nothing)
        ' Adding moves the selection in the available list, so the field-changed logic is run
        ' again for the newly selected item.
        AvaliableFieldsBindingSource_CurrentChanged(Nothing, Nothing)
    End Sub

    Private Sub AvaliableFieldsListBox_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AvaliableFieldsListBox.MouseDoubleClick
        AddFieldToSelectedFields_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Moves the selected field up one place in the list behind the binding source, which must be a
    ''' List(Of Field), then moves the selection with it. An item at index 3 ends up selected at
    ''' index 2.
    ''' </summary>
    Private Sub SortSelectFieldsAsc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SortSelectFieldsAsc.Click
        If SelectedFieldsListBox.Items.Count > 0 Then
            Dim oldIndex As Integer
            Field.MoveItemUp(DirectCast(SelectedFieldsBindingSource.DataSource, List(Of Field)), SelectedFieldsListBox.SelectedIndex)
            SelectedFieldsBindingSource.ResetBindings(False)
            oldIndex = SelectedFieldsListBox.SelectedIndex
            If oldIndex > 0 Then
                SelectedFieldsListBox.SelectedIndices.Clear()
                SelectedFieldsListBox.SelectedIndex = oldIndex - 1
            End If

        End If
    End Sub

    Private Sub SortSelectedFieldsDesc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SortSelectedFieldsDesc.Click
        If SelectedFieldsListBox.Items.Count > 0 Then
            Dim oldIndex As Integer
            ' Moves the selected field down one place, then moves the selection with it. The
            ' selection moves only if it is not already on the last item, for example from 1 to 2
            ' in a list of five.
            Field.MoveItemDown(DirectCast(SelectedFieldsBindingSource.DataSource, List(Of Field)), SelectedFieldsListBox.SelectedIndex)
            SelectedFieldsBindingSource.ResetBindings(False)
            oldIndex = SelectedFieldsListBox.SelectedIndex
            If oldIndex < SelectedFieldsListBox.Items.Count - 1 Then
                SelectedFieldsListBox.SelectedIndices.Clear()
                SelectedFieldsListBox.SelectedIndex = oldIndex + 1
            End If

        End If
    End Sub

    Private Sub ComboBoxAdvancedFiltersValues_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxAdvancedFiltersValues.Click

    End Sub

    Private Sub ComboBoxAdvancedFiltersValues_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxAdvancedFiltersValues.SelectedIndexChanged

    End Sub


    Private Enum displayMode As Byte
        Add
        Remove
    End Enum

End Class
