Imports crmDBA.UserData
Imports System.Windows.Forms.DragEventArgs

''' <summary>
''' A grid of ListsRow values bound through bs. It raises OnNew, OnEdit, OnDelete and
''' OnResequenceSelectedRow for its host to act on and never changes the data itself.
''' </summary>
Public Class ViewConfigurableListValuesList
    Inherits System.Windows.Forms.UserControl
    Implements IViewList(Of ListsDataTable, ListsRow)
    Implements IViewListAction


    Private m_tb As ListsDataTable = Nothing 'database source of this view; may be a sub-set of the database table supplied to the view
    Public Event OnRowSelected() Implements IViewList(Of ListsDataTable, ListsRow).OnRowSelected
    Public Event OnDelete() Implements IViewListAction.OnDelete
    Public Event OnEdit() Implements IViewListAction.OnEdit
    Public Event OnNew() Implements IViewListAction.OnNew
    Public Event OnResequenceSelectedRow(ByVal NewDisplaySequence As Integer)

    Private mAllowDoubleClick As Boolean = False    'Used to know when and if to fire the edit event on a dbl-click (bug fix, if user headers)

    Private Sub ViewConfigurableListValuesList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If (GlobalApp.User IsNot Nothing) Then
            GridStyles.SetGridStyle(dgv, False, True)
        End If
    End Sub

    Public Property ShowStatusColumn() As Boolean
        Get
            Return dgv.Columns("RecordStatus").Visible
        End Get
        Set(ByVal value As Boolean)
            dgv.Columns("RecordStatus").Visible = value
        End Set
    End Property

    Public Property ShowSequenceColumn() As Boolean
        Get
            Return dgv.Columns("DisplaySequence").Visible
        End Get
        Set(ByVal value As Boolean)
            dgv.Columns("DisplaySequence").Visible = value
            ' Drag reordering needs a sort by DisplaySequence, so showing this column re-sorts by
            ' it.
            DoBestSort()    'Attempt to sort by the value of the newly hidden/shown column
        End Set
    End Property

    Public Property Data() As ListsDataTable Implements IViewList(Of ListsDataTable, ListsRow).Data
        Get
            Return m_tb
        End Get
        Set(ByVal value As ListsDataTable)
            ' At design time the binding stays on the designer's dataset.
            bs.DataSource = ds
            If System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Designtime Then
                Exit Property
            End If
            m_tb = value
            If value Is Nothing Then Exit Property
            bs.DataSource = m_tb
            DoBestSort()
        End Set
    End Property

    Private Sub DoBestSort()
        If m_tb Is Nothing Then Exit Sub
        If dgv.Columns("DisplaySequence").Visible = True Then
            dgv.Sort(dgv.Columns("DisplaySequence"), System.ComponentModel.ListSortDirection.Ascending)
        Else
            dgv.Sort(dgv.Columns("ItemValue"), System.ComponentModel.ListSortDirection.Ascending)
        End If
    End Sub

    Public Property SelectedRow() As ListsRow Implements IViewList(Of ListsDataTable, ListsRow).SelectedRow
        Get
            ' Returns Nothing when there is no current row, because the failing cast is swallowed.
            On Error Resume Next
            Return DirectCast(DirectCast(bs.Current, DataRowView).Row, ListsRow)
        End Get
        Set(ByVal value As ListsRow)
            If value Is Nothing Then Exit Property
            bs.Position = bs.Find("UID", value.UID)
        End Set
    End Property
    Private Sub bs_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bs.CurrentChanged
        RaiseEvent OnRowSelected()
    End Sub

    Private Sub dgv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.DoubleClick
        If mAllowDoubleClick Then
            RaiseEvent OnEdit()
        End If
    End Sub

    Private mDragSourceRowIndex As Integer
    Private Sub dgv_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv.MouseDown
        mDragSourceRowIndex = dgv.HitTest(e.X, e.Y).RowIndex
        Dim MouseDownCol As Integer = dgv.HitTest(e.X, e.Y).ColumnIndex
        ' Set before the button checks, so a double-click on a header (row -1) does not raise
        ' OnEdit.
        mAllowDoubleClick = (mDragSourceRowIndex >= 0)
        If Not (e.Button = Windows.Forms.MouseButtons.Left) Then Exit Sub              'Left mouse only
        If Not (MouseDownCol = 0) Then Exit Sub                                        'Display Values column only
        If Not (mDragSourceRowIndex >= 0) Then Exit Sub                                'On a row only
        If Not (dgv.Columns("DisplaySequence").Visible = True) Then Exit Sub           'Must be able to see the DisplaySequence Order
        ' A drop sets a new DisplaySequence, so dragging only makes sense while the grid shows
        ' rows in that order.
        If Not (dgv.SortedColumn IsNot Nothing) Then Exit Sub                          'Only allow Drag and Drop if User already has their Favorites
        If Not (dgv.SortedColumn.Name = "DisplaySequence") Then Exit Sub                '.. sorted in user chosen order 
        If Not (dgv.SortOrder = SortOrder.Ascending) Then Exit Sub                     'in Ascending Order (do not want (non intuitive in user mind) infinite drag/drop possibilities - correct MS behaviour.
        StartDragDrop(sender, Nothing)
    End Sub

    'CANNOT INITIATE EVENT WITHIN THE MouseDown HANDELER, THIS CAUSES GRID SELECTIONMODE
    'TOBECOME glitched which cannot be fixed. THEREFORE INITIATE STARTDRAGDROP WITHIN A 1/4 SecOND
    'TIMER, KILLS TWO BIRDS WIH ONE STONE, no glitch AND POSSIBLE TO RESET ON MOUSEUP (STOPDRAGDROP)
    Private Sub StartDragDrop(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrStartDragDrop.Tick
        ' MouseDown calls this with the timer off, which only arms it. The tick 250 ms later finds
        ' it enabled and starts the drag. A MouseUp before then disarms it, so a plain click never
        ' drags.
        If tmrStartDragDrop.Enabled Then
            ' DoDragDrop keeps processing messages, so a timer still enabled would tick again and
            ' start a nested drag.
            tmrStartDragDrop.Enabled = False 'Must be set first
            System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Hand
            ' Without this reset, a drop made before any feedback was given over a row could reuse
            ' the previous drag's target.
            mDragTargetIndicatorLastPosY = -1 'destroy global state
            ' DoDragDrop runs its own message loop until the drop ends. The payload 0 is never
            ' read; the drop uses the fields saved in GiveFeedback instead.
            dgv.DoDragDrop(0, DragDropEffects.Move)
        Else
            tmrStartDragDrop.Enabled = True 'Reset the timer
        End If
    End Sub
    Private Sub StopDragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv.MouseUp
        tmrStartDragDrop.Enabled = False 'Must be set first
        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        Try
            If (mDragTargetIndicatorLastPosY > -1) Then
                Dim r As Rectangle = dgv.GetCellDisplayRectangle(0, 0, True)
                Using g As Graphics = Graphics.FromHwnd(dgv.Handle), pn As New Pen(dgv.BackColor)
                    g.DrawLine(pn, r.X, mDragTargetIndicatorLastPosY, r.Width, mDragTargetIndicatorLastPosY) ' Draw The Dragble line indicator
                End Using
            End If
        Catch ex As Exception
            'Not important, general graphics exception
        End Try
    End Sub

    Private Sub dgv_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dgv.DragEnter
        e.Effect = Windows.Forms.DragDropEffects.Move
    End Sub
    Private Sub dgv_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.DragLeave
        StopDragDrop(sender, Nothing)
    End Sub
    Private mDragSourceNewDisplaySequence As Integer
    Private Sub dgv_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dgv.DragDrop
        ' StopDragDrop erases the line but keeps mDragTargetIndicatorLastPosY, which the next line
        ' still needs.
        StopDragDrop(sender, Nothing)
        If (mDragTargetIndicatorLastPosY > -1) Then         'DRAG ATTEMPT WAS WITHIN BOUNDS (TAKE ACTION)
            RaiseEvent OnResequenceSelectedRow(mDragSourceNewDisplaySequence)
        End If
    End Sub

    Private mDragTargetIndicatorLastPosY As Integer 'Must be kept as a global state for 'visual stratagy for drawing the indicator line on the grid during drag drop
    Private Sub dgv_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles dgv.GiveFeedback
        e.UseDefaultCursors = False
        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Hand
        Dim Xpos As Integer = Control.MousePosition.X                                           'Current horizontal position of the mouse
        Dim Ypos As Integer = Control.MousePosition.Y
        Dim p As Point = New Point(Xpos, Ypos)
        p = dgv.PointToClient(p)                                                                ' .. mouse pos relative to grid 0,0
        Dim r As Rectangle                                                                      'Will hold the rectangle coordinates of the indicator line
        Dim MouseOverRowIndex As Integer = dgv.HitTest(p.X, p.Y).RowIndex                       'Which Dgv Row is the mouse pointer pass over?
        If (MouseOverRowIndex = -1) Then Exit Sub                                               'Must be over a row
        Dim MouseOverRowHeight As Integer = dgv.Rows(MouseOverRowIndex).Height                  'Will be halved and bept as the max drag distance within that rows boundaries
        Dim PlaceDraggedAboveMouseOverDestination As Boolean = False                            'If false (row is below) is decided here
        r = dgv.GetCellDisplayRectangle(0, MouseOverRowIndex, True)                             'Get the display rectangle of the current row .. Top and Bottom will be the boundaries
        p = New Point(Xpos, Ypos - (MouseOverRowHeight \ 2))                                    'Calculate halfway up current Mouse over row
        p = dgv.PointToClient(p)                                                                ' .. mouse pos relative to grid 0,0
        PlaceDraggedAboveMouseOverDestination = r.Contains(p)                                   'Yes there is a math method to do this .. but, I like my way better! ;-)
        Dim g As Graphics = Graphics.FromHwnd(dgv.Handle)
        ' Erases the previous indicator by redrawing it in the background colour.
        If (mDragTargetIndicatorLastPosY > -1) Then
            Using pn As New Pen(dgv.BackColor)
                g.DrawLine(pn, r.X, mDragTargetIndicatorLastPosY, r.Width, mDragTargetIndicatorLastPosY) 'Remove the last line drawn
            End Using
        End If
        ' Worked example: a row with Y = 40 and height 22. A mouse at Y = 55 gives a probe point
        ' at 44, inside the row, so the line goes to the row's bottom at 62. A mouse at Y = 45
        ' gives 34, outside the row, so the line goes to its top at 40.
        mDragTargetIndicatorLastPosY = r.Y + IIf(PlaceDraggedAboveMouseOverDestination, MouseOverRowHeight, 0)  ' Record current line draw location
        Dim rDraggedSourceRow As Rectangle = dgv.GetCellDisplayRectangle(0, mDragSourceRowIndex, True)
        ' A line on the dragged row's own top or bottom edge would not move it. Resetting to -1
        ' makes the drop raise nothing.
        If (Not mDragTargetIndicatorLastPosY = rDraggedSourceRow.Top) And (Not mDragTargetIndicatorLastPosY = rDraggedSourceRow.Bottom) Then
            Using pn As New Pen(Color.Red)
                g.DrawLine(pn, r.X, mDragTargetIndicatorLastPosY, r.Width, mDragTargetIndicatorLastPosY) ' Draw The Dragble line indicator
            End Using
            ' The target's sequence, plus 1 when the line is at its bottom edge. With a target
            ' sequence of 5, a drop in its lower half gives 6 and one in its upper half gives 5.
            mDragSourceNewDisplaySequence = dgv.Rows(MouseOverRowIndex).Cells("DisplaySequence").Value + IIf(PlaceDraggedAboveMouseOverDestination, 1, 0) 'When OnDragDrop - Do the chaneg of sequence
        Else
            mDragTargetIndicatorLastPosY = -1
        End If
        g.Dispose()
    End Sub

    Private Sub dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete, Keys.Back 'Delete Key or Back Key
                RaiseEvent OnDelete()
                e.Handled = True
            Case Keys.Insert 'Insert
                RaiseEvent OnNew()
                e.Handled = True
            Case Keys.Return, Keys.Enter 'Return or Enter- same thing 
                RaiseEvent OnEdit()
                e.Handled = True
            Case Else
                ' For letter and digit keys, KeyCode equals the character code of the uppercase
                ' letter or the digit.
                If Chr(e.KeyCode) Like "[A-Z0-9]" Then
                    Dim r As ListsRow
                    ' The loop does not stop at a match. The last matching row in table order
                    ' wins, not the first row shown in the grid.
                    For Each r In m_tb.Rows
                        Select Case r.RowState
                            ' Reading fields of a deleted row throws, so those rows are skipped.
                            Case DataRowState.Deleted, DataRowState.Detached
                            Case Else
                                If r.ItemValue Like Chr(e.KeyCode) & "*" Then
                                    bs.Position = bs.Find("UID", r("UID").ToString)
                                End If
                        End Select
                    Next
                End If

        End Select
    End Sub

    Private Sub mnuNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        RaiseEvent OnNew()
    End Sub
    Private Sub mnuEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
        RaiseEvent OnEdit()
    End Sub
    Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        RaiseEvent OnDelete()
    End Sub
    Private Sub dgv_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv.CellMouseClick
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 And e.ColumnIndex >= 0 Then
            ' Selects the clicked row first, so the menu actions apply to it.
            bs.Position = bs.Find("UID", dgv.Rows(e.RowIndex).Cells("ConfigurableValueUID").Value)
            Dim r As Rectangle = dgv.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)
            ' e.X and e.Y are relative to the cell, so the cell's origin is added to get grid
            ' coordinates.
            mnuStripList.Show(sender, r.Left + e.X, r.Top + e.Y)
        End If
    End Sub
    ''' <summary>
    ''' Present only to satisfy IViewListAction; it does nothing.
    ''' </summary>
    Public Sub FindDialogue(ByVal Show As Boolean) Implements IViewListAction.FindDialogue
    End Sub
End Class
