<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Notes
    Inherits System.Windows.Forms.UserControl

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GroupAdd = New System.Windows.Forms.GroupBox
        Me.AddToComboBox = New System.Windows.Forms.ComboBox
        Me.AddToLabel = New System.Windows.Forms.Label
        Me.chkPrivate = New System.Windows.Forms.CheckBox
        Me.chkText = New System.Windows.Forms.CheckBox
        Me.AddNote = New System.Windows.Forms.Button
        Me.NewNote = New System.Windows.Forms.TextBox
        Me.ProductNotes = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ShowNotesForPanel = New System.Windows.Forms.Panel
        Me.SystemCheckBox = New System.Windows.Forms.CheckBox
        Me.TasksCheckBox = New System.Windows.Forms.CheckBox
        Me.ProductCheckBox = New System.Windows.Forms.CheckBox
        Me.SaleCheckBox = New System.Windows.Forms.CheckBox
        Me.ClientCheckBox = New System.Windows.Forms.CheckBox
        Me.ShowNotesForLabel = New System.Windows.Forms.Label
        Me.NotesPanel = New System.Windows.Forms.Panel
        Me.Delete = New System.Windows.Forms.Button
        Me.GroupAdd.SuspendLayout()
        Me.ShowNotesForPanel.SuspendLayout()
        Me.NotesPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupAdd
        '
        Me.GroupAdd.Controls.Add(Me.Delete)
        Me.GroupAdd.Controls.Add(Me.AddToComboBox)
        Me.GroupAdd.Controls.Add(Me.AddToLabel)
        Me.GroupAdd.Controls.Add(Me.chkPrivate)
        Me.GroupAdd.Controls.Add(Me.chkText)
        Me.GroupAdd.Controls.Add(Me.AddNote)
        Me.GroupAdd.Controls.Add(Me.NewNote)
        Me.GroupAdd.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupAdd.Location = New System.Drawing.Point(0, 250)
        Me.GroupAdd.Name = "GroupAdd"
        Me.GroupAdd.Size = New System.Drawing.Size(584, 135)
        Me.GroupAdd.TabIndex = 2
        Me.GroupAdd.TabStop = False
        Me.GroupAdd.Text = "Add Note"
        '
        'AddToComboBox
        '
        Me.AddToComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddToComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AddToComboBox.FormattingEnabled = True
        Me.AddToComboBox.ItemHeight = 13
        Me.AddToComboBox.Items.AddRange(New Object() {"Client", "Sale", "Product"})
        Me.AddToComboBox.Location = New System.Drawing.Point(509, 52)
        Me.AddToComboBox.Name = "AddToComboBox"
        Me.AddToComboBox.Size = New System.Drawing.Size(66, 21)
        Me.AddToComboBox.TabIndex = 3
        '
        'AddToLabel
        '
        Me.AddToLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddToLabel.AutoSize = True
        Me.AddToLabel.Location = New System.Drawing.Point(487, 56)
        Me.AddToLabel.Name = "AddToLabel"
        Me.AddToLabel.Size = New System.Drawing.Size(16, 13)
        Me.AddToLabel.TabIndex = 4
        Me.AddToLabel.Text = "to"
        '
        'chkPrivate
        '
        Me.chkPrivate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPrivate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPrivate.Location = New System.Drawing.Point(490, 16)
        Me.chkPrivate.Name = "chkPrivate"
        Me.chkPrivate.Size = New System.Drawing.Size(52, 18)
        Me.chkPrivate.TabIndex = 1
        Me.chkPrivate.Text = "Private"
        Me.ToolTip1.SetToolTip(Me.chkPrivate, "Private - Notes will only be displayed to users in your branch")
        '
        'chkText
        '
        Me.chkText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkText.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkText.Location = New System.Drawing.Point(490, 33)
        Me.chkText.Name = "chkText"
        Me.chkText.Size = New System.Drawing.Size(86, 18)
        Me.chkText.TabIndex = 2
        Me.chkText.Text = "Text Message"
        Me.ToolTip1.SetToolTip(Me.chkText, "Also send notes as a text message to the client")
        Me.chkText.Visible = False
        '
        'AddNote
        '
        Me.AddNote.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddNote.AutoSize = True
        Me.AddNote.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.AddNote.Location = New System.Drawing.Point(490, 76)
        Me.AddNote.Name = "AddNote"
        Me.AddNote.Size = New System.Drawing.Size(87, 23)
        Me.AddNote.TabIndex = 4
        Me.AddNote.Text = "Add Note"
        '
        'NewNote
        '
        Me.NewNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NewNote.Location = New System.Drawing.Point(8, 16)
        Me.NewNote.Multiline = True
        Me.NewNote.Name = "NewNote"
        Me.NewNote.Size = New System.Drawing.Size(473, 112)
        Me.NewNote.TabIndex = 0
        '
        'ProductNotes
        '
        Me.ProductNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ProductNotes.Location = New System.Drawing.Point(0, 0)
        Me.ProductNotes.Multiline = True
        Me.ProductNotes.Name = "ProductNotes"
        Me.ProductNotes.ReadOnly = True
        Me.ProductNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ProductNotes.Size = New System.Drawing.Size(584, 229)
        Me.ProductNotes.TabIndex = 1
        Me.ProductNotes.TabStop = False
        '
        'ShowNotesForPanel
        '
        Me.ShowNotesForPanel.Controls.Add(Me.SystemCheckBox)
        Me.ShowNotesForPanel.Controls.Add(Me.TasksCheckBox)
        Me.ShowNotesForPanel.Controls.Add(Me.ProductCheckBox)
        Me.ShowNotesForPanel.Controls.Add(Me.SaleCheckBox)
        Me.ShowNotesForPanel.Controls.Add(Me.ClientCheckBox)
        Me.ShowNotesForPanel.Controls.Add(Me.ShowNotesForLabel)
        Me.ShowNotesForPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ShowNotesForPanel.Location = New System.Drawing.Point(0, 0)
        Me.ShowNotesForPanel.Name = "ShowNotesForPanel"
        Me.ShowNotesForPanel.Size = New System.Drawing.Size(584, 21)
        Me.ShowNotesForPanel.TabIndex = 0
        '
        'SystemCheckBox
        '
        Me.SystemCheckBox.AutoSize = True
        Me.SystemCheckBox.Location = New System.Drawing.Point(296, 4)
        Me.SystemCheckBox.Name = "SystemCheckBox"
        Me.SystemCheckBox.Size = New System.Drawing.Size(60, 17)
        Me.SystemCheckBox.TabIndex = 4
        Me.SystemCheckBox.Text = "System"
        Me.SystemCheckBox.UseVisualStyleBackColor = True
        '
        'TasksCheckBox
        '
        Me.TasksCheckBox.AutoSize = True
        Me.TasksCheckBox.Location = New System.Drawing.Point(242, 4)
        Me.TasksCheckBox.Name = "TasksCheckBox"
        Me.TasksCheckBox.Size = New System.Drawing.Size(55, 17)
        Me.TasksCheckBox.TabIndex = 3
        Me.TasksCheckBox.Text = "Tasks"
        Me.TasksCheckBox.UseVisualStyleBackColor = True
        '
        'ProductCheckBox
        '
        Me.ProductCheckBox.AutoSize = True
        Me.ProductCheckBox.Location = New System.Drawing.Point(181, 4)
        Me.ProductCheckBox.Name = "ProductCheckBox"
        Me.ProductCheckBox.Size = New System.Drawing.Size(63, 17)
        Me.ProductCheckBox.TabIndex = 2
        Me.ProductCheckBox.Text = "Product"
        Me.ProductCheckBox.UseVisualStyleBackColor = True
        '
        'SaleCheckBox
        '
        Me.SaleCheckBox.AutoSize = True
        Me.SaleCheckBox.Location = New System.Drawing.Point(133, 4)
        Me.SaleCheckBox.Name = "SaleCheckBox"
        Me.SaleCheckBox.Size = New System.Drawing.Size(47, 17)
        Me.SaleCheckBox.TabIndex = 1
        Me.SaleCheckBox.Text = "Sale"
        Me.SaleCheckBox.UseVisualStyleBackColor = True
        '
        'ClientCheckBox
        '
        Me.ClientCheckBox.AutoSize = True
        Me.ClientCheckBox.Location = New System.Drawing.Point(82, 4)
        Me.ClientCheckBox.Name = "ClientCheckBox"
        Me.ClientCheckBox.Size = New System.Drawing.Size(52, 17)
        Me.ClientCheckBox.TabIndex = 0
        Me.ClientCheckBox.Text = "Client"
        Me.ClientCheckBox.UseVisualStyleBackColor = True
        '
        'ShowNotesForLabel
        '
        Me.ShowNotesForLabel.AutoSize = True
        Me.ShowNotesForLabel.Location = New System.Drawing.Point(2, 4)
        Me.ShowNotesForLabel.Name = "ShowNotesForLabel"
        Me.ShowNotesForLabel.Size = New System.Drawing.Size(81, 13)
        Me.ShowNotesForLabel.TabIndex = 0
        Me.ShowNotesForLabel.Text = "Show notes for "
        '
        'NotesPanel
        '
        Me.NotesPanel.Controls.Add(Me.ProductNotes)
        Me.NotesPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NotesPanel.Location = New System.Drawing.Point(0, 21)
        Me.NotesPanel.Name = "NotesPanel"
        Me.NotesPanel.Size = New System.Drawing.Size(584, 229)
        Me.NotesPanel.TabIndex = 3
        '
        'Delete
        '
        Me.Delete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Delete.AutoSize = True
        Me.Delete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Delete.Location = New System.Drawing.Point(490, 105)
        Me.Delete.Name = "Delete"
        Me.Delete.Size = New System.Drawing.Size(87, 23)
        Me.Delete.TabIndex = 5
        Me.Delete.Text = "Delete"
        '
        'Notes
        '
        Me.Controls.Add(Me.NotesPanel)
        Me.Controls.Add(Me.ShowNotesForPanel)
        Me.Controls.Add(Me.GroupAdd)
        Me.Name = "Notes"
        Me.Size = New System.Drawing.Size(584, 385)
        Me.GroupAdd.ResumeLayout(False)
        Me.GroupAdd.PerformLayout()
        Me.ShowNotesForPanel.ResumeLayout(False)
        Me.ShowNotesForPanel.PerformLayout()
        Me.NotesPanel.ResumeLayout(False)
        Me.NotesPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ShowNotesForPanel As System.Windows.Forms.Panel
    Friend WithEvents ProductCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SaleCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ClientCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShowNotesForLabel As System.Windows.Forms.Label
    Friend WithEvents AddToComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents AddToLabel As System.Windows.Forms.Label
    Friend WithEvents TasksCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SystemCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents NotesPanel As System.Windows.Forms.Panel
    Friend WithEvents Delete As System.Windows.Forms.Button
    Friend WithEvents AddNote As System.Windows.Forms.Button
    Friend WithEvents NewNote As System.Windows.Forms.TextBox
    Friend WithEvents ProductNotes As System.Windows.Forms.TextBox
    Friend WithEvents chkPrivate As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkText As System.Windows.Forms.CheckBox
    Friend WithEvents GroupAdd As System.Windows.Forms.GroupBox

End Class
