Option Explicit On 
Option Strict On

Imports crmDBA.DataImportDataSet

Namespace DataImport
''' <summary>
''' Maps each source column to a destination column. The destination combo and its search list float
''' over column 1 of the grid only while a cell is edited, and two flags keep selection changes
''' caused by keys from committing.
''' </summary>
Public Class DataImportWizard_ColumnMappings

#Region "Declarations"
  Private _dataImport As crmDBA.DataImport
  Private _sourceTableName As String
  Private _destinationTableName As String
  
  Private _destinationColumnNameToRemoveOnHide As String
  Private _destinationcolumnNameToAddOnHide As String
  
  Private _keyUpOnDestinationColumnNames As Boolean
  Private _previousDestinationColumnNamesText As String

  Private _keyDownOnDestinationColumnNames As Boolean

#End Region

#Region "Construction"

  Public Sub New(ByVal dataImport As crmDBA.DataImport, ByVal sourceTableName As String, ByVal destinationTableName As String)

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    Me.Label4.Text = sourceTableName
    Me.Label3.Text = destinationTableName

    Me._dataImport = dataImport
    Me._sourceTableName = sourceTableName
    Me._destinationTableName = destinationTableName

    ' set styles of Data Grid
    GridStyles.SetGridStyle(Me.ColumnMappingsView, False, False)

    ' Starts empty so that a failed load below leaves Length 0: the grid stays unbound and the
    ' combo list is not built.
    Dim columnMappings() As DataRow = New DataRow() {}

    Try
      columnMappings = dataImport.GetColumnMappingsBySourceTableName(sourceTableName)
    Catch ex As Exception
      Call GlobalFunctions.MsgBox(ex.Message, MsgBoxStyle.OkOnly, "The Key", False)
    End Try

    If columnMappings.Length > 0 Then

      With Me.ColumnMappingsView
        ' Only the designer's columns: the rows' typed properties throw on a column still null.
        .AutoGenerateColumns = False
        .DataSource = New BindingSource(columnMappings, Nothing)
      End With

      Me.DataBindDestinationColumnNames()
    End If

  End Sub

  ''' <summary>
  ''' Index 0 must stay &lt;ignore&gt;, because every handler reads SelectedIndex 0 as no mapping
  ''' and above 0 as a destination name. Names already mapped by any row are removed, so two source
  ''' columns cannot share one destination.
  ''' </summary>
  Private Sub DataBindDestinationColumnNames()
    With Me.DestinationColumnNames
      .BeginUpdate()
      .Items.Clear()

      ' The first item is for ignoring input for a column mapping.
      .Items.Add("<ignore>")

      Dim destinationColumns() As crmDBA.DataImportDataSet.DestinationColumnsRow = _dataImport.GetDestinationColumnsByVirtualTableName(_destinationTableName)
      Dim destinationColumn As crmDBA.DataImportDataSet.DestinationColumnsRow

      For Each destinationColumn In destinationColumns
        .Items.Add(destinationColumn.VirtualColumnName)
      Next

      Dim columnMappings() As crmDBA.DataImportDataSet.ColumnMappingsRow = _dataImport.GetColumnMappingsBySourceTableName(_sourceTableName, True)
      Dim columnMapping As crmDBA.DataImportDataSet.ColumnMappingsRow

      ' update the available destination column names.  Remove the columns that already have mappings since you can't 
      ' map two source columns to one destination column
      For Each columnMapping In columnMappings
        .Items.Remove(columnMapping.DestinationVirtualColumnName)

      Next

      .EndUpdate()
    End With
  End Sub
#End Region

#Region "Initialization"

#End Region

