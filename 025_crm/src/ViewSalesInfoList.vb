' Shows sales-info rows in a grid bound through the binding source bs, and turns clicks, double
' clicks, shortcut keys and context-menu choices into parameterless events that the host handles.
' The Enabled flag of each context-menu item doubles as the permission check for its keyboard
' shortcut and for double-click opening. SetMenuItemState runs before key handling and before the
' menu is shown. It overwrites the copy, reopen and delete flags from user settings, so values set
' through those properties can be replaced. Selection is read from bs.Current and changed by
' looking up a row's UID.
Imports System.ComponentModel
Imports crmDBA.ClientDataSet
Imports NAB.crmCommon

Public Class ViewSalesInfoList

    Implements IViewList(Of SalesInfoDataTable, SalesInfoRow)

    Public Event OnRowSelected() Implements IViewList(Of SalesInfoDataTable, SalesInfoRow).OnRowSelected
    Public Event OnReOpen()
    Public Event OnClose()
    Public Event OnCopy()
    Public Event OnNew()
    Public Event OnOpen()
    Public Event OnDescription()
    Public Event OnDelete()

    ''' <summary>
    ''' Stays Nothing until the first table is assigned at runtime, and the Data setter uses that to
    ''' apply the initial sort only once.
    ''' </summary>
    Private m_tb As SalesInfoDataTable = Nothing
    ''' <summary>
    ''' Set on every mouse press and true only when the press landed on a data row (row index 0 or
    ''' more), so double-clicking a header or empty space does not open anything.
    ''' </summary>
    Private mAllowDoubleClick As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub ViewSalesInfoList_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' The grid style is applied only when a user is present.
        If (Not GlobalApp.User Is Nothing) Then GridStyles.SetGridStyle(dgv, False, True)
    End Sub

    ''' <summary>
    ''' Each of these properties reads and writes a menu item's Enabled state directly, and there is
    ''' no separate backing field.
    ''' </summary>
    <DefaultValue(False)> _
    Public Property ReOpenEnabled() As Boolean
        Get
            Return mnuReOpen.Enabled
        End Get
        Set(value As Boolean)
            mnuReOpen.Enabled = value
        End Set
    End Property

    <DefaultValue(False)> _
    Public Property CloseEnabled() As Boolean
        Get
            Return mnuClose.Enabled
        End Get
        Set(value As Boolean)
            mnuClose.Enabled = value
        End Set
    End Property

    <DefaultValue(False)> _
    Public Property CopyEnabled() As Boolean
        Get
            Return mnuCopy.Enabled
        End Get
        Set(value As Boolean)
            mnuCopy.Enabled = value
        End Set
    End Property

    <DefaultValue(False)> _
    Public Property NewEnabled() As Boolean
        Get
            Return mnuNew.Enabled
        End Get
        Set(value As Boolean)
            mnuNew.Enabled = value
        End Set
    End Property

    <DefaultValue(False)> _
    Public Property OpenEnabled() As Boolean
        Get
            Return mnuOpen.Enabled
        End Get
        Set(value As Boolean)
            mnuOpen.Enabled = value
        End Set
    End Property

    <DefaultValue(False)> _
    Public Property DescriptionEnabled() As Boolean
        Get
            Return mnuDescription.Enabled
        End Get
        Set(value As Boolean)
            mnuDescription.Enabled = value
        End Set
    End Property

    <DefaultValue(False)> _
    Public Property DeleteEnabled() As Boolean
        Get
            Return mnuDelete.Enabled
        End Get
        Set(value As Boolean)
            mnuDelete.Enabled = value
        End Set
    End Property

    Public Property Data() As SalesInfoDataTable Implements IViewList(Of SalesInfoDataTable, SalesInfoRow).Data
        Get
            Return m_tb
        End Get
        Set(ByVal Value As SalesInfoDataTable)
            ' bs is pointed at ds first, so in design mode or when Value is Nothing the grid shows
            ' ds while m_tb keeps its previous table.
            bs.DataSource = ds
            If LicenseManager.UsageMode = LicenseUsageMode.Runtime AndAlso Not Value Is Nothing Then
                Dim new_data As Boolean = (m_tb Is Nothing)
                m_tb = Value
                bs.DataSource = m_tb
                ' The first column is sorted ascending only on the first assignment, not when a
                ' later table replaces it.
                If (new_data) Then
                    dgv.Sort(dgv.Columns(0), ListSortDirection.Ascending)
                End If
            End If
        End Set
    End Property

    Public Property SelectedRow() As SalesInfoRow Implements IViewList(Of SalesInfoDataTable, SalesInfoRow).SelectedRow
        Get
            ' Any failure in the casts, such as having no current item, is suppressed, and the
            ' property then returns Nothing.
            On Error Resume Next
            Return DirectCast(DirectCast(bs.Current, DataRowView).Row, SalesInfoRow)
        End Get
        Set(ByVal Value As SalesInfoRow)
            ' The row is matched by UID rather than by reference, and Nothing leaves the selection
            ' unchanged.
            If Not Value Is Nothing Then bs.Position = bs.Find("UID", Value.UID)
        End Set
    End Property

    Private Sub bs_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bs.CurrentChanged
        ' This fires on every change of the current item, including changes caused by rebinding in
        ' Data and by setting SelectedRow.
        RaiseEvent OnRowSelected()
    End Sub

    Private Sub dgv_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles dgv.MouseDown
        mAllowDoubleClick = dgv.HitTest(e.X, e.Y).RowIndex >= 0
    End Sub

    Private Sub dgv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.DoubleClick
        If (mAllowDoubleClick And OpenEnabled) Then RaiseEvent OnOpen()
    End Sub

    Private Sub dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv.KeyDown
        MyBase.OnKeyDown(e)

        ' Permissions are refreshed before any shortcut checks its Enabled flag.
        SetMenuItemState()

        Select Case (e.KeyCode)
            ' Shift with Delete or Backspace deletes, and the key alone closes. Handled is set
            ' even when the action is disabled, so the grid never processes these keys itself.
            Case Keys.Delete, Keys.Back
                If (e.Shift) Then
                    If (DeleteEnabled) Then RaiseEvent OnDelete()
                Else
                    If (CloseEnabled) Then RaiseEvent OnClose()
                End If
                e.Handled = True
            Case Keys.Insert
                If (NewEnabled) Then RaiseEvent OnNew()
                e.Handled = True
            ' Marking Enter handled stops the grid from moving to the next row.
            Case Keys.Enter, Keys.Enter
                If (OpenEnabled) Then RaiseEvent OnOpen()
                e.Handled = True
            Case Keys.C And e.Control
                If (CopyEnabled) Then RaiseEvent OnCopy()
                e.Handled = True

        End Select
    End Sub

    ''' <summary>
    ''' Menu handlers raise their events without checks, because a disabled item does not fire
    ''' Click.
    ''' </summary>
    Private Sub mnuReOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReOpen.Click
        RaiseEvent OnReOpen()
    End Sub

    Private Sub mnuClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        RaiseEvent OnClose()
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        RaiseEvent OnCopy()
    End Sub

    Private Sub mnuNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        RaiseEvent OnNew()
    End Sub

    Private Sub mnuOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        RaiseEvent OnOpen()
    End Sub

    Private Sub mnuDescription_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDescription.Click
        RaiseEvent OnDescription()
    End Sub

    Private Sub dgv_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv.CellMouseClick
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 And e.ColumnIndex >= 0 Then
            ' The current item moves to the clicked row first, so the menu acts on that row, and
            ' OnRowSelected fires if the row changed.
            bs.Position = bs.Find("UID", dgv.Rows(e.RowIndex).Cells("colUID").Value)
            Dim r As Rectangle = dgv.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)
            SetMenuItemState()
            ' e.X and e.Y are relative to the cell, so for a cell at left 40 and top 60 clicked at
            ' (5, 8), the menu opens at (45, 68) in grid coordinates.
            mnuStripList.Show(sender, r.Left + e.X, r.Top + e.Y)
        End If
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        RaiseEvent OnDelete()
    End Sub

    Private Sub SetMenuItemState()
        ' The setting is compared with "true" case-insensitively, and a missing setting defaults
        ' to "False", which disables the item.
        mnuCopy.Enabled = GlobalApp.User.GetValue("AllowCopySale", "False").ToLower().Equals("true")
        mnuReOpen.Enabled = GlobalApp.User.GetValue("AllowReOpenSale", "False").ToLower().Equals("true")
        ' When working offline, delete is disabled whatever the user's delete right is.
        If (Not GlobalApp.WorkingOffline) Then
            mnuDelete.Enabled = GlobalApp.CurrentUser.Delete_Data
        Else
            mnuDelete.Enabled = False
        End If
    End Sub
End Class
