<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Xit2Interface
    Inherits crm.BaseScreen

    'Form overrides dispose to clean up the component list.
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
        Me.Header1 = New crm.Header
        Me.TabData = New System.Windows.Forms.TabControl
        Me.pageInstructions = New System.Windows.Forms.TabPage
        Me.InstructionList = New crm.ViewVexValuationInstructionListFiltered
        Me.pageStatuses = New System.Windows.Forms.TabPage
        Me.StatusCallbackList = New crm.ViewVexStatusListFiltered
        Me.pageReports = New System.Windows.Forms.TabPage
        Me.ReportCallbackList = New crm.ViewVexReportListFiltered
        Me.pageSetup = New System.Windows.Forms.TabPage
        Me.VexSetup = New crm.ViewVexSetup
        Me.TabData.SuspendLayout()
        Me.pageInstructions.SuspendLayout()
        Me.pageStatuses.SuspendLayout()
        Me.pageReports.SuspendLayout()
        Me.pageSetup.SuspendLayout()
        Me.SuspendLayout()
        '
        'Header1
        '
        Me.Header1.BackColor = System.Drawing.Color.SteelBlue
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(926, 48)
        Me.Header1.TabIndex = 15
        Me.Header1.Title = "Evdetec/VEx Interface"
        '
        'TabData
        '
        Me.TabData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabData.Controls.Add(Me.pageInstructions)
        Me.TabData.Controls.Add(Me.pageStatuses)
        Me.TabData.Controls.Add(Me.pageReports)
        Me.TabData.Controls.Add(Me.pageSetup)
        Me.TabData.Location = New System.Drawing.Point(5, 54)
        Me.TabData.Name = "TabData"
        Me.TabData.SelectedIndex = 0
        Me.TabData.Size = New System.Drawing.Size(920, 603)
        Me.TabData.TabIndex = 16
        '
        'pageInstructions
        '
        Me.pageInstructions.Controls.Add(Me.InstructionList)
        Me.pageInstructions.Location = New System.Drawing.Point(4, 22)
        Me.pageInstructions.Name = "pageInstructions"
        Me.pageInstructions.Padding = New System.Windows.Forms.Padding(3)
        Me.pageInstructions.Size = New System.Drawing.Size(912, 577)
        Me.pageInstructions.TabIndex = 0
        Me.pageInstructions.Text = "Instruction Log"
        Me.pageInstructions.UseVisualStyleBackColor = True
        '
        'InstructionList
        '
        Me.InstructionList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InstructionList.EndDate = New Date(2008, 11, 6, 0, 0, 0, 0)
        Me.InstructionList.Location = New System.Drawing.Point(3, 3)
        Me.InstructionList.Name = "InstructionList"
        Me.InstructionList.Size = New System.Drawing.Size(906, 571)
        Me.InstructionList.StartDate = New Date(2008, 11, 6, 0, 0, 0, 0)
        Me.InstructionList.TabIndex = 0
        Me.InstructionList.ValuationFilter = crmDBA.VEx.VExData.ValuationFilterType.Sent
        '
        'pageStatuses
        '
        Me.pageStatuses.Controls.Add(Me.StatusCallbackList)
        Me.pageStatuses.Location = New System.Drawing.Point(4, 22)
        Me.pageStatuses.Name = "pageStatuses"
        Me.pageStatuses.Padding = New System.Windows.Forms.Padding(3)
        Me.pageStatuses.Size = New System.Drawing.Size(912, 577)
        Me.pageStatuses.TabIndex = 1
        Me.pageStatuses.Text = "Status Log"
        Me.pageStatuses.UseVisualStyleBackColor = True
        '
        'StatusCallbackList
        '
        Me.StatusCallbackList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatusCallbackList.EndDate = New Date(2008, 11, 6, 0, 0, 0, 0)
        Me.StatusCallbackList.Location = New System.Drawing.Point(3, 3)
        Me.StatusCallbackList.Name = "StatusCallbackList"
        Me.StatusCallbackList.Size = New System.Drawing.Size(906, 571)
        Me.StatusCallbackList.StartDate = New Date(2008, 11, 6, 0, 0, 0, 0)
        Me.StatusCallbackList.TabIndex = 0
        '
        'pageReports
        '
        Me.pageReports.Controls.Add(Me.ReportCallbackList)
        Me.pageReports.Location = New System.Drawing.Point(4, 22)
        Me.pageReports.Name = "pageReports"
        Me.pageReports.Padding = New System.Windows.Forms.Padding(3)
        Me.pageReports.Size = New System.Drawing.Size(912, 577)
        Me.pageReports.TabIndex = 3
        Me.pageReports.Text = "Report Log"
        Me.pageReports.UseVisualStyleBackColor = True
        '
        'ReportCallbackList
        '
        Me.ReportCallbackList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ReportCallbackList.EndDate = New Date(2008, 11, 6, 0, 0, 0, 0)
        Me.ReportCallbackList.Location = New System.Drawing.Point(3, 3)
        Me.ReportCallbackList.Name = "ReportCallbackList"
        Me.ReportCallbackList.Size = New System.Drawing.Size(906, 571)
        Me.ReportCallbackList.StartDate = New Date(2008, 11, 6, 0, 0, 0, 0)
        Me.ReportCallbackList.TabIndex = 0
        '
        'pageSetup
        '
        Me.pageSetup.Controls.Add(Me.VexSetup)
        Me.pageSetup.Location = New System.Drawing.Point(4, 22)
        Me.pageSetup.Name = "pageSetup"
        Me.pageSetup.Padding = New System.Windows.Forms.Padding(3)
        Me.pageSetup.Size = New System.Drawing.Size(912, 577)
        Me.pageSetup.TabIndex = 2
        Me.pageSetup.Text = "Setup"
        Me.pageSetup.UseVisualStyleBackColor = True
        '
        'VexSetup
        '
        Me.VexSetup.Location = New System.Drawing.Point(6, 6)
        Me.VexSetup.Name = "VexSetup"
        Me.VexSetup.Size = New System.Drawing.Size(736, 603)
        Me.VexSetup.TabIndex = 0
        '
        'Xit2Interface
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabData)
        Me.Controls.Add(Me.Header1)
        Me.Name = "Xit2Interface"
        Me.Size = New System.Drawing.Size(926, 660)
        Me.TabData.ResumeLayout(False)
        Me.pageInstructions.ResumeLayout(False)
        Me.pageStatuses.ResumeLayout(False)
        Me.pageReports.ResumeLayout(False)
        Me.pageSetup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Header1 As crm.Header
    Friend WithEvents TabData As System.Windows.Forms.TabControl
    Friend WithEvents pageInstructions As System.Windows.Forms.TabPage
    Friend WithEvents pageStatuses As System.Windows.Forms.TabPage
    Friend WithEvents InstructionList As crm.ViewVexValuationInstructionListFiltered
    Friend WithEvents StatusCallbackList As crm.ViewVexStatusListFiltered
    Friend WithEvents pageReports As System.Windows.Forms.TabPage
    Friend WithEvents ReportCallbackList As crm.ViewVexReportListFiltered
    Friend WithEvents pageSetup As System.Windows.Forms.TabPage
    Friend WithEvents VexSetup As crm.ViewVexSetup
End Class
