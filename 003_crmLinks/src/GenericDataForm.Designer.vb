<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GenericDataForm(Of T)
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageView = New System.Windows.Forms.TabPage()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonToXml = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonToCSV = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonToggleTreeviewExpandState = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ButtonLoadSavedData = New System.Windows.Forms.ToolStripButton()
        Me.ButtonSaveReturnedData = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonCancel = New System.Windows.Forms.ToolStripButton()
        Me.TabPageEdit = New System.Windows.Forms.TabPage()
        Me.PropertyGrid1 = New System.Windows.Forms.PropertyGrid()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripContainer2 = New System.Windows.Forms.ToolStripContainer()
        Me.TabControl1.SuspendLayout()
        Me.TabPageView.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabPageEdit.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.ToolStripContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageView)
        Me.TabControl1.Controls.Add(Me.TabPageEdit)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(634, 438)
        Me.TabControl1.TabIndex = 0
        '
        'TabPageView
        '
        Me.TabPageView.Controls.Add(Me.ToolStripContainer1)
        Me.TabPageView.Location = New System.Drawing.Point(4, 22)
        Me.TabPageView.Name = "TabPageView"
        Me.TabPageView.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageView.Size = New System.Drawing.Size(626, 412)
        Me.TabPageView.TabIndex = 0
        Me.TabPageView.Text = "View"
        Me.TabPageView.UseVisualStyleBackColor = True
        '
        'ToolStripContainer1
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.TreeView1)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(620, 381)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(620, 406)
        Me.ToolStripContainer1.TabIndex = 1
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip1)
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(620, 381)
        Me.TreeView1.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonToXml, Me.ToolStripSeparator1, Me.ToolStripButtonToCSV, Me.ToolStripSeparator2, Me.ToolStripButtonToggleTreeviewExpandState, Me.ToolStripSeparator4, Me.ButtonLoadSavedData, Me.ButtonSaveReturnedData, Me.ToolStripSeparator5, Me.ToolStripButtonCancel})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(534, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'ToolStripButtonToXml
        '
        Me.ToolStripButtonToXml.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonToXml.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonToXml.Name = "ToolStripButtonToXml"
        Me.ToolStripButtonToXml.Size = New System.Drawing.Size(45, 22)
        Me.ToolStripButtonToXml.Text = "To XML"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonToCSV
        '
        Me.ToolStripButtonToCSV.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonToCSV.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonToCSV.Name = "ToolStripButtonToCSV"
        Me.ToolStripButtonToCSV.Size = New System.Drawing.Size(48, 22)
        Me.ToolStripButtonToCSV.Text = "To CSV "
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonToggleTreeviewExpandState
        '
        Me.ToolStripButtonToggleTreeviewExpandState.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonToggleTreeviewExpandState.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonToggleTreeviewExpandState.Name = "ToolStripButtonToggleTreeviewExpandState"
        Me.ToolStripButtonToggleTreeviewExpandState.Size = New System.Drawing.Size(94, 22)
        Me.ToolStripButtonToggleTreeviewExpandState.Text = "Expand TreeView"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ButtonLoadSavedData
        '
        Me.ButtonLoadSavedData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ButtonLoadSavedData.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonLoadSavedData.Name = "ButtonLoadSavedData"
        Me.ButtonLoadSavedData.Size = New System.Drawing.Size(129, 22)
        Me.ButtonLoadSavedData.Text = "Load Saved Return Data"
        '
        'ButtonSaveReturnedData
        '
        Me.ButtonSaveReturnedData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ButtonSaveReturnedData.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonSaveReturnedData.Name = "ButtonSaveReturnedData"
        Me.ButtonSaveReturnedData.Size = New System.Drawing.Size(108, 22)
        Me.ButtonSaveReturnedData.Text = "Save Returned data"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonCancel
        '
        Me.ToolStripButtonCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonCancel.Name = "ToolStripButtonCancel"
        Me.ToolStripButtonCancel.Size = New System.Drawing.Size(43, 22)
        Me.ToolStripButtonCancel.Text = "Cancel"
        '
        'TabPageEdit
        '
        Me.TabPageEdit.Controls.Add(Me.PropertyGrid1)
        Me.TabPageEdit.Controls.Add(Me.ToolStrip2)
        Me.TabPageEdit.Location = New System.Drawing.Point(4, 22)
        Me.TabPageEdit.Name = "TabPageEdit"
        Me.TabPageEdit.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageEdit.Size = New System.Drawing.Size(626, 412)
        Me.TabPageEdit.TabIndex = 1
        Me.TabPageEdit.Text = "Edit"
        Me.TabPageEdit.UseVisualStyleBackColor = True
        '
        'PropertyGrid1
        '
        Me.PropertyGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PropertyGrid1.Location = New System.Drawing.Point(3, 28)
        Me.PropertyGrid1.Name = "PropertyGrid1"
        Me.PropertyGrid1.Size = New System.Drawing.Size(620, 381)
        Me.PropertyGrid1.TabIndex = 1
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonSave, Me.ToolStripSeparator3})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(620, 25)
        Me.ToolStrip2.TabIndex = 0
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButtonSave
        '
        Me.ToolStripButtonSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonSave.Enabled = False
        Me.ToolStripButtonSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSave.Name = "ToolStripButtonSave"
        Me.ToolStripButtonSave.Size = New System.Drawing.Size(35, 22)
        Me.ToolStripButtonSave.Text = "Save"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripContainer2
        '
        '
        'ToolStripContainer2.ContentPanel
        '
        Me.ToolStripContainer2.ContentPanel.Size = New System.Drawing.Size(634, 413)
        Me.ToolStripContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer2.Name = "ToolStripContainer2"
        Me.ToolStripContainer2.Size = New System.Drawing.Size(634, 438)
        Me.ToolStripContainer2.TabIndex = 0
        Me.ToolStripContainer2.Text = "ToolStripContainer2"
        '
        'GenericDataForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 438)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStripContainer2)
        Me.Name = "GenericDataForm"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageView.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabPageEdit.ResumeLayout(False)
        Me.TabPageEdit.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ToolStripContainer2.ResumeLayout(False)
        Me.ToolStripContainer2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageView As System.Windows.Forms.TabPage
    Friend WithEvents TabPageEdit As System.Windows.Forms.TabPage
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonToXml As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonToCSV As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonToggleTreeviewExpandState As System.Windows.Forms.ToolStripButton
    Friend WithEvents PropertyGrid1 As System.Windows.Forms.PropertyGrid
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripContainer2 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonLoadSavedData As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonSaveReturnedData As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonCancel As System.Windows.Forms.ToolStripButton
End Class
