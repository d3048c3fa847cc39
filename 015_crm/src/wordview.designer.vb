<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WordView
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

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Print As System.Windows.Forms.Button
    Friend WithEvents SaveDoc As System.Windows.Forms.Button
    Friend WithEvents EmailText As System.Windows.Forms.Button
    Friend WithEvents CloseBtn As System.Windows.Forms.Button
    Friend WithEvents EmailDoc As System.Windows.Forms.Button
    Public WithEvents Subject As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents FieldsTree As System.Windows.Forms.TreeView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TXButtonBar1 As TXTextControl.ButtonBar
    Friend WithEvents TXRuler1 As TXTextControl.RulerBar
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents LinkRefresh As System.Windows.Forms.LinkLabel
    Private WithEvents RightClickMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuInsertCheckBox As System.Windows.Forms.MenuItem
    Friend WithEvents MenuInsertQuestion As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemUndo As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemCut As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemCopy As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemPaste As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.MenuItem
    Friend WithEvents ContextMenu_Text_Character As System.Windows.Forms.MenuItem
    Friend WithEvents ContextMenu_Text_Paragraph As System.Windows.Forms.MenuItem
    Friend WithEvents ContextMenu_Text_BulletsAndNumbering As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WordView))
        Me.Button1 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Subject = New System.Windows.Forms.TextBox
        Me.CloseBtn = New System.Windows.Forms.Button
        Me.EmailText = New System.Windows.Forms.Button
        Me.EmailDoc = New System.Windows.Forms.Button
        Me.SaveDoc = New System.Windows.Forms.Button
        Me.Print = New System.Windows.Forms.Button
        Me.FieldsTree = New System.Windows.Forms.TreeView
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.LinkRefresh = New System.Windows.Forms.LinkLabel
        Me.List1 = New System.Windows.Forms.ListBox
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.TXTextControl1 = New TXTextControl.TextControl
        Me.RightClickMenu = New System.Windows.Forms.ContextMenu
        Me.MenuInsertCheckBox = New System.Windows.Forms.MenuItem
        Me.MenuInsertQuestion = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItemUndo = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItemCut = New System.Windows.Forms.MenuItem
        Me.MenuItemCopy = New System.Windows.Forms.MenuItem
        Me.MenuItemPaste = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem26 = New System.Windows.Forms.MenuItem
        Me.ContextMenu_Text_Character = New System.Windows.Forms.MenuItem
        Me.ContextMenu_Text_Paragraph = New System.Windows.Forms.MenuItem
        Me.ContextMenu_Text_BulletsAndNumbering = New System.Windows.Forms.MenuItem
        Me.ContextMenu_BackColour = New System.Windows.Forms.MenuItem
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.PanelInsert = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.TXRuler1 = New TXTextControl.RulerBar
        Me.TXButtonBar1 = New TXTextControl.ButtonBar
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PanelInsert.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(248, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 24)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Subject)
        Me.Panel1.Controls.Add(Me.CloseBtn)
        Me.Panel1.Controls.Add(Me.EmailText)
        Me.Panel1.Controls.Add(Me.EmailDoc)
        Me.Panel1.Controls.Add(Me.SaveDoc)
        Me.Panel1.Controls.Add(Me.Print)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(967, 40)
        Me.Panel1.TabIndex = 1
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(829, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(112, 24)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Edit in Word"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(520, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Subject"
        '
        'Subject
        '
        Me.Subject.Location = New System.Drawing.Point(520, 16)
        Me.Subject.MaxLength = 200
        Me.Subject.Name = "Subject"
        Me.Subject.Size = New System.Drawing.Size(290, 20)
        Me.Subject.TabIndex = 6
        '
        'CloseBtn
        '
        Me.CloseBtn.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CloseBtn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CloseBtn.Location = New System.Drawing.Point(8, 8)
        Me.CloseBtn.Name = "CloseBtn"
        Me.CloseBtn.Size = New System.Drawing.Size(96, 24)
        Me.CloseBtn.TabIndex = 1
        Me.CloseBtn.Text = "Close"
        '
        'EmailText
        '
        Me.EmailText.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.EmailText.Location = New System.Drawing.Point(424, 8)
        Me.EmailText.Name = "EmailText"
        Me.EmailText.Size = New System.Drawing.Size(88, 24)
        Me.EmailText.TabIndex = 5
        Me.EmailText.Text = "Email Text"
        '
        'EmailDoc
        '
        Me.EmailDoc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.EmailDoc.Location = New System.Drawing.Point(320, 8)
        Me.EmailDoc.Name = "EmailDoc"
        Me.EmailDoc.Size = New System.Drawing.Size(96, 24)
        Me.EmailDoc.TabIndex = 4
        Me.EmailDoc.Text = "Email Document"
        '
        'SaveDoc
        '
        Me.SaveDoc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SaveDoc.Location = New System.Drawing.Point(112, 8)
        Me.SaveDoc.Name = "SaveDoc"
        Me.SaveDoc.Size = New System.Drawing.Size(96, 24)
        Me.SaveDoc.TabIndex = 2
        Me.SaveDoc.Text = "Save"
        '
        'Print
        '
        Me.Print.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Print.Location = New System.Drawing.Point(216, 8)
        Me.Print.Name = "Print"
        Me.Print.Size = New System.Drawing.Size(96, 24)
        Me.Print.TabIndex = 3
        Me.Print.Text = "Print"
        '
        'FieldsTree
        '
        Me.FieldsTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FieldsTree.HotTracking = True
        Me.FieldsTree.Location = New System.Drawing.Point(0, 0)
        Me.FieldsTree.Name = "FieldsTree"
        Me.FieldsTree.Size = New System.Drawing.Size(160, 441)
        Me.FieldsTree.Sorted = True
        Me.FieldsTree.TabIndex = 8
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.FieldsTree)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 40)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(160, 441)
        Me.Panel4.TabIndex = 9
        '
        'LinkRefresh
        '
        Me.LinkRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkRefresh.Location = New System.Drawing.Point(756, 4)
        Me.LinkRefresh.Name = "LinkRefresh"
        Me.LinkRefresh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LinkRefresh.Size = New System.Drawing.Size(48, 16)
        Me.LinkRefresh.TabIndex = 2
        Me.LinkRefresh.TabStop = True
        Me.LinkRefresh.Text = "refresh"
        Me.LinkRefresh.Visible = False
        '
        'List1
        '
        Me.List1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.List1.Location = New System.Drawing.Point(3, 21)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(804, 134)
        Me.List1.TabIndex = 9
        '
        'Splitter1
        '
        Me.Splitter1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Splitter1.Location = New System.Drawing.Point(160, 40)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 441)
        Me.Splitter1.TabIndex = 10
        Me.Splitter1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TXTextControl1)
        Me.Panel3.Controls.Add(Me.Splitter2)
        Me.Panel3.Controls.Add(Me.PanelInsert)
        Me.Panel3.Controls.Add(Me.TXRuler1)
        Me.Panel3.Controls.Add(Me.TXButtonBar1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(160, 40)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(807, 441)
        Me.Panel3.TabIndex = 11
        '
        'TXTextControl1
        '
        Me.TXTextControl1.ContextMenu = Me.RightClickMenu
        Me.TXTextControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TXTextControl1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TXTextControl1.Location = New System.Drawing.Point(0, 55)
        Me.TXTextControl1.Name = "TXTextControl1"
        Me.TXTextControl1.PageMargins.Bottom = 79
        Me.TXTextControl1.PageMargins.Left = 79
        Me.TXTextControl1.PageMargins.Right = 79
        Me.TXTextControl1.PageMargins.Top = 79
        Me.TXTextControl1.Size = New System.Drawing.Size(807, 228)
        Me.TXTextControl1.TabIndex = 13
        Me.TXTextControl1.Text = "TXTextControl1"
        Me.TXTextControl1.ViewMode = TXTextControl.ViewMode.Draft
        '
        'RightClickMenu
        '
        Me.RightClickMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuInsertCheckBox, Me.MenuInsertQuestion, Me.MenuItem1, Me.MenuItemUndo, Me.MenuItem2, Me.MenuItemCut, Me.MenuItemCopy, Me.MenuItemPaste, Me.MenuItem3, Me.MenuItem26})
        '
        'MenuInsertCheckBox
        '
        Me.MenuInsertCheckBox.Index = 0
        Me.MenuInsertCheckBox.Text = "Insert Check Box"
        '
        'MenuInsertQuestion
        '
        Me.MenuInsertQuestion.Index = 1
        Me.MenuInsertQuestion.Text = "Insert Question"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "-"
        '
        'MenuItemUndo
        '
        Me.MenuItemUndo.Index = 3
        Me.MenuItemUndo.Text = "Undo"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 4
        Me.MenuItem2.Text = "-"
        '
        'MenuItemCut
        '
        Me.MenuItemCut.Index = 5
        Me.MenuItemCut.Text = "Cut"
        '
        'MenuItemCopy
        '
        Me.MenuItemCopy.Index = 6
        Me.MenuItemCopy.Text = "Copy"
        '
        'MenuItemPaste
        '
        Me.MenuItemPaste.Index = 7
        Me.MenuItemPaste.Text = "Paste"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 8
        Me.MenuItem3.Text = "-"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 9
        Me.MenuItem26.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ContextMenu_Text_Character, Me.ContextMenu_Text_Paragraph, Me.ContextMenu_Text_BulletsAndNumbering, Me.ContextMenu_BackColour})
        Me.MenuItem26.Text = "Format"
        '
        'ContextMenu_Text_Character
        '
        Me.ContextMenu_Text_Character.Index = 0
        Me.ContextMenu_Text_Character.Text = "C&haracter..."
        '
        'ContextMenu_Text_Paragraph
        '
        Me.ContextMenu_Text_Paragraph.Index = 1
        Me.ContextMenu_Text_Paragraph.Text = "Pa&ragraph..."
        '
        'ContextMenu_Text_BulletsAndNumbering
        '
        Me.ContextMenu_Text_BulletsAndNumbering.Index = 2
        Me.ContextMenu_Text_BulletsAndNumbering.Text = "Bullets and &Numbering..."
        '
        'ContextMenu_BackColour
        '
        Me.ContextMenu_BackColour.Index = 3
        Me.ContextMenu_BackColour.Text = "Text B&ackground Colour..."
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter2.Location = New System.Drawing.Point(0, 283)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(807, 3)
        Me.Splitter2.TabIndex = 16
        Me.Splitter2.TabStop = False
        '
        'PanelInsert
        '
        Me.PanelInsert.Controls.Add(Me.LinkRefresh)
        Me.PanelInsert.Controls.Add(Me.List1)
        Me.PanelInsert.Controls.Add(Me.Label2)
        Me.PanelInsert.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInsert.Location = New System.Drawing.Point(0, 286)
        Me.PanelInsert.Name = "PanelInsert"
        Me.PanelInsert.Size = New System.Drawing.Size(807, 155)
        Me.PanelInsert.TabIndex = 15
        Me.PanelInsert.Visible = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(804, 20)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Please complete the following fields"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TXRuler1
        '
        Me.TXRuler1.BorderStyle = TXTextControl.RulerBarBorderStyle.Etched
        Me.TXRuler1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TXRuler1.Location = New System.Drawing.Point(0, 28)
        Me.TXRuler1.Name = "TXRuler1"
        Me.TXRuler1.Size = New System.Drawing.Size(807, 27)
        Me.TXRuler1.TabIndex = 1
        Me.TXRuler1.Text = "RulerBar1"
        '
        'TXButtonBar1
        '
        Me.TXButtonBar1.BorderStyle = TXTextControl.ButtonBarBorderStyle.Etched
        Me.TXButtonBar1.ButtonStyle = TXTextControl.ButtonStyle.Office2003
        Me.TXButtonBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TXButtonBar1.Location = New System.Drawing.Point(0, 0)
        Me.TXButtonBar1.Name = "TXButtonBar1"
        Me.TXButtonBar1.Size = New System.Drawing.Size(807, 28)
        Me.TXButtonBar1.TabIndex = 0
        Me.TXButtonBar1.Text = "ButtonBar2"
        '
        'WordView
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(967, 481)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "WordView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Word Viewer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.PanelInsert.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TXTextControl1 As TXTextControl.TextControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents PanelInsert As System.Windows.Forms.Panel
    Friend WithEvents ContextMenu_BackColour As System.Windows.Forms.MenuItem

End Class
