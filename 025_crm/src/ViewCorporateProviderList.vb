''' <summary>
''' A user control that lists corporate provider rows in a grid bound through a binding source, and
''' reports selection changes and New/Edit/Delete menu choices to its host as events. The host
''' assigns Data, reads or sets SelectedRow by Code, and listens for OnRowSelected and the action
''' events. Keyboard shortcuts, the context menu and grid clicks all feed one FindInDGVParams object
''' to the shared FindInDGV search. Matches come back through FindInDGV.OnFound and move the binding
''' source to the row with the matching Code. The find handlers are attached in Load and detached in
''' Disposed, so both must keep using the same handler methods.
''' </summary>
Public Class ViewCorporateProviderList
    Implements IViewList(Of crmDBA.dsCorporate.CorporateProviderDataTable, crmDBA.dsCorporate.CorporateProviderRow), IViewListAction

#Region " variables "
    ''' <summary>
    ''' Stays Nothing until the first non-null assignment to Data; the setter uses that to decide
    ''' whether to apply the initial sort.
    ''' </summary>
    Private m_tb As crmDBA.dsCorporate.CorporateProviderDataTable = Nothing
    Public Event OnRowSelected() Implements IViewList(Of crmDBA.dsCorporate.CorporateProviderDataTable, crmDBA.dsCorporate.CorporateProviderRow).OnRowSelected
    Public Event OnDelete() Implements IViewListAction.OnDelete
    Public Event OnEdit() Implements IViewListAction.OnEdit
    Public Event OnNew() Implements IViewListAction.OnNew
    ''' <summary>
    ''' Recomputed on every mouse press, so a double click is forwarded only when its press landed
    ''' on a data row and not on a header or empty space.
    ''' </summary>
    Private mAllowDoubleClick As Boolean = False
    ''' <summary>
    ''' Kept for the life of the view so the last search value, column and start row persist; this
    ''' is what lets F3 repeat the previous search.
    ''' </summary>
    Private mFindInDGVParams As New FindInDGVParams
#End Region

#Region " Properties "
    Public Property Data() As crmDBA.dsCorporate.CorporateProviderDataTable Implements IViewList(Of crmDBA.dsCorporate.CorporateProviderDataTable, crmDBA.dsCorporate.CorporateProviderRow).Data
        Get
            Return m_tb
        End Get
        Set(ByVal value As crmDBA.dsCorporate.CorporateProviderDataTable)
            ' always bind to dataset
            bs.DataSource = ds
            ' At design time the grid stays bound to the designer dataset. At runtime a Nothing
            ' value is ignored and the previous table stays bound.
            If System.ComponentModel.LicenseManager.UsageMode() = System.ComponentModel.LicenseUsageMode.Runtime Then
                If Not value Is Nothing Then
                    Dim bFirst As Boolean = (m_tb Is Nothing)
                    m_tb = value
                    bs.DataSource = m_tb
                    ' Only the first table gets the ascending sort on column 0; later assignments
                    ' are not re-sorted here.
                    If bFirst Then dgv.Sort(dgv.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
                End If
            End If
        End Set
    End Property

    Public Property SelectedRow() As crmDBA.dsCorporate.CorporateProviderRow Implements IViewList(Of crmDBA.dsCorporate.CorporateProviderDataTable, crmDBA.dsCorporate.CorporateProviderRow).SelectedRow
        Get
            ' When there is no current item or it is not a DataRowView, the failed cast is skipped
            ' and the getter returns Nothing instead of throwing.
            On Error Resume Next
            Return CType(CType(bs.Current, System.Data.DataRowView).Row, crmDBA.dsCorporate.CorporateProviderRow)
        End Get
        Set(ByVal Value As crmDBA.dsCorporate.CorporateProviderRow)
            If Not Value Is Nothing Then
                ' Matches by Code rather than by instance, so a row from another copy of the table
                ' still selects the same provider.
                bs.Position = bs.Find("Code", Value.Code)
            End If
        End Set
    End Property
#End Region

    Private Sub bs_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bs.CurrentChanged
        ' Fires for every change of the current item, including those caused by the Data and
        ' SelectedRow setters and by find results.
        RaiseEvent OnRowSelected()
    End Sub

    Private Sub dgv_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgv.CellFormatting

        Dim sColName As String = dgv.Columns(e.ColumnIndex).Name

        Select Case sColName
            Case "LenderDataGridViewTextBoxColumn", "PackagerDataGridViewTextBoxColumn", "InsurerDataGridViewTextBoxColumn", "GINetworkDataGridViewTextBoxColumn", "ActiveDataGridViewTextBoxColumn"
                ' Only the displayed value becomes Yes/No; the underlying boolean in the table is
                ' unchanged.
                e.Value = IIf(CBool(e.Value), "Yes", "No")
        End Select

        Dim Row As DataGridViewRow = dgv.Rows(e.RowIndex)

        ' Reads the raw cell value, not e.Value, so the Yes/No text set above for the Active
        ' column does not affect this test; every cell of an inactive row is greyed.
        If (Not CBool(Row.Cells.Item("ActiveDataGridViewTextBoxColumn").Value)) Then
            e.CellStyle.ForeColor = SystemColors.GrayText
        End If


    End Sub

#Region " mouse events "

    Private Sub dgv_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv.MouseDown
        ' HitTest gives RowIndex -1 for the column header and for blank grid area.
        mAllowDoubleClick = (dgv.HitTest(e.X, e.Y).RowIndex >= 0)
    End Sub

    Private Sub dgv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.DoubleClick
        If mAllowDoubleClick Then
            ' Raises this control's own DoubleClick, so the host sees the grid double click as one
            ' on the view.
            MyBase.OnDoubleClick(e)
        End If
    End Sub

#End Region

    Private Sub dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv.KeyDown
        ' Lets host KeyDown handlers see the key before the search shortcuts are processed.
        MyBase.OnKeyDown(e)

        Dim fp As FindInDGVParams

        Select Case e.KeyCode
            Case Keys.Enter, Keys.Return
                ' Handled stops the grid from moving to the next row on Enter.
                e.Handled = True

            Case Keys.F3
                If e.Shift Then
                    mFindInDGVParams.Direction = FindInDGVDirection.Backwards
                    FindInDGV.FindText(mFindInDGVParams)
                Else
                    mFindInDGVParams.Direction = FindInDGVDirection.Forwards
                    ' With no search text yet, plain F3 opens the dialog instead of searching.
                    If String.IsNullOrEmpty(mFindInDGVParams.FindValue) Then
                        FindInDGV.ShowDialog(mFindInDGVParams, Me.FindForm)
                    Else
                        FindInDGV.FindText(mFindInDGVParams)
                    End If
                End If

            Case Else
                If e.KeyCode = Keys.F And e.Control Then
                    FindInDGV.ShowDialog(mFindInDGVParams, Me.FindForm)
                ElseIf (e.KeyCode >= Keys.A AndAlso e.KeyCode <= Keys.Z) OrElse (e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) Then
                    ' Type-ahead works on a clone so the stored search text survives. Pressing B
                    ' gives Chr(66) & "*" = "B*"; D7 gives "7*". Shift reverses the direction, and
                    ' not-found messages are suppressed.
                    fp = mFindInDGVParams.Clone
                    With fp
                        .ShowNotFoundMsgs = False
                        .FindValue = Chr(e.KeyCode) & "*"
                        .Direction = IIf(e.Shift, FindInDGVDirection.Backwards, FindInDGVDirection.Forwards)
                    End With

                    FindInDGV.FindText(fp)
                End If
        End Select

    End Sub

#Region " Menu "

    Private Sub mnuNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        RaiseEvent OnNew()
    End Sub

    Private Sub mnuEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
        RaiseEvent OnEdit()
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        RaiseEvent OnDelete()
    End Sub

#End Region

#Region " Form "

    Private Sub ViewCorporateProviderList_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' A new delegate to the same method on the same instance matches the one added in Load, so
        ' removal succeeds.
        RemoveHandler FindInDGV.OnFound, New FindInDGV.OnFoundEventHandler(AddressOf OnFoundHandler)
        RemoveHandler FindInDGV.OnColumnChanged, New FindInDGV.OnColumnChangedEventHandler(AddressOf OnColumnChangedHandler)

        FindInDGV.HideDialog()
    End Sub

    Private Sub ViewCorporateProviderList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid must be set before any search runs, because every search reads it from the
        ' params.
        mFindInDGVParams.DataGridView = dgv

        AddHandler FindInDGV.OnFound, New FindInDGV.OnFoundEventHandler(AddressOf OnFoundHandler)
        AddHandler FindInDGV.OnColumnChanged, New FindInDGV.OnColumnChangedEventHandler(AddressOf OnColumnChangedHandler)
    End Sub

#End Region

#Region " Find In DGV Methods "

    Private Sub mnuFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFind.Click
        FindInDGV.ShowDialog(mFindInDGVParams, Me.FindForm)
    End Sub

    Private Sub OnFoundHandler(ByVal Params As FindInDGVParams)
        ' FindInDGV is shared, so results for other grids also arrive here and are ignored.
        If Params.DataGridView Is dgv Then
            ' The found grid row is mapped to its Code and looked up in the binding source, which
            ' moves the current row and raises OnRowSelected.
            bs.Position = bs.Find("Code", dgv.Rows(Params.FoundRow).Cells("CodeDataGridViewTextBoxColumn").Value)
        End If
    End Sub

    Private Sub OnColumnChangedHandler(ByVal Params As FindInDGVParams)
        If Params.DataGridView Is dgv Then
            Dim cs As DataGridViewCellStyle

            cs = Nothing
            For Each c As DataGridViewColumn In dgv.Columns
                cs = c.HeaderCell.InheritedStyle.Clone()
                ' Bolds the header of the column being searched and resets every other header to
                ' regular.
                cs.Font = New System.Drawing.Font(cs.Font.FontFamily, cs.Font.Size, If(c.Index = Params.ColumnIndex, System.Drawing.FontStyle.Bold, System.Drawing.FontStyle.Regular))
                c.HeaderCell.Style.ApplyStyle(cs)
            Next
        End If
    End Sub


#End Region

    Private Sub dgv_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.SelectionChanged
        If Not mFindInDGVParams Is Nothing AndAlso dgv.SelectedRows.Count > 0 Then
            ' Searches start from the first selected row; with no selection they restart at row 0.
            mFindInDGVParams.StartRow = dgv.SelectedRows(0).Index
        Else
            mFindInDGVParams.StartRow = 0
        End If
    End Sub

    Private Sub ViewCorporateProviderList_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        mFindInDGVParams.DataGridView = dgv
    End Sub

    Private Sub dgv_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.VisibleChanged
        If Not mFindInDGVParams Is Nothing Then
            If Not mFindInDGVParams.DataGridView Is Nothing Then
                ' Whenever the grid's visibility changes, this view's params become FindInDGV's
                ' active params.
                FindInDGV.Params = mFindInDGVParams
            End If
        End If
    End Sub

    Private Sub dgv_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv.CellMouseClick
        ' Any click on a cell makes its column the search column and pushes these params to
        ' FindInDGV.
        mFindInDGVParams.ColumnIndex = e.ColumnIndex
        FindInDGV.Params = mFindInDGVParams


        If e.Button = Windows.Forms.MouseButtons.Right AndAlso e.RowIndex >= 0 And e.ColumnIndex >= 0 Then
            ' A right click first makes the clicked row current. e.X and e.Y are relative to the
            ' cell, so adding the cell rectangle's origin places the menu at the pointer.
            bs.Position = bs.Find("Code", dgv.Rows(e.RowIndex).Cells("CodeDataGridViewTextBoxColumn").Value)
            Dim r As Rectangle = dgv.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)
            mnuStripList.Show(sender, r.Left + e.X, r.Top + e.Y)
        End If


    End Sub

    ''' <summary>
    ''' Lets the host open or close the shared find dialog with this view's params.
    ''' </summary>
    Public Sub FindDialogue(ByVal Show As Boolean) Implements IViewListAction.FindDialogue
        If Show Then
            FindInDGV.ShowDialog(mFindInDGVParams, Me.FindForm)
        Else
            FindInDGV.HideDialog()
        End If
    End Sub

End Class
