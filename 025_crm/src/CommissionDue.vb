' Lists the commissions due, filtered by provider, branch, an optional date range and, for users
' limited to their own work, the current user, and shows them in a customisable grid with a total.
' Load fills the filter combos, sets default dates and starts a timer whose first tick runs the
' first fetch. Later fetches come from combo changes and the refresh button, all through
' RefreshGrid, which does nothing until Load sets m_Loaded. Opening a row loads its client and
' shows the product detail dialog, and column layout changes made in the grid are saved to the
' current user's grid configuration.
Imports GalnoRix.TheKey.Client.UI.UserControls

Public Class CommissionDue
    Inherits crm.BaseScreen

    ''' <summary>
    ''' Stops RefreshGrid from fetching while Load is still filling and selecting the combos, whose
    ''' change events would otherwise query with incomplete filters.
    ''' </summary>
    Private m_Loaded As Boolean = False
    ''' <summary>
    ''' WithEvents lets the handlers in the custom grid region receive this grid's events.
    ''' </summary>
    Private WithEvents CustomCommissionsGrid As CustomGrid.ICustomisableGrid = New CustomGrid.CustomisableDataGridView()

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub


#Region "Properties"

    ''' <summary>
    ''' Always reads False and ignores assignments, so this screen cannot be made read-only through
    ''' the property.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

