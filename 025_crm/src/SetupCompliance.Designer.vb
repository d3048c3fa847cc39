<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetupCompliance
    Inherits crm.BaseScreen

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabMort As System.Windows.Forms.TabPage
    Friend WithEvents Mort1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Mort2 As System.Windows.Forms.CheckBox
    Friend WithEvents Mort3 As System.Windows.Forms.CheckBox
    Friend WithEvents Mort4 As System.Windows.Forms.CheckBox
    Friend WithEvents Mort5 As System.Windows.Forms.CheckBox
    Friend WithEvents Mort6 As System.Windows.Forms.CheckBox
    Friend WithEvents Mort7 As System.Windows.Forms.CheckBox
    Friend WithEvents Mort8 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMinAudits As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtHignRiskOver As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTrain As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtUnqual As System.Windows.Forms.TextBox
    Friend WithEvents Mort1LTV As System.Windows.Forms.TextBox
    Friend WithEvents txtAuditsPerYear As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboFileCheckWhen As System.Windows.Forms.ComboBox
    Friend WithEvents chkCheckAllHighRisk As System.Windows.Forms.CheckBox
    Friend WithEvents chkCreateTaskForAudit As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dteComplianceStart As crm.DateLookup
    Friend WithEvents txtCaseValue As System.Windows.Forms.TextBox
    Friend WithEvents Mort9 As System.Windows.Forms.CheckBox
    Friend WithEvents Mort10 As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Ins1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeInsurance As System.Windows.Forms.CheckBox
    Friend WithEvents Mort11 As System.Windows.Forms.CheckBox
    Friend WithEvents Header1 As crm.Header

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabMort = New System.Windows.Forms.TabPage
        Me.Mort10 = New System.Windows.Forms.CheckBox
        Me.Mort11 = New System.Windows.Forms.CheckBox
        Me.Ins1 = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCaseValue = New System.Windows.Forms.TextBox
        Me.Mort9 = New System.Windows.Forms.CheckBox
        Me.Mort1LTV = New System.Windows.Forms.TextBox
        Me.Mort8 = New System.Windows.Forms.CheckBox
        Me.Mort7 = New System.Windows.Forms.CheckBox
        Me.Mort6 = New System.Windows.Forms.CheckBox
        Me.Mort5 = New System.Windows.Forms.CheckBox
        Me.Mort4 = New System.Windows.Forms.CheckBox
        Me.Mort3 = New System.Windows.Forms.CheckBox
        Me.Mort2 = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Mort1 = New System.Windows.Forms.CheckBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtAuditsPerYear = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtUnqual = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtTrain = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtHignRiskOver = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtMinAudits = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboFileCheckWhen = New System.Windows.Forms.ComboBox
        Me.chkCheckAllHighRisk = New System.Windows.Forms.CheckBox
        Me.chkCreateTaskForAudit = New System.Windows.Forms.CheckBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.dteComplianceStart = New crm.DateLookup
        Me.Header1 = New crm.Header
        Me.chkIncludeInsurance = New System.Windows.Forms.CheckBox
        Me.TabControl1.SuspendLayout()
        Me.TabMort.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabMort)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(16, 72)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(688, 256)
        Me.TabControl1.TabIndex = 0
        '
        'TabMort
        '
        Me.TabMort.Controls.Add(Me.Mort10)
        Me.TabMort.Controls.Add(Me.Mort11)
        Me.TabMort.Controls.Add(Me.Ins1)
        Me.TabMort.Controls.Add(Me.Label13)
        Me.TabMort.Controls.Add(Me.txtCaseValue)
        Me.TabMort.Controls.Add(Me.Mort9)
        Me.TabMort.Controls.Add(Me.Mort1LTV)
        Me.TabMort.Controls.Add(Me.Mort8)
        Me.TabMort.Controls.Add(Me.Mort7)
        Me.TabMort.Controls.Add(Me.Mort6)
        Me.TabMort.Controls.Add(Me.Mort5)
        Me.TabMort.Controls.Add(Me.Mort4)
        Me.TabMort.Controls.Add(Me.Mort3)
        Me.TabMort.Controls.Add(Me.Mort2)
        Me.TabMort.Controls.Add(Me.Label1)
        Me.TabMort.Controls.Add(Me.Mort1)
        Me.TabMort.Location = New System.Drawing.Point(4, 22)
        Me.TabMort.Name = "TabMort"
        Me.TabMort.Size = New System.Drawing.Size(680, 230)
        Me.TabMort.TabIndex = 0
        Me.TabMort.Text = "Risk Types"
        '
        'Mort10
        '
        Me.Mort10.Location = New System.Drawing.Point(16, 160)
        Me.Mort10.Name = "Mort10"
        Me.Mort10.Size = New System.Drawing.Size(264, 16)
        Me.Mort10.TabIndex = 13
        Me.Mort10.Text = "Off Panel"
        '
        'Mort11
        '
        Me.Mort11.Location = New System.Drawing.Point(16, 172)
        Me.Mort11.Name = "Mort11"
        Me.Mort11.Size = New System.Drawing.Size(264, 25)
        Me.Mort11.TabIndex = 15
        Me.Mort11.Text = "Right To Buy"
        '
        'Ins1
        '
        Me.Ins1.Location = New System.Drawing.Point(344, 32)
        Me.Ins1.Name = "Ins1"
        Me.Ins1.Size = New System.Drawing.Size(264, 16)
        Me.Ins1.TabIndex = 4
        Me.Ins1.Text = "Where pre-existing policies are being replaced"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(344, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(328, 16)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Insurance High Risk Business Indicators"
        '
        'txtCaseValue
        '
        Me.txtCaseValue.Location = New System.Drawing.Point(200, 144)
        Me.txtCaseValue.Name = "txtCaseValue"
        Me.txtCaseValue.Size = New System.Drawing.Size(56, 20)
        Me.txtCaseValue.TabIndex = 12
        '
        'Mort9
        '
        Me.Mort9.Location = New System.Drawing.Point(16, 144)
        Me.Mort9.Name = "Mort9"
        Me.Mort9.Size = New System.Drawing.Size(208, 16)
        Me.Mort9.TabIndex = 11
        Me.Mort9.Text = "Total case commission exceeds £"
        '
        'Mort1LTV
        '
        Me.Mort1LTV.Location = New System.Drawing.Point(87, 32)
        Me.Mort1LTV.Name = "Mort1LTV"
        Me.Mort1LTV.Size = New System.Drawing.Size(32, 20)
        Me.Mort1LTV.TabIndex = 3
        '
        'Mort8
        '
        Me.Mort8.Location = New System.Drawing.Point(16, 128)
        Me.Mort8.Name = "Mort8"
        Me.Mort8.Size = New System.Drawing.Size(264, 16)
        Me.Mort8.TabIndex = 10
        Me.Mort8.Text = "Adverse credit cases"
        '
        'Mort7
        '
        Me.Mort7.Enabled = False
        Me.Mort7.Location = New System.Drawing.Point(16, 208)
        Me.Mort7.Name = "Mort7"
        Me.Mort7.Size = New System.Drawing.Size(360, 16)
        Me.Mort7.TabIndex = 14
        Me.Mort7.Text = "Cases placed with a second lender after a previous declinature"
        Me.Mort7.Visible = False
        '
        'Mort6
        '
        Me.Mort6.Location = New System.Drawing.Point(16, 112)
        Me.Mort6.Name = "Mort6"
        Me.Mort6.Size = New System.Drawing.Size(264, 16)
        Me.Mort6.TabIndex = 9
        Me.Mort6.Text = "BTL"
        '
        'Mort5
        '
        Me.Mort5.Location = New System.Drawing.Point(16, 96)
        Me.Mort5.Name = "Mort5"
        Me.Mort5.Size = New System.Drawing.Size(264, 16)
        Me.Mort5.TabIndex = 8
        Me.Mort5.Text = "Equity release "
        '
        'Mort4
        '
        Me.Mort4.Location = New System.Drawing.Point(16, 80)
        Me.Mort4.Name = "Mort4"
        Me.Mort4.Size = New System.Drawing.Size(256, 16)
        Me.Mort4.TabIndex = 7
        Me.Mort4.Text = "Self Cert"
        '
        'Mort3
        '
        Me.Mort3.Location = New System.Drawing.Point(16, 64)
        Me.Mort3.Name = "Mort3"
        Me.Mort3.Size = New System.Drawing.Size(264, 16)
        Me.Mort3.TabIndex = 6
        Me.Mort3.Text = "Single applicant cases for married couples"
        '
        'Mort2
        '
        Me.Mort2.Location = New System.Drawing.Point(16, 48)
        Me.Mort2.Name = "Mort2"
        Me.Mort2.Size = New System.Drawing.Size(264, 16)
        Me.Mort2.TabIndex = 5
        Me.Mort2.Text = "Term extends beyond normal retirement age"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(248, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Mortgage High Risk Business Indicators"
        '
        'Mort1
        '
        Me.Mort1.Location = New System.Drawing.Point(16, 32)
        Me.Mort1.Name = "Mort1"
        Me.Mort1.Size = New System.Drawing.Size(136, 16)
        Me.Mort1.TabIndex = 2
        Me.Mort1.Text = "LTV over               %"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.txtAuditsPerYear)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.txtUnqual)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtTrain)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.txtHignRiskOver)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txtMinAudits)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(680, 230)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "Auditing Risk Weightings"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(376, 56)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 16)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "if not met"
        Me.Label10.Visible = False
        '
        'txtAuditsPerYear
        '
        Me.txtAuditsPerYear.Location = New System.Drawing.Point(240, 56)
        Me.txtAuditsPerYear.Name = "txtAuditsPerYear"
        Me.txtAuditsPerYear.Size = New System.Drawing.Size(32, 20)
        Me.txtAuditsPerYear.TabIndex = 2
        Me.txtAuditsPerYear.Visible = False
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(376, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(192, 16)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Unqualified Competent Adviser"
        '
        'txtUnqual
        '
        Me.txtUnqual.Location = New System.Drawing.Point(336, 128)
        Me.txtUnqual.Name = "txtUnqual"
        Me.txtUnqual.Size = New System.Drawing.Size(32, 20)
        Me.txtUnqual.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(376, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(192, 16)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Trainee"
        '
        'txtTrain
        '
        Me.txtTrain.Location = New System.Drawing.Point(336, 104)
        Me.txtTrain.Name = "txtTrain"
        Me.txtTrain.Size = New System.Drawing.Size(32, 20)
        Me.txtTrain.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 104)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(240, 16)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Experience of the adviser"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(336, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(184, 16)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "= Actual – Tolerance"
        '
        'txtHignRiskOver
        '
        Me.txtHignRiskOver.Location = New System.Drawing.Point(208, 80)
        Me.txtHignRiskOver.Name = "txtHignRiskOver"
        Me.txtHignRiskOver.Size = New System.Drawing.Size(40, 20)
        Me.txtHignRiskOver.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(304, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Percentage of high risk business over                  %"
        '
        'txtMinAudits
        '
        Me.txtMinAudits.Location = New System.Drawing.Point(336, 56)
        Me.txtMinAudits.Name = "txtMinAudits"
        Me.txtMinAudits.Size = New System.Drawing.Size(32, 20)
        Me.txtMinAudits.TabIndex = 4
        Me.txtMinAudits.Visible = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(336, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 16)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Risk Weighting "
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(288, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Minimum Number of audits required per year"
        Me.Label3.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(232, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Highlight need for advisor audits where"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 336)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(184, 16)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Automatic File Checks on product"
        '
        'cboFileCheckWhen
        '
        Me.cboFileCheckWhen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFileCheckWhen.Items.AddRange(New Object() {"", "Application", "Completion"})
        Me.cboFileCheckWhen.Location = New System.Drawing.Point(176, 336)
        Me.cboFileCheckWhen.Name = "cboFileCheckWhen"
        Me.cboFileCheckWhen.Size = New System.Drawing.Size(160, 21)
        Me.cboFileCheckWhen.TabIndex = 1
        '
        'chkCheckAllHighRisk
        '
        Me.chkCheckAllHighRisk.Location = New System.Drawing.Point(8, 360)
        Me.chkCheckAllHighRisk.Name = "chkCheckAllHighRisk"
        Me.chkCheckAllHighRisk.Size = New System.Drawing.Size(256, 16)
        Me.chkCheckAllHighRisk.TabIndex = 3
        Me.chkCheckAllHighRisk.Text = "All high risk business must be file checked"
        '
        'chkCreateTaskForAudit
        '
        Me.chkCreateTaskForAudit.Location = New System.Drawing.Point(8, 384)
        Me.chkCreateTaskForAudit.Name = "chkCreateTaskForAudit"
        Me.chkCreateTaskForAudit.Size = New System.Drawing.Size(360, 16)
        Me.chkCreateTaskForAudit.TabIndex = 4
        Me.chkCreateTaskForAudit.Text = "Create task to compliance officer for all cases to be checked"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 408)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(176, 16)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Start Date for compliance checks"
        '
        'dteComplianceStart
        '
        Me.dteComplianceStart.BackColor = System.Drawing.Color.Transparent
        Me.dteComplianceStart.DateString = ""
        Me.dteComplianceStart.DisplayTime = False
        Me.dteComplianceStart.DontAllowFutureDates = False
        Me.dteComplianceStart.FutureDate = False
        Me.dteComplianceStart.Location = New System.Drawing.Point(176, 408)
        Me.dteComplianceStart.Name = "dteComplianceStart"
        Me.dteComplianceStart.Size = New System.Drawing.Size(192, 24)
        Me.dteComplianceStart.TabIndex = 6
        '
        'Header1
        '
        Me.Header1.BackColor = System.Drawing.Color.SteelBlue
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(728, 48)
        Me.Header1.TabIndex = 7
        Me.Header1.Title = "Compliance"
        '
        'chkIncludeInsurance
        '
        Me.chkIncludeInsurance.Location = New System.Drawing.Point(444, 341)
        Me.chkIncludeInsurance.Name = "chkIncludeInsurance"
        Me.chkIncludeInsurance.Size = New System.Drawing.Size(256, 16)
        Me.chkIncludeInsurance.TabIndex = 8
        Me.chkIncludeInsurance.Text = "Include Insurance in random product checks"
        '
        'SetupCompliance
        '
        Me.Controls.Add(Me.chkIncludeInsurance)
        Me.Controls.Add(Me.Header1)
        Me.Controls.Add(Me.dteComplianceStart)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.chkCreateTaskForAudit)
        Me.Controls.Add(Me.cboFileCheckWhen)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.chkCheckAllHighRisk)
        Me.Name = "SetupCompliance"
        Me.Size = New System.Drawing.Size(728, 448)
        Me.TabControl1.ResumeLayout(False)
        Me.TabMort.ResumeLayout(False)
        Me.TabMort.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
