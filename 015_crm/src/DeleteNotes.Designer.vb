<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeleteNotes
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.NotesView = New System.Windows.Forms.DataGridView
        Me.NotesView_UID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NotesView_Select = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.NotesView_Created_Date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NotesView_NoteText = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NotesView_ShowBranchOnly = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NotesView_Private = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Ok = New System.Windows.Forms.Button
        Me.Cancel = New System.Windows.Forms.Button
        CType(Me.NotesView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(208, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Please select the notes you wish to delete:"
        '
        'NotesView
        '
        Me.NotesView.AllowUserToAddRows = False
        Me.NotesView.AllowUserToDeleteRows = False
        Me.NotesView.AllowUserToResizeColumns = False
        Me.NotesView.AllowUserToResizeRows = False
        Me.NotesView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NotesView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.NotesView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NotesView_UID, Me.NotesView_Select, Me.NotesView_Created_Date, Me.NotesView_NoteText, Me.NotesView_ShowBranchOnly, Me.NotesView_Private})
        Me.NotesView.Location = New System.Drawing.Point(15, 29)
        Me.NotesView.MultiSelect = False
        Me.NotesView.Name = "NotesView"
        Me.NotesView.RowHeadersVisible = False
        Me.NotesView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.NotesView.Size = New System.Drawing.Size(583, 271)
        Me.NotesView.TabIndex = 1
        '
        'NotesView_UID
        '
        Me.NotesView_UID.Frozen = True
        Me.NotesView_UID.HeaderText = ""
        Me.NotesView_UID.Name = "NotesView_UID"
        Me.NotesView_UID.Visible = False
        '
        'NotesView_Select
        '
        Me.NotesView_Select.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NotesView_Select.Frozen = True
        Me.NotesView_Select.HeaderText = ""
        Me.NotesView_Select.MinimumWidth = 25
        Me.NotesView_Select.Name = "NotesView_Select"
        Me.NotesView_Select.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NotesView_Select.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.NotesView_Select.Width = 25
        '
        'NotesView_Created_Date
        '
        Me.NotesView_Created_Date.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NotesView_Created_Date.DataPropertyName = "Created_Date"
        Me.NotesView_Created_Date.FillWeight = 45.0!
        Me.NotesView_Created_Date.HeaderText = "Created"
        Me.NotesView_Created_Date.MinimumWidth = 20
        Me.NotesView_Created_Date.Name = "NotesView_Created_Date"
        '
        'NotesView_NoteText
        '
        Me.NotesView_NoteText.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NotesView_NoteText.DataPropertyName = "NoteText"
        Me.NotesView_NoteText.FillWeight = 169.9726!
        Me.NotesView_NoteText.HeaderText = "Text"
        Me.NotesView_NoteText.Name = "NotesView_NoteText"
        '
        'NotesView_ShowBranchOnly
        '
        Me.NotesView_ShowBranchOnly.DataPropertyName = "ShowBranchOnly"
        Me.NotesView_ShowBranchOnly.HeaderText = ""
        Me.NotesView_ShowBranchOnly.Name = "NotesView_ShowBranchOnly"
        Me.NotesView_ShowBranchOnly.Visible = False
        '
        'NotesView_Private
        '
        Me.NotesView_Private.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NotesView_Private.FillWeight = 30.0!
        Me.NotesView_Private.HeaderText = "Private"
        Me.NotesView_Private.Name = "NotesView_Private"
        Me.NotesView_Private.Width = 50
        '
        'Ok
        '
        Me.Ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ok.Enabled = False
        Me.Ok.Location = New System.Drawing.Point(442, 325)
        Me.Ok.Name = "Ok"
        Me.Ok.Size = New System.Drawing.Size(75, 23)
        Me.Ok.TabIndex = 2
        Me.Ok.Text = "OK"
        Me.Ok.UseVisualStyleBackColor = True
        '
        'Cancel
        '
        Me.Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Location = New System.Drawing.Point(523, 325)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(75, 23)
        Me.Cancel.TabIndex = 3
        Me.Cancel.Text = "Cancel"
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'DeleteNotes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(610, 360)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.Ok)
        Me.Controls.Add(Me.NotesView)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(618, 394)
        Me.Name = "DeleteNotes"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Delete Notes"
        CType(Me.NotesView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NotesView As System.Windows.Forms.DataGridView
    Friend WithEvents Ok As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents NotesView_UID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotesView_Select As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents NotesView_Created_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotesView_NoteText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotesView_ShowBranchOnly As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotesView_Private As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
