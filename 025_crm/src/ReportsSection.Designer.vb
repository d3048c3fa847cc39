Partial Class ReportsSection
    Inherits BaseScreen

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblRegion As System.Windows.Forms.Label
    Friend WithEvents cboRegion As System.Windows.Forms.ComboBox
    Friend WithEvents LabelReportsXmlversion As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DeselectAdvisors As System.Windows.Forms.Button
    Friend WithEvents SelectAllAdvisors As System.Windows.Forms.Button
    Friend WithEvents Header1 As crm.Header
    Friend WithEvents rList As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pType As System.Windows.Forms.ComboBox
    Friend WithEvents BtnRun As System.Windows.Forms.Button
    Friend WithEvents btnExcel As System.Windows.Forms.Button
    Friend WithEvents EndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents StartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Description As System.Windows.Forms.Label
    Friend WithEvents Branch As System.Windows.Forms.ComboBox
    Friend WithEvents lblBranchTeam As System.Windows.Forms.Label
    Friend WithEvents cboProvider As System.Windows.Forms.ComboBox
    Friend WithEvents cboPipeline As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BisSource As crm.BisSource
    Friend WithEvents PanelAutoReport As System.Windows.Forms.Panel
    Friend WithEvents lnkAddReport As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkViewSchedule As System.Windows.Forms.LinkLabel
    Friend WithEvents AdvisorList As crm.AdvisorList
