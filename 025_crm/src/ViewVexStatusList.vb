' Shows the rows of a VExCallbackDataTable in the grid dgv through the binding source bs, and
' raises OnRowSelected whenever the current item of bs changes. Assigning Data rebinds bs and
' sorts by the first column descending. A right-click on a data cell opens a context menu. Its
' items fetch the selected row's received XML or error message through crmDBA.VEx.VExData and show
' it in a panel that fills the control. Closing that panel, or assigning Data again, hides it.
Imports Microsoft.VisualBasic.CompilerServices
Imports crmControls.Utils
Imports crmDBA.VExDataSet
Imports System.ComponentModel

Public Class ViewVexStatusList
    Implements IViewList(Of VExCallbackDataTable, VExCallbackRow)

    Public Event OnRowSelected() Implements IViewList(Of VExCallbackDataTable, VExCallbackRow).OnRowSelected
    Private m_tb As VExCallbackDataTable = Nothing

    Private mShowAllColumns As Boolean
    Public Property ShowAllColumns() As Boolean
        Get
            Return mShowAllColumns
        End Get
        Set(ByVal Value As Boolean)
            mShowAllColumns = Value
        End Set
    End Property

    Public Property Data() As VExCallbackDataTable Implements IViewList(Of VExCallbackDataTable, VExCallbackRow).Data
        Get
            Return m_tb
        End Get
        Set(ByVal Value As VExCallbackDataTable)
            ' At design time, or when Value is Nothing, bs stays bound to ds and m_tb keeps the
            ' table it already held.
            bs.DataSource = ds
            'Eliminates an error when initializing the form
            If LicenseManager.UsageMode = LicenseUsageMode.Runtime AndAlso Value IsNot Nothing Then
                ' This is true only while no table has been held, so the descending sort on column
                ' 0 is applied on the first real assignment only.
                Dim bFirstLoad As Boolean = m_tb Is Nothing
                m_tb = Value
                bs.DataSource = m_tb
                If bFirstLoad Then
                    dgv.Sort(dgv.Columns(0), ListSortDirection.Descending)
                End If
            End If
            ' Runs on every assignment, so an open XML or error panel never keeps showing text
            ' from the earlier data.
            HideData()
        End Set
    End Property

    Public Property SelectedRow() As VExCallbackRow Implements IViewList(Of VExCallbackDataTable, VExCallbackRow).SelectedRow
        Get
            ' The getter returns Nothing instead of throwing when bs has no current item or the
            ' item is not a DataRowView.
            On Error Resume Next
            Return CType(CType(bs.Current, DataRowView).Row, VExCallbackRow)
        End Get
        Set(ByVal Value As VExCallbackRow)
            If Value IsNot Nothing Then
                ' The row is looked up by CaseReference, so a match moves the current item, and
                ' CurrentChanged then raises OnRowSelected. A Nothing value leaves the selection
                ' as it is.
                bs.Position = bs.Find("CaseReference", Value.CaseReference)
            End If
        End Set
    End Property

    Private Sub bs_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bs.CurrentChanged
        'Forward the event
        RaiseEvent OnRowSelected()
    End Sub

    Private mAllowDoubleClick As Boolean = False
    Private Sub dgv_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv.MouseDown
        ' HitTest gives RowIndex -1 for the header and for empty grid space, so a double-click
        ' there is not passed on.
        mAllowDoubleClick = dgv.HitTest(e.X, e.Y).RowIndex >= 0
    End Sub
    Private Sub dgv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.DoubleClick
        If mAllowDoubleClick Then
            ' Raises this control's own DoubleClick event for the host, instead of the grid's
            ' event.
            MyBase.OnDoubleClick(e)
        End If
    End Sub
    Private Sub dgv_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv.CellMouseClick
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso (e.RowIndex >= 0 And e.ColumnIndex >= 0) Then
            ' e.X and e.Y are relative to the cell, so adding the origin of the cell rectangle
            ' gives the menu position in grid coordinates, under the pointer.
            Dim r As Rectangle = dgv.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)
            mnuStripList.Show(CType(sender, Control), r.Left + e.X, r.Top + e.Y)

        End If

    End Sub

    Private Sub ViewXMLReceivedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewXMLReceivedToolStripMenuItem.Click
        ViewXMLReceived()
    End Sub

    Private Sub ViewErrorMessageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewErrorMessageToolStripMenuItem.Click
        ViewErrorMessage()
    End Sub


    Private Sub ViewXMLReceived()
        If SelectedRow IsNot Nothing Then
            ' Each request builds a new VExData from GlobalApp.DBsettings.
            Dim BR As crmDBA.VEx.VExData = New crmDBA.VEx.VExData(GlobalApp.DBsettings, Nothing)
            ' The caption shows Received as day, abbreviated month, four-digit year and 24-hour
            ' time.
            DisplayData(BR.GetCallbackXML_ByCallbackID(SelectedRow.CallbackID), String.Format("XML Received {0:dd MMM yyyy HH:mm}", SelectedRow.Received))
        End If
    End Sub

    Private Sub ViewErrorMessage()
        If SelectedRow IsNot Nothing Then
            Dim BR As crmDBA.VEx.VExData = New crmDBA.VEx.VExData(GlobalApp.DBsettings, Nothing)
            DisplayData(BR.GetCallbackErrorMessage_ByCallbackID(SelectedRow.CallbackID), String.Format("Error message for XML Received {0:dd MMM yyyy HH:mm}", SelectedRow.Received))
        End If
    End Sub

    Private Sub btnCloseData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseData.Click
        HideData()
    End Sub


    Private Sub DisplayData(ByVal Data As String, ByVal Caption As String)
        rtxData.Text = "Loading: please wait"
        pnlDataCaption.Text = Caption
        pnlData.Dock = DockStyle.Fill
        pnlData.BringToFront()
        pnlData.Visible = True
        ' Refresh paints the placeholder before the text, which may be long, is put into the box.
        rtxData.Refresh()
        rtxData.Text = Data
    End Sub

    Private Sub HideData()
        pnlData.Visible = False
        rtxData.Text = ""
    End Sub
End Class
