Namespace RWL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParagraphControl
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.SelectWhere = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.FieldsTree = New System.Windows.Forms.TreeView
        Me.Seq = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.TreeText = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.OutputText = New System.Windows.Forms.TextBox
        Me.cboTreeType = New System.Windows.Forms.ComboBox
        Me.chkSelectionRequired = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboGroup = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.Seq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.SelectWhere)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.FieldsTree)
        Me.GroupBox1.Controls.Add(Me.Seq)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TreeText)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.OutputText)
        Me.GroupBox1.Controls.Add(Me.cboTreeType)
        Me.GroupBox1.Controls.Add(Me.chkSelectionRequired)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cboGroup)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboType)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(754, 267)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Paragraph details"
        '
        'SelectWhere
        '
        Me.SelectWhere.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelectWhere.Location = New System.Drawing.Point(456, 48)
        Me.SelectWhere.Name = "SelectWhere"
        Me.SelectWhere.Size = New System.Drawing.Size(291, 21)
        Me.SelectWhere.Sorted = True
        Me.SelectWhere.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(566, 125)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 16)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Mail Merge Fields"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FieldsTree
        '
        Me.FieldsTree.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldsTree.HotTracking = True
        Me.FieldsTree.Location = New System.Drawing.Point(560, 144)
        Me.FieldsTree.Name = "FieldsTree"
        Me.FieldsTree.Size = New System.Drawing.Size(189, 118)
        Me.FieldsTree.Sorted = True
        Me.FieldsTree.TabIndex = 8
        '
        'Seq
        '
        Me.Seq.Location = New System.Drawing.Point(104, 48)
        Me.Seq.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.Seq.Name = "Seq"
        Me.Seq.Size = New System.Drawing.Size(72, 20)
        Me.Seq.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(376, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 16)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Select Where"
        '
        'TreeText
        '
        Me.TreeText.Location = New System.Drawing.Point(104, 96)
        Me.TreeText.MaxLength = 100
        Me.TreeText.Name = "TreeText"
        Me.TreeText.Size = New System.Drawing.Size(520, 20)
        Me.TreeText.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Selection Title"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Text to be inserted into document"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(376, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Type"
        '
        'OutputText
        '
        Me.OutputText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.OutputText.Location = New System.Drawing.Point(8, 144)
        Me.OutputText.Multiline = True
        Me.OutputText.Name = "OutputText"
        Me.OutputText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.OutputText.Size = New System.Drawing.Size(550, 118)
        Me.OutputText.TabIndex = 7
        '
        'cboTreeType
        '
        Me.cboTreeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTreeType.Items.AddRange(New Object() {"checkbox", "option", "screen only", "print only"})
        Me.cboTreeType.Location = New System.Drawing.Point(456, 24)
        Me.cboTreeType.Name = "cboTreeType"
        Me.cboTreeType.Size = New System.Drawing.Size(168, 21)
        Me.cboTreeType.TabIndex = 1
        '
        'chkSelectionRequired
        '
        Me.chkSelectionRequired.Location = New System.Drawing.Point(456, 75)
        Me.chkSelectionRequired.Name = "chkSelectionRequired"
        Me.chkSelectionRequired.Size = New System.Drawing.Size(291, 18)
        Me.chkSelectionRequired.TabIndex = 6
        Me.chkSelectionRequired.Text = "At least one selection is required from this group"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Group"
        '
        'cboGroup
        '
        Me.cboGroup.Location = New System.Drawing.Point(104, 72)
        Me.cboGroup.MaxLength = 50
        Me.cboGroup.Name = "cboGroup"
        Me.cboGroup.Size = New System.Drawing.Size(168, 21)
        Me.cboGroup.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Sequence"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Product Type"
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Location = New System.Drawing.Point(104, 24)
        Me.cboType.MaxLength = 50
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(168, 21)
        Me.cboType.TabIndex = 0
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ParagraphControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ParagraphControl"
        Me.Size = New System.Drawing.Size(754, 267)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Seq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SelectWhere As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents FieldsTree As System.Windows.Forms.TreeView
    Friend WithEvents Seq As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TreeText As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents OutputText As System.Windows.Forms.TextBox
    Friend WithEvents cboTreeType As System.Windows.Forms.ComboBox
    Friend WithEvents chkSelectionRequired As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboGroup As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
End Namespace
