Namespace DataImport
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataImportWizard
    Inherits System.Windows.Forms.Form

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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.tabWizardHost = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DataImportWizard_ImportSpecification1 = New DataImportWizard_ImportSpecification()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.DataImportWizard_DataSourceConfiguration1 = New DataImportWizard_DataSourceConfiguration()
        Me.TabPage2a = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.DataImportWizard_SourceTableConfiguration1 = New DataImportWizard_TableMappings()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.DataImportWizard_Advisor1 = New DataImportWizard_Advisor()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.DataImportWizard_RunImport1 = New DataImportWizard_RunImport()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.DataImportWizard_SaveImportSpecification1 = New DataImportWizard_SaveImportSpecification()
        Me.DataImportWizardButtonStrip1 = New DataImportWizardButtonStrip()
        Me.DataImportWizard_DataSourceQuery1 = New DataImportWizard_DataSourceQuery()
        Me.Panel2.SuspendLayout()
        Me.tabWizardHost.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage2a.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel2.Controls.Add(Me.HeaderLabel)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(547, 54)
        Me.Panel2.TabIndex = 10
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = True
        Me.HeaderLabel.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderLabel.ForeColor = System.Drawing.Color.White
        Me.HeaderLabel.Location = New System.Drawing.Point(12, 18)
        Me.HeaderLabel.Name = "HeaderLabel"
        Me.HeaderLabel.Size = New System.Drawing.Size(54, 16)
        Me.HeaderLabel.TabIndex = 0
        Me.HeaderLabel.Text = "Label1"
        '
        'tabWizardHost
        '
        Me.tabWizardHost.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabWizardHost.Controls.Add(Me.TabPage1)
        Me.tabWizardHost.Controls.Add(Me.TabPage2)
        Me.tabWizardHost.Controls.Add(Me.TabPage2a)
        Me.tabWizardHost.Controls.Add(Me.TabPage3)
        Me.tabWizardHost.Controls.Add(Me.TabPage4)
        Me.tabWizardHost.Controls.Add(Me.TabPage5)
        Me.tabWizardHost.Controls.Add(Me.TabPage6)
        Me.tabWizardHost.Location = New System.Drawing.Point(24, 60)
        Me.tabWizardHost.Name = "tabWizardHost"
        Me.tabWizardHost.SelectedIndex = 0
        Me.tabWizardHost.Size = New System.Drawing.Size(499, 312)
        Me.tabWizardHost.TabIndex = 11
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DataImportWizard_ImportSpecification1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(491, 286)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'DataImportWizard_ImportSpecification1
        '
        Me.DataImportWizard_ImportSpecification1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataImportWizard_ImportSpecification1.Data = Nothing
        Me.DataImportWizard_ImportSpecification1.Location = New System.Drawing.Point(41, 28)
        Me.DataImportWizard_ImportSpecification1.Name = "DataImportWizard_ImportSpecification1"
        Me.DataImportWizard_ImportSpecification1.Size = New System.Drawing.Size(408, 212)
        Me.DataImportWizard_ImportSpecification1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DataImportWizard_DataSourceConfiguration1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(491, 286)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'DataImportWizard_DataSourceConfiguration1
        '
        Me.DataImportWizard_DataSourceConfiguration1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataImportWizard_DataSourceConfiguration1.Data = Nothing
        Me.DataImportWizard_DataSourceConfiguration1.Location = New System.Drawing.Point(0, 0)
        Me.DataImportWizard_DataSourceConfiguration1.Name = "DataImportWizard_DataSourceConfiguration1"
        Me.DataImportWizard_DataSourceConfiguration1.Size = New System.Drawing.Size(491, 280)
        Me.DataImportWizard_DataSourceConfiguration1.TabIndex = 0
        '
        'TabPage2a
        '
        Me.TabPage2a.Controls.Add(Me.DataImportWizard_DataSourceQuery1)
        Me.TabPage2a.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2a.Name = "TabPage2a"
        Me.TabPage2a.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2a.Size = New System.Drawing.Size(491, 286)
        Me.TabPage2a.TabIndex = 6
        Me.TabPage2a.Text = "TabPage2a"
        Me.TabPage2a.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.DataImportWizard_SourceTableConfiguration1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(491, 286)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'DataImportWizard_SourceTableConfiguration1
        '
        Me.DataImportWizard_SourceTableConfiguration1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataImportWizard_SourceTableConfiguration1.Data = Nothing
        Me.DataImportWizard_SourceTableConfiguration1.Location = New System.Drawing.Point(0, 0)
        Me.DataImportWizard_SourceTableConfiguration1.Name = "DataImportWizard_SourceTableConfiguration1"
        Me.DataImportWizard_SourceTableConfiguration1.Size = New System.Drawing.Size(491, 266)
        Me.DataImportWizard_SourceTableConfiguration1.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.DataImportWizard_Advisor1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(491, 286)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'DataImportWizard_Advisor1
        '
        Me.DataImportWizard_Advisor1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataImportWizard_Advisor1.Data = Nothing
        Me.DataImportWizard_Advisor1.Location = New System.Drawing.Point(41, 28)
        Me.DataImportWizard_Advisor1.Name = "DataImportWizard_Advisor1"
        Me.DataImportWizard_Advisor1.Size = New System.Drawing.Size(421, 208)
        Me.DataImportWizard_Advisor1.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.DataImportWizard_RunImport1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(491, 286)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'DataImportWizard_RunImport1
        '
        Me.DataImportWizard_RunImport1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataImportWizard_RunImport1.Data = Nothing
        Me.DataImportWizard_RunImport1.Location = New System.Drawing.Point(41, 28)
        Me.DataImportWizard_RunImport1.Name = "DataImportWizard_RunImport1"
        Me.DataImportWizard_RunImport1.Size = New System.Drawing.Size(416, 208)
        Me.DataImportWizard_RunImport1.TabIndex = 0
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.DataImportWizard_SaveImportSpecification1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(491, 286)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'DataImportWizard_SaveImportSpecification1
        '
        Me.DataImportWizard_SaveImportSpecification1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataImportWizard_SaveImportSpecification1.Data = Nothing
        Me.DataImportWizard_SaveImportSpecification1.Location = New System.Drawing.Point(41, 28)
        Me.DataImportWizard_SaveImportSpecification1.Name = "DataImportWizard_SaveImportSpecification1"
        Me.DataImportWizard_SaveImportSpecification1.NumberOfRecordsImported = 0
        Me.DataImportWizard_SaveImportSpecification1.SaveOnly = False
        Me.DataImportWizard_SaveImportSpecification1.Size = New System.Drawing.Size(416, 208)
        Me.DataImportWizard_SaveImportSpecification1.TabIndex = 14
        '
        'DataImportWizardButtonStrip1
        '
        Me.DataImportWizardButtonStrip1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataImportWizardButtonStrip1.CancelEnabled = True
        Me.DataImportWizardButtonStrip1.CancelVisible = True
        Me.DataImportWizardButtonStrip1.FinishEnabled = True
        Me.DataImportWizardButtonStrip1.Location = New System.Drawing.Point(217, 403)
        Me.DataImportWizardButtonStrip1.Name = "DataImportWizardButtonStrip1"
        Me.DataImportWizardButtonStrip1.NextEnabled = True
        Me.DataImportWizardButtonStrip1.PrevEnabled = True
        Me.DataImportWizardButtonStrip1.Size = New System.Drawing.Size(318, 24)
        Me.DataImportWizardButtonStrip1.TabIndex = 12
        '
        'DataImportWizard_DataSourceQuery1
        '
        Me.DataImportWizard_DataSourceQuery1.Location = New System.Drawing.Point(0, 0)
        Me.DataImportWizard_DataSourceQuery1.Name = "DataImportWizard_DataSourceQuery1"
        Me.DataImportWizard_DataSourceQuery1.Size = New System.Drawing.Size(491, 278)
        Me.DataImportWizard_DataSourceQuery1.TabIndex = 0
        '
        'DataImportWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(547, 439)
        Me.Controls.Add(Me.DataImportWizardButtonStrip1)
        Me.Controls.Add(Me.tabWizardHost)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DataImportWizard"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Data Import Wizard"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.tabWizardHost.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2a.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents tabWizardHost As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents DataImportWizardButtonStrip1 As DataImportWizardButtonStrip
    Friend WithEvents DataImportWizard_ImportSpecification1 As DataImportWizard_ImportSpecification
    Friend WithEvents DataImportWizard_DataSourceConfiguration1 As DataImportWizard_DataSourceConfiguration
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents DataImportWizard_SourceTableConfiguration1 As DataImportWizard_TableMappings
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents DataImportWizard_Advisor1 As DataImportWizard_Advisor
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents DataImportWizard_RunImport1 As DataImportWizard_RunImport
    Friend WithEvents DataImportWizard_SaveImportSpecification1 As DataImportWizard_SaveImportSpecification
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2a As System.Windows.Forms.TabPage
    Friend WithEvents DataImportWizard_DataSourceQuery1 As DataImportWizard_DataSourceQuery
End Class
End Namespace
