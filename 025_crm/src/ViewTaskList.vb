''' <summary>
''' Shows a client tasks table in a grid, paints each row by its Priority value, and passes
''' selection changes, double-clicks and key presses on to its host as events. Data binds bs to the
''' table, ProductId narrows it with a filter, and SelectedRow reads or moves the current row. Load
''' needs a logged-in user, because it reads the priority colours that cell formatting later uses.
''' </summary>
Public Class ViewTaskList
    Implements crm.IViewList(Of crmDBA.ClientDataSet.ClientTasksDataTable, crmDBA.ClientDataSet.ClientTasksRow)
    Implements crm.IViewListAction


    ' dim the event we will raise to inform the main form when the selection has changed
    Public Event OnRowSelected() Implements IViewList(Of crmDBA.ClientDataSet.ClientTasksDataTable, crmDBA.ClientDataSet.ClientTasksRow).OnRowSelected
    Public Event OnNew() Implements crm.IViewListAction.OnNew
    Public Event OnEdit() Implements crm.IViewListAction.OnEdit
    Public Event OnDelete() Implements crm.IViewListAction.OnDelete

    ' The datatable variable to hold the data
    Private m_tb As crmDBA.ClientDataSet.ClientTasksDataTable = Nothing

    Public Property Data() As crmDBA.ClientDataSet.ClientTasksDataTable Implements IViewList(Of crmDBA.ClientDataSet.ClientTasksDataTable, crmDBA.ClientDataSet.ClientTasksRow).Data
        Get
            Return m_tb
        End Get
        Set(ByVal value As crmDBA.ClientDataSet.ClientTasksDataTable)
            ' bs is pointed at ds first. It is rebound to the new table only at run time and only
            ' when the value is not Nothing, so a null value leaves m_tb as it was while bs shows
            ' ds.
            Dim whenInDesignMode As Boolean = (System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Designtime)
            bs.DataSource = ds
            If Not whenInDesignMode Then
                If (value IsNot Nothing) Then
                    ' set the private datatable
                    m_tb = value
                    bs.DataSource = m_tb
                End If
            End If
        End Set
    End Property

    Public Property SelectedRow() As crmDBA.ClientDataSet.ClientTasksRow Implements IViewList(Of crmDBA.ClientDataSet.ClientTasksDataTable, crmDBA.ClientDataSet.ClientTasksRow).SelectedRow
        Get
            ' If reading or casting bs.Current fails, the error is swallowed and the getter
            ' returns Nothing.
            On Error Resume Next
            Return CType(bs.Current(), DataRowView).Row
        End Get
        Set(ByVal value As crmDBA.ClientDataSet.ClientTasksRow)
            If (value Is Nothing = False) Then
                ' The row is matched by its TaskID value. Changing the position raises
                ' CurrentChanged, which fires OnRowSelected.
                bs.Position = bs.Find("TaskID", value("TaskID"))
            End If
        End Set
    End Property

    Private Sub bs_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bs.CurrentChanged
        RaiseEvent OnRowSelected()
    End Sub

    Private Sub TaskList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no user, the grid style and colours are skipped, so every priority colour stays at
        ' its default Color value.
        If GlobalApp.User Is Nothing Then Exit Sub
        GridStyles.SetGridStyle(dgv, False, True)
        PriorityColors.Load()
    End Sub

    Private mProductId As String = String.Empty
    <System.ComponentModel.Browsable(False)> _
    Public Property ProductId() As String
        Get
            Return mProductId
        End Get
        Set(ByVal value As String)
            mProductId = value
            ' The filter is applied only at run time. A blank or whitespace-only id clears it,
            ' while an id such as P1 gives the filter ProductID='P1'.
            If System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Runtime Then
                If mProductId.Trim = String.Empty Then
                    bs.Filter = String.Empty
                Else
                    bs.Filter = String.Format("ProductID='{0}'", mProductId)
                End If
            End If
        End Set
    End Property

    Public ReadOnly Property TasksDisplayed() As Integer
        Get
            ' Counts the grid's rows, so the result follows the filter set by ProductId.
            Return dgv.RowCount
        End Get
    End Property

    Private Structure PriorityColors
        Dim x As Integer
        ''' <summary>
        ''' These colours are shared by every instance and are reloaded each time a list loads.
        ''' </summary>
        Public Shared Normal As Color
        Public Shared High As Color
        Public Shared Low As Color

        Public Shared Sub Load()
            Normal = GlobalApp.User.GetColor("TaskPriorityColorNormal")
            High = GlobalApp.User.GetColor("TaskPriorityColorHigh")
            Low = GlobalApp.User.GetColor("TaskPriorityColorLow")
        End Sub
    End Structure

    Private Sub dgv_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgv.CellFormatting
        ' Formatting the Priority cell recolours its whole row. Null values, and values other than
        ' the three names, leave the row's colours unchanged.
        If dgv.Columns(e.ColumnIndex).Name = "Priority" Then
            If IsDBNull(e.Value) Then Exit Sub
            Select Case e.Value
                Case "Normal"
                    SelectRow(e.RowIndex, PriorityColors.Normal)
                Case "High"
                    SelectRow(e.RowIndex, PriorityColors.High)
                Case "Low"
                    SelectRow(e.RowIndex, PriorityColors.Low)
            End Select
        End If
    End Sub

    Private Sub SelectRow(ByVal Rowindex As Integer, ByVal color As Color)
        For c As Integer = 0 To dgv.ColumnCount - 1
            dgv.Item(c, Rowindex).Style.BackColor = color
        Next
    End Sub

    Private mAllowDoubleClick As Boolean = False
    Private Sub dgv_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv.MouseDown
        ' A press on a header or on empty space gives a row index below zero, so a double-click
        ' there is not passed on.
        mAllowDoubleClick = (dgv.HitTest(e.X, e.Y).RowIndex >= 0)
    End Sub
    Private Sub dgv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.DoubleClick
        ' Passes the grid's double-click on as this control's own DoubleClick.
        If mAllowDoubleClick Then MyBase.OnDoubleClick(e)
    End Sub
    Private Sub dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv.KeyDown
        ' The base KeyDown is raised first, so host handlers see every key. After that, Backspace
        ' or Delete, Insert, and Enter are mapped to OnDelete, OnNew and OnEdit and marked handled
        ' so the grid ignores them.
        MyBase.OnKeyDown(e)
        Select Case (e.KeyCode)
            Case Keys.Back, Keys.Delete
                RaiseEvent OnDelete()
                e.Handled = True

            Case Keys.Insert
                RaiseEvent OnNew()
                e.Handled = True

            Case Keys.Enter, Keys.Return
                RaiseEvent OnEdit()
                e.Handled = True
        End Select
    End Sub

    Public Sub FindDialogue(ByVal Show As Boolean) Implements crm.IViewListAction.FindDialogue
        Throw New System.NotImplementedException("FindDialogue is not implemented on ViewTaskList")
    End Sub

End Class
