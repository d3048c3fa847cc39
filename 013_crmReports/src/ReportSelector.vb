' Shows the available reports in a tree with five top-level groups: three built-in groups from the
' KeyReporting Reports singleton, plus the saved general and saved marketing lists. Each report
' node holds its Report in Tag, and isTreeInfoValid gates every action that reads Tag, so group
' nodes do nothing. Selecting a node updates two status labels, stores the report and raises
' ReportSelected. Delete, copy and move act through Report, reload the shared saved lists, then
' rebuild the tree and reapply the last expand or collapse state.
Imports crmReports.KeyReporting

Public Class ReportSelector
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Set by the AfterExpand and AfterCollapse handlers, so it reflects only the most recent event
    ''' of either kind; RefreshReports applies it to the whole rebuilt tree, not to individual
    ''' nodes.
    ''' </summary>
    Private isExpanded As Boolean
    Private _reportViews As Reports
    Private _reportAdHock As Reports
    ''' <summary>
    ''' Report of the last selected node, or Nothing when a group node is selected; this is what
    ''' SelectedReport returns.
    ''' </summary>
    Private _CurrentReport As Report

#Region "Tree"
    ''' <summary>
    ''' Builds the group node (image 0) and one child per report (image 1, Tag set to the report)
    ''' before attaching it, so the tree gets one Add per group; an empty list still produces an
    ''' empty group node.
    ''' </summary>
    Private Sub filltree(ByVal treeV As TreeView, ByRef rptList As List(Of Report), ByVal name As String)
        Dim node As New TreeNode(name)
        node.ImageIndex = 0
        For Each item As Report In rptList
            Dim reportNode As New TreeNode(item.Name)
            reportNode.Tag = item
            reportNode.ImageIndex = 1
            node.Nodes.Add(reportNode)
        Next
        TreeViewReportLists.BeginUpdate()
        treeV.Nodes.Add(node)
        TreeViewReportLists.EndUpdate()
    End Sub
    ''' <summary>
    ''' For a report node the parent is its group node, so selecting a report under "Others" shows
    ''' "Others" and the report name; Parent is never Nothing here because only child nodes carry a
    ''' Tag.
    ''' </summary>
    Private Sub UpdateStatusBarLocation()
        'update statusbar with text of selected tree node
        If isTreeInfoValid() Then
            ToolStripReportList.Text = TreeViewReportLists.SelectedNode.Parent.Text
            ToolStripReport.Text = TreeViewReportLists.SelectedNode.Text
        Else
            ToolStripReportList.Text = ""
            ToolStripReport.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Appends groups without clearing, so callers must empty the tree first as RefreshReports
    ''' does, or groups appear twice; an exception is shown in a message box and any groups added
    ''' before it stay.
    ''' </summary>
    Public Sub LoadData()
        Try

            filltree(TreeViewReportLists, KeyReporting.Reports.GetInstance()(KeyReporting.EReportGroup.Client), "By Client Record")
            filltree(TreeViewReportLists, KeyReporting.Reports.GetInstance()(EReportGroup.Applicant), "By Applicant")
            filltree(TreeViewReportLists, KeyReporting.Reports.GetInstance()(EReportGroup.Other), "Others")
            ' The two saved lists come from separate getters, which Reports.RefreshSavedReports
            ' reloads after a delete, copy or move.
            filltree(TreeViewReportLists, KeyReporting.Reports.GetInstance().GetSavedGeneralReports, "Saved Reports")
            filltree(TreeViewReportLists, KeyReporting.Reports.GetInstance().GetSavedMarketingReports, "Saved Marketing Reports")
            ' Clears both labels unless a report node is currently selected.
            UpdateStatusBarLocation()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Public Sub RefreshReports()
        TreeViewReportLists.Nodes.Clear()
        LoadData()
        ' Reapplies the state recorded by the expand and collapse handlers so a refresh keeps the
        ' tree fully open or fully closed.
        If isExpanded = True Then
            TreeViewReportLists.ExpandAll()
        Else
            TreeViewReportLists.CollapseAll()
        End If
    End Sub
