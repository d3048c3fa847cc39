Partial Class Start
    Inherits BaseScreen

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents RibbonMenuButton1 As RibbonStyle.RibbonMenuButton
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents RibbonMenuButton2 As RibbonStyle.RibbonMenuButton
    Friend WithEvents btnSync As RibbonStyle.RibbonMenuButton
    Friend WithEvents LinkTasks As RibbonStyle.RibbonMenuButton
    Friend WithEvents LinkNewBus As RibbonStyle.RibbonMenuButton
    Friend WithEvents RibbonMenuButton6 As RibbonStyle.RibbonMenuButton
    Friend WithEvents RibbonMenuButton7 As RibbonStyle.RibbonMenuButton
    Friend WithEvents RibbonMenuButton8 As RibbonStyle.RibbonMenuButton
    Friend WithEvents RibbonMenuButton4 As RibbonStyle.RibbonMenuButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents RibbonMenuButton5 As RibbonStyle.RibbonMenuButton
    Friend WithEvents pnlPictureBox As System.Windows.Forms.Panel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelSupport As System.Windows.Forms.Panel
    Friend WithEvents ButtonChangeVersion As System.Windows.Forms.Button
    Friend WithEvents ButtonViewLocalLog As System.Windows.Forms.Button
    Friend WithEvents ButtonViewServerLog As System.Windows.Forms.Button
    Friend WithEvents ButtonDebug As System.Windows.Forms.Button
    Friend WithEvents Import As System.Windows.Forms.Button
    Friend WithEvents LastPanel As System.Windows.Forms.Panel
    Friend WithEvents last2 As System.Windows.Forms.LinkLabel
    Friend WithEvents last3 As System.Windows.Forms.LinkLabel
    Friend WithEvents last4 As System.Windows.Forms.LinkLabel
    Friend WithEvents last5 As System.Windows.Forms.LinkLabel
    Friend WithEvents last1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Newsitem2 As System.Windows.Forms.Label
    Friend WithEvents News2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Newsitem1 As System.Windows.Forms.Label
    Friend WithEvents News1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblWelcome As System.Windows.Forms.Label
    Friend WithEvents workpanel As System.Windows.Forms.Panel
    Friend WithEvents LinkSupportMyfiles As System.Windows.Forms.LinkLabel
    Friend WithEvents Status As System.Windows.Forms.Label
    Friend WithEvents work2 As System.Windows.Forms.LinkLabel
    Friend WithEvents work1 As System.Windows.Forms.LinkLabel
    Friend WithEvents work0 As System.Windows.Forms.LinkLabel
    Friend WithEvents work4 As System.Windows.Forms.LinkLabel
    Friend WithEvents work3 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkNewsMore As System.Windows.Forms.LinkLabel
    Friend WithEvents URLLink1 As System.Windows.Forms.LinkLabel
    Friend WithEvents URLLink2 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lnkOnlineSupport As System.Windows.Forms.LinkLabel
    Friend WithEvents btnRunTests As System.Windows.Forms.Button
    Friend WithEvents lblContactDetails As System.Windows.Forms.Label
    Friend WithEvents lblTechContact As System.Windows.Forms.Label
    Friend WithEvents lblSiteRef As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Start))
        Me.LinkSupportMyfiles = New System.Windows.Forms.LinkLabel
        Me.LastPanel = New System.Windows.Forms.Panel
        Me.last2 = New System.Windows.Forms.LinkLabel
        Me.last3 = New System.Windows.Forms.LinkLabel
        Me.last4 = New System.Windows.Forms.LinkLabel
        Me.last5 = New System.Windows.Forms.LinkLabel
        Me.last1 = New System.Windows.Forms.LinkLabel
        Me.RibbonMenuButton4 = New RibbonStyle.RibbonMenuButton
        Me.Newsitem2 = New System.Windows.Forms.Label
        Me.News2 = New System.Windows.Forms.LinkLabel
        Me.Newsitem1 = New System.Windows.Forms.Label
        Me.News1 = New System.Windows.Forms.LinkLabel
        Me.lblWelcome = New System.Windows.Forms.Label
        Me.workpanel = New System.Windows.Forms.Panel
        Me.work2 = New System.Windows.Forms.LinkLabel
        Me.work1 = New System.Windows.Forms.LinkLabel
        Me.work0 = New System.Windows.Forms.LinkLabel
        Me.work4 = New System.Windows.Forms.LinkLabel
        Me.work3 = New System.Windows.Forms.LinkLabel
        Me.RibbonMenuButton7 = New RibbonStyle.RibbonMenuButton
        Me.LinkTasks = New RibbonStyle.RibbonMenuButton
        Me.btnSync = New RibbonStyle.RibbonMenuButton
        Me.Status = New System.Windows.Forms.Label
        Me.URLLink1 = New System.Windows.Forms.LinkLabel
        Me.lnkNewsMore = New System.Windows.Forms.LinkLabel
        Me.URLLink2 = New System.Windows.Forms.LinkLabel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lblTechContact = New System.Windows.Forms.Label
        Me.lnkOnlineSupport = New System.Windows.Forms.LinkLabel
        Me.btnRunTests = New System.Windows.Forms.Button
        Me.lblContactDetails = New System.Windows.Forms.Label
        Me.lblSiteRef = New System.Windows.Forms.Label
        Me.RibbonMenuButton1 = New RibbonStyle.RibbonMenuButton
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.RibbonMenuButton2 = New RibbonStyle.RibbonMenuButton
        Me.LinkNewBus = New RibbonStyle.RibbonMenuButton
        Me.RibbonMenuButton6 = New RibbonStyle.RibbonMenuButton
        Me.RibbonMenuButton8 = New RibbonStyle.RibbonMenuButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.RibbonMenuButton5 = New RibbonStyle.RibbonMenuButton
        Me.pnlPictureBox = New System.Windows.Forms.Panel
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PanelSupport = New System.Windows.Forms.Panel
        Me.Import = New System.Windows.Forms.Button
        Me.ButtonDebug = New System.Windows.Forms.Button
        Me.ButtonViewServerLog = New System.Windows.Forms.Button
        Me.ButtonViewLocalLog = New System.Windows.Forms.Button
        Me.ButtonChangeVersion = New System.Windows.Forms.Button
        Me.LastPanel.SuspendLayout()
        Me.workpanel.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.pnlPictureBox.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSupport.SuspendLayout()
        Me.SuspendLayout()
        '
        'LinkSupportMyfiles
        '
        Me.LinkSupportMyfiles.BackColor = System.Drawing.Color.Transparent
        Me.LinkSupportMyfiles.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkSupportMyfiles.LinkColor = System.Drawing.Color.Black
        Me.LinkSupportMyfiles.Location = New System.Drawing.Point(20, 75)
        Me.LinkSupportMyfiles.Name = "LinkSupportMyfiles"
        Me.LinkSupportMyfiles.Size = New System.Drawing.Size(401, 16)
        Me.LinkSupportMyfiles.TabIndex = 50
        Me.LinkSupportMyfiles.TabStop = True
        Me.LinkSupportMyfiles.Text = "Send my data files to support, to help fix a problem "
        '
        'LastPanel
        '
        Me.LastPanel.BackColor = System.Drawing.Color.Transparent
        Me.LastPanel.Controls.Add(Me.last2)
        Me.LastPanel.Controls.Add(Me.last3)
        Me.LastPanel.Controls.Add(Me.last4)
        Me.LastPanel.Controls.Add(Me.last5)
        Me.LastPanel.Controls.Add(Me.last1)
        Me.LastPanel.Location = New System.Drawing.Point(11, 18)
        Me.LastPanel.Name = "LastPanel"
        Me.LastPanel.Size = New System.Drawing.Size(328, 103)
        Me.LastPanel.TabIndex = 48
        '
        'last2
        '
        Me.last2.BackColor = System.Drawing.Color.Transparent
        Me.last2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.last2.LinkColor = System.Drawing.Color.Black
        Me.last2.Location = New System.Drawing.Point(-3, 23)
        Me.last2.Name = "last2"
        Me.last2.Size = New System.Drawing.Size(304, 16)
        Me.last2.TabIndex = 11
        '
        'last3
        '
        Me.last3.BackColor = System.Drawing.Color.Transparent
        Me.last3.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.last3.LinkColor = System.Drawing.Color.Black
        Me.last3.Location = New System.Drawing.Point(-3, 39)
        Me.last3.Name = "last3"
        Me.last3.Size = New System.Drawing.Size(304, 16)
        Me.last3.TabIndex = 12
        '
        'last4
        '
        Me.last4.BackColor = System.Drawing.Color.Transparent
        Me.last4.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.last4.LinkColor = System.Drawing.Color.Black
        Me.last4.Location = New System.Drawing.Point(-3, 55)
        Me.last4.Name = "last4"
        Me.last4.Size = New System.Drawing.Size(304, 16)
        Me.last4.TabIndex = 13
        '
        'last5
        '
        Me.last5.BackColor = System.Drawing.Color.Transparent
        Me.last5.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.last5.LinkColor = System.Drawing.Color.Black
        Me.last5.Location = New System.Drawing.Point(-3, 72)
        Me.last5.Name = "last5"
        Me.last5.Size = New System.Drawing.Size(304, 16)
        Me.last5.TabIndex = 14
        '
        'last1
        '
        Me.last1.BackColor = System.Drawing.Color.Transparent
        Me.last1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.last1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.last1.LinkColor = System.Drawing.Color.Black
        Me.last1.Location = New System.Drawing.Point(-3, 8)
        Me.last1.Name = "last1"
        Me.last1.Size = New System.Drawing.Size(304, 16)
        Me.last1.TabIndex = 10
        '
        'RibbonMenuButton4
        '
        Me.RibbonMenuButton4.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.A_Down
        Me.RibbonMenuButton4.BackColor = System.Drawing.Color.Transparent
        Me.RibbonMenuButton4.ColorBase = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.RibbonMenuButton4.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RibbonMenuButton4.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.RibbonMenuButton4.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.RibbonMenuButton4.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RibbonMenuButton4.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RibbonMenuButton4.FadingSpeed = 35
        Me.RibbonMenuButton4.FlatAppearance.BorderSize = 0
        Me.RibbonMenuButton4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RibbonMenuButton4.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.P_Not
        Me.RibbonMenuButton4.Image = CType(resources.GetObject("RibbonMenuButton4.Image"), System.Drawing.Image)
        Me.RibbonMenuButton4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RibbonMenuButton4.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.P_MenuText
        Me.RibbonMenuButton4.ImageOffset = 6
        Me.RibbonMenuButton4.IsPressed = False
        Me.RibbonMenuButton4.KeepPress = False
        Me.RibbonMenuButton4.Location = New System.Drawing.Point(17, 415)
        Me.RibbonMenuButton4.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.RibbonMenuButton4.MenuPos = New System.Drawing.Point(0, 0)
        Me.RibbonMenuButton4.Name = "RibbonMenuButton4"
        Me.RibbonMenuButton4.Radius = 6
        Me.RibbonMenuButton4.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.B_auto
        Me.RibbonMenuButton4.Size = New System.Drawing.Size(356, 27)
        Me.RibbonMenuButton4.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.S_none
        Me.RibbonMenuButton4.SplitDistance = 0
        Me.RibbonMenuButton4.TabIndex = 71
        Me.RibbonMenuButton4.Text = "Last accessed clients"
        Me.RibbonMenuButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RibbonMenuButton4.Title = ""
        Me.RibbonMenuButton4.UseVisualStyleBackColor = True
        '
        'Newsitem2
        '
        Me.Newsitem2.BackColor = System.Drawing.Color.Transparent
        Me.Newsitem2.Location = New System.Drawing.Point(38, 114)
        Me.Newsitem2.Name = "Newsitem2"
        Me.Newsitem2.Size = New System.Drawing.Size(320, 32)
        Me.Newsitem2.TabIndex = 45
        '
        'News2
        '
        Me.News2.BackColor = System.Drawing.Color.Transparent
        Me.News2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.News2.LinkColor = System.Drawing.Color.Black
        Me.News2.Location = New System.Drawing.Point(22, 90)
        Me.News2.Name = "News2"
        Me.News2.Size = New System.Drawing.Size(304, 16)
        Me.News2.TabIndex = 43
        '
        'Newsitem1
        '
        Me.Newsitem1.BackColor = System.Drawing.Color.Transparent
        Me.Newsitem1.Location = New System.Drawing.Point(38, 50)
        Me.Newsitem1.Name = "Newsitem1"
        Me.Newsitem1.Size = New System.Drawing.Size(320, 32)
        Me.Newsitem1.TabIndex = 44
        '
        'News1
        '
        Me.News1.BackColor = System.Drawing.Color.Transparent
        Me.News1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.News1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.News1.LinkColor = System.Drawing.Color.Black
        Me.News1.Location = New System.Drawing.Point(22, 26)
        Me.News1.Name = "News1"
        Me.News1.Size = New System.Drawing.Size(304, 16)
        Me.News1.TabIndex = 42
        '
        'lblWelcome
        '
        Me.lblWelcome.BackColor = System.Drawing.Color.Transparent
        Me.lblWelcome.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWelcome.ForeColor = System.Drawing.Color.Black
        Me.lblWelcome.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblWelcome.Location = New System.Drawing.Point(16, 89)
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.Size = New System.Drawing.Size(264, 24)
        Me.lblWelcome.TabIndex = 33
        Me.lblWelcome.Text = "        Welcome"
        Me.lblWelcome.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'workpanel
        '
        Me.workpanel.BackColor = System.Drawing.Color.Transparent
        Me.workpanel.Controls.Add(Me.work2)
        Me.workpanel.Controls.Add(Me.work1)
        Me.workpanel.Controls.Add(Me.work0)
        Me.workpanel.Controls.Add(Me.work4)
        Me.workpanel.Controls.Add(Me.work3)
        Me.workpanel.Location = New System.Drawing.Point(11, 26)
        Me.workpanel.Name = "workpanel"
        Me.workpanel.Size = New System.Drawing.Size(326, 84)
        Me.workpanel.TabIndex = 46
        '
        'work2
        '
        Me.work2.BackColor = System.Drawing.Color.Transparent
        Me.work2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.work2.LinkColor = System.Drawing.Color.Black
        Me.work2.Location = New System.Drawing.Point(-2, 32)
        Me.work2.Name = "work2"
        Me.work2.Size = New System.Drawing.Size(304, 16)
        Me.work2.TabIndex = 7
        '
        'work1
        '
        Me.work1.BackColor = System.Drawing.Color.Transparent
        Me.work1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.work1.LinkColor = System.Drawing.Color.Black
        Me.work1.Location = New System.Drawing.Point(-2, 16)
        Me.work1.Name = "work1"
        Me.work1.Size = New System.Drawing.Size(304, 16)
        Me.work1.TabIndex = 6
        '
        'work0
        '
        Me.work0.BackColor = System.Drawing.Color.Transparent
        Me.work0.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.work0.LinkColor = System.Drawing.Color.Black
        Me.work0.Location = New System.Drawing.Point(-2, 0)
        Me.work0.Name = "work0"
        Me.work0.Size = New System.Drawing.Size(304, 16)
        Me.work0.TabIndex = 5
        '
        'work4
        '
        Me.work4.BackColor = System.Drawing.Color.Transparent
        Me.work4.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.work4.LinkColor = System.Drawing.Color.Black
        Me.work4.Location = New System.Drawing.Point(-2, 64)
        Me.work4.Name = "work4"
        Me.work4.Size = New System.Drawing.Size(304, 16)
        Me.work4.TabIndex = 9
        '
        'work3
        '
        Me.work3.BackColor = System.Drawing.Color.Transparent
        Me.work3.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.work3.LinkColor = System.Drawing.Color.Black
        Me.work3.Location = New System.Drawing.Point(-2, 48)
        Me.work3.Name = "work3"
        Me.work3.Size = New System.Drawing.Size(304, 16)
        Me.work3.TabIndex = 8
        '
        'RibbonMenuButton7
        '
        Me.RibbonMenuButton7.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.A_Down
        Me.RibbonMenuButton7.BackColor = System.Drawing.Color.Transparent
        Me.RibbonMenuButton7.ColorBase = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.RibbonMenuButton7.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RibbonMenuButton7.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.RibbonMenuButton7.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.RibbonMenuButton7.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RibbonMenuButton7.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RibbonMenuButton7.FadingSpeed = 35
        Me.RibbonMenuButton7.FlatAppearance.BorderSize = 0
        Me.RibbonMenuButton7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RibbonMenuButton7.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.P_Not
        Me.RibbonMenuButton7.Image = CType(resources.GetObject("RibbonMenuButton7.Image"), System.Drawing.Image)
        Me.RibbonMenuButton7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RibbonMenuButton7.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.P_MenuText
        Me.RibbonMenuButton7.ImageOffset = 6
        Me.RibbonMenuButton7.IsPressed = False
        Me.RibbonMenuButton7.KeepPress = False
        Me.RibbonMenuButton7.Location = New System.Drawing.Point(17, 266)
        Me.RibbonMenuButton7.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.RibbonMenuButton7.MenuPos = New System.Drawing.Point(0, 0)
        Me.RibbonMenuButton7.Name = "RibbonMenuButton7"
        Me.RibbonMenuButton7.Radius = 6
        Me.RibbonMenuButton7.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.B_auto
        Me.RibbonMenuButton7.Size = New System.Drawing.Size(356, 27)
        Me.RibbonMenuButton7.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.S_none
        Me.RibbonMenuButton7.SplitDistance = 0
        Me.RibbonMenuButton7.TabIndex = 69
        Me.RibbonMenuButton7.Text = "My Tasks"
        Me.RibbonMenuButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RibbonMenuButton7.Title = ""
        Me.RibbonMenuButton7.UseVisualStyleBackColor = True
        '
        'LinkTasks
        '
        Me.LinkTasks.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.A_Down
        Me.LinkTasks.BackColor = System.Drawing.Color.Transparent
        Me.LinkTasks.ColorBase = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.LinkTasks.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkTasks.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.LinkTasks.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.LinkTasks.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkTasks.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkTasks.FadingSpeed = 35
        Me.LinkTasks.FlatAppearance.BorderSize = 0
        Me.LinkTasks.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LinkTasks.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.P_Not
        Me.LinkTasks.Image = CType(resources.GetObject("LinkTasks.Image"), System.Drawing.Image)
        Me.LinkTasks.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkTasks.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.P_MenuText
        Me.LinkTasks.ImageOffset = 6
        Me.LinkTasks.IsPressed = False
        Me.LinkTasks.KeepPress = False
        Me.LinkTasks.Location = New System.Drawing.Point(229, 159)
        Me.LinkTasks.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.LinkTasks.MenuPos = New System.Drawing.Point(0, 0)
        Me.LinkTasks.Name = "LinkTasks"
        Me.LinkTasks.Radius = 6
        Me.LinkTasks.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.B_auto
        Me.LinkTasks.Size = New System.Drawing.Size(219, 35)
        Me.LinkTasks.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.S_none
        Me.LinkTasks.SplitDistance = 0
        Me.LinkTasks.TabIndex = 67
        Me.LinkTasks.Text = "Open tasks"
        Me.LinkTasks.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.LinkTasks.Title = ""
        Me.LinkTasks.UseVisualStyleBackColor = True
        '
        'btnSync
        '
        Me.btnSync.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.A_Down
        Me.btnSync.BackColor = System.Drawing.Color.Transparent
        Me.btnSync.ColorBase = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.btnSync.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSync.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnSync.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.btnSync.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSync.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSync.FadingSpeed = 35
        Me.btnSync.FlatAppearance.BorderSize = 0
        Me.btnSync.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSync.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.P_Not
        Me.btnSync.Image = CType(resources.GetObject("btnSync.Image"), System.Drawing.Image)
        Me.btnSync.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSync.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.P_MenuText
        Me.btnSync.ImageOffset = 6
        Me.btnSync.IsPressed = False
        Me.btnSync.KeepPress = False
        Me.btnSync.Location = New System.Drawing.Point(17, 200)
        Me.btnSync.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.btnSync.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnSync.Name = "btnSync"
        Me.btnSync.Radius = 6
        Me.btnSync.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.B_auto
        Me.btnSync.Size = New System.Drawing.Size(187, 35)
        Me.btnSync.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.S_none
        Me.btnSync.SplitDistance = 0
        Me.btnSync.TabIndex = 66
        Me.btnSync.Text = "Synchronise my clients"
        Me.btnSync.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSync.Title = ""
        Me.btnSync.UseVisualStyleBackColor = True
        Me.btnSync.Visible = False
        '
        'Status
        '
        Me.Status.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Status.Location = New System.Drawing.Point(0, 690)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(860, 40)
        Me.Status.TabIndex = 52
        '
        'URLLink1
        '
        Me.URLLink1.BackColor = System.Drawing.Color.Transparent
        Me.URLLink1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.URLLink1.LinkColor = System.Drawing.Color.Black
        Me.URLLink1.Location = New System.Drawing.Point(11, 17)
        Me.URLLink1.Name = "URLLink1"
        Me.URLLink1.Size = New System.Drawing.Size(328, 16)
        Me.URLLink1.TabIndex = 54
        '
        'lnkNewsMore
        '
        Me.lnkNewsMore.BackColor = System.Drawing.Color.Transparent
        Me.lnkNewsMore.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkNewsMore.LinkColor = System.Drawing.Color.Black
        Me.lnkNewsMore.Location = New System.Drawing.Point(22, 154)
        Me.lnkNewsMore.Name = "lnkNewsMore"
        Me.lnkNewsMore.Size = New System.Drawing.Size(304, 16)
        Me.lnkNewsMore.TabIndex = 55
        '
        'URLLink2
        '
        Me.URLLink2.BackColor = System.Drawing.Color.Transparent
        Me.URLLink2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.URLLink2.LinkColor = System.Drawing.Color.Black
        Me.URLLink2.Location = New System.Drawing.Point(10, 33)
        Me.URLLink2.Name = "URLLink2"
        Me.URLLink2.Size = New System.Drawing.Size(328, 16)
        Me.URLLink2.TabIndex = 56
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Location = New System.Drawing.Point(466, 717)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(304, 32)
        Me.PictureBox2.TabIndex = 57
        Me.PictureBox2.TabStop = False
        '
        'lblTechContact
        '
        Me.lblTechContact.Location = New System.Drawing.Point(188, 31)
        Me.lblTechContact.Name = "lblTechContact"
        Me.lblTechContact.Size = New System.Drawing.Size(128, 16)
        Me.lblTechContact.TabIndex = 58
        Me.lblTechContact.Text = "tel: 0100 000 0000"
        '
        'lnkOnlineSupport
        '
        Me.lnkOnlineSupport.BackColor = System.Drawing.Color.Transparent
        Me.lnkOnlineSupport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkOnlineSupport.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.lnkOnlineSupport.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkOnlineSupport.LinkColor = System.Drawing.Color.Black
        Me.lnkOnlineSupport.Location = New System.Drawing.Point(20, 43)
        Me.lnkOnlineSupport.Name = "lnkOnlineSupport"
        Me.lnkOnlineSupport.Size = New System.Drawing.Size(401, 16)
        Me.lnkOnlineSupport.TabIndex = 59
        Me.lnkOnlineSupport.TabStop = True
        Me.lnkOnlineSupport.Text = "Online technical support"
        '
        'btnRunTests
        '
        Me.btnRunTests.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRunTests.Location = New System.Drawing.Point(424, 706)
        Me.btnRunTests.Name = "btnRunTests"
        Me.btnRunTests.Size = New System.Drawing.Size(80, 24)
        Me.btnRunTests.TabIndex = 60
        Me.btnRunTests.Text = "Run tests"
        Me.btnRunTests.Visible = False
        '
        'lblContactDetails
        '
        Me.lblContactDetails.Location = New System.Drawing.Point(20, 27)
        Me.lblContactDetails.Name = "lblContactDetails"
        Me.lblContactDetails.Size = New System.Drawing.Size(401, 16)
        Me.lblContactDetails.TabIndex = 61
        '
        'lblSiteRef
        '
        Me.lblSiteRef.Location = New System.Drawing.Point(20, 59)
        Me.lblSiteRef.Name = "lblSiteRef"
        Me.lblSiteRef.Size = New System.Drawing.Size(401, 16)
        Me.lblSiteRef.TabIndex = 62
        '
        'RibbonMenuButton1
        '
        Me.RibbonMenuButton1.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.A_Down
        Me.RibbonMenuButton1.BackColor = System.Drawing.Color.Transparent
        Me.RibbonMenuButton1.ColorBase = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.RibbonMenuButton1.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RibbonMenuButton1.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.RibbonMenuButton1.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.RibbonMenuButton1.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RibbonMenuButton1.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RibbonMenuButton1.FadingSpeed = 35
        Me.RibbonMenuButton1.FlatAppearance.BorderSize = 0
        Me.RibbonMenuButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RibbonMenuButton1.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.P_Not
        Me.RibbonMenuButton1.Image = CType(resources.GetObject("RibbonMenuButton1.Image"), System.Drawing.Image)
        Me.RibbonMenuButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RibbonMenuButton1.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.P_MenuText
        Me.RibbonMenuButton1.ImageOffset = 6
        Me.RibbonMenuButton1.IsPressed = False
        Me.RibbonMenuButton1.KeepPress = False
        Me.RibbonMenuButton1.Location = New System.Drawing.Point(16, 118)
        Me.RibbonMenuButton1.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.RibbonMenuButton1.MenuPos = New System.Drawing.Point(0, 0)
        Me.RibbonMenuButton1.Name = "RibbonMenuButton1"
        Me.RibbonMenuButton1.Radius = 6
        Me.RibbonMenuButton1.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.B_auto
        Me.RibbonMenuButton1.Size = New System.Drawing.Size(187, 35)
        Me.RibbonMenuButton1.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.S_none
        Me.RibbonMenuButton1.SplitDistance = 0
        Me.RibbonMenuButton1.TabIndex = 63
        Me.RibbonMenuButton1.Text = "Create new client"
        Me.RibbonMenuButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RibbonMenuButton1.Title = ""
        Me.RibbonMenuButton1.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(860, 86)
        Me.PictureBox3.TabIndex = 64
        Me.PictureBox3.TabStop = False
        '
        'RibbonMenuButton2
        '
        Me.RibbonMenuButton2.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.A_Down
        Me.RibbonMenuButton2.BackColor = System.Drawing.Color.Transparent
        Me.RibbonMenuButton2.ColorBase = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.RibbonMenuButton2.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RibbonMenuButton2.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.RibbonMenuButton2.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.RibbonMenuButton2.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RibbonMenuButton2.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RibbonMenuButton2.FadingSpeed = 35
        Me.RibbonMenuButton2.FlatAppearance.BorderSize = 0
        Me.RibbonMenuButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RibbonMenuButton2.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.P_Not
        Me.RibbonMenuButton2.Image = CType(resources.GetObject("RibbonMenuButton2.Image"), System.Drawing.Image)
        Me.RibbonMenuButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RibbonMenuButton2.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.P_MenuText
        Me.RibbonMenuButton2.ImageOffset = 6
        Me.RibbonMenuButton2.IsPressed = False
        Me.RibbonMenuButton2.KeepPress = False
        Me.RibbonMenuButton2.Location = New System.Drawing.Point(16, 159)
        Me.RibbonMenuButton2.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.RibbonMenuButton2.MenuPos = New System.Drawing.Point(0, 0)
        Me.RibbonMenuButton2.Name = "RibbonMenuButton2"
        Me.RibbonMenuButton2.Radius = 6
        Me.RibbonMenuButton2.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.B_auto
        Me.RibbonMenuButton2.Size = New System.Drawing.Size(187, 35)
        Me.RibbonMenuButton2.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.S_none
        Me.RibbonMenuButton2.SplitDistance = 0
        Me.RibbonMenuButton2.TabIndex = 65
        Me.RibbonMenuButton2.Text = "Find/Edit an existing client"
        Me.RibbonMenuButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RibbonMenuButton2.Title = ""
        Me.RibbonMenuButton2.UseVisualStyleBackColor = True
        '
        'LinkNewBus
        '
        Me.LinkNewBus.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.A_Down
        Me.LinkNewBus.BackColor = System.Drawing.Color.Transparent
        Me.LinkNewBus.ColorBase = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.LinkNewBus.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkNewBus.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.LinkNewBus.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.LinkNewBus.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkNewBus.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkNewBus.FadingSpeed = 35
        Me.LinkNewBus.FlatAppearance.BorderSize = 0
        Me.LinkNewBus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LinkNewBus.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.P_Not
        Me.LinkNewBus.Image = CType(resources.GetObject("LinkNewBus.Image"), System.Drawing.Image)
        Me.LinkNewBus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkNewBus.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.P_MenuText
        Me.LinkNewBus.ImageOffset = 6
        Me.LinkNewBus.IsPressed = False
        Me.LinkNewBus.KeepPress = False
        Me.LinkNewBus.Location = New System.Drawing.Point(229, 118)
        Me.LinkNewBus.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.LinkNewBus.MenuPos = New System.Drawing.Point(0, 0)
        Me.LinkNewBus.Name = "LinkNewBus"
        Me.LinkNewBus.Radius = 6
        Me.LinkNewBus.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.B_auto
        Me.LinkNewBus.Size = New System.Drawing.Size(219, 35)
        Me.LinkNewBus.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.S_none
        Me.LinkNewBus.SplitDistance = 0
        Me.LinkNewBus.TabIndex = 66
        Me.LinkNewBus.Text = "New business"
        Me.LinkNewBus.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.LinkNewBus.Title = ""
        Me.LinkNewBus.UseVisualStyleBackColor = True
        '
        'RibbonMenuButton6
        '
        Me.RibbonMenuButton6.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.A_Down
        Me.RibbonMenuButton6.BackColor = System.Drawing.Color.Transparent
        Me.RibbonMenuButton6.ColorBase = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.RibbonMenuButton6.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RibbonMenuButton6.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.RibbonMenuButton6.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.RibbonMenuButton6.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RibbonMenuButton6.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RibbonMenuButton6.FadingSpeed = 35
        Me.RibbonMenuButton6.FlatAppearance.BorderSize = 0
        Me.RibbonMenuButton6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RibbonMenuButton6.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.P_Not
        Me.RibbonMenuButton6.Image = CType(resources.GetObject("RibbonMenuButton6.Image"), System.Drawing.Image)
        Me.RibbonMenuButton6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RibbonMenuButton6.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.P_MenuText
        Me.RibbonMenuButton6.ImageOffset = 6
        Me.RibbonMenuButton6.IsPressed = False
        Me.RibbonMenuButton6.KeepPress = False
        Me.RibbonMenuButton6.Location = New System.Drawing.Point(399, 415)
        Me.RibbonMenuButton6.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.RibbonMenuButton6.MenuPos = New System.Drawing.Point(0, 0)
        Me.RibbonMenuButton6.Name = "RibbonMenuButton6"
        Me.RibbonMenuButton6.Radius = 6
        Me.RibbonMenuButton6.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.B_auto
        Me.RibbonMenuButton6.Size = New System.Drawing.Size(438, 27)
        Me.RibbonMenuButton6.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.S_none
        Me.RibbonMenuButton6.SplitDistance = 0
        Me.RibbonMenuButton6.TabIndex = 68
        Me.RibbonMenuButton6.Text = "News"
        Me.RibbonMenuButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RibbonMenuButton6.Title = ""
        Me.RibbonMenuButton6.UseVisualStyleBackColor = True
        '
        'RibbonMenuButton8
        '
        Me.RibbonMenuButton8.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.A_Down
        Me.RibbonMenuButton8.BackColor = System.Drawing.Color.Transparent
        Me.RibbonMenuButton8.ColorBase = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.RibbonMenuButton8.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RibbonMenuButton8.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.RibbonMenuButton8.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.RibbonMenuButton8.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RibbonMenuButton8.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RibbonMenuButton8.FadingSpeed = 35
        Me.RibbonMenuButton8.FlatAppearance.BorderSize = 0
        Me.RibbonMenuButton8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RibbonMenuButton8.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.P_Not
        Me.RibbonMenuButton8.Image = CType(resources.GetObject("RibbonMenuButton8.Image"), System.Drawing.Image)
        Me.RibbonMenuButton8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RibbonMenuButton8.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.P_MenuText
        Me.RibbonMenuButton8.ImageOffset = 6
        Me.RibbonMenuButton8.IsPressed = False
        Me.RibbonMenuButton8.KeepPress = False
        Me.RibbonMenuButton8.Location = New System.Drawing.Point(16, 571)
        Me.RibbonMenuButton8.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.RibbonMenuButton8.MenuPos = New System.Drawing.Point(0, 0)
        Me.RibbonMenuButton8.Name = "RibbonMenuButton8"
        Me.RibbonMenuButton8.Radius = 6
        Me.RibbonMenuButton8.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.B_auto
        Me.RibbonMenuButton8.Size = New System.Drawing.Size(357, 27)
        Me.RibbonMenuButton8.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.S_none
        Me.RibbonMenuButton8.SplitDistance = 0
        Me.RibbonMenuButton8.TabIndex = 70
        Me.RibbonMenuButton8.Text = "Links"
        Me.RibbonMenuButton8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RibbonMenuButton8.Title = ""
        Me.RibbonMenuButton8.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.workpanel)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 277)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(350, 127)
        Me.GroupBox1.TabIndex = 71
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LastPanel)
        Me.GroupBox2.Location = New System.Drawing.Point(19, 428)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(350, 127)
        Me.GroupBox2.TabIndex = 72
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox2"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.URLLink1)
        Me.GroupBox3.Controls.Add(Me.URLLink2)
        Me.GroupBox3.Location = New System.Drawing.Point(19, 586)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(350, 59)
        Me.GroupBox3.TabIndex = 73
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "GroupBox3"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.News1)
        Me.GroupBox4.Controls.Add(Me.Newsitem1)
        Me.GroupBox4.Controls.Add(Me.News2)
        Me.GroupBox4.Controls.Add(Me.Newsitem2)
        Me.GroupBox4.Controls.Add(Me.lnkNewsMore)
        Me.GroupBox4.Location = New System.Drawing.Point(399, 428)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(438, 217)
        Me.GroupBox4.TabIndex = 74
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "GroupBox4"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lblContactDetails)
        Me.GroupBox5.Controls.Add(Me.LinkSupportMyfiles)
        Me.GroupBox5.Controls.Add(Me.lblTechContact)
        Me.GroupBox5.Controls.Add(Me.lnkOnlineSupport)
        Me.GroupBox5.Controls.Add(Me.lblSiteRef)
        Me.GroupBox5.Location = New System.Drawing.Point(400, 277)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(437, 127)
        Me.GroupBox5.TabIndex = 75
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "GroupBox5"
        '
        'RibbonMenuButton5
        '
        Me.RibbonMenuButton5.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.A_Down
        Me.RibbonMenuButton5.BackColor = System.Drawing.Color.Transparent
        Me.RibbonMenuButton5.ColorBase = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.RibbonMenuButton5.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RibbonMenuButton5.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.RibbonMenuButton5.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.RibbonMenuButton5.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RibbonMenuButton5.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RibbonMenuButton5.FadingSpeed = 35
        Me.RibbonMenuButton5.FlatAppearance.BorderSize = 0
        Me.RibbonMenuButton5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RibbonMenuButton5.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.P_Not
        Me.RibbonMenuButton5.Image = CType(resources.GetObject("RibbonMenuButton5.Image"), System.Drawing.Image)
        Me.RibbonMenuButton5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RibbonMenuButton5.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.P_MenuText
        Me.RibbonMenuButton5.ImageOffset = 6
        Me.RibbonMenuButton5.IsPressed = False
        Me.RibbonMenuButton5.KeepPress = False
        Me.RibbonMenuButton5.Location = New System.Drawing.Point(399, 266)
        Me.RibbonMenuButton5.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.RibbonMenuButton5.MenuPos = New System.Drawing.Point(0, 0)
        Me.RibbonMenuButton5.Name = "RibbonMenuButton5"
        Me.RibbonMenuButton5.Radius = 6
        Me.RibbonMenuButton5.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.B_auto
        Me.RibbonMenuButton5.Size = New System.Drawing.Size(438, 27)
        Me.RibbonMenuButton5.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.S_none
        Me.RibbonMenuButton5.SplitDistance = 0
        Me.RibbonMenuButton5.TabIndex = 76
        Me.RibbonMenuButton5.Text = "Support"
        Me.RibbonMenuButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RibbonMenuButton5.Title = ""
        Me.RibbonMenuButton5.UseVisualStyleBackColor = True
        '
        'pnlPictureBox
        '
        Me.pnlPictureBox.Controls.Add(Me.PictureBox4)
        Me.pnlPictureBox.Location = New System.Drawing.Point(454, 94)
        Me.pnlPictureBox.Name = "pnlPictureBox"
        Me.pnlPictureBox.Size = New System.Drawing.Size(383, 166)
        Me.pnlPictureBox.TabIndex = 79
        '
        'PictureBox4
        '
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox4.Location = New System.Drawing.Point(217, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(166, 166)
        Me.PictureBox4.TabIndex = 79
        Me.PictureBox4.TabStop = False
        '
        'PanelSupport
        '
        Me.PanelSupport.Controls.Add(Me.Import)
        Me.PanelSupport.Controls.Add(Me.ButtonDebug)
        Me.PanelSupport.Controls.Add(Me.ButtonViewServerLog)
        Me.PanelSupport.Controls.Add(Me.ButtonViewLocalLog)
        Me.PanelSupport.Controls.Add(Me.ButtonChangeVersion)
        Me.PanelSupport.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelSupport.Location = New System.Drawing.Point(0, 663)
        Me.PanelSupport.Name = "PanelSupport"
        Me.PanelSupport.Size = New System.Drawing.Size(860, 27)
        Me.PanelSupport.TabIndex = 80
        Me.PanelSupport.Visible = False
        '
        'Import
        '
        Me.Import.Location = New System.Drawing.Point(499, 2)
        Me.Import.Name = "Import"
        Me.Import.Size = New System.Drawing.Size(75, 23)
        Me.Import.TabIndex = 5
        Me.Import.Text = "Import"
        Me.Import.UseVisualStyleBackColor = True
        '
        'ButtonDebug
        '
        Me.ButtonDebug.Location = New System.Drawing.Point(418, 2)
        Me.ButtonDebug.Name = "ButtonDebug"
        Me.ButtonDebug.Size = New System.Drawing.Size(75, 23)
        Me.ButtonDebug.TabIndex = 4
        Me.ButtonDebug.Text = "Debug"
        Me.ButtonDebug.UseVisualStyleBackColor = True
        '
        'ButtonViewServerLog
        '
        Me.ButtonViewServerLog.Enabled = False
        Me.ButtonViewServerLog.Location = New System.Drawing.Point(277, 2)
        Me.ButtonViewServerLog.Name = "ButtonViewServerLog"
        Me.ButtonViewServerLog.Size = New System.Drawing.Size(135, 22)
        Me.ButtonViewServerLog.TabIndex = 2
        Me.ButtonViewServerLog.Text = "View Server Error Log"
        Me.ButtonViewServerLog.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonViewServerLog.UseVisualStyleBackColor = True
        '
        'ButtonViewLocalLog
        '
        Me.ButtonViewLocalLog.Location = New System.Drawing.Point(136, 2)
        Me.ButtonViewLocalLog.Name = "ButtonViewLocalLog"
        Me.ButtonViewLocalLog.Size = New System.Drawing.Size(135, 22)
        Me.ButtonViewLocalLog.TabIndex = 1
        Me.ButtonViewLocalLog.Text = "View Local Error Log"
        Me.ButtonViewLocalLog.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonViewLocalLog.UseVisualStyleBackColor = True
        '
        'ButtonChangeVersion
        '
        Me.ButtonChangeVersion.Location = New System.Drawing.Point(19, 2)
        Me.ButtonChangeVersion.Name = "ButtonChangeVersion"
        Me.ButtonChangeVersion.Size = New System.Drawing.Size(111, 22)
        Me.ButtonChangeVersion.TabIndex = 0
        Me.ButtonChangeVersion.Text = "Change Version"
        Me.ButtonChangeVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonChangeVersion.UseVisualStyleBackColor = True
        '
        'Start
        '
        Me.Controls.Add(Me.PanelSupport)
        Me.Controls.Add(Me.pnlPictureBox)
        Me.Controls.Add(Me.RibbonMenuButton5)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.RibbonMenuButton1)
        Me.Controls.Add(Me.lblWelcome)
        Me.Controls.Add(Me.RibbonMenuButton6)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.RibbonMenuButton8)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.RibbonMenuButton4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.RibbonMenuButton7)
        Me.Controls.Add(Me.btnSync)
        Me.Controls.Add(Me.LinkTasks)
        Me.Controls.Add(Me.LinkNewBus)
        Me.Controls.Add(Me.RibbonMenuButton2)
        Me.Controls.Add(Me.btnRunTests)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Name = "Start"
        Me.Size = New System.Drawing.Size(860, 730)
        Me.LastPanel.ResumeLayout(False)
        Me.workpanel.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.pnlPictureBox.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSupport.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