#End Region

    Private Sub CommissionDue_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GlobalApp.SaveClient(False)

        cboProvider.Items.Clear()
        ' "All" goes in first so that selecting index 0 near the end of Load makes it the default
        ' provider.
        cboProvider.Items.Add("All")
        GlobalApp.Commission.FillProviderCombo(cboProvider, "")

        ' setup the Branch combobox
        GlobalApp.User.FillBranchCombo(Branch)
        ' Users restricted to their own branch get that branch preselected and cannot change it;
        ' everyone else starts on the first branch entry.
        If GlobalApp.CurrentUser.View_BranchWorkOnly Then
            Branch.Text = GlobalApp.CurrentUser.Branch

            ' and disable
            Branch.Enabled = False
        Else
            Branch.SelectedIndex = 0
        End If

        ' This raises the provider change events, but m_Loaded is still False here, so no fetch
        ' happens until the timer ticks.
        cboProvider.SelectedIndex = 0
        m_Loaded = True

        EndDate.Value = Now.Date
        ' The default window runs back one month, e.g. opened on 15 March it starts on 15
        ' February; the end date is taken without the time of day.
        StartDate.Value = DateAdd(DateInterval.Month, -1, Now)
        lblBranchTeam.Text = GlobalApp.User.GetValue("UserGroupingLabel", "Branch/Team")

        CommissionsTimer.Enabled = True

    End Sub

    Private Sub OpenItem()
        ' Does nothing without a selected row; if the client cannot be loaded the last error is
        ' shown and the product dialog is not opened.
        If CustomCommissionsGrid.CustomisedDataView.SelectedRows.Count > 0 Then
            If Not GlobalApp.LoadClient(CustomCommissionsGrid.GetValueFromGrid(Of String)("ClientRef")) Then
                GlobalFunctions.MsgBox(GlobalApp.LastError, MsgBoxStyle.Information, "The Key", False)
            Else
                Dim l_ProductDetail As ProductDetail = New ProductDetail(CustomCommissionsGrid.GetValueFromGrid(Of String)("ProductID"))
                l_ProductDetail.ShowDialog()
                GlobalApp.SaveClient(False)
            End If

        End If
    End Sub

    Private Sub OpenReceipt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenReceipt.Click

        OpenItem()

    End Sub

    Private Sub RefreshGrid()
        If m_Loaded = False Then Exit Sub

        Dim UserNo_Selected As String

        ' Users limited to their own work send their UserRef as the user filter; everyone else
        ' sends an empty string.
        If Not GlobalApp.CurrentUser.View_OwnWorkOnly Then
            UserNo_Selected = ""
        Else
            UserNo_Selected = GlobalApp.CurrentUser.UserRef
        End If


        Dim ds As DataSet
        ' Date bounds are sent as the pickers' text only while chkDate is ticked, otherwise as
        ' empty strings.
        If chkDate.Checked Then
            ds = GlobalApp.Commission.GetCommisionDue(cboProvider.Text, Branch.Text, StartDate.Text, EndDate.Text, UserNo_Selected)
        Else
            ds = GlobalApp.Commission.GetCommisionDue(cboProvider.Text, Branch.Text, "", "", UserNo_Selected)
        End If
        ' On a Nothing result the error is logged and the grid and total keep the values from the
        ' previous fetch.
        If ds Is Nothing Then
            GlobalFunctions.LogError("Error loading Data", False, True)
            Exit Sub
        End If


        Dim l_CustomGridResultType As CustomGrid.CustomGridResultType = CustomGrid.CustomGridResultType.Commission

        CustomCommissionsGrid.SearchLabelText = "Commissions due search results :"
        CustomCommissionsGrid.ResultsLabelText = "records found."
        CustomCommissionsGrid.CustomiseLabelText = "Click here to customise results."
        ' Column configuration is disallowed in client mode or when the database is Access.
        CustomCommissionsGrid.AllowConfig = IIf(GlobalApp.ClientData.ClientMode Or GlobalApp.DBsettings.isAccessDb, False, True)

        ' Without a config file name the grid is not repopulated, though the style and total below
        ' are still applied.
        If GlobalApp.GetCustomGridConfigFileName.Length > 0 Then
            CustomCommissionsGrid.ShowResults(CommissionsPanel, ds, l_CustomGridResultType, GlobalApp.CurrentUser.UserRef, GlobalApp.GridConfig.GetUserConfigXML(l_CustomGridResultType, GlobalApp.CurrentUser.UserRef), GlobalApp.GetCustomGridConfigFileName, Nothing)
        End If


        GridStyles.SetGridStyle(CustomCommissionsGrid.CustomisedDataView)

        ' Adds Due_Amount over every row of the first table, e.g. rows of 1200.5 and 300 give
        ' 1500.5, shown as £1,500.50.
        Dim total As Double
        Dim i As Integer
        For i = 0 To ds.Tables(0).Rows.Count - 1
            total += ds.Tables(0).Rows.Item(i).Item("Due_Amount")
        Next

        ' Populate the Totals
        txtTotal.Text = total.ToString("£###,###.00")


    End Sub

    ''' <summary>
    ''' Handling TextChanged too means typing in the combo refetches on every change to its text.
    ''' </summary>
    Private Sub cboProvider_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProvider.SelectedValueChanged, cboProvider.TextChanged
        RefreshGrid()
    End Sub

    Private Sub Branch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Branch.SelectedIndexChanged
        RefreshGrid()
    End Sub

    Private Sub chkDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDate.CheckedChanged
        ' Toggling the tick box does not refetch, so the date filter takes effect at the next
        ' refresh.
        GroupBox1.Enabled = chkDate.Checked
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshGrid()
    End Sub


#Region "Custom Grid specific functions"
    ''' <summary>
    ''' Opens the column editor with both the user's and the system's configuration, only when a
    ''' config file name is set.
    ''' </summary>
    Private Sub CustomCommissionsGrid_CustomiseColumnsClicked(resultType As CustomGrid.CustomGridResultType) Handles CustomCommissionsGrid.CustomiseColumnsClicked
        If GlobalApp.GetCustomGridConfigFileName.Length > 0 Then
            CustomCommissionsGrid.ShowConfig(resultType, GlobalApp.GridConfig.GetUserConfigXML(resultType, GlobalApp.CurrentUser.UserRef), GlobalApp.GridConfig.GetSystemConfigXML(resultType), GlobalApp.GetCustomGridConfigFileName, False)
        End If
    End Sub

    ''' <summary>
    ''' Each layout handler saves one change, keyed by result type and the current user.
    ''' </summary>
    Private Sub CustomCommissionsGrid_GridColumnDisplayOrderChanged(resultType As CustomGrid.CustomGridResultType, ColumnName As String, NewDisplayOrder As Integer) Handles CustomCommissionsGrid.GridColumnDisplayOrderChanged
        GlobalApp.GridConfig.UpdateUserGridConfigDisplayOrder(resultType, GlobalApp.CurrentUser.UserRef, ColumnName, NewDisplayOrder)
    End Sub

    Private Sub CustomCommissionsGrid_GridColumnSortingChanged(resultType As CustomGrid.CustomGridResultType, ColumnName As String, NewSortType As String) Handles CustomCommissionsGrid.GridColumnSortingChanged
        GlobalApp.GridConfig.UpdateUserGridConfigSort(resultType, GlobalApp.CurrentUser.UserRef, ColumnName, NewSortType)
    End Sub

    Private Sub CustomCommissionsGrid_GridColumnWidthChanged(resultType As CustomGrid.CustomGridResultType, ColumnName As String, NewWidth As Integer) Handles CustomCommissionsGrid.GridColumnWidthChanged
        GlobalApp.GridConfig.UpdateUserGridConfigWidth(resultType, GlobalApp.CurrentUser.UserRef, ColumnName, NewWidth)
    End Sub

    Private Sub CustomCommissionsGrid_GridConfigUpdated(resultType As CustomGrid.CustomGridResultType, UpdatedConfigXML As String) Handles CustomCommissionsGrid.GridConfigUpdated
        GlobalApp.GridConfig.UpdateUserGridConfig(resultType, GlobalApp.CurrentUser.UserRef, UpdatedConfigXML)
    End Sub

    ''' <summary>
    ''' A single click only moves focus to the open button; a double click opens the item.
    ''' </summary>
    Private Sub CustomCommissionsGrid_GridRowClicked(SelectedRowIndex As Integer, SelectedDataRow As DataRow) Handles CustomCommissionsGrid.GridRowClicked
        OpenReceipt.Focus()
    End Sub

    Private Sub CustomCommissionsGrid_GridRowDoubleClicked(SelectedRowIndex As Integer, SelectedDataRow As DataRow) Handles CustomCommissionsGrid.GridRowDoubleClicked
        OpenItem()
    End Sub

#End Region


    Private Sub CommissionDue_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Keeps the results panel 30 pixels narrower than the screen.
        Me.CommissionsPanel.Width = Me.Width - 30
    End Sub

    Private Sub CommissionsTimer_Tick(sender As Object, e As EventArgs) Handles CommissionsTimer.Tick
        ' The timer disables itself after one refresh, so it fires once each time it is enabled;
        ' the new interval applies only to any later enabling.
        CommissionsTimer.Interval = 10000
        RefreshGrid()
        CommissionsTimer.Enabled = False
    End Sub
End Class
