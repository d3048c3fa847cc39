' Wizard page where the user picks, for each source table of an import, whether to import it and
' into which destination table, and from which the column-mapping and preview dialogs open for a
' row. Assigning Data binds the grid to the import's table mappings, fills the shared destination
' drop-down and ticks rows that already have a destination. One DestinationTableNames combo box is
' laid over whichever destination cell is clicked, and it is hidden again on scroll, resize,
' selection change or focus loss. The tick and destination cells keep each other in step through
' CellValueChanged. User actions raise OnActivity so the host wizard can re-check IsValid.
Namespace DataImport
Public Class DataImportWizard_TableMappings
	Implements IWizardPageControl

	''' <summary>
	''' Held as Object through Data but used as DataImportWizardData; its DataImport supplies every
	''' mapping, destination table and column lookup on this page.
	''' </summary>
	Private mWizardData As DataImportWizardData

    ''' <summary>
    ''' Raised after grid clicks, cell value changes and the select or unselect buttons, so the
    ''' wizard can re-query IsValid.
    ''' </summary>
    Public Event OnActivity(ByVal sender As IWizardPageControl) Implements IWizardPageControl.OnActivity

	Public Property Data() As Object Implements IWizardPageControl.Data
		Get
			Return Me.mWizardData
		End Get

		Set(ByVal Value As Object)
			Me.mWizardData = Value

			If Not Me.mWizardData Is Nothing Then
                ' Starts as an empty array so a failed load below leaves Length 0 and the grid
                ' unbound instead of a null reference.
                Dim tableMappings() As crmDBA.DataImportDataSet.TableMappingsRow = {}

                Try
                    tableMappings = Me.mWizardData.DataImport.GetTableMappings()
                Catch ex As Exception
                    ' The error is shown and the page carries on with no rows.
                    GlobalFunctions.MsgBox(ex.Message, MsgBoxStyle.OkOnly, "The Key", False)
                End Try

                If tableMappings.Length > 0 Then
                    ' Only the designer's columns, as on the column mappings window.
                    Me.TableMappingsView.AutoGenerateColumns = False
                    Me.TableMappingsView.DataSource = New BindingSource(tableMappings, Nothing)
                End If

                ' Filled after binding and before the tick loop, since the column-0 handler
                ' consults this list when a row is ticked without a destination.
                Me.DataBindDestinationTableNames()

                ' Rows that already carry a destination come back ticked; setting the tick raises
                ' CellValueChanged, whose column-0 branch leaves an existing destination alone.
                For i As Integer = 0 To Me.TableMappingsView.Rows.Count - 1
                    If Not Me.TableMappingsView_DestinationTableValue(i) Is Nothing AndAlso Me.TableMappingsView_DestinationTableValue(i).Length > 0 Then
                        Me.TableMappingsView_UseTableMappingValue(i) = True
                    End If
                Next
			End If
		End Set
	End Property

    ''' <summary>
    ''' Valid once any row is ticked, has a destination and has at least one mapped column; if the
    ''' loop finds none, the getter ends without Return and yields False.
    ''' </summary>
    Public ReadOnly Property IsValid() As Boolean Implements IWizardPageControl.IsValid
        Get
            For i As Integer = 0 To Me.TableMappingsView.Rows.Count - 1
                If Me.TableMappingsView_UseTableMappingValue(i) AndAlso Not TableMappingsView_DestinationTableValue(i) Is Nothing AndAlso Me.mWizardData.DataImport.GetColumnMappingsBySourceTableName(TableMappingsView_SourceTableValue(i), True).Length > 0 Then
                    Return True
                End If
            Next
        End Get
    End Property

    Public ReadOnly Property Title() As String Implements IWizardPageControl.Title
        Get
            Return "Table Mappings"
        End Get
    End Property

    ''' <summary>
    ''' Column 0 toggles the tick, column 2 opens the destination drop-down over the cell, and
    ''' column 3 opens the column-mapping dialog; header clicks (row index -1) are ignored.
    ''' </summary>
    Private Sub TableMappingsView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TableMappingsView.CellClick
        If e.RowIndex > -1 Then
            Select Case e.ColumnIndex
                Case 0
                    Me.TableMappingsView_UseTableMappingValue(e.RowIndex) = Not Me.TableMappingsView_UseTableMappingValue(e.RowIndex)
                Case 2
                    Me.DestinationTableNamesText = Me.TableMappingsView_DestinationTableValue(e.RowIndex)
                    Me.ShowDestinationTableNames(e.RowIndex, e.ColumnIndex)
                Case 3
                    Dim dlg As DataImportWizard_ColumnMappings

                    ' The column-mapping dialog needs a destination table, so a row without one
                    ' does nothing here.
                    If Not Me.TableMappingsView_DestinationTableValue(e.RowIndex) Is Nothing AndAlso Me.TableMappingsView_DestinationTableValue(e.RowIndex).Length > 0 Then
                        dlg = New DataImportWizard_ColumnMappings(Me.mWizardData.DataImport, Me.TableMappingsView_SourceTableValue(e.RowIndex), Me.TableMappingsView_DestinationTableValue(e.RowIndex))

                        If dlg.ShowDialog = DialogResult.OK Then
                            ' The row is ticked only if the dialog left mapped columns behind;
                            ' cancelling or mapping nothing leaves the tick as it was.
                            If Me.mWizardData.DataImport.GetColumnMappingsBySourceTableName(Me.TableMappingsView_SourceTableValue(e.RowIndex), True).Length > 0 Then
                                Me.TableMappingsView_UseTableMappingValue(e.RowIndex) = True
                            End If
                        End If
                    End If
            End Select

            RaiseEvent OnActivity(Me)
        End If
    End Sub

    Private Property TableMappingsView_UseTableMappingValue(ByVal rowIndex As Integer) As Boolean
        Get
            ' CBool reads an unset cell as False as well as reading a checked box.
            Return CBool(Me.TableMappingsView.Rows(rowIndex).Cells("TableMappingsView_UseTableMapping").Value)
        End Get
        Set(ByVal Value As Boolean)
            Me.TableMappingsView.Rows(rowIndex).Cells("TableMappingsView_UseTableMapping").Value = Value
        End Set
    End Property

    Private ReadOnly Property TableMappingsView_SourceTableValue(ByVal rowIndex As Integer) As String
        Get
            Dim o As Object = Me.TableMappingsView.Rows(rowIndex).Cells("TableMappingsView_SourceTable").Value

            ' A DBNull cell falls through and the getter returns Nothing, which callers test for
            ' before using Length.
            If o IsNot DBNull.Value Then
                Return CStr(o)
            End If
        End Get
    End Property

    Private Property TableMappingsView_DestinationTableValue(ByVal rowIndex As Integer) As String
        Get
            Dim o As Object = Me.TableMappingsView.Rows(rowIndex).Cells("TableMappingsView_DestinationTable").Value

            If o IsNot DBNull.Value Then
                Return CStr(o)
            End If
        End Get
        Set(ByVal Value As String)
            Me.TableMappingsView.Rows(rowIndex).Cells("TableMappingsView_DestinationTable").Value = Value
        End Set
    End Property

    Private Sub DataImportWizard_TableMappings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GridStyles.SetGridStyle(Me.TableMappingsView, False, False)
    End Sub

    ''' <summary>
    ''' Index 0 is always an empty entry, which DestinationTableNamesText maps to Nothing, so
    ''' picking it clears a row's destination.
    ''' </summary>
    Private Sub DataBindDestinationTableNames()
        Me.DestinationTableNames.BeginUpdate()
        Me.DestinationTableNames.Items.Clear()
        Me.DestinationTableNames.Items.Add(String.Empty)

        For Each row As crmDBA.DataImportDataSet.DestinationTablesRow In Me.mWizardData.DataImport.GetDestinationTables
            Me.DestinationTableNames.Items.Add(row.VirtualTableName)
        Next

        ' Users lacking Edit_Users, or limited to branch or own work, are not offered Users as a
        ' destination; the column-0 auto-pick skips it too, because it only picks names still in
        ' this list.
        If Not GlobalApp.CurrentUser.Edit_Users OrElse GlobalApp.CurrentUser.View_BranchWorkOnly OrElse GlobalApp.CurrentUser.View_OwnWorkOnly Then
            Me.DestinationTableNames.Items.Remove("Users")
        End If

        Me.DestinationTableNames.EndUpdate()
    End Sub

    Private Sub Preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preview.Click
        If Me.TableMappingsView.SelectedRows.Count > 0 Then
            ' Preview opens only when the row has mapped columns; otherwise the user is told to
            ' map some first.
            If Me.mWizardData.DataImport.GetColumnMappingsBySourceTableName(Me.TableMappingsView_SourceTableValue(Me.TableMappingsView.CurrentRow.Index), True).Length > 0 Then
                Dim dlg As New DataImportWizard_PreviewData(Me.mWizardData.DataImport, Me.TableMappingsView_SourceTableValue(Me.TableMappingsView.SelectedRows(0).Index))

                dlg.ShowDialog()
            Else
                GlobalFunctions.MsgBox("There are no columns mapped for the selected table, please click " & Environment.NewLine & "Edit and map some columns first.", MsgBoxStyle.Information, "The Key", False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the tick and destination cells consistent in both directions; header-row changes are
    ''' ignored.
    ''' </summary>
    Private Sub TableMappingsView_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TableMappingsView.CellValueChanged
        If e.RowIndex > -1 Then
            Select Case e.ColumnIndex
                Case 0
                    ' Ticking a row with no destination picks the destination named like the
                    ' source table, else the first destination table; only tables offered in
                    ' the destination list are picked.
                    If Me.TableMappingsView_UseTableMappingValue(e.RowIndex) Then
                        If Me.TableMappingsView_DestinationTableValue(e.RowIndex) Is Nothing OrElse Me.TableMappingsView_DestinationTableValue(e.RowIndex).Length = 0 Then
                            Dim table As crmDBA.DataImportDataSet.DestinationTablesRow = Me.mWizardData.DataImport.GetDestinationTableByVirtualTableName(Me.TableMappingsView_SourceTableValue(e.RowIndex))

                            If Not table Is Nothing AndAlso Not Me.DestinationTableNames.Items.Contains(table.VirtualTableName) Then
                                table = Nothing
                            End If

                            If table Is Nothing Then
                                Dim tables() As crmDBA.DataImportDataSet.DestinationTablesRow = Me.mWizardData.DataImport.GetDestinationTables()

                                For Each candidate As crmDBA.DataImportDataSet.DestinationTablesRow In tables
                                    If Me.DestinationTableNames.Items.Contains(candidate.VirtualTableName) Then
                                        table = candidate
                                        Exit For
                                    End If
                                Next
                            End If

                            If Not table Is Nothing Then
                                Me.TableMappingsView_DestinationTableValue(e.RowIndex) = table.VirtualTableName
                            End If
                        End If
                    Else
                        ' Unticking clears the destination, which raises CellValueChanged again
                        ' for the destination cell.
                        Me.TableMappingsView_DestinationTableValue(e.RowIndex) = Nothing
                    End If
                Case 2
                    ' A destination of Nothing unticks the row and any other value ticks it, so
                    ' choosing the blank drop-down entry unticks.
                    Me.TableMappingsView_UseTableMappingValue(e.RowIndex) = Not Me.TableMappingsView_DestinationTableValue(e.RowIndex) Is Nothing

                    If Not Me.TableMappingsView_DestinationTableValue(e.RowIndex) Is Nothing Then
                        Me.Cursor = Cursors.WaitCursor
                        ' Automatic mapping runs only while the source table has no mapped
                        ' columns, so picking another destination later does not overwrite
                        ' mappings the user made.
                        If Me.mWizardData.DataImport.GetColumnMappingsBySourceTableName(Me.TableMappingsView_SourceTableValue(e.RowIndex), True).Length = 0 Then
                            Dim columns() As crmDBA.DataImportDataSet.ColumnMappingsRow = {}

                            Try
                                columns = Me.mWizardData.DataImport.GetColumnMappingsBySourceTableName(Me.TableMappingsView_SourceTableValue(e.RowIndex))
                            Catch ex As Exception
                                GlobalFunctions.MsgBox(ex.Message, MsgBoxStyle.OkOnly, "The Key", False)
                            End Try

                            If columns.Length > 0 Then
                                For Each column As crmDBA.DataImportDataSet.ColumnMappingsRow In columns
                                    Dim destinationColumn As crmDBA.DataImportDataSet.DestinationColumnsRow

                                    ' Each source column is matched by name, first against
                                    ' destination virtual column names and then against physical
                                    ' names; e.g. a source column Email maps to a destination
                                    ' column whose virtual or physical name is Email, and
                                    ' unmatched columns are left unchanged.
                                    destinationColumn = Me.mWizardData.DataImport.GetDestinationColumnByVirtualTableNameVirtualColumnName(Me.TableMappingsView_DestinationTableValue(e.RowIndex), column.SourceColumnName)

                                    If destinationColumn Is Nothing Then
                                        destinationColumn = Me.mWizardData.DataImport.GetDestinationColumnByVirtualTableNamePhysicalColumnName(Me.TableMappingsView_DestinationTableValue(e.RowIndex), column.SourceColumnName)
                                    End If

                                    If Not destinationColumn Is Nothing Then
                                        column.DestinationVirtualColumnName = destinationColumn.VirtualColumnName
                                    End If
                                Next
                            End If

                            ' Accepts the edited rows so they no longer show as pending changes in
                            ' the ColumnMappings table.
                            Me.mWizardData.DataImport.DataImportDataSet.ColumnMappings.AcceptChanges()
                        End If
                        Me.Cursor = Cursors.Arrow
                    End If
            End Select

            RaiseEvent OnActivity(Me)
        End If
    End Sub

    ''' <summary>
    ''' Each tick raises CellValueChanged, so rows without a destination get one picked
    ''' automatically by the column-0 branch.
    ''' </summary>
    Private Sub SelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAll.Click
        For i As Integer = 0 To Me.TableMappingsView.Rows.Count - 1
            Me.TableMappingsView_UseTableMappingValue(i) = True
        Next

        RaiseEvent OnActivity(Me)
    End Sub

    ''' <summary>
    ''' Unticking raises CellValueChanged per row, which clears every destination.
    ''' </summary>
    Private Sub UnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnSelectAll.Click
        For i As Integer = 0 To Me.TableMappingsView.Rows.Count - 1
            Me.TableMappingsView_UseTableMappingValue(i) = False
        Next

        RaiseEvent OnActivity(Me)
    End Sub

    ''' <summary>
    ''' The getter returns Nothing for the blank first entry or for no selection; the setter selects
    ''' the blank entry for empty input and otherwise sets Text to the name.
    ''' </summary>
    Private Property DestinationTableNamesText() As String
        Get
            If Me.DestinationTableNames.SelectedIndex > 0 Then
                Return Me.DestinationTableNames.Text
            End If
        End Get
        Set(ByVal Value As String)
            If Not Value Is Nothing AndAlso Value.Length > 0 Then
                Me.DestinationTableNames.Text = Value
            Else
                Me.DestinationTableNames.SelectedIndex = 0
            End If
        End Set
    End Property

    Private Sub ShowDestinationTableNames(ByVal rowIndex As Integer, ByVal columnIndex As Integer)
        ' GetCellDisplayRectangle is relative to the grid, so the grid's Left and Top are added to
        ' place the combo over the cell in the grid's container coordinates.
        Me.DestinationTableNames.Left = Me.TableMappingsView.Left + Me.TableMappingsView.GetCellDisplayRectangle(columnIndex, rowIndex, True).X
        Me.DestinationTableNames.Top = Me.TableMappingsView.Top + Me.TableMappingsView.GetCellDisplayRectangle(columnIndex, rowIndex, True).Y
        Me.DestinationTableNames.Height = Me.TableMappingsView.GetCellDisplayRectangle(columnIndex, rowIndex, True).Height
        Me.DestinationTableNames.Width = Me.TableMappingsView.GetCellDisplayRectangle(columnIndex, rowIndex, True).Width
        Me.DestinationTableNames.Visible = True
    End Sub

    ''' <summary>
    ''' Hiding on resize, scroll, selection change and leave keeps the overlay from sitting over a
    ''' cell that has moved.
    ''' </summary>
    Private Sub HideDestinationTableNames()
        Me.DestinationTableNames.Visible = False
    End Sub

    Private Sub TableMappingsView_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles TableMappingsView.Resize
        Me.HideDestinationTableNames()
    End Sub

    Private Sub TableMappingsView_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles TableMappingsView.Scroll
        Me.HideDestinationTableNames()
    End Sub

    ''' <summary>
    ''' Set by a key press in the drop-down so the SelectedIndexChanged it causes does not commit
    ''' and close the overlay; reset after every selection change.
    ''' </summary>
    Private _keyPressedOnDestinationTableNames As Boolean

    Private Sub DestinationTableNames_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DestinationTableNames.SelectedIndexChanged
        If Me.DestinationTableNames.Visible AndAlso Not Me._keyPressedOnDestinationTableNames Then
            ' Writes to the grid's current row, the one whose destination cell was clicked, and
            ' that raises CellValueChanged for the destination column.
            Me.TableMappingsView_DestinationTableValue(Me.TableMappingsView.CurrentRow.Index) = Me.DestinationTableNamesText
            Me.HideDestinationTableNames()
        End If

        Me._keyPressedOnDestinationTableNames = False
    End Sub

    Private Sub TableMappingsView_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TableMappingsView.SelectionChanged
        Me.HideDestinationTableNames()
    End Sub

    Private Sub DestinationTableNames_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DestinationTableNames.KeyPress
        Me._keyPressedOnDestinationTableNames = True
    End Sub

    Private Sub DestinationTableNames_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DestinationTableNames.Leave
        Me.HideDestinationTableNames()
    End Sub

End Class
End Namespace