#Region "ColumnMappingsView Events"

  Private Sub ColumnMappingsView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColumnMappingsView.CellClick

    ' Ignore clicks that are not on a data row (but on the headers for example
    If e.RowIndex > -1 Then

      ' Column 1 is the destination column because of its place in the designer's column list;
      ' reordering the columns changes this.
      Select Case e.ColumnIndex
        Case 1 ' destination column names

          ' Preloads the combo with the row's current mapping. That name was removed from the list
          ' at bind time, so the setter adds it back for this edit and schedules its removal on
          ' hide.
          DestinationColumnNamesText = ColumnMappingsView_DestinationColumnNameValue(e.RowIndex)
          ShowDestinationColumnNames(e.RowIndex, e.ColumnIndex)

      End Select
    End If
  End Sub

  Private ReadOnly Property ColumnMappingsView_SourceColumnNameValue(ByVal rowIndex As Integer) As String
    Get
      Dim value As Object = ColumnMappingsView.Rows(rowIndex).Cells("ColumnMappingsView_SourceColumnName").Value
      If value IsNot DBNull.Value Then
        Return CStr(value)
      Else
        Return Nothing
      End If
    End Get
  End Property
  Private Property ColumnMappingsView_DestinationColumnNameValue(ByVal rowIndex As Integer) As String
    Get
      Dim value As Object = ColumnMappingsView.Rows(rowIndex).Cells("ColumnMappingsView_DestinationColumnName").Value

      If value IsNot DBNull.Value Then
        Return CStr(value)
      Else
        Return Nothing
      End If
    End Get

    Set(ByVal value As String)
      ' The column is read-only to the user, so this setter is how mappings change. The value goes
      ' into the bound row, which OK accepts and Cancel rejects.
      ColumnMappingsView.Rows(rowIndex).Cells("ColumnMappingsView_DestinationColumnName").Value = value
    End Set
  End Property
#End Region

#Region "Ok / Cancel Events"

  Private Sub Ok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ok.Click
    ' AcceptChanges applies to the whole ColumnMappings table, including rows of other source
    ' tables.
    _dataImport.DataImportDataSet.ColumnMappings.AcceptChanges()
    Me.DialogResult = DialogResult.OK
  End Sub

  Private Sub Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel.Click
    ' Rejects every pending change in the ColumnMappings table since its last AcceptChanges.
    ' Escape reaches here through CancelButton; closing from the title bar does not.
    _dataImport.DataImportDataSet.ColumnMappings.RejectChanges()
  End Sub
#End Region

#Region "Show/Hide DestinationColumnNamesControl"

  Private Sub ColumnMappingsView_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColumnMappingsView.SelectionChanged


    If ColumnMappingsView.SelectedRows.Count > 0 Then
      ' each time a row is selected and the user navigates to it, the source column information needs
      ' to be displayed. Grab the source column name from the data grid and then fetch the source column info 
      ' for it.  We could have fetched all the source column attributes earlier, but decided to do it only when
      ' a user selects a particular row since it seems a bit wasteful of database latency to incur the cost 
      ' until the user needs it.
      Dim sourceColumn As crmDBA.DataImportDataSet.SourceColumnsRow = _dataImport.GetSourceColumnByTableNameColumnName(_sourceTableName, Me.ColumnMappingsView_SourceColumnNameValue(ColumnMappingsView.SelectedRows(0).Index))

      If sourceColumn IsNot Nothing Then
        Dim columnAttributes As New System.Text.StringBuilder
        ' Example: column Email of type varchar, MaxLength 100, not nullable, shows "Email varchar
        ' (100) NOT NULL".
        columnAttributes.Append(sourceColumn.ColumnName).Append(" ")
        columnAttributes.Append(sourceColumn.DataType)
        If Not sourceColumn.IsMaxLengthNull Then
          columnAttributes.Append(" (").Append(sourceColumn.MaxLength).Append(")")
        End If
        If Not sourceColumn.Nullable Then
          columnAttributes.Append(" NOT NULL")
        End If

        ' When no source column is found, the label keeps the previous row's text.
        Me.SourceColumnAttributes.Text = columnAttributes.ToString
      End If
  
      ' Changing rows closes an open edit, which also settles the available list.
      Me.HideDestinationColumnNames()
    End If
  End Sub

#End Region

