''' <summary>
''' The cases whose review date, or whose end date (maturities), falls in a period, for one
''' advisor or branch or all; a case opened here loads its client and shows the product.
''' </summary>
Public Class AdminReview

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Users who may see only their own or their branch's work get that advisor or branch fixed.
    ''' </summary>
    Private Sub AdminReview_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The loaded client is saved before any case is listed, because opening a case replaces it
        ' through LoadClient in OpenItem.
        GlobalApp.SaveClient(False)
        lblcboBranch.Text = GlobalApp.User.GetValue("UserGroupingLabel", "Branch/Team")

        ' "All" is added before the names so that it is item 0 of each list. Its text goes to the
        ' search exactly as shown, like any advisor or branch name.
        cboAdvisor.Items.Add("All")
        GlobalApp.User.FillCombo(cboAdvisor, True, "")
        cboBranch.Items.Add("All")
        GlobalApp.User.FillBranchCombo(cboBranch)

        ' Item 0 ("All") is selected first, so the own-work and branch-work rules below can then
        ' replace it with the user's name or branch.
        cboAdvisor.SelectedIndex = 0
        cboBranch.SelectedIndex = 0
        If GlobalApp.CurrentUser.View_OwnWorkOnly Then
            cboAdvisor.Text = GlobalApp.CurrentUser.User_Name
            cboAdvisor.Enabled = False
        End If
        If GlobalApp.CurrentUser.View_BranchWorkOnly Then
            cboBranch.Text = GlobalApp.CurrentUser.Branch
            cboBranch.Enabled = False
        End If

        ' The default period runs from today to one month ahead. For example, 15/03 gives a period
        ' of 15/03 to 15/04.
        dteStart.Value = Now.Date
        dteEnd.Value = Now.Date.AddMonths(1)
        ' Open stays disabled until a search returns at least one row.
        btnOpen.Enabled = False
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Cursor.Current = Cursors.WaitCursor
        ' The end is moved to the last second of the end day, so cases dated on that day are
        ' included. For example, an end of 15/04 gives 15/04 23:59:59. The start keeps only its
        ' date.
        Dim info As New crmDBA.Review.ReviewInfo(cboAdvisor.Text, cboBranch.Text, dteStart.Value.Date, dteEnd.Value.Date.AddDays(1).AddSeconds(-1))
        ' The maturities option searches by end date, and anything else searches by review date.
        ' IIf returns an Object that is converted to the enum here.
        Dim mode As crmDBA.Review.ProductFilterMode = IIf(optMaturities.Checked, crmDBA.Review.ProductFilterMode.Maturities, crmDBA.Review.ProductFilterMode.Review)
        Dim ds As DataSet = New crmDBA.Review.Data(GlobalApp.DBsettings, info).GetProducts(mode)
        Cursor.Current = Cursors.Default
        ' Nothing means the search failed. The grid keeps its previous results, and Open keeps its
        ' previous state.
        If ds Is Nothing Then
            GlobalFunctions.LogError("Error loading Data", False, True)
            Exit Sub
        End If
        ReviewGrid.DataSource = ds.Tables(0)
        ' ClientRef and id are hidden but stay in the bound table, because OpenItem reads both
        ' from the selected row.
        If ReviewGrid.Columns.Contains("ClientRef") Then ReviewGrid.Columns("ClientRef").Visible = False
        If ReviewGrid.Columns.Contains("id") Then ReviewGrid.Columns("id").Visible = False
        lblCount.Text = ds.Tables(0).Rows.Count & " case(s) found"
        btnOpen.Enabled = ds.Tables(0).Rows.Count > 0
    End Sub

    Private Sub OpenItem()
        If ReviewGrid.CurrentRow Is Nothing Then Exit Sub
        Dim drv As DataRowView = TryCast(ReviewGrid.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Exit Sub
        ' The client must load before the product window opens. If it fails, LastError is shown
        ' and no product is opened.
        If Not GlobalApp.LoadClient(crmDBA.DataAccess.dbnonull(drv("ClientRef"))) Then
            GlobalFunctions.MsgBox(GlobalApp.LastError, MsgBoxStyle.Information, "The Key", False)
        Else
            Using frm As New ProductDetail(crmDBA.DataAccess.dbnonull(drv("id")))
                frm.ShowDialog()
            End Using
            ' The client is saved again after the product window closes.
            GlobalApp.SaveClient(False)
        End If
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        OpenItem()
    End Sub

    Private Sub ReviewGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ReviewGrid.CellDoubleClick
        ' RowIndex is -1 for the header row, so a double-click on the header opens nothing.
        If e.RowIndex >= 0 Then OpenItem()
    End Sub

End Class
