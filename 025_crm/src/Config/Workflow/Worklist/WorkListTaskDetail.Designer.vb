Namespace Config.Workflow.Worklist
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorkListTaskDetail
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GroupBoxTaskDetail = New System.Windows.Forms.GroupBox
        Me.PanelTaskFor = New System.Windows.Forms.Panel
        Me.RadioButtonTaskForAdmin = New System.Windows.Forms.RadioButton
        Me.RadioButtonTaskForAdvisor = New System.Windows.Forms.RadioButton
        Me.NumberBoxDaysToNextTask = New NumberBox
        Me.LabelTaskFor = New System.Windows.Forms.Label
        Me.LabelDaysDue = New System.Windows.Forms.Label
        Me.ComboBoxPriority = New System.Windows.Forms.ComboBox
        Me.LabelPriority = New System.Windows.Forms.Label
        Me.ComboBoxStatusList = New System.Windows.Forms.ComboBox
        Me.ComboBoxTemplateList = New System.Windows.Forms.ComboBox
        Me.LabelTemplate = New System.Windows.Forms.Label
        Me.LabelProductStatus = New System.Windows.Forms.Label
        Me.NumericUpDownSeq = New System.Windows.Forms.NumericUpDown
        Me.LabelSequence = New System.Windows.Forms.Label
        Me.TextBoxDescription = New System.Windows.Forms.TextBox
        Me.LabelDescription = New System.Windows.Forms.Label
        Me.ErrorProviderWorkListTask = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GroupBoxTaskDetail.SuspendLayout()
        Me.PanelTaskFor.SuspendLayout()
        CType(Me.NumericUpDownSeq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProviderWorkListTask, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxTaskDetail
        '
        Me.GroupBoxTaskDetail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxTaskDetail.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxTaskDetail.Controls.Add(Me.PanelTaskFor)
        Me.GroupBoxTaskDetail.Controls.Add(Me.NumberBoxDaysToNextTask)
        Me.GroupBoxTaskDetail.Controls.Add(Me.LabelTaskFor)
        Me.GroupBoxTaskDetail.Controls.Add(Me.LabelDaysDue)
        Me.GroupBoxTaskDetail.Controls.Add(Me.ComboBoxPriority)
        Me.GroupBoxTaskDetail.Controls.Add(Me.LabelPriority)
        Me.GroupBoxTaskDetail.Controls.Add(Me.ComboBoxStatusList)
        Me.GroupBoxTaskDetail.Controls.Add(Me.ComboBoxTemplateList)
        Me.GroupBoxTaskDetail.Controls.Add(Me.LabelTemplate)
        Me.GroupBoxTaskDetail.Controls.Add(Me.LabelProductStatus)
        Me.GroupBoxTaskDetail.Controls.Add(Me.NumericUpDownSeq)
        Me.GroupBoxTaskDetail.Controls.Add(Me.LabelSequence)
        Me.GroupBoxTaskDetail.Controls.Add(Me.TextBoxDescription)
        Me.GroupBoxTaskDetail.Controls.Add(Me.LabelDescription)
        Me.GroupBoxTaskDetail.Location = New System.Drawing.Point(3, 3)
        Me.GroupBoxTaskDetail.Name = "GroupBoxTaskDetail"
        Me.GroupBoxTaskDetail.Size = New System.Drawing.Size(644, 138)
        Me.GroupBoxTaskDetail.TabIndex = 0
        Me.GroupBoxTaskDetail.TabStop = False
        Me.GroupBoxTaskDetail.Text = "Task Detail"
        '
        'PanelTaskFor
        '
        Me.PanelTaskFor.Controls.Add(Me.RadioButtonTaskForAdmin)
        Me.PanelTaskFor.Controls.Add(Me.RadioButtonTaskForAdvisor)
        Me.PanelTaskFor.Location = New System.Drawing.Point(481, 79)
        Me.PanelTaskFor.Name = "PanelTaskFor"
        Me.PanelTaskFor.Size = New System.Drawing.Size(121, 53)
        Me.PanelTaskFor.TabIndex = 6
        Me.PanelTaskFor.TabStop = True
        '
        'RadioButtonTaskForAdmin
        '
        Me.RadioButtonTaskForAdmin.AutoSize = True
        Me.RadioButtonTaskForAdmin.Location = New System.Drawing.Point(0, 24)
        Me.RadioButtonTaskForAdmin.Name = "RadioButtonTaskForAdmin"
        Me.RadioButtonTaskForAdmin.Size = New System.Drawing.Size(85, 17)
        Me.RadioButtonTaskForAdmin.TabIndex = 6
        Me.RadioButtonTaskForAdmin.TabStop = True
        Me.RadioButtonTaskForAdmin.Text = "A&dministrator"
        Me.RadioButtonTaskForAdmin.UseVisualStyleBackColor = True
        '
        'RadioButtonTaskForAdvisor
        '
        Me.RadioButtonTaskForAdvisor.AutoSize = True
        Me.RadioButtonTaskForAdvisor.Location = New System.Drawing.Point(0, 0)
        Me.RadioButtonTaskForAdvisor.Name = "RadioButtonTaskForAdvisor"
        Me.RadioButtonTaskForAdvisor.Size = New System.Drawing.Size(60, 17)
        Me.RadioButtonTaskForAdvisor.TabIndex = 0
        Me.RadioButtonTaskForAdvisor.TabStop = True
        Me.RadioButtonTaskForAdvisor.Text = "&Advisor"
        Me.RadioButtonTaskForAdvisor.UseVisualStyleBackColor = True
        '
        'NumberBoxDaysToNextTask
        '
        Me.NumberBoxDaysToNextTask.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NumberBoxDaysToNextTask.Location = New System.Drawing.Point(481, 49)
        Me.NumberBoxDaysToNextTask.LostFocusFormat = "##0"
        Me.NumberBoxDaysToNextTask.MaxLength = 3
        Me.NumberBoxDaysToNextTask.Name = "NumberBoxDaysToNextTask"
        Me.NumberBoxDaysToNextTask.Readonly = False
        Me.NumberBoxDaysToNextTask.Size = New System.Drawing.Size(143, 20)
        Me.NumberBoxDaysToNextTask.TabIndex = 5
        Me.NumberBoxDaysToNextTask.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumberBoxDaysToNextTask.Value = Nothing
        '
        'LabelTaskFor
        '
        Me.LabelTaskFor.AutoSize = True
        Me.LabelTaskFor.Location = New System.Drawing.Point(406, 76)
        Me.LabelTaskFor.Name = "LabelTaskFor"
        Me.LabelTaskFor.Size = New System.Drawing.Size(49, 13)
        Me.LabelTaskFor.TabIndex = 16
        Me.LabelTaskFor.Text = "Task For"
        '
        'LabelDaysDue
        '
        Me.LabelDaysDue.AutoSize = True
        Me.LabelDaysDue.Location = New System.Drawing.Point(406, 49)
        Me.LabelDaysDue.Name = "LabelDaysDue"
        Me.LabelDaysDue.Size = New System.Drawing.Size(54, 13)
        Me.LabelDaysDue.TabIndex = 15
        Me.LabelDaysDue.Text = "Days Due"
        '
        'ComboBoxPriority
        '
        Me.ComboBoxPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPriority.FormattingEnabled = True
        Me.ComboBoxPriority.Items.AddRange(New Object() {"High", "Normal", "Low"})
        Me.ComboBoxPriority.Location = New System.Drawing.Point(96, 99)
        Me.ComboBoxPriority.Name = "ComboBoxPriority"
        Me.ComboBoxPriority.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxPriority.TabIndex = 3
        '
        'LabelPriority
        '
        Me.LabelPriority.AutoSize = True
        Me.LabelPriority.Location = New System.Drawing.Point(8, 99)
        Me.LabelPriority.Name = "LabelPriority"
        Me.LabelPriority.Size = New System.Drawing.Size(38, 13)
        Me.LabelPriority.TabIndex = 13
        Me.LabelPriority.Text = "Priority"
        '
        'ComboBoxStatusList
        '
        Me.ComboBoxStatusList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxStatusList.Location = New System.Drawing.Point(96, 73)
        Me.ComboBoxStatusList.Name = "ComboBoxStatusList"
        Me.ComboBoxStatusList.Size = New System.Drawing.Size(160, 21)
        Me.ComboBoxStatusList.TabIndex = 2
        '
        'ComboBoxTemplateList
        '
        Me.ComboBoxTemplateList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTemplateList.Location = New System.Drawing.Point(96, 48)
        Me.ComboBoxTemplateList.Name = "ComboBoxTemplateList"
        Me.ComboBoxTemplateList.Size = New System.Drawing.Size(282, 21)
        Me.ComboBoxTemplateList.TabIndex = 1
        '
        'LabelTemplate
        '
        Me.LabelTemplate.Location = New System.Drawing.Point(8, 48)
        Me.LabelTemplate.Name = "LabelTemplate"
        Me.LabelTemplate.Size = New System.Drawing.Size(72, 16)
        Me.LabelTemplate.TabIndex = 8
        Me.LabelTemplate.Text = "Template"
        '
        'LabelProductStatus
        '
        Me.LabelProductStatus.Location = New System.Drawing.Point(8, 73)
        Me.LabelProductStatus.Name = "LabelProductStatus"
        Me.LabelProductStatus.Size = New System.Drawing.Size(80, 15)
        Me.LabelProductStatus.TabIndex = 5
        Me.LabelProductStatus.Text = "Product Status"
        '
        'NumericUpDownSeq
        '
        Me.NumericUpDownSeq.Location = New System.Drawing.Point(481, 22)
        Me.NumericUpDownSeq.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.NumericUpDownSeq.Name = "NumericUpDownSeq"
        Me.NumericUpDownSeq.Size = New System.Drawing.Size(143, 20)
        Me.NumericUpDownSeq.TabIndex = 4
        '
        'LabelSequence
        '
        Me.LabelSequence.Location = New System.Drawing.Point(403, 22)
        Me.LabelSequence.Name = "LabelSequence"
        Me.LabelSequence.Size = New System.Drawing.Size(72, 16)
        Me.LabelSequence.TabIndex = 2
        Me.LabelSequence.Text = "Sequence"
        '
        'TextBoxDescription
        '
        Me.TextBoxDescription.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.TextBoxDescription.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.TextBoxDescription.Location = New System.Drawing.Point(96, 24)
        Me.TextBoxDescription.MaxLength = 50
        Me.TextBoxDescription.Name = "TextBoxDescription"
        Me.TextBoxDescription.Size = New System.Drawing.Size(282, 20)
        Me.TextBoxDescription.TabIndex = 0
        '
        'LabelDescription
        '
        Me.LabelDescription.Location = New System.Drawing.Point(8, 24)
        Me.LabelDescription.Name = "LabelDescription"
        Me.LabelDescription.Size = New System.Drawing.Size(72, 16)
        Me.LabelDescription.TabIndex = 1
        Me.LabelDescription.Text = "Description"
        '
        'ErrorProviderWorkListTask
        '
        Me.ErrorProviderWorkListTask.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ErrorProviderWorkListTask.ContainerControl = Me
        '
        'WorkListTaskDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.GroupBoxTaskDetail)
        Me.Name = "WorkListTaskDetail"
        Me.Size = New System.Drawing.Size(650, 144)
        Me.GroupBoxTaskDetail.ResumeLayout(False)
        Me.GroupBoxTaskDetail.PerformLayout()
        Me.PanelTaskFor.ResumeLayout(False)
        Me.PanelTaskFor.PerformLayout()
        CType(Me.NumericUpDownSeq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProviderWorkListTask, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RadioButtonTaskForAdmin As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTaskForAdvisor As System.Windows.Forms.RadioButton
    Friend WithEvents NumberBoxDaysToNextTask As NumberBox
    Friend WithEvents ComboBoxPriority As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxStatusList As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxTemplateList As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDownSeq As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBoxDescription As System.Windows.Forms.TextBox
    Private WithEvents GroupBoxTaskDetail As System.Windows.Forms.GroupBox
    Private WithEvents PanelTaskFor As System.Windows.Forms.Panel
    Private WithEvents LabelTaskFor As System.Windows.Forms.Label
    Private WithEvents LabelDaysDue As System.Windows.Forms.Label
    Private WithEvents LabelPriority As System.Windows.Forms.Label
    Private WithEvents LabelTemplate As System.Windows.Forms.Label
    Private WithEvents LabelProductStatus As System.Windows.Forms.Label
    Private WithEvents LabelSequence As System.Windows.Forms.Label
    Private WithEvents LabelDescription As System.Windows.Forms.Label
    Friend WithEvents ErrorProviderWorkListTask As System.Windows.Forms.ErrorProvider
End Class
End Namespace
