Option Explicit On

Imports System.Reflection
Imports System.IO
Imports crmDBA.Configuration

Public Class MainMenu

    Private CommisNode As TreeNode
    Private ReportNode As TreeNode
    Private SetupNode As TreeNode

    Public Screen As BaseScreen

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The tree is built in the constructor so the nodes exist before Form1_Load removes
        ' branches by rights and mode.
        DrawTree()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private m_startscreen As String
    Friend Sub LoadData(ByVal ScreenName As String)
        m_startscreen = ScreenName
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If AutoHideMenu Then
            TreeView1.Dock = DockStyle.None
            TreeView1.Visible = False
            TreeView1.BringToFront()
            Panel1.Dock = DockStyle.None
            Panel1.Left = 40
            Panel1.Width = 560
            PictureBox1.Visible = True
        End If

        ' Set menu colour
        TreeView1.BackColor = crmLinks.Colours.Getcolor(crmLinks.crmCommon.UIColours.MenuBackColour)
        ' Any colour with no red and no blue, such as black (0,0,0), is replaced with white.
        If TreeView1.BackColor.B = 0 And TreeView1.BackColor.R = 0 Then TreeView1.BackColor = Color.White
        ' Opens the screen passed to LoadData, so LoadData must be called before the form loads.
        Main.MoveToScreen(m_startscreen, "")

        Me.Text = Application.ProductName & " v" & Application.ProductVersion
        If Not GlobalApp.License.SiteRef = "" Then Me.Text &= " (" & GlobalApp.License.SiteRef & ")"

        ' Update form title if this is a secondary instance
        If SecondaryInstance Then MenuForm.Text &= " (read-only)"

        If User.IsSupport Then
            Main.KeyVersionChanged()
        End If

        ' Remove the commissions menu option if working offline or this user is not allowed to view commissions
        If WorkingOffline Or (Not CurrentUser.View_Commissions) Then
            If Not CommisNode Is Nothing Then
                HideMenuItems(CommisNode)
                TreeView1.Nodes.Remove(CommisNode)
            End If
        End If

        ' Working offline needs to be taken off some menus
        If WorkingOffline Then
            'Setup menu
            If Not ReportNode Is Nothing Then
                HideMenuItems(ReportNode)
                TreeView1.Nodes.Remove(ReportNode)
            End If
            If Not SetupNode Is Nothing Then
                HideMenuItems(SetupNode)
                TreeView1.Nodes.Remove(SetupNode)
            End If

            'remove online functionality for general purpose module
            removeNode("Complaints")
            removeNode("Mail Shot")
        End If

        If DBsettings.isAccessDb Then
            removeNode("Ad-hoc")
        End If

        'Corporate Maintenance
        ShowCorporateMaintenanceMenu()

        ' Evdetec/Ve interface code menu
        ShowXit2VExInterfaceMenu()

        'secondary instances should not have access to setups
        RemoveSetUpNodeIfSecondInstance()

        ' Collapses the "Reports" branch when menu.xml has one. A branch removed above is still
        ' referenced, so collapsing it has no visible effect.
        If Not ReportNode Is Nothing Then ReportNode.Collapse()

        LogAction("Main Menu Form Load Complete")
    End Sub

    Private Sub ShowCorporateMaintenanceMenu()
        'do we show this node
        Dim RemoveNode As Boolean = True

        If DBsettings.Method = "WS" Then
            ' Select Case True takes the first true case, so the role check is made before the CD
            ' version check. Any method other than "WS" always removes the node.
            Select Case True
                Case CurrentUser.Primary_Role = "Sesame Employee"
                    RemoveNode = False
                Case User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Cheshire
                    RemoveNode = Not CurrentUser.Edit_Settings
            End Select
        End If


        If RemoveNode Then Me.removeNode("Corporate Maintenance")
    End Sub


    Private Sub ShowXit2VExInterfaceMenu()
        'do we show this node
        Dim RemoveNode As Boolean = True

        If DBsettings.Method = "WS" Then
            RemoveNode = False
        End If


        If RemoveNode Then Me.removeNode("Evdetec/VEx Interface")
    End Sub

    Private Sub RemoveSetUpNodeIfSecondInstance()
        If SecondaryInstance Then removeNode("Setup")

    End Sub


    ''' <summary>
    ''' Searches every level by Name, which DrawTree sets to the caption. Only the first match is
    ''' removed, and an unknown name does nothing.
    ''' </summary>
    Private Sub removeNode(ByVal Name As String)
        Dim nodes() As TreeNode = Me.TreeView1.Nodes.Find(Name, True)

        If nodes IsNot Nothing AndAlso nodes.Length > 0 Then
            HideMenuItems(nodes(0))
            Me.TreeView1.Nodes.Remove(nodes(0))
        End If
    End Sub

    Private Sub HideMenuItems(ByVal node As TreeNode)
        If node.Parent Is Nothing Then
            For Each child As TreeNode In node.Nodes
                IsMenuItemVisible(node.Name & ":" & child.Name) = False
            Next
        Else
            IsMenuItemVisible(node.Parent.Name & ":" & node.Name) = False
        End If
    End Sub

    ''' <summary>
    ''' Loads the menu into the tree. Nodes must be loaded from an .xml file with fixed names, and must appear
    ''' in the order that they are to appear on screen.
    ''' </summary>
    Private Sub DrawTree()
        Dim i, j As Integer
        Dim b As Boolean
        Dim MenuXML As MenuNodes
        Dim curL1, curL2 As TreeNode

        Try
            MenuXML = New MenuNodes
            b = False

            crmDBA.DataAccess.LoadClass(FileLocations.ConfigFilePath & "menu.xml", MenuXML)
            If MenuXML Is Nothing Then
                MsgBox("Error loading Menu.xml", MsgBoxStyle.Information, "The Key", False)
                Exit Sub
            End If

            'Level1 is actual bar header on left
            'Level2 is toolbar image under tabs
            For i = 0 To UBound(MenuXML.Nodes)
                curL1 = New TreeNode
                ' Text is the part before the first ';' and Tag the part after; for example "A;B"
                ' gives Text "A" and Tag "B". A string without ';' makes InStr return 0, so
                ' Substring gets a length of -1 and throws. The Catch then leaves only the
                ' branches already added.
                curL1.Text = MenuXML.Nodes(i).Level1.Substring(0, InStr(1, MenuXML.Nodes(i).Level1, ";") - 1)
                ' Name equals the caption so removeNode and the IsMenuItemVisible keys can find
                ' nodes by text.
                curL1.Name = curL1.Text
                curL1.Tag = MenuXML.Nodes(i).Level1.Substring(InStr(1, MenuXML.Nodes(i).Level1, ";"))

                ' Every Level1 entry needs a Level2 array, because UBound throws on Nothing.
                For j = 0 To UBound(MenuXML.Nodes(i).Level2)
                    curL2 = New TreeNode
                    curL2.Text = MenuXML.Nodes(i).Level2(j).Substring(0, InStr(1, MenuXML.Nodes(i).Level2(j), ";") - 1)
                    curL2.Name = curL2.Text
                    curL2.Tag = MenuXML.Nodes(i).Level2(j).Substring(InStr(1, MenuXML.Nodes(i).Level2(j), ";"))

                    If curL2.Text = "Fact Find" Then
                        FactFindOn = True
                    End If

                    If String.Compare(curL2.Text, "Users", True) = 0 Then
                        If b = True Then
                            curL2.Text = "Logins"
                        End If
                    End If

                    curL1.Nodes.Add(curL2)
                    ' The visibility key is "Level1 name:Level2 name", for example "Setup:Users".
                    IsMenuItemVisible(curL1.Name & ":" & curL2.Name) = True
                Next

                ' Expand the tree, except for the setup and marketing branches
                If Not curL1.Text = "Setup" And Not curL1.Text = "Marketing" Then curL1.ExpandAll()

                ' Store information for the commissions branch
                If curL1.Text = "Commissions" Then CommisNode = curL1
                If curL1.Text = "Reports" Then ReportNode = curL1
                If curL1.Text = "Setup" Then SetupNode = curL1

                TreeView1.Nodes.Add(curL1)
            Next

            MenuXML = Nothing
        Catch ex As Exception
            ' Errors are logged rather than raised, so the form still opens with whatever branches
            ' were added before the failure.
            LogError("Error loading menu tree - " & ex.Message, False, True)
        End Try
    End Sub


    Private Sub TreeView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseClick
        Dim nd As TreeNode

        If e.Button = MouseButtons.Left And User.UserSettings.MultpleFactFindEnabled Then
            nd = TreeView1.GetNodeAt(e.X, e.Y)
            If nd IsNot Nothing Then
                ' If the user has clicked on the fact find item and the factfind screen has already been open on the main panel
                ' then move back to the factfind screen - they might have been in the directory changing dataset, and expect to 
                ' return back to the factfind when they have finished.
                If nd.Text = TreeView1.SelectedNode.Text AndAlso nd.Tag = "ClientFactfind" _
                AndAlso Main.CurrentScreen IsNot Nothing AndAlso Main.CurrentScreen.Name = "ClientFactfind" Then
                    TreeView1.SelectedNode = nd
                    Main.MoveToScreen(CStr(TreeView1.SelectedNode.Tag), "")
                End If
            End If
        End If
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' Only run if not running under VB control
        If e.Action = TreeViewAction.ByMouse Then
            ' Only mouse selections navigate; setting SelectedNode from code does not move
            ' screens.
            Main.MoveToScreen(CStr(TreeView1.SelectedNode.Tag), "")
        End If
    End Sub


    Private Sub TreeView1_BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeSelect
        ' BeforeSelect still sees the old selection, so its Tag is recorded as the previous
        ' screen. A node must already be selected.
        If e.Action = TreeViewAction.ByMouse Then Main.PreviousScreenName = CStr(TreeView1.SelectedNode.Tag)
    End Sub

    Private Sub TreeView1_ControlRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles TreeView1.ControlRemoved
        Main.IsMenuItemVisible(e.Control.Name) = False
    End Sub

    Private Sub TreeView1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView1.MouseLeave
        If AutoHideMenu Then
            TreeView1.Visible = False

        End If
    End Sub

    Private Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter
        If AutoHideMenu Then
            TreeView1.Visible = True
        End If
    End Sub

    Private Sub MainMenu_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Answering No keeps the form open. Otherwise the current screen is saved, so Screen must
        ' be set before closing.
        If MsgBox("Are you sure you want to quit the key?", MsgBoxStyle.YesNo, "The Key", False) = MsgBoxResult.No Then
            e.Cancel = True
        Else
            Screen.SaveScreen()
        End If

    End Sub


End Class
