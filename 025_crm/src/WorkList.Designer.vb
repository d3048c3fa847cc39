<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorkList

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

    Friend WithEvents ReasonForClosingLabel As System.Windows.Forms.Label
    Friend WithEvents ReasonForClosing As System.Windows.Forms.TextBox
    Friend WithEvents Delete As System.Windows.Forms.Button
	Friend WithEvents BizComplete As System.Windows.Forms.GroupBox
    Friend WithEvents Complete As System.Windows.Forms.Button
	Friend WithEvents AdminTree As System.Windows.Forms.TreeView
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents CreateFromTemplate As System.Windows.Forms.Button
	Friend WithEvents TempleList As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.BizComplete = New System.Windows.Forms.GroupBox()
        Me.Complete = New System.Windows.Forms.Button()
        Me.AdminTree = New System.Windows.Forms.TreeView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CreateFromTemplate = New System.Windows.Forms.Button()
        Me.TempleList = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Delete = New System.Windows.Forms.Button()
        Me.ReasonForClosing = New System.Windows.Forms.TextBox()
        Me.ReasonForClosingLabel = New System.Windows.Forms.Label()
        Me.BizComplete.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BizComplete
        '
        Me.BizComplete.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BizComplete.Controls.Add(Me.ReasonForClosing)
        Me.BizComplete.Controls.Add(Me.ReasonForClosingLabel)
        Me.BizComplete.Controls.Add(Me.Complete)
        Me.BizComplete.Location = New System.Drawing.Point(0, 62)
        Me.BizComplete.Name = "BizComplete"
        Me.BizComplete.Size = New System.Drawing.Size(744, 71)
        Me.BizComplete.TabIndex = 0
        Me.BizComplete.TabStop = False
        Me.BizComplete.Text = "New business complete"
        '
        'Complete
        '
        Me.Complete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Complete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Complete.Location = New System.Drawing.Point(610, 41)
        Me.Complete.Name = "Complete"
        Me.Complete.Size = New System.Drawing.Size(128, 24)
        Me.Complete.TabIndex = 0
        Me.Complete.Text = "Close Product"
        '
        'AdminTree
        '
        Me.AdminTree.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.AdminTree.FullRowSelect = True
        Me.AdminTree.HotTracking = True
        Me.AdminTree.Location = New System.Drawing.Point(0, 0)
        Me.AdminTree.Name = "AdminTree"
        Me.AdminTree.ShowPlusMinus = false
        Me.AdminTree.ShowRootLines = false
        Me.AdminTree.Size = New System.Drawing.Size(744, 282)
        Me.AdminTree.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.CreateFromTemplate)
        Me.GroupBox2.Controls.Add(Me.TempleList)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(744, 48)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Create new items from template"
        '
        'CreateFromTemplate
        '
        Me.CreateFromTemplate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CreateFromTemplate.Location = New System.Drawing.Point(192, 16)
        Me.CreateFromTemplate.Name = "CreateFromTemplate"
        Me.CreateFromTemplate.Size = New System.Drawing.Size(48, 24)
        Me.CreateFromTemplate.TabIndex = 1
        Me.CreateFromTemplate.Text = "Create"
        '
        'TempleList
        '
        Me.TempleList.Location = New System.Drawing.Point(8, 16)
        Me.TempleList.Name = "TempleList"
        Me.TempleList.Size = New System.Drawing.Size(176, 21)
        Me.TempleList.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Delete)
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.BizComplete)
        Me.Panel1.Location = New System.Drawing.Point(0, 280)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(744, 136)
        Me.Panel1.TabIndex = 1
        '
        'Delete
        '
        Me.Delete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Delete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Delete.Location = New System.Drawing.Point(625, 24)
        Me.Delete.Name = "Delete"
        Me.Delete.Size = New System.Drawing.Size(116, 24)
        Me.Delete.TabIndex = 2
        Me.Delete.TabStop = False
        Me.Delete.Text = "Delete Worklist"
        '
        'ReasonForClosing
        '
        Me.ReasonForClosing.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ReasonForClosing.Location = New System.Drawing.Point(8, 32)
        Me.ReasonForClosing.Multiline = True
        Me.ReasonForClosing.Name = "ReasonForClosing"
        Me.ReasonForClosing.Size = New System.Drawing.Size(596, 33)
        Me.ReasonForClosing.TabIndex = 1
        '
        'ReasonForClosingLabel
        '
        Me.ReasonForClosingLabel.AutoSize = True
        Me.ReasonForClosingLabel.Location = New System.Drawing.Point(6, 16)
        Me.ReasonForClosingLabel.Name = "ReasonForClosingLabel"
        Me.ReasonForClosingLabel.Size = New System.Drawing.Size(98, 13)
        Me.ReasonForClosingLabel.TabIndex = 2
        Me.ReasonForClosingLabel.Text = "Reason for closing:"
        '
        'WorkList
        '
        Me.Controls.Add(Me.AdminTree)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "WorkList"
        Me.Size = New System.Drawing.Size(744, 416)
        Me.BizComplete.ResumeLayout(false)
        Me.BizComplete.PerformLayout
        Me.GroupBox2.ResumeLayout(false)
        Me.Panel1.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
#End Region
End Class
