' Keeps each column mapping's destination details in step with the destination metadata tables in
' the same dataset. When a column mapping row changes, its virtual column name is resolved through
' its parent table mapping's virtual table, then through DestinationColumns. The matched column's
' data type, nullability, maximum length and physical column and table names are copied onto the
' mapping, or all five are cleared when no virtual column is chosen. When a table mapping row
' changes, the destination fields of its child column mappings are wiped. Both handlers only take
' effect after Initialized has bound the two WithEvents fields below.
Option Strict On
Option Explicit On 

Partial Class DataImportDataSet
    Partial Class ColumnMappingsDataTable

    End Class

    Partial Class TableMappingsDataTable

    End Class

    ''' <summary>
    ''' Assigning the WithEvents fields is what attaches the Handles handlers below, so no row
    ''' change is handled before the dataset raises Initialized.
    ''' </summary>
    Private Sub DataImportDataSet_Initialized(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Initialized
        _columnMappings = Me.ColumnMappings
        _tableMappings = Me.TableMappings
    End Sub

    Private WithEvents _columnMappings As ColumnMappingsDataTable
    ''' <summary>
    ''' Guard against re-entry, since the handler writes to e.Row and EndEdit raises another Change
    ''' event on the same table.
    ''' </summary>
    Private _columnMappingsRowChangedEventHandled As Boolean
    Private Sub _columnMappings_ColumnMappingsRowChanged(ByVal sender As Object, ByVal e As ColumnMappingsRowChangeEvent) Handles _columnMappings.ColumnMappingsRowChanged

        'we only want to handle these events if they are
        'changed events, and we only want to handle them once
        If e.Action <> DataRowAction.Change Then Return
        ' A nested event raised by this handler's own writes returns here, so the copy runs once
        ' per outside change.
        If _columnMappingsRowChangedEventHandled = True Then Return

        _columnMappingsRowChangedEventHandled = True
        With e.Row
            .BeginEdit()

            'determine if the virtual column name is null
            If Not e.Row.IsDestinationVirtualColumnNameNull Then

                'get column mapping's virtual table
                Dim parentTableMapping As TableMappingsRow = CType(e.Row.GetParentRow("TableMappings_ColumnMappings"), TableMappingsRow)

                'make sure we have a parent table mapping (should always)
                If Not parentTableMapping Is Nothing Then

                    'pull the table from the destination tables
                    Dim destinationTableRows() As DestinationTablesRow
                    ' Single quotes are doubled to keep the filter expression valid, so a name
                    ' like O'Neil becomes 'O''Neil'. Only the first matching table is used.
                    destinationTableRows = _
                    CType( _
                    Me.DestinationTables.Select( _
                    "VirtualTableName = '" & Replace(parentTableMapping.DestinationVirtualTableName, "'", "''") & "'"), _
                    DestinationTablesRow())

                    If destinationTableRows.Length > 0 Then

                        Dim destinationTableRow As DestinationTablesRow
                        destinationTableRow = destinationTableRows(0)

                        'pull the valid column from the destination columns
                        Dim destinationColumn() As DestinationColumnsRow
                        ' The column must match both by virtual name and by the Id of the table
                        ' found above. When either lookup finds nothing, the row's destination
                        ' fields are left as they were.
                        destinationColumn = _
                        CType( _
                        Me.DestinationColumns.Select( _
                            "VirtualColumnName = '" & Replace(e.Row.DestinationVirtualColumnName, "'", "''") & _
                            "' AND DestinationTablesId = " & destinationTableRow.Id.ToString), _
                        DestinationColumnsRow())

                        If destinationColumn.Length > 0 Then

                            Dim destinationColumnRow As DestinationColumnsRow
                            destinationColumnRow = destinationColumn(0)

                            'set the DestinationDataType
                            If Not destinationColumnRow.IsDataTypeNull Then
                                ' Each of the five fields copies the value when the source has one
                                ' and is set to null otherwise, so stale values from an earlier
                                ' choice never remain.
                                e.Row.DestinationDataType = destinationColumnRow.DataType
                            Else
                                e.Row.SetDestinationDataTypeNull()
                            End If

                            'set the DestinationNullable
                            If Not destinationColumnRow.IsNullableNull Then
                                e.Row.DestinationNullable = destinationColumnRow.Nullable
                            Else
                                e.Row.SetDestinationNullableNull()
                            End If

                            'set the DestinationMaxLength
                            If Not destinationColumnRow.IsMaxLengthNull Then
                                e.Row.DestinationMaxLength = destinationColumnRow.MaxLength
                            Else
                                e.Row.SetDestinationMaxLengthNull()
                            End If

                            'set the DestinationPhysicalColumnName
                            If Not destinationColumnRow.IsPhysicalColumnNameNull Then
                                e.Row.DestinationPhysicalColumnName = destinationColumnRow.PhysicalColumnName
                            Else
                                e.Row.SetDestinationPhysicalColumnNameNull()
                            End If

                            'set the DestinationPhysicalTableName
                            If Not destinationColumnRow.IsPhysicalTableNameNull Then
                                e.Row.DestinationPhysicalTableName = destinationColumnRow.PhysicalTableName
                            Else
                                e.Row.SetDestinationPhysicalTableNameNull()
                            End If

                        End If

                    End If

                End If

            Else
                ' With no virtual column chosen, all derived destination fields are cleared.
                e.Row.SetDestinationDataTypeNull()
                e.Row.SetDestinationNullableNull()
                e.Row.SetDestinationMaxLengthNull()
                e.Row.SetDestinationPhysicalColumnNameNull()
                e.Row.SetDestinationPhysicalTableNameNull()

            End If


            .EndEdit()
        End With
        ' Reset so the next outside change is handled again.
        _columnMappingsRowChangedEventHandled = False


    End Sub

    Private WithEvents _tableMappings As TableMappingsDataTable
    ''' <summary>
    ''' A changed table mapping may now point at another virtual table, so the column choices of its
    ''' child mappings can no longer be trusted.
    ''' </summary>
    Private Sub _tableMappings_TableMappingsRowChanged(ByVal sender As Object, ByVal e As TableMappingsRowChangeEvent) Handles _tableMappings.TableMappingsRowChanged
        If e.Action = DataRowAction.Change Then
            For Each columnMapping As ColumnMappingsRow In e.Row.GetColumnMappingsRows
                ' Clearing the virtual column name together with its five derived fields leaves
                ' every child mapping blank, ready for a new column choice.
                columnMapping.SetDestinationVirtualColumnNameNull()
                columnMapping.SetDestinationDataTypeNull()
                columnMapping.SetDestinationNullableNull()
                columnMapping.SetDestinationMaxLengthNull()
                columnMapping.SetDestinationPhysicalColumnNameNull()
                columnMapping.SetDestinationPhysicalTableNameNull()
            Next
            ' Accepts pending changes on the whole ColumnMappings table, not just these children,
            ' so none of its rows stay marked as modified.
            Me.ColumnMappings.AcceptChanges()

        End If

    End Sub

End Class
