''' <summary>
''' Coordinates a two-pane editor for configurable list values: one view shows the available list
''' definitions, the other shows rows of a shared Lists table, and an edit strip drives new, edit
''' and delete. Choosing a list narrows the values view by setting the table's DefaultView.RowFilter
''' to that list's GroupName, and the same filter is reused later to find the rows of the current
''' group. New and Edit record the operation in mEditOperation, then open a fresh detail form whose
''' load and save events read it to fill the form from a row or write one back. After each save,
''' delete or resequence request, the group's DisplaySequence values are shifted around the changed
''' row and renumbered from 1.
''' </summary>
Public Class ControllerConfigurableListSelectValuesList
	Implements IDisposable


    Private WithEvents m_ViewLists As ViewConfigurableList = Nothing
    Private WithEvents m_ViewValues As ViewConfigurableListValuesList = Nothing
    Private WithEvents m_ViewEditStrip As IViewEditStrip = Nothing
    ''' <summary>
    ''' Value rows handed in by LoadData; its DefaultView filter decides which group the values
    ''' view, the new-row count and both sequencing routines work on.
    ''' </summary>
    Private m_Data As crmDBA.UserData.ListsDataTable = Nothing
    Public Event OnSelectedListInstructions(ByVal Instructions As String)

    Private Sub New()

    End Sub
    ''' <summary>
    ''' Buttons are only made visible here; LoadData and the selection handlers decide which are
    ''' enabled.
    ''' </summary>
    Public Sub New(ByVal ViewLists As ViewConfigurableList, ByVal ViewValues As ViewConfigurableListValuesList, ByVal ViewEditStrip As IViewEditStrip)
        m_ViewLists = ViewLists
        m_ViewValues = ViewValues
        m_ViewEditStrip = ViewEditStrip
        With m_ViewEditStrip
            .NewVisible = True
            .DeleteVisible = True
            .EditVisible = True
        End With
    End Sub
    Public Sub LoadData(ByVal Data As crmDBA.UserData.ListsDataTable)
        LoadData(Data, Nothing)
    End Sub
    ''' <summary>
    ''' The lists view gets a freshly built table with one row per list from the factory, each with
    ''' a new UID, not rows of Data. New is disabled when Data is Nothing, and Edit and Delete wait
    ''' for a value row to be selected.
    ''' </summary>
    Public Sub LoadData(ByVal Data As crmDBA.UserData.ListsDataTable, ByVal filter As String)
        Me.m_Data = Data
        With m_ViewEditStrip
            .NewVisible = True
            .NewEnabled = Not IsNothing(Me.m_Data)
            .EditVisible = True
            .EditEnabled = False
            .DeleteVisible = True
            .DeleteEnabled = False
        End With
        Dim dt As New crmDBA.UserData.ListsDataTable

        For Each cll As ConfigurableListName In ConfigurableListFactory.GetLists(filter)
            Dim r As crmDBA.UserData.ListsRow = dt.NewListsRow
            r.UID = crmDBA.DataAccess.uniqueKey
            r.GroupName = cll.GroupName
            r.ItemValue = cll.Title
            dt.AddListsRow(r)
        Next
        m_ViewLists.Data = dt
        m_ViewValues.Data = Me.m_Data
    End Sub


    ''' <summary>
    ''' Insert on the lists pane acts like the New button; Handled stops the key being processed
    ''' further.
    ''' </summary>
    Private Sub m_ViewLists_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles m_ViewLists.KeyDown

        Select Case e.KeyCode
            Case Keys.Insert
                m_ViewEditStrip_OnNewClick()
                e.Handled = True
        End Select
    End Sub

    Private mListsRowSelected As crmDBA.UserData.ListsRow = Nothing
    Private Sub m_ViewLists_OnRowSelected() Handles m_ViewLists.OnRowSelected
        mListsRowSelected = m_ViewLists.SelectedRow
        m_ViewEditStrip.NewEnabled = Not IsNothing(mListsRowSelected)
        Dim Instructions As String = ""
        If Not IsNothing(mListsRowSelected) Then
            Dim cld As ConfigurableListDetail = ConfigurableListFactory.GetListDetail(mListsRowSelected.GroupName)
            If Not IsNothing(cld) Then
                Instructions = cld.ListInstructions
            Else
                Instructions = ""
            End If
            ' Each column is shown only when the list's detail defines a field with that screen
            ' label.
            m_ViewValues.ShowStatusColumn = Not IsNothing(cld) AndAlso Not IsNothing(cld.GetFieldByScreenLabelText(ConfigurableListFactory.RecordStatusScreenLabel))
            m_ViewValues.ShowSequenceColumn = Not IsNothing(cld) AndAlso Not IsNothing(cld.GetFieldByScreenLabelText(ConfigurableListFactory.DisplaySequenceScreenLabel))
            m_Data.DefaultView.RowFilter = String.Format("GroupName='{0}'", mListsRowSelected.GroupName)
        Else
            ' This condition is never true, so the values view empties when no list is selected.
            m_Data.DefaultView.RowFilter = "1=0"
        End If

        RaiseEvent OnSelectedListInstructions(Instructions)
    End Sub

	''' <summary>
	''' Stores the requested position, pushes rows that clash with it down, then renumbers the
	''' group.
	''' </summary>
	Private Sub m_ViewValues_OnResequenceSelectedRow(ByVal NewDisplaySequence As Integer) Handles m_ViewValues.OnResequenceSelectedRow
		m_ViewValues.SelectedRow.DisplaySequence = NewDisplaySequence
		AccommodateRowSequence(m_ViewValues.SelectedRow)
		ResequenceRows()
	End Sub
    Private Sub m_ViewValues_OnRowSelected() Handles m_ViewValues.OnRowSelected
		mValuesRowSelected = m_ViewValues.SelectedRow
        m_ViewEditStrip.EditEnabled = Not IsNothing(mValuesRowSelected)
        m_ViewEditStrip.DeleteEnabled = Not IsNothing(mValuesRowSelected)
    End Sub

    ''' <summary>
    ''' Delete marks the row deleted, so the later Select skips it and renumbering closes the gap:
    ''' sequences 1,2,3 with 2 deleted become 1,2.
    ''' </summary>
    Private Sub m_ViewEditStrip_OnDeleteClick() Handles m_ViewEditStrip.OnDeleteClick, m_ViewValues.OnDelete
        If Not IsNothing(mValuesRowSelected) Then
            If MessageBox.Show(String.Format("Delete '{0}' from the list?", mValuesRowSelected.ItemValue), "Delete Value", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                mValuesRowSelected.Delete()
                ResequenceRows()
            End If
		End If
    End Sub

    Private mValuesRowSelected As crmDBA.UserData.ListsRow = Nothing
	Private mValuesRowToEdit As crmDBA.UserData.ListsRow = Nothing

    Private WithEvents mListDetailForm As frmConfigurableListDetail = Nothing
    ''' <summary>
    ''' Each read disposes the previous form and returns a new one, so every New or Edit starts from
    ''' a fresh form; Dispose below releases the last one.
    ''' </summary>
    Private ReadOnly Property ListDetailForm() As frmConfigurableListDetail
        Get
            If Not IsNothing(mListDetailForm) Then mListDetailForm.Dispose()
            mListDetailForm = New frmConfigurableListDetail
            Return mListDetailForm
        End Get
    End Property

    Private Enum EditOperation
        None
        [New]
        [Edit]
    End Enum
    Private mEditOperation As ControllerConfigurableListSelectValuesList.EditOperation = EditOperation.None
    ''' <summary>
    ''' The operation is reset to None once Display returns, so the load and save handlers act only
    ''' on events raised while the form is displayed from here.
    ''' </summary>
    Private Sub m_ViewEditStrip_OnEditClick() Handles m_ViewValues.OnEdit, m_ViewEditStrip.OnEditClick
        If Not IsNothing(mValuesRowSelected) Then
            mEditOperation = EditOperation.Edit
            ListDetailForm.Display(False, False)
        End If
        mEditOperation = EditOperation.None
    End Sub
    Private Sub m_ViewEditStrip_OnNewClick() Handles m_ViewEditStrip.OnNewClick, m_ViewValues.OnNew
        If Not IsNothing(mListsRowSelected) Then
            mEditOperation = EditOperation.New
            ListDetailForm.Display(True, False)
        End If
        mEditOperation = EditOperation.None
    End Sub
    ''' <summary>
    ''' For New the row is built but not added to the table until save; for Edit the selected row
    ''' itself is edited.
    ''' </summary>
    Private Sub mListDetailForm_OnLoadData(ByRef cld As ConfigurableListDetail) Handles mListDetailForm.OnLoadData
        Select Case mEditOperation
            Case EditOperation.New
                Dim r As crmDBA.UserData.ListsRow = GlobalApp.User.db.Lists.NewListsRow
                Dim nCfgList As ConfigurableListDetail = ConfigurableListFactory.GetListDetail(mListsRowSelected.GroupName)
                nCfgList.PopulateDbRowFromFields(r)
				r.UID = crmDBA.DataAccess.uniqueKey
                r.GroupName = mListsRowSelected.GroupName
                If IsNothing(cld) Then
                    cld = nCfgList
                Else
                    'set the values from the data
                    cld.PopulateFieldsFromDbRow(r)
                End If
				' Places the new value last: with three rows in the selected group its sequence
				' becomes 4.
				cld.SetDisplaySequenceField(m_ViewValues.Data.Select(m_Data.DefaultView.RowFilter).Length + 1)
				mValuesRowToEdit = r
            Case EditOperation.Edit
                If IsNothing(cld) Then cld = ConfigurableListFactory.GetListDetail(mValuesRowSelected.GroupName)
                cld.PopulateFieldsFromDbRow(mValuesRowSelected)
                mValuesRowToEdit = mValuesRowSelected
            Case Else
                mValuesRowToEdit = Nothing
        End Select

    End Sub
    ''' <summary>
    ''' When no operation is active, Success keeps whatever value the caller passed in.
    ''' </summary>
    Private Sub mListDetailForm_OnSaveData(ByRef ListDetail As ConfigurableListDetail, ByRef Success As Boolean) Handles mListDetailForm.OnSaveData
        Select Case mEditOperation
            Case EditOperation.New
                ListDetail.PopulateDbRowFromFields(mValuesRowToEdit)
                GlobalApp.User.db.Lists.AddListsRow(mValuesRowToEdit)
                m_ViewValues.SelectedRow = mValuesRowToEdit

                Success = True
            Case EditOperation.Edit
                ListDetail.PopulateDbRowFromFields(mValuesRowToEdit)
                Success = True
        End Select
        If Success Then
            ' Clashing sequences are pushed down first, then the whole group is renumbered, and
            ' the edited row is reselected.
            AccommodateRowSequence(mValuesRowToEdit)
            ResequenceRows()
            m_ViewValues.SelectedRow = mValuesRowToEdit
        End If
    End Sub

    ''' <summary>
    ''' Any other row in the group holding the edited row's sequence is bumped by one and the bump
    ''' cascades by recursion. Example: rows at 1,2,3 with another row set to 2 give old 2 becoming
    ''' 3, then old 3 becoming 4. A row without a sequence bumps nothing.
    ''' </summary>
    Private Sub AccommodateRowSequence(ByVal rowEdited As crmDBA.UserData.ListsRow)
        Dim rowsAffected As crmDBA.UserData.ListsRow() = m_ViewValues.Data.Select(m_Data.DefaultView.RowFilter)
        'only one row? can't disorder what doesn't exist
		If rowsAffected.Length <= 1 Then Exit Sub
		Dim UIDEdited As String = rowEdited.UID
		'does the edited row have a DisplaySequence
		If Not rowEdited.IsDisplaySequenceNull Then
            For Each Row As crmDBA.UserData.ListsRow In m_ViewValues.Data.Select(m_Data.DefaultView.RowFilter)
				'found a matching DisplaySequence
				If Not Row.IsDisplaySequenceNull And Row.UID <> UIDEdited Then
					If Row.DisplaySequence = rowEdited.DisplaySequence Then
						Row.DisplaySequence = Row.DisplaySequence + 1
						AccommodateRowSequence(Row)
					End If
				End If
			Next
		End If
	End Sub
#Region "resequence"
	''' <summary>
	''' Compacts the group's sequences to 1..n in their current order; rows with no sequence sort
	''' last via Integer.MaxValue. Example: sequences 5, null, 2 become 2, 3, 1.
	''' </summary>
	Private Sub ResequenceRows()
		Dim rowsAffected As crmDBA.UserData.ListsRow() = m_ViewValues.Data.Select(m_Data.DefaultView.RowFilter)
		'only one row? can't disorder what doesn't exist
		If rowsAffected.Length <= 1 Then Exit Sub

		Dim rowOrder(rowsAffected.Length - 1) As Integer
		For i As Integer = 0 To rowsAffected.Length - 1
			If Not rowsAffected(i).IsDisplaySequenceNull Then
				rowOrder(i) = rowsAffected(i).DisplaySequence
			Else
				rowOrder(i) = Integer.MaxValue
			End If

		Next
		' Sorts the rows together with their keys, so rowsAffected ends in sequence order before
		' renumbering.
		Array.Sort(Of Integer, crmDBA.UserData.ListsRow)(rowOrder, rowsAffected)
		For i As Integer = 0 To rowsAffected.Length - 1
			rowsAffected(i).DisplaySequence = i + 1
		Next
	End Sub
#End Region

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' Only the detail form is disposed; the views and the edit strip passed to the
                ' constructor are not.
                If Not IsNothing(mListDetailForm) Then mListDetailForm.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region


End Class