#End Region
    Private Sub TreeViewReportLists_AfterCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewReportLists.AfterCollapse
        isExpanded = False
    End Sub

    Private Sub TreeViewReportLists_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewReportLists.AfterExpand
        isExpanded = True
    End Sub

    ''' <summary>
    ''' When the selection has a report, the event's sender is this control's parent; for a group
    ''' node, the sender and the report are both Nothing, so listeners can tell that the selection
    ''' was cleared.
    ''' </summary>
    Private Sub TreeViewReportLists_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewReportLists.AfterSelect
        UpdateStatusBarLocation()
        If isTreeInfoValid() Then
            _CurrentReport = TreeViewReportLists.SelectedNode.Tag
            RaiseEvent ReportSelected(Me.Parent, New ReportEventArgs(_CurrentReport))
        Else
            _CurrentReport = Nothing
            RaiseEvent ReportSelected(Nothing, New ReportEventArgs(_CurrentReport))
        End If
    End Sub

#Region "ReportVisibleOnForm"
    ''' <summary>
    ''' Gets the selected report. This reports gets the value from the current selected report 
    ''' in the tree (so when control is first loaded or not use report is selected this will return nothing)
    ''' Accessing this property will not update the ReportSelected event in any way
    ''' </summary>
    Public ReadOnly Property SelectedReport() As Report
        Get
            Return _CurrentReport
        End Get
    End Property
