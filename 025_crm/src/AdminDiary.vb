' Shows a filterable list of diary tasks (by assignee, date range and branch) in a customisable
' grid, and lets the user open, delete or follow a task to its product or client. The Load handler
' fills the filter combos, reads the priority colours, sets m_LoadComplete and starts DiaryTimer,
' whose ticks do the first grid fill. Every later fill goes through refreshGrid, which queries
' TasksList and hands the result to the custom grid. Row actions first call LoadSelectedClient to
' make the row's client current in GlobalApp, then save that client and refresh the grid. Column
' layout changes are stored per user through GlobalApp.GridConfig.
Imports GalnoRix.TheKey.Client.UI.UserControls
Imports GalnoRix.TheKey.Client.UI.UserControls.CustomGrid

Public Class AdminDiary

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Saving this screen saves the contents of the embedded diary scheduler.
    ''' </summary>
    Public Overrides Function SaveScreen() As Boolean
        DiaryScheduler1.SaveDiary()
    End Function

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses further down bind to the grid's events; most code
    ''' casts its CustomisedDataView to a DataGridView to reach rows and cells.
    ''' </summary>
    Private WithEvents CustomAdminDiaryTasksGridView As ICustomisableGrid = New CustomisableDataGridView

    ''' <summary>
    ''' Holds the three priority colours from the user's settings in shared fields. Load must run
    ''' before GridCellFormatting reads them. The Load handler calls it before setting
    ''' m_LoadComplete, and refreshGrid does nothing until that flag is set, so the colours are
    ''' ready before any row is formatted.
    ''' </summary>
    Private Structure PriorityColors
        Private x As Integer
#Region "Member Variables"
        Shared Normal As System.Drawing.Color
        Shared High As System.Drawing.Color
        Shared Low As System.Drawing.Color
#End Region
        Shared Sub Load()
            Normal = GlobalApp.User.GetColor("TaskPriorityColorNormal")
            High = GlobalApp.User.GetColor("TaskPriorityColorHigh")
            Low = GlobalApp.User.GetColor("TaskPriorityColorLow")
        End Sub
    End Structure

    ''' <summary>
    ''' Gates refreshGrid. The Load handler sets SelectedIndex on the combos, which raises their
    ''' SelectedIndexChanged handlers; without this flag each of those would query the database
    ''' before the other filters hold values.
    ''' </summary>
    Private m_LoadComplete As Boolean
    Private mReadOnly As Boolean = False
    ''' <summary>
    ''' Set while the diary tab is showing, so that leaving it triggers a save and a grid refresh
    ''' that picks up tasks changed in the diary.
    ''' </summary>
    Private _refreshTasks As Boolean

    ''' <summary>
    ''' The setter only enables or disables DelTask; whether the button is visible at all is decided
    ''' separately in the Load handler.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            DelTask.Enabled = Not mReadOnly
        End Set
    End Property

    ''' <summary>
    ''' The order matters: the current client is saved before the screen takes over, the filters are
    ''' filled while refreshGrid is still gated, and m_LoadComplete is set only after the colours
    ''' are loaded.
    ''' </summary>
    Private Sub AdminNewBusiness_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        GlobalApp.SaveClient(False)

        GlobalApp.User.FillCombo(AssignedTo, False, GlobalApp.CurrentUser.UserRef, False, False, False, False, False)
        ' Users limited to their own work cannot choose "All", so the assignee filter stays on
        ' their own reference.
        If GlobalApp.CurrentUser.View_OwnWorkOnly Then AssignedTo.Items.Remove("All")
        DateSelect.SelectedIndex = 0

        GlobalApp.User.FillBranchCombo(Branch)
        ' Branch-restricted users get their own branch fixed and the combo disabled; everyone else
        ' starts on the first entry.
        If GlobalApp.CurrentUser.View_BranchWorkOnly Then
            Branch.Text = GlobalApp.CurrentUser.Branch
            Branch.Enabled = False
        Else
            Branch.SelectedIndex = 0
        End If

        ' Deleting needs both the Delete_Data right and a connection; offline, the diary tab is
        ' removed as well.
        If GlobalApp.CurrentUser.Delete_Data And (Not GlobalApp.WorkingOffline) Then DelTask.Visible = True

        If GlobalApp.WorkingOffline Then TabControl1.TabPages.Remove(TabPageDiary)

        PriorityColors.Load()

        m_LoadComplete = True

        lblBranchTeam.Text = GlobalApp.User.GetValue("UserGroupingLabel", "Branch/Team")

        ' The first fill happens on the timer's tick rather than here.
        DiaryTimer.Enabled = True

    End Sub

    ''' <summary>
    ''' Back colour is set per cell, so the loop paints every column of the row; with 5 columns,
    ''' cells 0 to 4 of Rowindex take the colour.
    ''' </summary>
    Private Sub SelectRow(ByVal Rowindex As Integer, ByVal color As System.Drawing.Color)
        Dim x As Integer
        For x = 0 To CType(CustomAdminDiaryTasksGridView.CustomisedDataView, DataGridView).ColumnCount - 1
            CType(CustomAdminDiaryTasksGridView.CustomisedDataView, DataGridView)(x, Rowindex).Style.BackColor = color
        Next
    End Sub

    ''' <summary>
    ''' Queries tasks using the current text of the three filter combos. If Data is Nothing, a
    ''' message is shown and the grid keeps its previous contents. Results are only shown when a
    ''' grid config file name is set; otherwise the grid is left as it was.
    ''' </summary>
    Private Sub refreshGrid()
        If Not m_LoadComplete Then Exit Sub

        Dim resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType

        With New crmDBA.TasksList(GlobalApp.DBsettings, AssignedTo.Text, DateSelect.Text, Branch.Text)

            If .Data Is Nothing Then
                GlobalFunctions.MsgBox("Error Reading database", MsgBoxStyle.Information, "The Key", False)
                Exit Sub
            End If

            resultType = CustomGrid.CustomGridResultType.DiaryTasks

            CustomAdminDiaryTasksGridView.SearchLabelText = "Diary tasks search results :"
            CustomAdminDiaryTasksGridView.ResultsLabelText = "task(s) found."
            CustomAdminDiaryTasksGridView.CustomiseLabelText = "Click here to customise results."

            ' do not allow for editing if you are in client or access mode
            CustomAdminDiaryTasksGridView.AllowConfig = Not GlobalApp.ClientData.ClientMode And Not GlobalApp.DBsettings.isAccessDb

            If GlobalApp.GetCustomGridConfigFileName.Length > 0 Then
                CustomAdminDiaryTasksGridView.ShowResults( _
                    DiaryTasksPanel, _
                    .Data, _
                    resultType, _
                    GlobalApp.CurrentUser.UserRef, _
                    GlobalApp.GridConfig.GetUserConfigXML(resultType, GlobalApp.CurrentUser.UserRef), _
                    GlobalApp.GetCustomGridConfigFileName(), _
                    Nothing)
            End If

        End With

    End Sub

    Private Sub Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Open.Click
        OpenItem()
    End Sub

    ''' <summary>
    ''' Works on the first selected row only. A DBNull ProductID becomes an empty string, so a task
    ''' with no product can still open. The detail dialog opens only after the row's client loads;
    ''' once it closes, the client is saved and the grid refreshed. Finally disposes the dialog even
    ''' if the save or the refresh throws.
    ''' </summary>
    Private Sub OpenItem()
        Dim dataView As DataGridView = CustomAdminDiaryTasksGridView.CustomisedDataView

        If dataView.SelectedRows.Count.Equals(0) Then Exit Sub

        Dim cellTaskID As DataGridViewTextBoxCell
        Dim cellProductID As DataGridViewTextBoxCell

        cellTaskID = dataView.Item("TaskID", dataView.SelectedRows(0).Index)

        If Not IsDBNull(cellTaskID.Value) Then

            Dim taskID As String = CType(cellTaskID.Value, String)
            Dim prodID As String

            cellProductID = dataView.Item("ProductID", dataView.SelectedRows(0).Index)

            prodID = System.String.Empty

            If Not IsDBNull(cellProductID.Value) Then
                prodID = CType(cellProductID.Value, String)

            End If

            If LoadSelectedClient() Then

                Dim detailForm As TaskDetail

                detailForm = New TaskDetail(prodID, taskID)

                Try
                    detailForm.ShowDialog()
                    GlobalApp.ClientData.Save(False, "", True)
                    refreshGrid()
                Finally
                    detailForm.Dispose()
                End Try

            End If

        End If

    End Sub

    ''' <summary>
    ''' Any change to a filter re-runs the query. The three handlers are gated by m_LoadComplete
    ''' during form load.
    ''' </summary>
    Private Sub AssignedTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignedTo.SelectedIndexChanged
        refreshGrid()
    End Sub

    Private Sub Branch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Branch.SelectedIndexChanged
        refreshGrid()
    End Sub

    Private Sub DateSelect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateSelect.SelectedIndexChanged
        refreshGrid()
    End Sub

    ''' <summary>
    ''' Needs a non-null ProductID; otherwise a warning is shown and no client is loaded. After the
    ''' product window call returns, the client is saved, and a failure of that save is reported
    ''' before the grid is refreshed.
    ''' </summary>
    Private Sub OpenProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenProduct.Click
        Dim dataView As DataGridView = CustomAdminDiaryTasksGridView.CustomisedDataView

        If dataView.SelectedRows.Count.Equals(0) Then Exit Sub

        Dim cell As DataGridViewTextBoxCell

        cell = dataView.Item("ProductID", dataView.SelectedRows(0).Index)

        If Not IsDBNull(cell.Value) Then

            If LoadSelectedClient() Then
                GlobalFunctions.OpenProductWindow(CType(cell.Value, String))

                If GlobalApp.ClientData.Save(False, "", True) = False Then
                    GlobalFunctions.MsgBox("Error saving client, please check error log for details", MsgBoxStyle.Information, "The Key", False)
                End If

                GlobalApp.ClientData.Save(False, "", True)
                refreshGrid()
            End If
        Else
            MessageBox.Show("There is no product associated with the selected task", "Open Product", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' Makes the selected row's client current, then switches the main window to the ClientContact
    ''' screen.
    ''' </summary>
    Private Sub OpenClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenClient.Click

        If LoadSelectedClient() Then
            Main.MoveToScreen("ClientContact", "")
        End If

    End Sub

    ''' <summary>
    ''' Finds the task in the loaded client's own ClientTasks table rather than in the grid data,
    ''' marks it deleted after confirmation, then saves the client and refreshes the grid.
    ''' </summary>
    Private Sub DelTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelTask.Click
        Dim dataView As DataGridView = CustomAdminDiaryTasksGridView.CustomisedDataView

        If dataView.SelectedRows.Count.Equals(0) Then Exit Sub

        Dim cellTaskID As DataGridViewTextBoxCell
        Dim cellProductID As DataGridViewTextBoxCell

        cellTaskID = dataView.Item("TaskID", dataView.SelectedRows(0).Index)

        If Not IsDBNull(cellTaskID.Value) Then

            Dim taskID As String = CType(cellTaskID.Value, String)
            Dim prodID As String

            cellProductID = dataView.Item("ProductID", dataView.SelectedRows(0).Index)

            prodID = System.String.Empty

            If Not IsDBNull(cellProductID.Value) Then
                prodID = CType(cellProductID.Value, String)
            End If

            If LoadSelectedClient() Then

                Dim row As crmDBA.ClientDataSet.ClientTasksRow

                ' The key is the loaded client's ref plus the row's product and task IDs, with an
                ' empty product ID when the row has none. If the grid row has no match in the
                ' client's data, an error is shown instead.
                row = GlobalApp.ClientData.DB.ClientTasks.FindByClientRefProductIDTaskID(GlobalApp.ClientData.ClientRef, prodID, taskID)

                If row Is Nothing Then
                    GlobalFunctions.MsgBox("Error opening taskID " & taskID, MsgBoxStyle.Information, "The Key", False)
                Else
                    If GlobalFunctions.MsgBox("Are you sure you want to delete this task?", MsgBoxStyle.OkCancel, "The Key", False) = MsgBoxResult.Ok Then
                        row.Delete()
                        GlobalApp.SaveClient(False)
                        refreshGrid()
                    End If
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns False when nothing is selected or the client fails to load; in the second case
    ''' GlobalApp.LastError is shown. Any exception while reading the ClientRef cell or loading is
    ''' caught and reported as "Please select a task".
    ''' </summary>
    Private Function LoadSelectedClient() As Boolean

        Dim ref As String
        Dim dataView As DataGridView
        Dim ex As Exception

        Try
            dataView = CustomAdminDiaryTasksGridView.CustomisedDataView

            If dataView.SelectedRows.Count.Equals(0) Then Return False

            ref = CType(dataView.Item("ClientRef", dataView.SelectedRows(0).Index).Value, String)

            If GlobalApp.LoadClient(ref) = False Then
                GlobalFunctions.MsgBox(GlobalApp.LastError, MsgBoxStyle.Information, "The Key", False)
                Return False
            End If

            Return True

        Catch ex

            GlobalFunctions.MsgBox("Please select a task", MsgBoxStyle.Information, "The Key", False)
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Sends the grid's bound data to Excel under the name "Tasks"; the cast requires the grid's
    ''' DataSource to be a DataSet.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        GlobalFunctions.OpenExcel(CType(CType(CustomAdminDiaryTasksGridView.CustomisedDataView, System.Windows.Forms.DataGridView).DataSource, DataSet), "Tasks")
    End Sub

    ''' <summary>
    ''' Entering the diary tab only sets the flag. On the first switch away after that, the client
    ''' is saved and the grid refreshed, and the flag is cleared so later tab changes do not refresh
    ''' again.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles TabControl1.SelectedIndexChanged

        If TabControl1.SelectedTab Is TabPageDiary Then
            _refreshTasks = True
        ElseIf _refreshTasks Then
            GlobalApp.ClientData.Save(False, "", True)
            refreshGrid()
            _refreshTasks = False
        End If

    End Sub
    ''' <summary>
    ''' Opens the column editor with both the user's and the system's config for this result type,
    ''' and only when a config file name is set.
    ''' </summary>
    Private Sub CustomAdminDiaryTasksGridView_CustomiseColumnsClicked(ByVal resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType) Handles CustomAdminDiaryTasksGridView.CustomiseColumnsClicked
        If GlobalApp.GetCustomGridConfigFileName.Length > 0 Then
            CustomAdminDiaryTasksGridView.ShowConfig( _
                resultType, _
                GlobalApp.GridConfig.GetUserConfigXML(resultType, GlobalApp.CurrentUser.UserRef), _
                GlobalApp.GridConfig.GetSystemConfigXML(resultType), _
                GlobalApp.GetCustomGridConfigFileName, False)
        End If
    End Sub

    ''' <summary>
    ''' Colours the whole row from its Priority cell. The type check matches a plain DataGridView
    ''' exactly, not a subclass. DBNull or any value other than the three names leaves the row's
    ''' colours unchanged; for example, a row whose Priority reads "High" has every cell set to
    ''' PriorityColors.High.
    ''' </summary>
    Private Sub CustomAdminDiaryTasksGridView_GridCellFormatting(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer, ByVal CellValue As Object) Handles CustomAdminDiaryTasksGridView.GridCellFormatting

        If CustomAdminDiaryTasksGridView.CustomisedDataView.GetType Is GetType(System.Windows.Forms.DataGridView) Then

            If CType(CustomAdminDiaryTasksGridView.CustomisedDataView, System.Windows.Forms.DataGridView).Columns(ColumnIndex).Name = "Priority" Then

                If IsDBNull(CellValue) Then
                    Exit Sub
                End If

                Select Case CellValue
                    Case "Normal" : SelectRow(RowIndex, PriorityColors.Normal)
                    Case "High" : SelectRow(RowIndex, PriorityColors.High)
                    Case "Low" : SelectRow(RowIndex, PriorityColors.Low)
                End Select

            End If

        End If
    End Sub


    ''' <summary>
    ''' This handler and the three below store each layout change in the current user's grid config
    ''' for the same result type, so the layout survives the next ShowResults call.
    ''' </summary>
    Private Sub CustomAdminDiaryTasksGridView_GridColumnDisplayOrderChanged(ByVal resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType, ByVal ColumnName As String, ByVal NewDisplayOrder As Integer) Handles CustomAdminDiaryTasksGridView.GridColumnDisplayOrderChanged

        GlobalApp.GridConfig.UpdateUserGridConfigDisplayOrder(resultType, GlobalApp.CurrentUser.UserRef, ColumnName, NewDisplayOrder)

    End Sub

    Private Sub CustomAdminDiaryTasksGridView_GridColumnSortingChanged(ByVal resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType, ByVal ColumnName As String, ByVal NewSortType As String) Handles CustomAdminDiaryTasksGridView.GridColumnSortingChanged

        GlobalApp.GridConfig.UpdateUserGridConfigSort(resultType, GlobalApp.CurrentUser.UserRef, ColumnName, NewSortType)

    End Sub
    Private Sub CustomAdminDiaryTasksGridView_GridColumnWidthChanged(ByVal resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType, ByVal ColumnName As String, ByVal NewWidth As Integer) Handles CustomAdminDiaryTasksGridView.GridColumnWidthChanged
        GlobalApp.GridConfig.UpdateUserGridConfigWidth(resultType, GlobalApp.CurrentUser.UserRef, ColumnName, NewWidth)
    End Sub
    Private Sub CustomAdminDiaryTasksGridView_GridConfigUpdated(ByVal resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType, ByVal UpdatedConfigXML As String) Handles CustomAdminDiaryTasksGridView.GridConfigUpdated
        GlobalApp.GridConfig.UpdateUserGridConfig(resultType, GlobalApp.CurrentUser.UserRef, UpdatedConfigXML)
    End Sub
    ''' <summary>
    ''' Double-clicking a row does the same as the Open button.
    ''' </summary>
    Private Sub CustomAdminDiaryTasksGridView_GridRowDoubleClicked(ByVal SelectedRowIndex As Integer, ByVal SelectedDataRow As System.Data.DataRow) Handles CustomAdminDiaryTasksGridView.GridRowDoubleClicked
        OpenItem()
    End Sub
    ''' <summary>
    ''' The first tick comes after the designer's interval; after that, ticks come every 10000 ms
    ''' (10 seconds). While the grid still has no data source, for example because the query failed
    ''' or no config file name is set, the timer keeps running and retries. Once data is bound, the
    ''' grid style is applied and the timer stops.
    ''' </summary>
    Private Sub DiaryTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiaryTimer.Tick
        DiaryTimer.Interval = 10000
        refreshGrid()
        If IsNothing(CType(CustomAdminDiaryTasksGridView.CustomisedDataView, DataGridView).DataSource) Then
            Exit Sub
        End If
        GridStyles.SetGridStyle(CustomAdminDiaryTasksGridView.CustomisedDataView)
        DiaryTimer.Enabled = False
    End Sub
End Class
