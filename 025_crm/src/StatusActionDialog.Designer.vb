<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StatusActionDialog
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
        Me.Button1 = New System.Windows.Forms.Button
        Me.OK = New System.Windows.Forms.Button
        Me.ActionType = New System.Windows.Forms.ComboBox
        Me.Description = New System.Windows.Forms.TextBox
        Me.EmailText = New System.Windows.Forms.TextBox
        Me.DueDaysText = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ActionFor = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.EmailTemplate = New System.Windows.Forms.ComboBox
        Me.DueDaysFrom = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TaskStatusCheckbox = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.EmailAddressTextBox = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(303, 256)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Cancel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'OK
        '
        Me.OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK.Location = New System.Drawing.Point(222, 256)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 8
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'ActionType
        '
        Me.ActionType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ActionType.FormattingEnabled = True
        Me.ActionType.Items.AddRange(New Object() {"Email", "Task"})
        Me.ActionType.Location = New System.Drawing.Point(119, 18)
        Me.ActionType.Name = "ActionType"
        Me.ActionType.Size = New System.Drawing.Size(94, 21)
        Me.ActionType.TabIndex = 1
        '
        'Description
        '
        Me.Description.Location = New System.Drawing.Point(119, 98)
        Me.Description.MaxLength = 150
        Me.Description.Name = "Description"
        Me.Description.Size = New System.Drawing.Size(259, 20)
        Me.Description.TabIndex = 4
        '
        'EmailText
        '
        Me.EmailText.AcceptsReturn = True
        Me.EmailText.Location = New System.Drawing.Point(119, 151)
        Me.EmailText.Multiline = True
        Me.EmailText.Name = "EmailText"
        Me.EmailText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.EmailText.Size = New System.Drawing.Size(260, 72)
        Me.EmailText.TabIndex = 7
        '
        'DueDaysText
        '
        Me.DueDaysText.Location = New System.Drawing.Point(119, 124)
        Me.DueDaysText.MaxLength = 4
        Me.DueDaysText.Name = "DueDaysText"
        Me.DueDaysText.Size = New System.Drawing.Size(46, 20)
        Me.DueDaysText.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Type"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Subject"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 151)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Text"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "For"
        '
        'ActionFor
        '
        Me.ActionFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ActionFor.FormattingEnabled = True
        Me.ActionFor.Location = New System.Drawing.Point(119, 45)
        Me.ActionFor.Name = "ActionFor"
        Me.ActionFor.Size = New System.Drawing.Size(130, 21)
        Me.ActionFor.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(21, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Templete"
        '
        'EmailTemplate
        '
        Me.EmailTemplate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EmailTemplate.FormattingEnabled = True
        Me.EmailTemplate.Location = New System.Drawing.Point(119, 124)
        Me.EmailTemplate.Name = "EmailTemplate"
        Me.EmailTemplate.Size = New System.Drawing.Size(259, 21)
        Me.EmailTemplate.TabIndex = 5
        '
        'DueDaysFrom
        '
        Me.DueDaysFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DueDaysFrom.FormattingEnabled = True
        Me.DueDaysFrom.Items.AddRange(New Object() {"Before Appointment Date", "After Appointment Date", "From Date Appointment Made"})
        Me.DueDaysFrom.Location = New System.Drawing.Point(222, 124)
        Me.DueDaysFrom.Name = "DueDaysFrom"
        Me.DueDaysFrom.Size = New System.Drawing.Size(156, 21)
        Me.DueDaysFrom.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(171, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "day(s)"
        '
        'TaskStatusCheckbox
        '
        Me.TaskStatusCheckbox.AutoSize = True
        Me.TaskStatusCheckbox.Location = New System.Drawing.Point(119, 153)
        Me.TaskStatusCheckbox.Name = "TaskStatusCheckbox"
        Me.TaskStatusCheckbox.Size = New System.Drawing.Size(155, 17)
        Me.TaskStatusCheckbox.TabIndex = 7
        Me.TaskStatusCheckbox.Text = "Set task status to Complete"
        Me.TaskStatusCheckbox.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(21, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Email"
        '
        'EmailAddressTextBox
        '
        Me.EmailAddressTextBox.Enabled = False
        Me.EmailAddressTextBox.Location = New System.Drawing.Point(119, 72)
        Me.EmailAddressTextBox.MaxLength = 200
        Me.EmailAddressTextBox.Name = "EmailAddressTextBox"
        Me.EmailAddressTextBox.Size = New System.Drawing.Size(259, 20)
        Me.EmailAddressTextBox.TabIndex = 3
        '
        'StatusActionDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(404, 302)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.EmailAddressTextBox)
        Me.Controls.Add(Me.TaskStatusCheckbox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DueDaysFrom)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ActionFor)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DueDaysText)
        Me.Controls.Add(Me.EmailText)
        Me.Controls.Add(Me.Description)
        Me.Controls.Add(Me.ActionType)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.EmailTemplate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "StatusActionDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Status Action"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents ActionType As System.Windows.Forms.ComboBox
    Friend WithEvents Description As System.Windows.Forms.TextBox
    Friend WithEvents EmailText As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ActionFor As System.Windows.Forms.ComboBox
    Protected WithEvents DueDaysText As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents EmailTemplate As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DueDaysFrom As System.Windows.Forms.ComboBox
    Protected WithEvents TaskStatusCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Protected WithEvents EmailAddressTextBox As System.Windows.Forms.TextBox

End Class
