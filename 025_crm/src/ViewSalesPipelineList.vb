' Shows sales pipeline rows in a customisable grid while keeping a binding source, bs, as the
' record of the current row. Assigning Data binds the table to bs and passes its DataSet to the
' grid, together with the current user's column configuration. Clicking a grid row moves bs to the
' matching UID, and the resulting CurrentChanged event raises OnRowSelected. Double-clicking
' raises OnOpen only when OpenEnabled is set. Column order, sort, width and whole-layout changes
' made in the grid are saved per result type and per current user through GridConfig.
Imports GalnoRix.TheKey.Client.UI.UserControls.CustomGrid
Imports System.ComponentModel
Imports System.Data

Public Class ViewSalesPipelineList
    Implements IViewList(Of DataTable, DataRow)

    Private m_tb As DataTable = Nothing

    Public Event OnRowSelected() Implements IViewList(Of DataTable, System.Data.DataRow).OnRowSelected
    Public Event OnOpen()

    Public Shadows Property Data() As DataTable Implements IViewList(Of DataTable, DataRow).Data
        Get
            Return m_tb
        End Get
        Set(ByVal value As DataTable)
            ' bs is pointed at ds before the design-time check, so at design time, or when value
            ' is Nothing, bs stays bound to ds rather than to a table.
            bs.DataSource = ds
            If Not LicenseManager.UsageMode = LicenseUsageMode.Designtime Then
                ' A Nothing table exits early and keeps the previous m_tb, although bs has already
                ' been moved to ds.
                If value Is Nothing Then Exit Property
                m_tb = value
                bs.DataSource = m_tb
                Dim GridResultType As CustomGridResultType = CustomGridResultType.PipelineSales
                Dim SearchLabelString As String = "Pipeline sales results."
                Dim CustomiseLabelString As String = "Click here to customise results."
                Dim DisplayedLabelString As String = "sale(s) displayed."

                Me.CustomAdminPipelineSalesGridView.SearchLabelText() = SearchLabelString
                Me.CustomAdminPipelineSalesGridView.CustomiseLabelText() = CustomiseLabelString
                Me.CustomAdminPipelineSalesGridView.ResultsLabelText = DisplayedLabelString
                ' Configuration is allowed only outside client mode and only when the database is
                ' not Access; the non-short-circuit And evaluates both checks.
                Me.CustomAdminPipelineSalesGridView.AllowConfig = Not GlobalApp.ClientData.ClientMode And Not GlobalApp.DBsettings.isAccessDb()

                ' Without a config file name the grid gets no results, but the styling below is
                ' still applied to whatever CustomisedDataView holds.
                If Not GlobalApp.GetCustomGridConfigFileName.Length = 0 Then
                    ' The whole DataSet containing the table is passed, along with the user's
                    ' saved XML for the PipelineSales result type.
                    Me.CustomAdminPipelineSalesGridView.ShowResults(Me.PipelineSalesResultsPanel, m_tb.DataSet, GridResultType, GlobalApp.CurrentUser.UserRef, GlobalApp.GridConfig.GetUserConfigXML(CInt(GridResultType), GlobalApp.CurrentUser.UserRef), GlobalApp.GetCustomGridConfigFileName, Nothing)
                End If

                Dim DataViewObject As Object = Me.CustomAdminPipelineSalesGridView.CustomisedDataView
                GridStyles.SetGridStyle(DataViewObject)

            End If
        End Set
    End Property

    Public Shadows Property SelectedRow() As DataRow Implements IViewList(Of DataTable, DataRow).SelectedRow
        Get
            ' If bs has no current item, or the item is not a DataRowView, the error is skipped
            ' and the getter returns Nothing.
            On Error Resume Next
            Return CType(bs.Current, DataRowView).Row
        End Get
        Set(ByVal value As DataRow)
            If Not value Is Nothing Then
                ' Rows are matched by their UID column, so a row without a UID value cannot be
                ' selected this way.
                bs.Position = bs.Find("UID", value("UID"))
            End If
        End Set
    End Property

    Private Sub bs_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bs.CurrentChanged
        ' Fires for every position change, including those made by the SelectedRow setter and by
        ' grid clicks.
        RaiseEvent OnRowSelected()
    End Sub

    Public ReadOnly Property SalesDisplayed As Integer
        Get
            ' Only an exact DataGridView type is counted; any other view, including a subclass,
            ' reports 0.
            If Me.CustomAdminPipelineSalesGridView.CustomisedDataView.GetType Is GetType(DataGridView) Then
                Return DirectCast(Me.CustomAdminPipelineSalesGridView.CustomisedDataView, DataGridView).RowCount
            End If
            Return 0
        End Get
    End Property


    Private Sub CustomAdminPipelineSalesGridView_CustomiseColumnsClicked(ByVal resultType As CustomGridResultType) Handles CustomAdminPipelineSalesGridView.CustomiseColumnsClicked
        If Not GlobalApp.GetCustomGridConfigFileName.Length = 0 Then
            ' The editor receives both the user's saved layout and the system default layout for
            ' the same result type.
            Me.CustomAdminPipelineSalesGridView.ShowConfig(resultType, GlobalApp.GridConfig.GetUserConfigXML(resultType, GlobalApp.CurrentUser.UserRef), GlobalApp.GridConfig.GetSystemConfigXML(resultType), GlobalApp.GetCustomGridConfigFileName, False)
        End If
    End Sub

    Private Sub CustomAdminPipelineSalesGridView_GridColumnDisplayOrderChanged(ByVal resultType As CustomGridResultType, ByVal ColumnName As String, ByVal NewDisplayOrder As Integer) Handles CustomAdminPipelineSalesGridView.GridColumnDisplayOrderChanged
        ' Grid changes are stored under the result type converted to an integer together with the
        ' current user's reference.
        GlobalApp.GridConfig.UpdateUserGridConfigDisplayOrder(Convert.ToInt32(resultType), GlobalApp.CurrentUser.UserRef, ColumnName, NewDisplayOrder)
    End Sub

    Private Sub CustomAdminPipelineSalesGridView_GridColumnSortingChanged(ByVal resultType As CustomGridResultType, ByVal ColumnName As String, ByVal NewSortType As String) Handles CustomAdminPipelineSalesGridView.GridColumnSortingChanged
        GlobalApp.GridConfig.UpdateUserGridConfigSort(Convert.ToInt32(resultType), GlobalApp.CurrentUser.UserRef, ColumnName, NewSortType)
    End Sub

    Private Sub CustomAdminPipelineSalesGridView_GridColumnWidthChanged(ByVal resultType As CustomGridResultType, ByVal ColumnName As String, ByVal NewWidth As Integer) Handles CustomAdminPipelineSalesGridView.GridColumnWidthChanged
        GlobalApp.GridConfig.UpdateUserGridConfigWidth(Convert.ToInt32(resultType), GlobalApp.CurrentUser.UserRef, ColumnName, NewWidth)
    End Sub

    Private Sub CustomAdminPipelineSalesGridView_GridConfigUpdated(ByVal resultType As CustomGridResultType, ByVal UpdatedConfigXML As String) Handles CustomAdminPipelineSalesGridView.GridConfigUpdated
        GlobalApp.GridConfig.UpdateUserGridConfig(Convert.ToInt32(resultType), GlobalApp.CurrentUser.UserRef, UpdatedConfigXML)
    End Sub

    Private Sub CustomAdminPipelineSalesGridView_GridRowClicked(ByVal selectedRowIndex As Integer, ByVal selectedDataRow As System.Data.DataRow) Handles CustomAdminPipelineSalesGridView.GridRowClicked
        ' The UID is read from the grid's current row as a string and used to move bs, which in
        ' turn raises OnRowSelected.
        bs.Position = bs.Find("UID", CustomAdminPipelineSalesGridView.GetValueFromGrid(Of String)("UID"))
    End Sub
    Private Sub CustomAdminPipelineSalesGridView_GridRowDoubleClicked(ByVal selectedRowIndex As Integer, ByVal selectedDataRow As System.Data.DataRow) Handles CustomAdminPipelineSalesGridView.GridRowDoubleClicked
        If OpenEnabled = True Then RaiseEvent OnOpen()
    End Sub

    ''' <summary>
    ''' Off by default, so double-clicks are ignored until a host enables opening.
    ''' </summary>
    <DefaultValue(False)> Public Property OpenEnabled As Boolean = False

End Class
