' A user control that shows a contact-history table in a grid bound through a BindingSource and
' turns user input into list events for a host. Setting Data rebinds the source, and the grid is
' sorted by its first column only when the first non-null table arrives. SelectedRow reads the
' source's current row and moves the current position by UID. Position changes raise
' OnRowSelected, while keys, context-menu items and right-clicks raise OnNew, OnEdit or OnDelete.
' Double-clicks are passed on only when the preceding mouse-down hit a row.
Imports crmDBA

Public Class ViewContactHistoryList
    Implements IViewList(Of crmDBA.ClientDataSet.ContactHistoryDataTable, crmDBA.ClientDataSet.ContactHistoryRow)
    Implements IViewListAction

#Region " Members "

    Private m_tb As ClientDataSet.ContactHistoryDataTable = Nothing

    Public Event OnRowSelected() Implements IViewList(Of ClientDataSet.ContactHistoryDataTable, ClientDataSet.ContactHistoryRow).OnRowSelected
    Public Event OnDelete() Implements IViewListAction.OnDelete
    Public Event OnEdit() Implements IViewListAction.OnEdit
    Public Event OnNew() Implements IViewListAction.OnNew

#End Region

#Region " Options "

    ''' <summary>
    ''' Set by each mouse-down in the grid and read by the double-click handler, so double-clicks on
    ''' headers or empty space are not passed on.
    ''' </summary>
    Dim mAllowDoubleClick As Boolean = False

#End Region

#Region " Initialization "

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
#End Region

    Private Sub ViewContactHistoryList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If GlobalApp.User Is Nothing Then Return
        GridStyles.SetGridStyle(Me.dgv, False, True)

    End Sub

#Region " Properties "

    Public Property Data() As crmDBA.ClientDataSet.ContactHistoryDataTable Implements IViewList(Of crmDBA.ClientDataSet.ContactHistoryDataTable, crmDBA.ClientDataSet.ContactHistoryRow).Data
        Get
            Return m_tb
        End Get
        Set(ByVal Value As crmDBA.ClientDataSet.ContactHistoryDataTable)

            ' The source is bound to ds first, so in design mode it stays on ds.
            bs.DataSource = ds

            If System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Runtime Then

                If Not Value Is Nothing Then

                    Dim first As Boolean = False
                    ' first is true only before any table has been stored, so the sort on column 0
                    ' runs once and later assignments do not re-sort.
                    If m_tb Is Nothing Then
                        first = True
                    End If

                    m_tb = Value
                    bs.DataSource = m_tb

                    If first Then
                        Me.dgv.Sort(Me.dgv.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
                    End If

                End If

            End If

        End Set
    End Property

    Public Property SelectedRow() As crmDBA.ClientDataSet.ContactHistoryRow Implements IViewList(Of crmDBA.ClientDataSet.ContactHistoryDataTable, crmDBA.ClientDataSet.ContactHistoryRow).SelectedRow
        Get
            ' When there is no current row, bs.Current is Nothing and the cast throws; resuming
            ' skips the assignment, so the getter returns Nothing.
            On Error Resume Next
            SelectedRow = CType(CType(bs.Current, DataRowView).Row, crmDBA.ClientDataSet.ContactHistoryRow)

        End Get
        Set(ByVal Value As crmDBA.ClientDataSet.ContactHistoryRow)
            If Not Value Is Nothing Then
                ' The row is looked up by its UID column value, so it must match a row in the
                ' bound table.
                bs.Position = bs.Find("UID", Value.UID)
            End If
        End Set
    End Property

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Mono raises only PositionChanged when the first row added becomes current.
    ''' </summary>
    Private Sub bs_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bs.CurrentChanged, bs.PositionChanged
        ' Handling both events means a host is notified where only PositionChanged fires; where
        ' both fire, OnRowSelected can be raised twice for one move.
        RaiseEvent OnRowSelected()
    End Sub
#Region " Grid Formatting "


    ''' <summary>
    ''' ContactTime shows a value built from two other cells. For example, ContactDateTime 9:05 with
    ''' ContactHasContactTime true shows "09:05", because the format pads both parts to two digits;
    ''' a false flag shows a blank.
    ''' </summary>
    Private Sub dgv_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgv.CellFormatting

        Select Case Me.dgv.Columns(e.ColumnIndex).Name
            Case "ContactTime"
                With Me.dgv.Rows(e.RowIndex)
                    Dim dt As Date = CDate(.Cells("ContactDateTime").Value)
                    If CBool(.Cells("ContactHasContactTime").Value) Then
                        e.Value = String.Format("{0:00}:{1:00}", dt.Hour, dt.Minute)
                    Else
                        e.Value = ""
                    End If
                End With

        End Select

    End Sub
#End Region

#End Region

    Private Sub dgv_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv.MouseDown
        ' HitTest reports RowIndex -1 for column headers and empty grid space.
        mAllowDoubleClick = dgv.HitTest(e.X, e.Y).RowIndex >= 0
    End Sub

    Private Sub dgv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.DoubleClick
        If mAllowDoubleClick Then MyBase.OnDoubleClick(e)
    End Sub

    Private Sub dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv.KeyDown
        ' The base handler runs first, so KeyDown subscribers see the key before Handled is set.
        ' Backspace acts like Delete, and Keys.Return and Keys.Enter are the same key code.
        MyBase.OnKeyDown(e)
        Select Case e.KeyCode
            Case Keys.Delete, Keys.Back
                RaiseEvent OnDelete()
                e.Handled = True
            Case Keys.Insert
                RaiseEvent OnNew()
                e.Handled = True
            Case Keys.Return, Keys.Enter
                RaiseEvent OnEdit()
                e.Handled = True
        End Select

    End Sub

    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        RaiseEvent OnNew()
    End Sub

    Private Sub mnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
        RaiseEvent OnEdit()
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        RaiseEvent OnDelete()
    End Sub

    Private Sub dgv_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv.CellMouseClick

        ' Negative indices mean a header cell, so the menu opens only on data cells.
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 And e.ColumnIndex >= 0 Then

            ' The clicked row becomes current before the menu shows, so Edit and Delete act on it.
            ' The grid's ContactHistoryUID cell is matched against the source's UID field.
            bs.Position = bs.Find("UID", dgv.Rows(e.RowIndex).Cells("ContactHistoryUID").Value)

            Dim PopupLocation As Rectangle = dgv.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)
            ' e.X and e.Y are relative to the cell, so adding the cell rectangle's corner gives a
            ' point relative to the grid.
            mnuStripList.Show(CType(sender, Control), PopupLocation.Left + e.X, PopupLocation.Top + e.Y)

        End If

    End Sub

    Public Sub FindDialogue(ByVal Show As Boolean) Implements crm.IViewListAction.FindDialogue

    End Sub
End Class