#Region "DestinationColumnNames / SearchDestinationColumnNames Events"

  Private Sub DestinationColumnNames_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DestinationColumnNames.SelectedIndexChanged
    ' Visible keeps selection changes made by code, such as the preload in CellClick before the
    ' combo is shown, from writing to the grid. In drop-down mode the key-down flag stays set, so
    ' arrowing through items neither commits nor hides. The flag is cleared at the end either way.
    If Me.DestinationColumnNames.Visible AndAlso Not Me._keyDownOnDestinationColumnNames Then
      If Me.DestinationColumnNames.SelectedIndex = 0 Then
        ' Save the column name that needs to be removed from the list of possible items, when the control is actually hidden.
        ' This will happen when a menu item is selected (and this handler is activated), or when the user stops editing the 
        ' cell.  In the case where the user stops editing the cell, make sure you can still remember the cells original
        ' value if it has one
        _destinationcolumnNameToAddOnHide = ColumnMappingsView_DestinationColumnNameValue(Me.ColumnMappingsView.CurrentRow.Index)
      End If

      ColumnMappingsView_DestinationColumnNameValue(Me.ColumnMappingsView.CurrentRow.Index) = Me.DestinationColumnNamesText

      If Me.DestinationColumnNames.SelectedIndex > 0 Then
        ' Save the column name that needs to be removed from the list of possible items, when the control is actually hidden.
        ' This will happen when a menu item is selected (and this handler is activated), or when the user stops editing the 
        ' cell.

        Me._destinationColumnNameToRemoveOnHide = Me.DestinationColumnNames.Text
      End If

      Me.HideDestinationColumnNames()
    End If

    Me._keyDownOnDestinationColumnNames = False
  End Sub

  Private Property DestinationColumnNamesText() As String
    Get
      ' Index -1, meaning typed text that matches no item, also yields Nothing and so clears the
      ' mapping.
      If Me.DestinationColumnNames.SelectedIndex > 0 Then
        ' The user selected a destination column name
        Return Me.DestinationColumnNames.Text
      Else
        ' The user did not select a destination column name
        ' so we need to return Nothing
        Return Nothing
      End If
    End Get

    Set(ByVal value As String)
      ' Nothing or "" selects <ignore>. A name not in the list is added and marked for removal on
      ' hide, so it is offered only while this cell is edited.
      If value IsNot Nothing AndAlso value.Length > 0 Then
        ' The user selected a destination column name
        ' Add the text to the list of items if it is not already there
        If Not Me.DestinationColumnNames.Items.Contains(value) Then
          ' remove the item from the list of possible items when the control is hidden since it is 
          Me.DestinationColumnNames.Items.Add(value)
          Me._destinationColumnNameToRemoveOnHide = value
        End If

        Me.DestinationColumnNames.Text = value
      Else
        ' The user did not select a destination column name
        ' so we need to set the selected index to select 
        ' the <ignore> item, meaning there is no destination column 
        ' name
        Me.DestinationColumnNames.SelectedIndex = 0
      End If
    End Set
  End Property

  Private Sub ShowDestinationColumnNames(ByVal rowIndex As Integer, ByVal columnIndex As Integer)

    ' Filtering may have left the style Simple, so each show starts in drop-down mode.
    Me.DestinationColumnNames.DropDownStyle = Windows.Forms.ComboBoxStyle.DropDown
    ' GetCellDisplayRectangle is relative to the grid, so the grid's Left and Top are added to
    ' place the combo, a sibling on the form, over the cell. Only the shown part of the cell is
    ' measured.
    Me.DestinationColumnNames.Left = Me.ColumnMappingsView.Left + Me.ColumnMappingsView.GetCellDisplayRectangle(columnIndex, rowIndex, True).X
    Me.DestinationColumnNames.Top = Me.ColumnMappingsView.Top + Me.ColumnMappingsView.GetCellDisplayRectangle(columnIndex, rowIndex, True).Y
    Me.DestinationColumnNames.Height = Me.ColumnMappingsView.GetCellDisplayRectangle(columnIndex, rowIndex, True).Height
    Me.DestinationColumnNames.Width = Me.ColumnMappingsView.GetCellDisplayRectangle(columnIndex, rowIndex, True).Width

    Me.SearchDestinationColumnNames.Left = DestinationColumnNames.Left
    ' The list sits right under the combo; for example, combo Top 100 and Height 21 put it at 121.
    ' It takes the height a drop-down would have.
    Me.SearchDestinationColumnNames.Top = DestinationColumnNames.Top + DestinationColumnNames.Height
    Me.SearchDestinationColumnNames.Height = DestinationColumnNames.DropDownHeight
    Me.SearchDestinationColumnNames.Width = DestinationColumnNames.Width

    Me.DestinationColumnNames.Visible = True
  End Sub

  ''' <summary>
  ''' Hiding keeps the available list in step with the grid. The name just mapped is taken out, a
  ''' name released by choosing &lt;ignore&gt; is put back once, and then both are forgotten.
  ''' Clearing the search list makes the next filter start with a rebuild.
  ''' </summary>
  Private Sub HideDestinationColumnNames()
    ' remove the types of input controls from the set when they are no longer being used
    Me.SearchDestinationColumnNames.Visible = False
    Me.SearchDestinationColumnNames.Items.Clear()

    Me.DestinationColumnNames.Visible = False
    If Me._destinationColumnNameToRemoveOnHide IsNot Nothing Then
      Me.DestinationColumnNames.Items.Remove(_destinationColumnNameToRemoveOnHide)
      Me._destinationColumnNameToRemoveOnHide = Nothing
    End If

    ' When part of text for a search combo gets deleted, and the new surviving text has 
    ' a match in the previously removed named, add it back into the list of names
    If Me._destinationcolumnNameToAddOnHide IsNot Nothing AndAlso Not Me.DestinationColumnNames.Items.Contains(_destinationcolumnNameToAddOnHide) Then
      Me.DestinationColumnNames.Items.Add(_destinationcolumnNameToAddOnHide)
      Me._destinationcolumnNameToAddOnHide = Nothing
    End If

  End Sub
#End Region

#Region "Handle ColumnMappingsView Scroll/Resize Events"

  ''' <summary>
  ''' The overlay is placed in form coordinates, so a scroll or resize would leave it over the wrong
  ''' cell; it is hidden instead.
  ''' </summary>
  Private Sub ColumnMappingsView_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ColumnMappingsView.Scroll
    Me.HideDestinationColumnNames()
  End Sub

  Private Sub ColumnMappingsView_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColumnMappingsView.Resize
    Me.HideDestinationColumnNames()
  End Sub

#End Region

#Region "Handle Delete on ColumnMappingsView"

  ''' <summary>
  ''' Delete clears the mapping, and the grid then shows &lt;ignore&gt; through the column's
  ''' NullValue.
  ''' </summary>
  Private Sub ColumnMappingsView_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ColumnMappingsView.KeyUp
    If e.KeyCode = Keys.Delete AndAlso Me.ColumnMappingsView.CurrentRow IsNot Nothing Then
      Dim freedName As String = ColumnMappingsView_DestinationColumnNameValue(Me.ColumnMappingsView.CurrentRow.Index)
      ColumnMappingsView_DestinationColumnNameValue(Me.ColumnMappingsView.CurrentRow.Index) = Nothing
      If freedName IsNot Nothing Then
        If Not Me.DestinationColumnNames.Items.Contains(freedName) Then Me.DestinationColumnNames.Items.Add(freedName)
        If freedName = Me._destinationColumnNameToRemoveOnHide Then Me._destinationColumnNameToRemoveOnHide = Nothing
      End If
    End If

  End Sub

  Private Sub DestinationColumnNames_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DestinationColumnNames.KeyUp
    ' This handler manages the searchable combo box for the edit/grid control.  The searchable combo
    ' actually consists of two controls: the edit/grid control for the column mapping grid and
    ' a list control.  As the text is changed in the edit/grid control, the list of choices in the list
    ' control is changed to those that match the edit/grid controls text.

    '_keyDown is set when the KeyDown event occurs.  It is reset on SelectedIndexChanged
    ' It is to detect the update for the combobox due to a key pattern change and the combobox setting itself,
    ' for example when the search begins (the combo automatically updates with the first match in the data).

    Me._keyUpOnDestinationColumnNames = True

    ' if the user presses the backspace key or continues to modify the text with the arrow or del buttons
    ' clear the list and continue
    If e.KeyCode = Keys.Back OrElse (_previousDestinationColumnNamesText IsNot Nothing AndAlso Not Me.DestinationColumnNames.Text.StartsWith(_previousDestinationColumnNamesText, StringComparison.InvariantCultureIgnoreCase)) Then
      Me.SearchDestinationColumnNames.Items.Clear()
    End If

    ' filter the list of names based on the edit/grid control text unless the user is
    ' is just moving the text cursor around (with up, down, left, or right arrow or del).
    If e.KeyCode <> Keys.Down AndAlso e.KeyCode <> Keys.Up AndAlso _
       e.KeyCode <> Keys.Left AndAlso e.KeyCode <> Keys.Right Then
      If Me.DestinationColumnNames.Text.Length > 0 Then

        ' when we are starting to filter, unless the current cell has no value,
        ' do not allow the user to select the cell text (dropdown) anymore.  Filtering will
        ' always result in a selection or new item being created. 
        If Me.DestinationColumnNames.DropDownStyle = ComboBoxStyle.DropDown Then
          ' In Simple style the combo no longer drops its own list, which leaves the search list
          ' as the only one. The caret goes after the typed text.
          Me.DestinationColumnNames.DropDownStyle = ComboBoxStyle.Simple
          Me.DestinationColumnNames.SelectionStart = Me.DestinationColumnNames.Text.Length
        End If

        ' Do the filtering (filter the list of destination column names, based on what the user typed in 
        ' the combobox).
        Me.SearchDestinationColumnNames.BeginUpdate()

        ' Rebuilds from the full combo list. Prefix matches go right after <ignore> in list order,
        ' and names containing the text elsewhere go at the end. With "name", "NameFirst" is
        ' inserted at 1 and "CompanyName" is appended.
        If Me.SearchDestinationColumnNames.Items.Count = 0 Then

          ' if the user starts filtering, add a default (ignore) selection and the keyword selection 
          ' list of matches
          Me.SearchDestinationColumnNames.Items.Add("<ignore>")

          ' add the first item after the "Ignore" item
          Dim index As Integer = 1
          ' Starts at 1 to skip the <ignore> item at index 0 of the combo.
          For j As Integer = 1 To Me.DestinationColumnNames.Items.Count - 1
            Dim value As String = Me.DestinationColumnNames.Items(j).ToString
            If value.StartsWith(Me.DestinationColumnNames.Text, StringComparison.InvariantCultureIgnoreCase) Then
              ' if the string staring, insert it at the beginning 
              ' (but after the first item, (ignore) action)
              Me.SearchDestinationColumnNames.Items.Insert(index, value)
              index += 1
            ElseIf value.ToUpperInvariant.IndexOf(Me.DestinationColumnNames.Text.ToUpperInvariant) > 0 Then
              ' otherwise, if the combobox text is contained, add it to the end of the search list
              Me.SearchDestinationColumnNames.Items.Add(value)
            End If
          Next

        Else

          ' Remove the non-matching names from the search list
          ' no previous stuff
          Me.SearchDestinationColumnNames.SelectedIndex = -1
          ' Walks backwards so each Remove does not shift items not yet visited, and stops at 1 so
          ' <ignore> is never filtered out.
          For j As Integer = Me.SearchDestinationColumnNames.Items.Count - 1 To 1 Step -1
            Dim value As String = Me.SearchDestinationColumnNames.Items(j).ToString
            If value.ToUpperInvariant.IndexOf(Me.DestinationColumnNames.Text.ToUpperInvariant) = -1 Then
              Me.SearchDestinationColumnNames.Items.Remove(value)
            End If
          Next
        End If
        Me.SearchDestinationColumnNames.EndUpdate()

        ' make sure the search list is visible
        Me.SearchDestinationColumnNames.Visible = True
      Else
        ' hide search list and allow user to select column names again instead of filtering them if they 
        ' have deleted all their typed text while filtering
        Me.SearchDestinationColumnNames.Visible = False
        Me.DestinationColumnNames.DropDownStyle = ComboBoxStyle.DropDown
      End If
    End If

    Me._keyUpOnDestinationColumnNames = False
    ' Kept for the next key's prefix test above.
    Me._previousDestinationColumnNamesText = Me.DestinationColumnNames.Text
  End Sub

  ''' <summary>
  ''' Only a click commits here. Arrow keys change the selection while the key-down flag is set, and
  ''' filtering changes it while the key-up flag is set, so both are skipped.
  ''' </summary>
  Private Sub SearchDestinationColumnNames_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchDestinationColumnNames.SelectedIndexChanged

    ' if a selection is made via the SearchDestinationColumnNames, dump the selection into 
    ' the grid destination column name.
    If Me.SearchDestinationColumnNames.Visible AndAlso Not Me._keyUpOnDestinationColumnNames AndAlso Not Me._keyDownOnDestinationColumnNames Then
      ' Choosing <ignore> releases the row's old name, and hiding returns it to the available
      ' list.
      If Me.SearchDestinationColumnNames.SelectedIndex = 0 Then

        ' Save the column name that needs to be removed from the list of possible items, when the control is actually hidden.
        ' This will happen when a menu item is selected (and this handler is activated), or when the user stops editing the 
        ' cell.  As we are in the process of editing the cell, make sure we don't forget the original value just because
        ' we are overwriting it
        _destinationcolumnNameToAddOnHide = ColumnMappingsView_DestinationColumnNameValue(Me.ColumnMappingsView.CurrentRow.Index)
      End If

      If Me.SearchDestinationColumnNames.SelectedIndex > 0 Then
        ' Odd, yes, but there is no other way to change the text of the combobox in the grids editing control.
        ColumnMappingsView_DestinationColumnNameValue(Me.ColumnMappingsView.CurrentRow.Index) = Me.SearchDestinationColumnNames.Text
        ' The chosen name leaves the available list when the overlay hides.
        Me._destinationColumnNameToRemoveOnHide = Me.SearchDestinationColumnNames.Text
      Else
        ' if the selected index is -1, it was reset due to a KeyUp event. Ignore it, 
        ' also finish the hidding of the destination column name combobox. 
        ColumnMappingsView_DestinationColumnNameValue(Me.ColumnMappingsView.CurrentRow.Index) = Nothing
      End If

      Me.HideDestinationColumnNames()
    End If
    Me._keyDownOnDestinationColumnNames = False
  End Sub

  ''' <summary>
  ''' In filtering mode, Up and Down move the highlight in the search list and are marked handled so
  ''' the combo does not also act on them. Left, Right and Delete pass through to move the caret. Up
  ''' stops at &lt;ignore&gt;, and Down stops at the last match.
  ''' </summary>
  Private Sub DestinationColumnNames_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DestinationColumnNames.KeyDown

    ' These keystrokes are handled by KeyUp as they affect the list search
    ' This handler manages the searchable combo box for the edit/grid control.  The searchable combo
    ' actually consists of two controls: the edit/grid control for the column mapping grid and
    ' a list control.  Since the filtered list is not part of the grid, we have to pass select changes 
    ' to the grid.
    Me._keyDownOnDestinationColumnNames = True

    ' if we are filtering, map up and down arrows to select changes in the list of filtered names.
    If Me.DestinationColumnNames.DropDownStyle = ComboBoxStyle.Simple _
    AndAlso Not (e.KeyCode = Keys.Left OrElse e.KeyCode = Keys.Right OrElse e.KeyCode = Keys.Delete) Then

      If e.KeyCode = Keys.Down Then

        ' select the next item in the search combobox
        If Me.SearchDestinationColumnNames.SelectedIndex < Me.SearchDestinationColumnNames.Items.Count - 1 Then
          Me.SearchDestinationColumnNames.SelectedIndex += 1
        End If

      ElseIf e.KeyCode = Keys.Up Then

        ' select the previous item in the search combobox
        If Me.SearchDestinationColumnNames.SelectedIndex > 0 Then
          Me.SearchDestinationColumnNames.SelectedIndex -= 1
        End If

      End If

      ' Cleared before returning so a later click in the search list is not ignored.
      Me._keyDownOnDestinationColumnNames = False
      e.Handled = True

    End If
  End Sub
#End Region
End Class
End Namespace
