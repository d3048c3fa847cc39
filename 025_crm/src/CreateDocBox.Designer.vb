Partial Public Class CreateDocBox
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

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CreateDoc As System.Windows.Forms.Button
    Friend WithEvents TemplateList As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CreateDoc = New System.Windows.Forms.Button
        Me.TemplateList = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.CreateDoc)
        Me.GroupBox2.Controls.Add(Me.TemplateList)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(616, 64)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Generate Document"
        '
        'CreateDoc
        '
        Me.CreateDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CreateDoc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CreateDoc.Location = New System.Drawing.Point(504, 24)
        Me.CreateDoc.Name = "CreateDoc"
        Me.CreateDoc.Size = New System.Drawing.Size(104, 24)
        Me.CreateDoc.TabIndex = 4
        Me.CreateDoc.Text = "Create"
        '
        'TemplateList
        '
        Me.TemplateList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TemplateList.Location = New System.Drawing.Point(80, 24)
        Me.TemplateList.Name = "TemplateList"
        Me.TemplateList.Size = New System.Drawing.Size(224, 21)
        Me.TemplateList.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(16, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 16)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Template"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CreateDocBox
        '
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "CreateDocBox"
        Me.Size = New System.Drawing.Size(640, 80)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
