''' <summary>
''' Declares the contract for a results grid that lays out a DataSet inside a caller's panel, shaped
''' by XML layout settings tied to a CustomGridResultType. Callers can read typed values back from
''' the grid. Layout edits are raised as events that carry the result type, so a listener can store
''' each change against that type.
''' </summary>
<CLSCompliant(True)> _
Public Interface ICustomisableGrid


#Region " Public Methods "

    ReadOnly Property CustomisedDataView() As Object

    ''' <summary>
    ''' The panel, DataSet and context menu are passed ByRef, so an implementation may replace the
    ''' caller's references. The context menu can be left out and then defaults to Nothing.
    ''' </summary>
    Sub ShowResults(ByRef resultContainer As Windows.Forms.Panel, _
                           ByRef resultDataSet As Data.DataSet, _
                           ByVal resultType As CustomGridResultType, _
                           ByVal userRef As String, _
                           ByVal resultConfigXml As String, _
                           ByVal customGridConfigXmlFileName As String, _
                           Optional ByRef gridContextMenu As Windows.Forms.ContextMenu = Nothing)

    ''' <summary>
    ''' Takes the current layout XML and a default layout XML side by side, plus an admin flag.
    ''' </summary>
    Sub ShowConfig(ByVal resultType As CustomGridResultType, _
                   ByVal resultConfigXml As String, _
                   ByVal defaultConfigXml As String, _
                   ByVal customGridConfigXmlFileName As String, _
                   ByVal isAdminMode As Boolean)

    ''' <summary>
    ''' T must implement IConvertible, so the value comes back as a type such as Integer or String.
    ''' This overload finds the field by name.
    ''' </summary>
    Function GetValueFromGrid(Of T As IConvertible)(ByVal fieldName As String) As T

    Function GetValueFromGrid(Of T As IConvertible)(ByVal fieldIndex As Integer) As T

    Property SearchLabelText() As String
    Property CustomiseLabelText() As String
    Property ResultsLabelText() As String
    Property AllowConfig() As Boolean

#End Region

#Region " Public Events "

    ''' <summary>
    ''' Carries the whole updated layout XML, while the column events below each report one column's
    ''' single change.
    ''' </summary>
    Event GridConfigUpdated(ByVal resultType As CustomGridResultType, ByVal updatedConfigXml As String)

    Event GridRowClicked(ByVal selectedRowIndex As Integer, ByVal selectedDataRow As DataRow)
    Event GridRowDoubleClicked(ByVal selectedRowIndex As Integer, ByVal selectedDataRow As DataRow)

    Event GridColumnDisplayOrderChanged(ByVal resultType As CustomGridResultType, ByVal columnName As String, ByVal newDisplayOrder As Integer)
    Event GridColumnWidthChanged(ByVal resultType As CustomGridResultType, ByVal columnName As String, ByVal newWidth As Integer)
    Event GridColumnSortingChanged(ByVal resultType As CustomGridResultType, ByVal columnName As String, ByVal newSortType As String)

    Event GridCellFormatting(ByVal rowIndex As Integer, ByVal columnIndex As Integer, ByVal cellValue As Object)

    Event CustomiseColumnsClicked(ByVal resultType As CustomGridResultType)

#End Region

End Interface
