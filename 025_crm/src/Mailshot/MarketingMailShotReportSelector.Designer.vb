Namespace Mailshot
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MarketingMailShotReportSelector
    Inherits BaseScreen

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Header1 As crm.Header
    Friend WithEvents GroupBoxReportSelection As System.Windows.Forms.GroupBox
    Friend WithEvents pType As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents StartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents EndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents AdvisorList As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RbReview As System.Windows.Forms.RadioButton
    Friend WithEvents RbMortgaeRenew As System.Windows.Forms.RadioButton
    Friend WithEvents RbExpire As System.Windows.Forms.RadioButton
    Friend WithEvents RbNoReview As System.Windows.Forms.RadioButton
    Friend WithEvents LabelReportTitle As System.Windows.Forms.Label
    Friend WithEvents LabelReportType As System.Windows.Forms.Label
    Friend WithEvents ComboBoxReportTitles As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxReportType As System.Windows.Forms.ComboBox
    Friend WithEvents RbCustomQuery As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonRun As System.Windows.Forms.Button
    Friend WithEvents ButtonSelectAll As System.Windows.Forms.Button
    Friend WithEvents ButtonDeSelectAll As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBoxReportSelection = New System.Windows.Forms.GroupBox
        Me.ButtonSelectAll = New System.Windows.Forms.Button
        Me.ButtonDeSelectAll = New System.Windows.Forms.Button
        Me.AdvisorList = New System.Windows.Forms.CheckedListBox
        Me.EndDate = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.StartDate = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.pType = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ButtonRun = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.LabelReportTitle = New System.Windows.Forms.Label
        Me.LabelReportType = New System.Windows.Forms.Label
        Me.ComboBoxReportTitles = New System.Windows.Forms.ComboBox
        Me.ComboBoxReportType = New System.Windows.Forms.ComboBox
        Me.RbCustomQuery = New System.Windows.Forms.RadioButton
        Me.RbMortgaeRenew = New System.Windows.Forms.RadioButton
        Me.RbExpire = New System.Windows.Forms.RadioButton
        Me.RbNoReview = New System.Windows.Forms.RadioButton
        Me.RbReview = New System.Windows.Forms.RadioButton
        Me.Header1 = New crm.Header
        Me.GroupBoxReportSelection.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxReportSelection
        '
        Me.GroupBoxReportSelection.Controls.Add(Me.ButtonSelectAll)
        Me.GroupBoxReportSelection.Controls.Add(Me.ButtonDeSelectAll)
        Me.GroupBoxReportSelection.Controls.Add(Me.AdvisorList)
        Me.GroupBoxReportSelection.Controls.Add(Me.EndDate)
        Me.GroupBoxReportSelection.Controls.Add(Me.Label5)
        Me.GroupBoxReportSelection.Controls.Add(Me.StartDate)
        Me.GroupBoxReportSelection.Controls.Add(Me.Label3)
        Me.GroupBoxReportSelection.Controls.Add(Me.pType)
        Me.GroupBoxReportSelection.Controls.Add(Me.Label4)
        Me.GroupBoxReportSelection.Controls.Add(Me.Label2)
        Me.GroupBoxReportSelection.Location = New System.Drawing.Point(9, 256)
        Me.GroupBoxReportSelection.Name = "GroupBoxReportSelection"
        Me.GroupBoxReportSelection.Size = New System.Drawing.Size(584, 320)
        Me.GroupBoxReportSelection.TabIndex = 5
        Me.GroupBoxReportSelection.TabStop = False
        Me.GroupBoxReportSelection.Text = "Report Selection"
        '
        'ButtonSelectAll
        '
        Me.ButtonSelectAll.Location = New System.Drawing.Point(7, 279)
        Me.ButtonSelectAll.Name = "ButtonSelectAll"
        Me.ButtonSelectAll.Size = New System.Drawing.Size(80, 24)
        Me.ButtonSelectAll.TabIndex = 13
        Me.ButtonSelectAll.Text = "Select All"
        Me.ButtonSelectAll.UseVisualStyleBackColor = True
        '
        'ButtonDeSelectAll
        '
        Me.ButtonDeSelectAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonDeSelectAll.Location = New System.Drawing.Point(88, 279)
        Me.ButtonDeSelectAll.Name = "ButtonDeSelectAll"
        Me.ButtonDeSelectAll.Size = New System.Drawing.Size(80, 24)
        Me.ButtonDeSelectAll.TabIndex = 14
        Me.ButtonDeSelectAll.Text = "Deselect All"
        '
        'AdvisorList
        '
        Me.AdvisorList.CheckOnClick = True
        Me.AdvisorList.Location = New System.Drawing.Point(8, 104)
        Me.AdvisorList.MultiColumn = True
        Me.AdvisorList.Name = "AdvisorList"
        Me.AdvisorList.Size = New System.Drawing.Size(560, 169)
        Me.AdvisorList.TabIndex = 12
        '
        'EndDate
        '
        Me.EndDate.Location = New System.Drawing.Point(288, 56)
        Me.EndDate.Name = "EndDate"
        Me.EndDate.Size = New System.Drawing.Size(136, 20)
        Me.EndDate.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(224, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "End Date"
        '
        'StartDate
        '
        Me.StartDate.Location = New System.Drawing.Point(72, 56)
        Me.StartDate.Name = "StartDate"
        Me.StartDate.Size = New System.Drawing.Size(136, 20)
        Me.StartDate.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Start Date"
        '
        'pType
        '
        Me.pType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.pType.Location = New System.Drawing.Point(72, 24)
        Me.pType.Name = "pType"
        Me.pType.Size = New System.Drawing.Size(160, 21)
        Me.pType.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Type"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Advisors"
        '
        'ButtonRun
        '
        Me.ButtonRun.Location = New System.Drawing.Point(6, 161)
        Me.ButtonRun.Name = "ButtonRun"
        Me.ButtonRun.Size = New System.Drawing.Size(102, 23)
        Me.ButtonRun.TabIndex = 8
        Me.ButtonRun.Text = "Run"
        Me.ButtonRun.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ButtonRun)
        Me.GroupBox2.Controls.Add(Me.LabelReportTitle)
        Me.GroupBox2.Controls.Add(Me.LabelReportType)
        Me.GroupBox2.Controls.Add(Me.ComboBoxReportTitles)
        Me.GroupBox2.Controls.Add(Me.ComboBoxReportType)
        Me.GroupBox2.Controls.Add(Me.RbCustomQuery)
        Me.GroupBox2.Controls.Add(Me.RbMortgaeRenew)
        Me.GroupBox2.Controls.Add(Me.RbExpire)
        Me.GroupBox2.Controls.Add(Me.RbNoReview)
        Me.GroupBox2.Controls.Add(Me.RbReview)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 54)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(584, 196)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Please select the type of campaign required"
        '
        'LabelReportTitle
        '
        Me.LabelReportTitle.AutoSize = True
        Me.LabelReportTitle.Location = New System.Drawing.Point(285, 137)
        Me.LabelReportTitle.Name = "LabelReportTitle"
        Me.LabelReportTitle.Size = New System.Drawing.Size(65, 13)
        Me.LabelReportTitle.TabIndex = 16
        Me.LabelReportTitle.Text = "Report Title "
        '
        'LabelReportType
        '
        Me.LabelReportType.AutoSize = True
        Me.LabelReportType.Location = New System.Drawing.Point(8, 137)
        Me.LabelReportType.Name = "LabelReportType"
        Me.LabelReportType.Size = New System.Drawing.Size(66, 13)
        Me.LabelReportType.TabIndex = 15
        Me.LabelReportType.Text = "Report Type"
        '
        'ComboBoxReportTitles
        '
        Me.ComboBoxReportTitles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxReportTitles.FormattingEnabled = True
        Me.ComboBoxReportTitles.Location = New System.Drawing.Point(356, 134)
        Me.ComboBoxReportTitles.Name = "ComboBoxReportTitles"
        Me.ComboBoxReportTitles.Size = New System.Drawing.Size(218, 21)
        Me.ComboBoxReportTitles.TabIndex = 7
        '
        'ComboBoxReportType
        '
        Me.ComboBoxReportType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxReportType.FormattingEnabled = True
        Me.ComboBoxReportType.Items.AddRange(New Object() {"Marketing (consent filtered)", "General (non-consent filtered)"})
        Me.ComboBoxReportType.Location = New System.Drawing.Point(80, 134)
        Me.ComboBoxReportType.Name = "ComboBoxReportType"
        Me.ComboBoxReportType.Size = New System.Drawing.Size(200, 21)
        Me.ComboBoxReportType.TabIndex = 6
        '
        'RbCustomQuery
        '
        Me.RbCustomQuery.AutoSize = True
        Me.RbCustomQuery.Location = New System.Drawing.Point(6, 106)
        Me.RbCustomQuery.Name = "RbCustomQuery"
        Me.RbCustomQuery.Size = New System.Drawing.Size(91, 17)
        Me.RbCustomQuery.TabIndex = 5
        Me.RbCustomQuery.Text = "Custom Query"
        Me.RbCustomQuery.UseVisualStyleBackColor = True
        '
        'RbMortgaeRenew
        '
        Me.RbMortgaeRenew.AutoSize = True
        Me.RbMortgaeRenew.Location = New System.Drawing.Point(7, 83)
        Me.RbMortgaeRenew.Name = "RbMortgaeRenew"
        Me.RbMortgaeRenew.Size = New System.Drawing.Size(372, 17)
        Me.RbMortgaeRenew.TabIndex = 4
        Me.RbMortgaeRenew.Text = "All Mortgages where initial rate period expires between start and end date "
        Me.RbMortgaeRenew.UseVisualStyleBackColor = True
        '
        'RbExpire
        '
        Me.RbExpire.AutoSize = True
        Me.RbExpire.Location = New System.Drawing.Point(6, 60)
        Me.RbExpire.Name = "RbExpire"
        Me.RbExpire.Size = New System.Drawing.Size(332, 17)
        Me.RbExpire.TabIndex = 3
        Me.RbExpire.Text = "All products due to mature or expires between start and end date "
        Me.RbExpire.UseVisualStyleBackColor = True
        '
        'RbNoReview
        '
        Me.RbNoReview.AutoSize = True
        Me.RbNoReview.Location = New System.Drawing.Point(6, 37)
        Me.RbNoReview.Name = "RbNoReview"
        Me.RbNoReview.Size = New System.Drawing.Size(224, 17)
        Me.RbNoReview.TabIndex = 2
        Me.RbNoReview.Text = "All products where no review date entered"
        Me.RbNoReview.UseVisualStyleBackColor = True
        '
        'RbReview
        '
        Me.RbReview.AutoSize = True
        Me.RbReview.Location = New System.Drawing.Point(7, 14)
        Me.RbReview.Name = "RbReview"
        Me.RbReview.Size = New System.Drawing.Size(307, 17)
        Me.RbReview.TabIndex = 0
        Me.RbReview.Text = "All products due for review between start date and end date"
        Me.RbReview.UseVisualStyleBackColor = True
        '
        'Header1
        '
        Me.Header1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(750, 48)
        Me.Header1.TabIndex = 0
        Me.Header1.Title = "Marketing - Mail Shot"
        '
        'MarketingMailShotReportSelector
        '
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBoxReportSelection)
        Me.Controls.Add(Me.Header1)
        Me.Name = "MarketingMailShotReportSelector"
        Me.Size = New System.Drawing.Size(750, 590)
        Me.GroupBoxReportSelection.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