#End Region
#Region "ContextMenu"
    Private Sub ToolStripMenuItemRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemRefresh.Click
        RefreshReports()

    End Sub

    Private Sub FreshToolStripMenuItemExpandAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemExpandAll.Click
        TreeViewReportLists.ExpandAll()
    End Sub

    Private Sub CloseAllToolStripMenuItemCloseAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemCollapseAll.Click
        TreeViewReportLists.CollapseAll()
    End Sub

    ''' <summary>
    ''' Deletes a report from the selected tree item
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemDelete.Click
        Dim rpt As Report, rp As Report
        If isTreeInfoValid() = False Then Exit Sub
        rpt = TreeViewReportLists.SelectedNode.Tag
        ' Built-in views are never deleted; only saved reports reach the confirmation prompt.
        If rpt.IsView = False Then ' can not delete built in view
            If MessageBox.Show("Do you want to permanently delete this report (" & rpt.Name & ")", "Delete report", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                rp = TreeViewReportLists.SelectedNode.Tag
                Report.Delete(rp)
                ' Reloads the shared saved lists before the rebuild so the tree does not list the
                ' deleted report again.
                Reports.RefreshSavedReports()
                RefreshReports()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets to the default menu on every opening so items shown for a previous node do not carry
    ''' over; views and group nodes keep that default.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' This is were changes can occur to the notification menu's appearance depending on the current tree node selected
        Dim rp As Report

        ' Set the menu state to the default state..
        SetViewContextMenu()

        If isTreeInfoValid() = False Then Exit Sub ' nothing to process so leave with default menu state on...

        ' If the current node represents a report .. load up the report object
        rp = TreeViewReportLists.SelectedNode.Tag

        If rp.IsView Then ' setup as normal options
            SetViewContextMenu()
            Exit Sub
        End If

        ' Now setup the menu correctly

        ToolStripMenuItemCollapseAll.Visible = False
        ToolStripMenuItemExpandAll.Visible = False
        ToolStripMenuItemRefresh.Visible = False
        ToolStripMenuItemDelete.Visible = True

        ' A general report offers the marketing copy and move only when
        ' IsAvaliableAsMarketingReport is set; a marketing report offers copy and move to saved
        ' reports. Any other type keeps the hidden copy and move items from the reset.
        If rp.Type = ReportType.General Then
            If rp.IsAvaliableAsMarketingReport Then
                ToolStripMenuItemCopyToMarketingReports.Visible = True
                ToolStripMenuItemMoveToMarketingReports.Visible = True
            Else
                ToolStripMenuItemCopyToMarketingReports.Visible = False
                ToolStripMenuItemMoveToMarketingReports.Visible = False
            End If
            ToolStripMenuItemMoveToSavedReports.Visible = False
            ToolStripMenuItemCopyToSavedReports.Visible = False
        ElseIf rp.Type = ReportType.Marketing Then
            ToolStripMenuItemCopyToMarketingReports.Visible = False
            ToolStripMenuItemCopyToSavedReports.Visible = True
            ToolStripMenuItemMoveToSavedReports.Visible = True
            ToolStripMenuItemMoveToMarketingReports.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Default state: tree-wide commands visible; delete, copy and move hidden.
    ''' </summary>
    Private Sub SetViewContextMenu()
        ToolStripMenuItemCollapseAll.Visible = True
        ToolStripMenuItemExpandAll.Visible = True
        ToolStripMenuItemRefresh.Visible = True
        ToolStripMenuItemDelete.Visible = False
        ToolStripMenuItemCopyToMarketingReports.Visible = False
        ToolStripMenuItemCopyToSavedReports.Visible = False
        ToolStripMenuItemMoveToMarketingReports.Visible = False
        ToolStripMenuItemMoveToSavedReports.Visible = False
        Exit Sub
    End Sub


    ''' <summary>
    ''' This routine handles the ToolStripMenuItemsCopyMove 'Click' events. 
    ''' </summary>
    Private Sub CopyOrMoveHandler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemCopyToMarketingReports.Click, ToolStripMenuItemCopyToSavedReports.Click, ToolStripMenuItemMoveToMarketingReports.Click, ToolStripMenuItemMoveToSavedReports.Click
        ' One handler serves four menu items and dispatches on the clicked item's Name; for
        ' example, Move to Marketing calls rp.Move(ReportType.Marketing).
        Dim rp As Report
        Dim sClickName As String
        If isTreeInfoValid() = False Then Exit Sub
        rp = TreeViewReportLists.SelectedNode.Tag
        sClickName = GetMenueItemName(sender)
        If sClickName = ToolStripMenuItemCopyToMarketingReports.Name Then
            rp.SaveCopyOf(ReportType.Marketing)
        ElseIf sClickName = ToolStripMenuItemCopyToSavedReports.Name Then
            rp.SaveCopyOf(ReportType.General)
        ElseIf sClickName = ToolStripMenuItemMoveToMarketingReports.Name Then
            rp.Move(ReportType.Marketing)
        ElseIf sClickName = ToolStripMenuItemMoveToSavedReports.Name Then
            rp.Move(ReportType.General)
        Else
            ' An unrecognised sender only shows a message; nothing is reloaded.
            MsgBox(" unhandled button clicked :" & sender.ToString)
            Exit Sub
        End If

        ' Same reload then rebuild order as delete, so the copied or moved report appears in its
        ' new list.
        Reports.RefreshSavedReports()
        RefreshReports()

    End Sub

    ''' <summary>
    ''' Given a sender object which is a ToolStripMenuItem this function returns the controls Name datamember
    ''' </summary>
    ''' <remarks>this function returns the ToolStripMenuItem name datamember as a convenience for developer</remarks>
    Private Shared Function GetMenueItemName(ByVal senderMenuItem As Object) As String
        ' CType throws InvalidCastException if the sender is not a ToolStripMenuItem.
        Return CType(senderMenuItem, ToolStripMenuItem).Name
    End Function

#End Region

    ''' <summary>
    ''' Group nodes have no Tag, so only report nodes count as valid.
    ''' </summary>
    Private Function isTreeInfoValid() As Boolean
        'determines if tree node has valid info before returning true 
        If TreeViewReportLists.SelectedNode Is Nothing OrElse _
        TreeViewReportLists.SelectedNode.Tag Is Nothing Then
            Return False
        Else
            Return True
        End If
    End Function
#Region "Custom Events"
    Public Delegate Sub ReportSelectedHandler(ByVal sender As Object, _
ByVal e As ReportEventArgs)
    ''' <summary>
    ''' Raised on every selection change in the tree, including a change to a group node, where the
    ''' report in the event args is Nothing.
    ''' </summary>
    Public Event ReportSelected As ReportSelectedHandler


#End Region

End Class