#Region " Windows Form Designer generated code "
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.rList = New System.Windows.Forms.ListBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DeselectAdvisors = New System.Windows.Forms.Button
        Me.SelectAllAdvisors = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelReportsXmlversion = New System.Windows.Forms.Label
        Me.cboRegion = New System.Windows.Forms.ComboBox
        Me.lblRegion = New System.Windows.Forms.Label
        Me.PanelAutoReport = New System.Windows.Forms.Panel
        Me.lnkViewSchedule = New System.Windows.Forms.LinkLabel
        Me.lnkAddReport = New System.Windows.Forms.LinkLabel
        Me.cboPipeline = New System.Windows.Forms.ComboBox
        Me.Branch = New System.Windows.Forms.ComboBox
        Me.EndDate = New System.Windows.Forms.DateTimePicker
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblBranchTeam = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.pType = New System.Windows.Forms.ComboBox
        Me.btnExcel = New System.Windows.Forms.Button
        Me.BtnRun = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.StartDate = New System.Windows.Forms.DateTimePicker
        Me.cboProvider = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Description = New System.Windows.Forms.Label
        Me.AdvisorList = New crm.AdvisorList
        Me.BisSource = New crm.BisSource
        Me.Header1 = New crm.Header
        Me.GroupBox1.SuspendLayout()
        Me.PanelAutoReport.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'rList
        '
        Me.rList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rList.Location = New System.Drawing.Point(8, 56)
        Me.rList.Name = "rList"
        Me.rList.Size = New System.Drawing.Size(920, 251)
        Me.rList.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.DeselectAdvisors)
        Me.GroupBox1.Controls.Add(Me.SelectAllAdvisors)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.LabelReportsXmlversion)
        Me.GroupBox1.Controls.Add(Me.cboRegion)
        Me.GroupBox1.Controls.Add(Me.lblRegion)
        Me.GroupBox1.Controls.Add(Me.AdvisorList)
        Me.GroupBox1.Controls.Add(Me.PanelAutoReport)
        Me.GroupBox1.Controls.Add(Me.BisSource)
        Me.GroupBox1.Controls.Add(Me.cboPipeline)
        Me.GroupBox1.Controls.Add(Me.Branch)
        Me.GroupBox1.Controls.Add(Me.EndDate)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.lblBranchTeam)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.pType)
        Me.GroupBox1.Controls.Add(Me.btnExcel)
        Me.GroupBox1.Controls.Add(Me.BtnRun)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.StartDate)
        Me.GroupBox1.Controls.Add(Me.cboProvider)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 380)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(920, 356)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Report Selection"
        '
        'DeselectAdvisors
        '
        Me.DeselectAdvisors.Location = New System.Drawing.Point(489, 156)
        Me.DeselectAdvisors.Name = "DeselectAdvisors"
        Me.DeselectAdvisors.Size = New System.Drawing.Size(99, 23)
        Me.DeselectAdvisors.TabIndex = 34
        Me.DeselectAdvisors.Text = "Deselect All"
        Me.DeselectAdvisors.UseVisualStyleBackColor = True
        '
        'SelectAllAdvisors
        '
        Me.SelectAllAdvisors.Location = New System.Drawing.Point(384, 156)
        Me.SelectAllAdvisors.Name = "SelectAllAdvisors"
        Me.SelectAllAdvisors.Size = New System.Drawing.Size(99, 23)
        Me.SelectAllAdvisors.TabIndex = 33
        Me.SelectAllAdvisors.Text = "Select All"
        Me.SelectAllAdvisors.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 330)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Version"
        '
        'LabelReportsXmlversion
        '
        Me.LabelReportsXmlversion.AutoSize = True
        Me.LabelReportsXmlversion.Location = New System.Drawing.Point(58, 330)
        Me.LabelReportsXmlversion.Name = "LabelReportsXmlversion"
        Me.LabelReportsXmlversion.Size = New System.Drawing.Size(101, 13)
        Me.LabelReportsXmlversion.TabIndex = 27
        Me.LabelReportsXmlversion.Text = "Reports Xml version"
        '
        'cboRegion
        '
        Me.cboRegion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRegion.Enabled = False
        Me.cboRegion.FormattingEnabled = True
        Me.cboRegion.Items.AddRange(New Object() {"", "North East/Yorkshire", "North West", "Midlands", "South West", "Home Counties/East Anglia", "South East", "London", "Scotland and Northern Ireland"})
        Me.cboRegion.Location = New System.Drawing.Point(112, 46)
        Me.cboRegion.Name = "cboRegion"
        Me.cboRegion.Size = New System.Drawing.Size(200, 21)
        Me.cboRegion.TabIndex = 26
        Me.cboRegion.Visible = False
        '
        'lblRegion
        '
        Me.lblRegion.AutoSize = True
        Me.lblRegion.Location = New System.Drawing.Point(16, 47)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Size = New System.Drawing.Size(41, 13)
        Me.lblRegion.TabIndex = 25
        Me.lblRegion.Text = "Region"
        Me.lblRegion.Visible = False
        '
        'PanelAutoReport
        '
        Me.PanelAutoReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelAutoReport.Controls.Add(Me.lnkViewSchedule)
        Me.PanelAutoReport.Controls.Add(Me.lnkAddReport)
        Me.PanelAutoReport.Location = New System.Drawing.Point(15, 284)
        Me.PanelAutoReport.Name = "PanelAutoReport"
        Me.PanelAutoReport.Size = New System.Drawing.Size(344, 32)
        Me.PanelAutoReport.TabIndex = 22
        Me.PanelAutoReport.Visible = False
        '
        'lnkViewSchedule
        '
        Me.lnkViewSchedule.Location = New System.Drawing.Point(160, 8)
        Me.lnkViewSchedule.Name = "lnkViewSchedule"
        Me.lnkViewSchedule.Size = New System.Drawing.Size(144, 16)
        Me.lnkViewSchedule.TabIndex = 1
        Me.lnkViewSchedule.TabStop = True
        Me.lnkViewSchedule.Text = "View Report schedule"
        '
        'lnkAddReport
        '
        Me.lnkAddReport.Location = New System.Drawing.Point(0, 8)
        Me.lnkAddReport.Name = "lnkAddReport"
        Me.lnkAddReport.Size = New System.Drawing.Size(144, 16)
        Me.lnkAddReport.TabIndex = 0
        Me.lnkAddReport.TabStop = True
        Me.lnkAddReport.Text = "Add to Report schedule"
        '
        'cboPipeline
        '
        Me.cboPipeline.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPipeline.Enabled = False
        Me.cboPipeline.Location = New System.Drawing.Point(112, 101)
        Me.cboPipeline.Name = "cboPipeline"
        Me.cboPipeline.Size = New System.Drawing.Size(112, 21)
        Me.cboPipeline.TabIndex = 19
        '
        'Branch
        '
        Me.Branch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Branch.Enabled = False
        Me.Branch.Location = New System.Drawing.Point(112, 74)
        Me.Branch.Name = "Branch"
        Me.Branch.Size = New System.Drawing.Size(152, 21)
        Me.Branch.Sorted = True
        Me.Branch.TabIndex = 18
        '
        'EndDate
        '
        Me.EndDate.Enabled = False
        Me.EndDate.Location = New System.Drawing.Point(328, 20)
        Me.EndDate.Name = "EndDate"
        Me.EndDate.Size = New System.Drawing.Size(136, 20)
        Me.EndDate.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 101)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 16)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Pipeline Allocation"
        '
        'lblBranchTeam
        '
        Me.lblBranchTeam.Location = New System.Drawing.Point(16, 74)
        Me.lblBranchTeam.Name = "lblBranchTeam"
        Me.lblBranchTeam.Size = New System.Drawing.Size(93, 21)
        Me.lblBranchTeam.TabIndex = 17
        Me.lblBranchTeam.Text = "Branch/Team"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(264, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "End Date"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(435, 287)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Type"
        Me.Label4.Visible = False
        '
        'pType
        '
        Me.pType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.pType.Enabled = False
        Me.pType.Location = New System.Drawing.Point(489, 284)
        Me.pType.Name = "pType"
        Me.pType.Size = New System.Drawing.Size(136, 21)
        Me.pType.TabIndex = 5
        Me.pType.Visible = False
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExcel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExcel.Location = New System.Drawing.Point(704, 324)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(104, 24)
        Me.btnExcel.TabIndex = 7
        Me.btnExcel.Text = "Open In Excel"
        '
        'BtnRun
        '
        Me.BtnRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnRun.Enabled = False
        Me.BtnRun.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnRun.Location = New System.Drawing.Point(816, 324)
        Me.BtnRun.Name = "BtnRun"
        Me.BtnRun.Size = New System.Drawing.Size(96, 24)
        Me.BtnRun.TabIndex = 6
        Me.BtnRun.Text = "Run"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Start Date"
        '
        'StartDate
        '
        Me.StartDate.Enabled = False
        Me.StartDate.Location = New System.Drawing.Point(112, 20)
        Me.StartDate.Name = "StartDate"
        Me.StartDate.Size = New System.Drawing.Size(136, 20)
        Me.StartDate.TabIndex = 11
        '
        'cboProvider
        '
        Me.cboProvider.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboProvider.Enabled = False
        Me.cboProvider.Location = New System.Drawing.Point(696, 284)
        Me.cboProvider.Name = "cboProvider"
        Me.cboProvider.Size = New System.Drawing.Size(216, 21)
        Me.cboProvider.TabIndex = 3
        Me.cboProvider.Visible = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(642, 287)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Provider"
        Me.Label3.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(336, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Advisor"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Description)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 312)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(920, 64)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Description"
        '
        'Description
        '
        Me.Description.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Description.Location = New System.Drawing.Point(3, 16)
        Me.Description.Name = "Description"
        Me.Description.Size = New System.Drawing.Size(914, 45)
        Me.Description.TabIndex = 0
        '
        'AdvisorList
        '
        Me.AdvisorList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AdvisorList.BackColor = System.Drawing.SystemColors.ControlLight
        Me.AdvisorList.Location = New System.Drawing.Point(384, 69)
        Me.AdvisorList.Name = "AdvisorList"
        Me.AdvisorList.Size = New System.Drawing.Size(528, 81)
        Me.AdvisorList.TabIndex = 24
        '
        'BisSource
        '
        Me.BisSource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BisSource.BusinessSource = ""
        Me.BisSource.CodeRef = ""
        Me.BisSource.Enabled = False
        Me.BisSource.Location = New System.Drawing.Point(15, 196)
        Me.BisSource.Name = "BisSource"
        Me.BisSource.ReadOnly = False
        Me.BisSource.ShowActiveDataOnly = False
        Me.BisSource.Size = New System.Drawing.Size(816, 82)
        Me.BisSource.TabIndex = 21
        Me.BisSource.UseList = True
        '
        'Header1
        '
        Me.Header1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(936, 48)
        Me.Header1.TabIndex = 0
        Me.Header1.Title = "Header"
        '
        'ReportsSection
        '
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.rList)
        Me.Controls.Add(Me.Header1)
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 756)
        Me.Name = "ReportsSection"
        Me.Size = New System.Drawing.Size(936, 756)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanelAutoReport.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
