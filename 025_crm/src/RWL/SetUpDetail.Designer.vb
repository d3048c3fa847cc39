Namespace RWL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetUpDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SetUpDetail))
        Me.Closebtn = New System.Windows.Forms.Button
        Me.CreateXMLButton = New System.Windows.Forms.Button
        Me.btnAllText = New System.Windows.Forms.Button
        Me.cboFilterByType = New System.Windows.Forms.ComboBox
        Me.btnDelete = New System.Windows.Forms.Button
        Me.ContextMenuStripDelete = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemDeleteParagraph = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemDeleteSelection = New System.Windows.Forms.ToolStripMenuItem
        Me.btnEdit = New System.Windows.Forms.Button
        Me.CopyButton = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabelDescription = New System.Windows.Forms.ToolStripStatusLabel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ButtonAddProduct = New System.Windows.Forms.Button
        Me.ButtonDeleteProductType = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SelectParagraphs = New crm.RWL.LetterControl
        Me.ContextMenuStripDelete.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Closebtn
        '
        Me.Closebtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Closebtn.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Closebtn.Location = New System.Drawing.Point(781, 600)
        Me.Closebtn.Name = "Closebtn"
        Me.Closebtn.Size = New System.Drawing.Size(101, 24)
        Me.Closebtn.TabIndex = 10
        Me.Closebtn.Text = "Close"
        '
        'CreateXMLButton
        '
        Me.CreateXMLButton.Location = New System.Drawing.Point(528, 16)
        Me.CreateXMLButton.Name = "CreateXMLButton"
        Me.CreateXMLButton.Size = New System.Drawing.Size(116, 23)
        Me.CreateXMLButton.TabIndex = 4
        Me.CreateXMLButton.Text = "Create RWL.XML"
        Me.CreateXMLButton.Visible = False
        '
        'btnAllText
        '
        Me.btnAllText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAllText.Location = New System.Drawing.Point(12, 600)
        Me.btnAllText.Name = "btnAllText"
        Me.btnAllText.Size = New System.Drawing.Size(102, 24)
        Me.btnAllText.TabIndex = 6
        Me.btnAllText.Text = "View All"
        '
        'cboFilterByType
        '
        Me.cboFilterByType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilterByType.Location = New System.Drawing.Point(6, 16)
        Me.cboFilterByType.MaxLength = 50
        Me.cboFilterByType.Name = "cboFilterByType"
        Me.cboFilterByType.Size = New System.Drawing.Size(184, 21)
        Me.cboFilterByType.TabIndex = 0
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.ContextMenuStrip = Me.ContextMenuStripDelete
        Me.btnDelete.Location = New System.Drawing.Point(679, 600)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(101, 24)
        Me.btnDelete.TabIndex = 9
        Me.btnDelete.Text = "Delete"
        '
        'ContextMenuStripDelete
        '
        Me.ContextMenuStripDelete.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemDeleteParagraph, Me.ToolStripMenuItemDeleteSelection})
        Me.ContextMenuStripDelete.Name = "ContextMenuStripDelete"
        Me.ContextMenuStripDelete.ShowImageMargin = False
        Me.ContextMenuStripDelete.Size = New System.Drawing.Size(144, 48)
        '
        'ToolStripMenuItemDeleteParagraph
        '
        Me.ToolStripMenuItemDeleteParagraph.Name = "ToolStripMenuItemDeleteParagraph"
        Me.ToolStripMenuItemDeleteParagraph.Size = New System.Drawing.Size(143, 22)
        Me.ToolStripMenuItemDeleteParagraph.Text = "Selected paragraph"
        '
        'ToolStripMenuItemDeleteSelection
        '
        Me.ToolStripMenuItemDeleteSelection.Name = "ToolStripMenuItemDeleteSelection"
        Me.ToolStripMenuItemDeleteSelection.Size = New System.Drawing.Size(143, 22)
        Me.ToolStripMenuItemDeleteSelection.Text = "Whole section"
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Location = New System.Drawing.Point(467, 600)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(109, 24)
        Me.btnEdit.TabIndex = 7
        Me.btnEdit.Text = "Edit"
        '
        'CopyButton
        '
        Me.CopyButton.Location = New System.Drawing.Point(393, 15)
        Me.CopyButton.Name = "CopyButton"
        Me.CopyButton.Size = New System.Drawing.Size(129, 24)
        Me.CopyButton.TabIndex = 3
        Me.CopyButton.Text = "Copy From Template"
        Me.ToolTip1.SetToolTip(Me.CopyButton, "Copy Template from RWL Standard Templates")
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Location = New System.Drawing.Point(577, 600)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(101, 24)
        Me.btnAdd.TabIndex = 8
        Me.btnAdd.Text = "Add"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabelDescription})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 627)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(890, 22)
        Me.StatusStrip1.TabIndex = 34
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabelDescription
        '
        Me.ToolStripStatusLabelDescription.Name = "ToolStripStatusLabelDescription"
        Me.ToolStripStatusLabelDescription.Size = New System.Drawing.Size(59, 17)
        Me.ToolStripStatusLabelDescription.Text = "description"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButtonAddProduct)
        Me.GroupBox1.Controls.Add(Me.ButtonDeleteProductType)
        Me.GroupBox1.Controls.Add(Me.cboFilterByType)
        Me.GroupBox1.Controls.Add(Me.CreateXMLButton)
        Me.GroupBox1.Controls.Add(Me.CopyButton)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(654, 47)
        Me.GroupBox1.TabIndex = 35
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Product Type"
        '
        'ButtonAddProduct
        '
        Me.ButtonAddProduct.Location = New System.Drawing.Point(196, 16)
        Me.ButtonAddProduct.Name = "ButtonAddProduct"
        Me.ButtonAddProduct.Size = New System.Drawing.Size(110, 23)
        Me.ButtonAddProduct.TabIndex = 1
        Me.ButtonAddProduct.Text = "Add Product Type"
        Me.ButtonAddProduct.UseVisualStyleBackColor = True
        '
        'ButtonDeleteProductType
        '
        Me.ButtonDeleteProductType.Location = New System.Drawing.Point(312, 16)
        Me.ButtonDeleteProductType.Name = "ButtonDeleteProductType"
        Me.ButtonDeleteProductType.Size = New System.Drawing.Size(75, 23)
        Me.ButtonDeleteProductType.TabIndex = 2
        Me.ButtonDeleteProductType.Text = "Delete"
        Me.ButtonDeleteProductType.UseVisualStyleBackColor = True
        '
        'SelectParagraphs
        '
        Me.SelectParagraphs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.SelectParagraphs.DisplayCopyToCustomMenu = False
        Me.SelectParagraphs.DisplayMoveDownMenu = False
        Me.SelectParagraphs.DisplayMoveUpMenu = False
        Me.SelectParagraphs.DisplayRemoveSectionMenu = False
        Me.SelectParagraphs.Location = New System.Drawing.Point(12, 55)
        Me.SelectParagraphs.Name = "SelectParagraphs"
        Me.SelectParagraphs.ProductId = Nothing
        Me.SelectParagraphs.Size = New System.Drawing.Size(866, 539)
        Me.SelectParagraphs.TabIndex = 5
        '
        'SetUpDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(890, 649)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Closebtn)
        Me.Controls.Add(Me.SelectParagraphs)
        Me.Controls.Add(Me.btnAllText)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(784, 300)
        Me.Name = "SetUpDetail"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Reason Why Letter"
        Me.ContextMenuStripDelete.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Closebtn As System.Windows.Forms.Button
    Friend WithEvents CreateXMLButton As System.Windows.Forms.Button
    Friend WithEvents SelectParagraphs As crm.RWL.LetterControl
    Friend WithEvents btnAllText As System.Windows.Forms.Button
    Friend WithEvents cboFilterByType As System.Windows.Forms.ComboBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents CopyButton As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabelDescription As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ContextMenuStripDelete As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItemDeleteParagraph As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemDeleteSelection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonAddProduct As System.Windows.Forms.Button
    Friend WithEvents ButtonDeleteProductType As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
End Namespace
