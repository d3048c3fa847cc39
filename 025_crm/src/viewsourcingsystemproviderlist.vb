''' <summary>
''' Shows sourcing system provider rows in a grid and reports row selection and new, edit and delete
''' requests to its host through events. The grid is bound through bs to the DataView dv, and
''' SelectedRow, Filter and Data all work through that binding, with rows located by their ID
''' column. Ctrl+F, F3, letter keys and the Find menu all search through FindInDGV using the single
''' mFindInDGVParams object. Load points that object at dgv and subscribes to FindInDGV's found and
''' column-changed events, and Disposed removes those handlers again.
''' </summary>
Public Class ViewSourcingSystemProviderList
    Implements IViewList(Of crmDBA.dsCorporate.SourcingSystemProviderDataTable, crmDBA.dsCorporate.SourcingSystemProviderRow), IViewListAction

    Public Event OnRowSelected() Implements IViewList(Of crmDBA.dsCorporate.SourcingSystemProviderDataTable, crmDBA.dsCorporate.SourcingSystemProviderRow).OnRowSelected

    Public Event OnDelete() Implements IViewListAction.OnDelete
    Public Event OnEdit() Implements IViewListAction.OnEdit
    Public Event OnNew() Implements IViewListAction.OnNew

    ''' <summary>
    ''' Set on every mouse down, so a double-click is passed on only when the press landed on a data
    ''' row; a header or empty area gives RowIndex -1.
    ''' </summary>
    Private mAllowDoubleClick As Boolean = False

    ''' <summary>
    ''' Search settings shared by the dialog and F3: target grid, start row, column, direction and
    ''' last search text. Letter-key search works on a clone, so its wildcard text never replaces
    ''' the text that F3 repeats.
    ''' </summary>
    Private mFindInDGVParams As New FindInDGVParams

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Property Data() As crmDBA.dsCorporate.SourcingSystemProviderDataTable Implements IViewList(Of crmDBA.dsCorporate.SourcingSystemProviderDataTable, crmDBA.dsCorporate.SourcingSystemProviderRow).Data
        Get
            Return CType(dv.Table, crmDBA.dsCorporate.SourcingSystemProviderDataTable)
        End Get
        Set(ByVal Value As crmDBA.dsCorporate.SourcingSystemProviderDataTable)
            dv.Table = ds.SourcingSystemProvider
            ' The incoming table is bound and sorted only at run time; in the designer the view
            ' stays on the dataset's own table.
            If System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Runtime Then
                If Not Value Is Nothing Then
                    Dim first = (dv.Table Is Nothing)
                    ' The current row filter is saved and put back after the table swap, so a
                    ' filter set before new data arrives still narrows the list.
                    Dim filter = dv.RowFilter
                    dv.Table = Value
                    ' The first column is sorted only when dv has no table at this point, so later
                    ' reloads keep the user's sort.
                    If first Then dgv.Sort(dgv.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
                    dv.RowFilter = filter
                End If
            End If
        End Set
    End Property

    Public Property SelectedRow() As crmDBA.dsCorporate.SourcingSystemProviderRow Implements IViewList(Of crmDBA.dsCorporate.SourcingSystemProviderDataTable, crmDBA.dsCorporate.SourcingSystemProviderRow).SelectedRow
        Get
            Dim row As crmDBA.dsCorporate.SourcingSystemProviderRow = Nothing
            ' When the list is empty or nothing is current, this cast fails and the getter returns
            ' Nothing instead of throwing.
            Try
                row = CType(CType(bs.Current, DataRowView).Row, crmDBA.dsCorporate.SourcingSystemProviderRow)
            Catch ex As Exception
                'on nothing do nothing
            End Try
            Return row
        End Get
        Set(ByVal value As crmDBA.dsCorporate.SourcingSystemProviderRow)
            ' Nothing leaves the position unchanged. If a row's ID is not in bs, Find returns -1,
            ' and that value goes straight to Position.
            If value Is Nothing = False Then
                bs.Position = bs.Find("ID", value.ID)
            End If
        End Set
    End Property


    Private Sub bs_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bs.CurrentChanged
        ' Any change of the current item raises this event, including changes made by SelectedRow,
        ' the find handler and right-click.
        RaiseEvent OnRowSelected()
    End Sub

    Private Sub dgv_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgv.CellFormatting
        Dim ColName As String
        ColName = dgv.Columns(e.ColumnIndex).Name
        Select Case ColName
            Case "CorporateProviderActive"
                ' The Active column shows text instead of a check value; for example, True becomes
                ' "Yes".
                e.Value = IIf(CType(e.Value, Boolean), "Yes", "No")
        End Select
        Dim row As DataGridViewRow = dgv.Rows(e.RowIndex)
        ' Every cell of an inactive row is drawn in grey, not only the Active cell. The cell's
        ' Value is the raw Boolean, not the formatted Yes/No.
        If CType(row.Cells("CorporateProviderActive").Value, Boolean) = False Then
            e.CellStyle.ForeColor = SystemColors.GrayText
        End If
    End Sub

    Private Sub dgv_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv.MouseDown
        mAllowDoubleClick = dgv.HitTest(e.X, e.Y).RowIndex >= 0
    End Sub

    Private Sub dgv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.DoubleClick
        ' Raises the control's own DoubleClick for the host, but only after a press on a row.
        If mAllowDoubleClick Then OnDoubleClick(e)
    End Sub
    <System.ComponentModel.Browsable(False)> _
    Public Property Filter() As String
        Get
            Return dv.RowFilter
        End Get
        Set(ByVal Value As String)
            dv.RowFilter = Value
        End Set
    End Property

    Private Sub dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv.KeyDown
        ' Every key goes to the control's own KeyDown handlers before the search handling below.
        OnKeyDown(e)
        Dim fp As FindInDGVParams
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Enter
                ' Enter is marked handled so the grid keeps the current row instead of moving
                ' down.
                e.Handled = True
            Case Keys.F3
                If e.Shift Then
                    mFindInDGVParams.Direction = FindInDGVDirection.Backwards
                    FindInDGV.FindText(mFindInDGVParams)
                Else
                    mFindInDGVParams.Direction = FindInDGVDirection.Forwards
                    ' Plain F3 opens the dialog when no text has been searched yet; otherwise it
                    ' repeats the last search forwards.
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
                    fp = mFindInDGVParams.Clone
                    With fp
                        .ShowNotFoundMsgs = False
                        .FindValue = Chr(e.KeyCode) + "*"
                        .Direction = CType(IIf(e.Shift, FindInDGVDirection.Backwards, FindInDGVDirection.Forwards), FindInDGVDirection)
                    End With
                    FindInDGV.FindText(fp)
                End If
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

    Private Sub ViewCorporateProviderList_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Removing the handlers stops FindInDGV from calling into this control after it is
        ' disposed.
        RemoveHandler FindInDGV.OnFound, AddressOf OnFoundHandler
        RemoveHandler FindInDGV.OnColumnChanged, AddressOf OnColumnChangedHandler
        FindInDGV.HideDialog()
    End Sub

    Private Sub ViewCorporateProviderList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFindInDGVParams.DataGridView = dgv
        AddHandler FindInDGV.OnFound, AddressOf OnFoundHandler
        AddHandler FindInDGV.OnColumnChanged, AddressOf OnColumnChangedHandler
    End Sub

    Private Sub mnuFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFind.Click
        FindInDGV.ShowDialog(mFindInDGVParams, Me.FindForm)
    End Sub

    Private Sub OnFoundHandler(ByVal Params As FindInDGVParams)
        If Params.DataGridView Is dgv Then
            ' The found grid row is mapped back to bs by ID, because the grid order follows its
            ' sort.
            bs.Position = bs.Find("ID", dgv.Rows(Params.FoundRow).Cells("ID").Value)
        End If
    End Sub

    Private Sub OnColumnChangedHandler(ByVal Params As FindInDGVParams)
        If Params.DataGridView Is dgv Then
            Dim style As DataGridViewCellStyle = Nothing
            Dim fs As FontStyle
            ' Bolds the header of the column being searched and resets every other header to
            ' regular, rebuilding each font from the inherited header style.
            For Each col As DataGridViewColumn In dgv.Columns
                style = col.HeaderCell.InheritedStyle.Clone
                fs = CType(IIf(col.Index = Params.ColumnIndex, FontStyle.Bold, FontStyle.Regular), FontStyle)
                style.Font = New Font(style.Font.FontFamily, style.Font.Size, fs)
                col.HeaderCell.Style.ApplyStyle(style)
            Next
        End If
    End Sub

    Private Sub dgv_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.SelectionChanged
        If Not mFindInDGVParams Is Nothing AndAlso dgv.SelectedRows.Count > 0 Then
            ' Searches continue from the first selected row; with no selection they start at row
            ' 0.
            mFindInDGVParams.StartRow = dgv.SelectedRows(0).Index
        Else
            mFindInDGVParams.StartRow = 0
        End If
    End Sub

    Private Sub ViewCorporateProviderList_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        mFindInDGVParams.DataGridView = dgv
    End Sub

    Private Sub dgv_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.VisibleChanged
        If Not mFindInDGVParams Is Nothing AndAlso mFindInDGVParams.DataGridView IsNot Nothing Then
            ' When the grid is shown or hidden, FindInDGV is given this list's parameters, but
            ' only after Load has set their grid.
            FindInDGV.Params = mFindInDGVParams
        End If
    End Sub

    Private Sub dgv_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv.CellMouseClick
        ' A click on any cell, header cells included, makes that column the search column.
        mFindInDGVParams.ColumnIndex = e.ColumnIndex
        FindInDGV.Params = mFindInDGVParams
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso (e.RowIndex >= 0 And e.ColumnIndex >= 0) Then
            ' A right-click on a data cell first selects its row by ID. e.X and e.Y are relative
            ' to the cell, so the cell's display rectangle shifts the menu to the click point.
            bs.Position = bs.Find("ID", dgv.Rows(e.RowIndex).Cells("ID").Value)
            Dim rect As Rectangle = dgv.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)
            mnuStripList.Show(sender, rect.Left + e.X, rect.Top + e.Y)
        End If
    End Sub

    Public Sub FindDialogue(ByVal Show As Boolean) Implements IViewListAction.FindDialogue
        ' Lets the host open or close the find dialog for this list.
        If Show Then
            FindInDGV.ShowDialog(mFindInDGVParams, Me.FindForm)
        Else
            FindInDGV.HideDialog()
        End If
    End Sub

End Class
