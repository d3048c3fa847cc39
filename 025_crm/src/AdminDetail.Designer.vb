<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class AdminDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupName As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents CloseBtn As System.Windows.Forms.Button
    Friend WithEvents CreateTask As System.Windows.Forms.Button
    Friend WithEvents Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CompleteDate As System.Windows.Forms.DateTimePicker

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Desc = New System.Windows.Forms.TextBox
        Me.GroupName = New System.Windows.Forms.Label
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.CreateTask = New System.Windows.Forms.Button
        Me.CloseBtn = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.CompleteDate = New System.Windows.Forms.DateTimePicker
        Me.SuspendLayout()
        '
        'Desc
        '
        Me.Desc.Location = New System.Drawing.Point(72, 40)
        Me.Desc.Name = "Desc"
        Me.Desc.ReadOnly = True
        Me.Desc.Size = New System.Drawing.Size(272, 20)
        Me.Desc.TabIndex = 1
        Me.Desc.Text = "TextBox2"
        '
        'GroupName
        '
        Me.GroupName.Location = New System.Drawing.Point(8, 16)
        Me.GroupName.Name = "GroupName"
        Me.GroupName.Size = New System.Drawing.Size(328, 16)
        Me.GroupName.TabIndex = 2
        '
        'RadioButton1
        '
        Me.RadioButton1.Checked = True
        Me.RadioButton1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButton1.Location = New System.Drawing.Point(16, 88)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(112, 16)
        Me.RadioButton1.TabIndex = 3
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Not Complete"
        '
        'RadioButton2
        '
        Me.RadioButton2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButton2.Location = New System.Drawing.Point(16, 112)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(104, 16)
        Me.RadioButton2.TabIndex = 4
        Me.RadioButton2.Text = "Not Required"
        '
        'RadioButton3
        '
        Me.RadioButton3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButton3.Location = New System.Drawing.Point(16, 136)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(104, 16)
        Me.RadioButton3.TabIndex = 5
        Me.RadioButton3.Text = "Completed date"
        '
        'CreateTask
        '
        Me.CreateTask.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CreateTask.Location = New System.Drawing.Point(16, 168)
        Me.CreateTask.Name = "CreateTask"
        Me.CreateTask.Size = New System.Drawing.Size(112, 24)
        Me.CreateTask.TabIndex = 7
        Me.CreateTask.Text = "Create Task"
        '
        'CloseBtn
        '
        Me.CloseBtn.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CloseBtn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CloseBtn.Location = New System.Drawing.Point(256, 200)
        Me.CloseBtn.Name = "CloseBtn"
        Me.CloseBtn.Size = New System.Drawing.Size(96, 24)
        Me.CloseBtn.TabIndex = 8
        Me.CloseBtn.Text = "Close"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 24)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Description"
        '
        'CompleteDate
        '
        Me.CompleteDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.CompleteDate.Location = New System.Drawing.Point(120, 136)
        Me.CompleteDate.Name = "CompleteDate"
        Me.CompleteDate.Size = New System.Drawing.Size(128, 20)
        Me.CompleteDate.TabIndex = 12
        Me.CompleteDate.Visible = False
        '
        'AdminDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(362, 231)
        Me.Controls.Add(Me.CompleteDate)
        Me.Controls.Add(Me.Desc)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CloseBtn)
        Me.Controls.Add(Me.CreateTask)
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.GroupName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AdminDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "AdminDetail"
        Me.ResumeLayout(False)

    End Sub

End Class
