' A list control that shows a table of callback rows in a grid. The grid is bound through a
' BindingSource, and selection changes are passed on as OnRowSelected. Right-clicking a row opens
' a menu that fetches that row's received XML or error message by its CallbackID and shows the
' text in a panel filled over the grid. The panel is hidden again by its close button or whenever
' new data is assigned.
Imports crmDBA
Imports crmDBA.VEx

Public Class ViewVexReportList
    Implements IViewList(Of VExDataSet.VExCallbackDataTable, VExDataSet.VExCallbackRow)

    Public Event OnRowSelected() Implements IViewList(Of VExDataSet.VExCallbackDataTable, VExDataSet.VExCallbackRow).OnRowSelected
    ''' <summary>
    ''' Stays Nothing until the first runtime assignment, so the Data setter also uses it to detect
    ''' the first load.
    ''' </summary>
    Private m_tb As VExDataSet.VExCallbackDataTable = Nothing
    Private mShowAllColumns As Boolean
    ''' <summary>
    ''' Set on each mouse-down, so a double-click only counts if the press landed on a data row.
    ''' </summary>
    Private mAllowDoubleClick As Boolean = False

    ' property to show all columns in list
    Public Property ShowAllColumns() As Boolean
        Get
            Return mShowAllColumns
        End Get

        Set(ByVal Value As Boolean)
            mShowAllColumns = Value
        End Set
    End Property

    Public Property Data() As VExDataSet.VExCallbackDataTable Implements IViewList(Of VExDataSet.VExCallbackDataTable, VExDataSet.VExCallbackRow).Data
        Get
            Return m_tb
        End Get
        Set(ByVal Value As VExDataSet.VExCallbackDataTable)
            ' The binding falls back to ds first, so at design time or when Nothing is assigned
            ' the grid stays bound to ds and the previous table reference is kept.
            bs.DataSource = ds
            If ComponentModel.LicenseManager.UsageMode = ComponentModel.LicenseUsageMode.Runtime AndAlso Value IsNot Nothing Then
                Dim init As Boolean = m_tb Is Nothing
                m_tb = Value
                bs.DataSource = m_tb
                ' Sorts by the first column, descending, only on the first load, so a user's later
                ' sort survives data refreshes.
                If init Then
                    dgv.Sort(dgv.Columns(0), System.ComponentModel.ListSortDirection.Descending)
                End If
            End If
            ' Runs in every case, so any open detail panel is closed when data is assigned.
            HideData()
        End Set
    End Property

    Public Property SelectedRow() As VExDataSet.VExCallbackRow Implements IViewList(Of VExDataSet.VExCallbackDataTable, VExDataSet.VExCallbackRow).SelectedRow
        Get
            ' With no current row the failed cast is skipped and the getter returns Nothing, which
            ' ViewXMLReceived and ViewErrorMessage check for.
            On Error Resume Next
            Return CType(CType(bs.Current, DataRowView).Row, VExDataSet.VExCallbackRow)
        End Get
        Set(ByVal Value As VExDataSet.VExCallbackRow)
            If Value IsNot Nothing Then bs.Position = bs.Find("CaseReference", Value.CaseReference)
        End Set
    End Property

#Region "    *** Events ***    "
    Private Sub bs_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bs.CurrentChanged
        RaiseEvent OnRowSelected()
    End Sub
    Private Sub dgv_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv.MouseDown
        ' RowIndex is -1 for headers and empty grid space.
        mAllowDoubleClick = (dgv.HitTest(e.X, e.Y).RowIndex >= 0)
    End Sub
    Private Sub dgv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.DoubleClick
        If mAllowDoubleClick Then MyBase.OnDoubleClick(e)
    End Sub
    Private Sub dgv_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv.CellMouseClick
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0& And e.ColumnIndex >= 0& Then
            Dim r As Rectangle = dgv.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)
            ' e.X and e.Y are relative to the cell, so the cell rectangle's origin is added to
            ' place the menu in grid coordinates.
            mnuStripList.Show(CType(sender, Windows.Forms.Control), r.Left + e.X, r.Top + e.Y)
        End If
    End Sub
    Private Sub ViewXMLReceivedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewXMLReceivedToolStripMenuItem.Click
        ViewXMLReceived()
    End Sub
    Private Sub ViewErrorMessageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewErrorMessageToolStripMenuItem.Click
        ViewErrorMessage()
    End Sub
    Private Sub ViewXMLReceived()
        If SelectedRow Is Nothing Then Return
        Dim VEx As New VExData(GlobalApp.DBsettings, Nothing)
        DisplayData(VEx.GetCallbackXML_ByCallbackID(SelectedRow.CallbackID), String.Format("XML Received {0:dd MMM yyyy HH:mm}", SelectedRow.Received))
    End Sub
    Private Sub ViewErrorMessage()
        If SelectedRow Is Nothing Then Return
        Dim VEx As New VExData(GlobalApp.DBsettings, Nothing)
        DisplayData(VEx.GetCallbackErrorMessage_ByCallbackID(SelectedRow.CallbackID), String.Format("Error message for XML Received {0:dd MMM yyyy HH:mm}", SelectedRow.Received))
    End Sub
    Private Sub btnCloseData_Click(sender As Object, e As EventArgs) Handles btnCloseData.Click
        HideData()
    End Sub
    Private Sub DisplayData(Data As String, Caption As String)
        ' Refresh paints this placeholder before the possibly long text replaces it.
        rtxData.Text = "Loading: please wait"
        pnlDataCaption.Text = Caption
        pnlData.Dock = DockStyle.Fill
        pnlData.BringToFront()
        pnlData.Visible = True
        rtxData.Refresh()
        rtxData.Text = Data
    End Sub
    Private Sub HideData()
        pnlData.Visible = False
        ' Clears the text so a large payload is not held while the panel is hidden.
        rtxData.Text = ""
    End Sub
#End Region


End Class
