Option Strict Off
Option Explicit On 

Partial Class TaskDetail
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents CreateDocBox1 As crm.CreateDocBox
    Friend WithEvents DateCompletedLabel As System.Windows.Forms.Label
    Friend WithEvents DateCompleted As crm.DateLookup
    Friend WithEvents Notes As System.Windows.Forms.TextBox
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents CancelCmd As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents StatusList As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DiaryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Outlook As System.Windows.Forms.CheckBox
    Friend WithEvents Who As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DocView As crm.DocView
    Friend WithEvents FutherActionComplete As System.Windows.Forms.TextBox
    Friend WithEvents FurtherAction As System.Windows.Forms.TextBox
    Friend WithEvents FurtherActionCheck As System.Windows.Forms.CheckBox
    Friend WithEvents DateDue As System.Windows.Forms.TextBox
    Friend WithEvents TimeSpent As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Priority As System.Windows.Forms.ComboBox
    Friend WithEvents Description As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Notes = New System.Windows.Forms.TextBox
        Me.CloseButton = New System.Windows.Forms.Button
        Me.CancelCmd = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.StatusList = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.FutherActionComplete = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.DiaryDate = New System.Windows.Forms.DateTimePicker
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.DateCompleted = New crm.DateLookup
        Me.DateCompletedLabel = New System.Windows.Forms.Label
        Me.CreateDocBox1 = New crm.CreateDocBox
        Me.Description = New System.Windows.Forms.ComboBox
        Me.Priority = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TimeSpent = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Who = New System.Windows.Forms.ComboBox
        Me.Outlook = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DateDue = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.FurtherAction = New System.Windows.Forms.TextBox
        Me.FurtherActionCheck = New System.Windows.Forms.CheckBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.DocView = New crm.DocView
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Notes
        '
        Me.Notes.Location = New System.Drawing.Point(88, 64)
        Me.Notes.Multiline = True
        Me.Notes.Name = "Notes"
        Me.Notes.Size = New System.Drawing.Size(596, 64)
        Me.Notes.TabIndex = 7
        '
        'CloseButton
        '
        Me.CloseButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CloseButton.Location = New System.Drawing.Point(627, 422)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(88, 24)
        Me.CloseButton.TabIndex = 2
        Me.CloseButton.Text = "Close"
        '
        'CancelCmd
        '
        Me.CancelCmd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CancelCmd.Location = New System.Drawing.Point(523, 422)
        Me.CancelCmd.Name = "CancelCmd"
        Me.CancelCmd.Size = New System.Drawing.Size(96, 24)
        Me.CancelCmd.TabIndex = 1
        Me.CancelCmd.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Status"
        '
        'StatusList
        '
        Me.StatusList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StatusList.Items.AddRange(New Object() {"Outstanding", "Complete", "Not Required"})
        Me.StatusList.Location = New System.Drawing.Point(88, 8)
        Me.StatusList.Name = "StatusList"
        Me.StatusList.Size = New System.Drawing.Size(144, 21)
        Me.StatusList.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(388, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(176, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Futher Action Date of completion"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'FutherActionComplete
        '
        Me.FutherActionComplete.Location = New System.Drawing.Point(572, 48)
        Me.FutherActionComplete.Name = "FutherActionComplete"
        Me.FutherActionComplete.Size = New System.Drawing.Size(88, 20)
        Me.FutherActionComplete.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Description"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(250, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Date Due"
        '
        'DiaryDate
        '
        Me.DiaryDate.CustomFormat = "dd/MM/yyyy HH:mm"
        Me.DiaryDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DiaryDate.Location = New System.Drawing.Point(314, 8)
        Me.DiaryDate.Name = "DiaryDate"
        Me.DiaryDate.Size = New System.Drawing.Size(126, 20)
        Me.DiaryDate.TabIndex = 3
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(707, 408)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DateCompleted)
        Me.TabPage1.Controls.Add(Me.DateCompletedLabel)
        Me.TabPage1.Controls.Add(Me.CreateDocBox1)
        Me.TabPage1.Controls.Add(Me.Description)
        Me.TabPage1.Controls.Add(Me.Priority)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.TimeSpent)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Who)
        Me.TabPage1.Controls.Add(Me.Outlook)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Notes)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.DiaryDate)
        Me.TabPage1.Controls.Add(Me.StatusList)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(699, 382)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Detail"
        '
        'DateCompleted
        '
        Me.DateCompleted.BackColor = System.Drawing.Color.Transparent
        Me.DateCompleted.DateString = ""
        Me.DateCompleted.DisplayTime = False
        Me.DateCompleted.DontAllowFutureDates = False
        Me.DateCompleted.Enabled = False
        Me.DateCompleted.FutureDate = False
        Me.DateCompleted.Location = New System.Drawing.Point(556, 8)
        Me.DateCompleted.Name = "DateCompleted"
        Me.DateCompleted.NotMoreThan12MonthsAgo = False
        Me.DateCompleted.Size = New System.Drawing.Size(138, 24)
        Me.DateCompleted.TabIndex = 19
        Me.DateCompleted.Visible = False
        '
        'DateCompletedLabel
        '
        Me.DateCompletedLabel.Location = New System.Drawing.Point(459, 8)
        Me.DateCompletedLabel.Name = "DateCompletedLabel"
        Me.DateCompletedLabel.Size = New System.Drawing.Size(93, 16)
        Me.DateCompletedLabel.TabIndex = 18
        Me.DateCompletedLabel.Text = "Date Completed"
        Me.DateCompletedLabel.Visible = False
        '
        'CreateDocBox1
        '
        Me.CreateDocBox1.Location = New System.Drawing.Point(8, 194)
        Me.CreateDocBox1.Name = "CreateDocBox1"
        Me.CreateDocBox1.Size = New System.Drawing.Size(688, 80)
        Me.CreateDocBox1.TabIndex = 17
        '
        'Description
        '
        Me.Description.Items.AddRange(New Object() {"Appointment", "Unconfirmed Appointment", "Telephone Call", "Letter", "Mailshot", "Administration", "Next Review Date", "Fact Find Date", "Key Points", "Objectives", "Review", "Recommendation", "Fact Find", "Problem", "Quotation Date", "Proposal Acknowledged Date", "Acceptance Date", "Contact Date", "Documents Received Date", "Documents Sent Date", "Suitability Letter", "Policy Start Date", "Policy End Date", "Client Agreement Signed", "Instructions Received", "Training Date", "Creation Date", "Sent to Insurer Date", "Telephone Transaction", "Lapsed Date", "Cancelled Date", "Refused Date", "Premium Holiday Start Date", "Premium Holiday End Date", "Money Laundering Date", "Key Features Document Given", "Commisssion Disclosed", "Cooling off Notification Given", "Complaint", "Application Forms Complete", "Searches Complete", "Mortgage Approved", "Mortgage Offer Received", "Valuation O.K", "References Received", "Mortgage Offer Issued", "Mortgage Submitted", "Mortgage Acknowledgement", "Policy Started", "Policy Received", "Policy Sent to Solicitor", "Policy Received from Solicitor", "Procuration Fee Received", "Analysis of Needs", "Product Analysis", "Follow-Up", "Instructions Given", "Preparation", "Organising", "Terms of Business Issued", "Medical Exam Requested", "Medical Exam Received", "Premium Loading Applied", "Pension Certificate Requested", "Pension Certificate Received", "Redemption Penalty End Date", "E-Mail", "Fax", "Policy Letter", "Surrender Date", "PMA issued", "PMA received", "Interest Rate End Date", "Client Information Issued", "Not Taken Up", "Basis of Recommendation", "Proof of Age", "Procuration Fee Disclosed", "Terms of Business Date", "Money Laundering Name Check", "Money Laundering Address Check", "Policy Segment Start Date", "Business Next Review Date", "First Contact Date", "Permission to Retain Commission", "Lead", "Business Card Given Date", "Risk Attitude Discussion Date", "Business: Last Fact Find Date", "Business: First Contact Date", "Business: Terms of Business Given", "Diary Note", "Business: Redemption Penalty End Date", "Lifestyle Questionnaire", "Health Questionnaire"})
        Me.Description.Location = New System.Drawing.Point(88, 40)
        Me.Description.MaxLength = 150
        Me.Description.Name = "Description"
        Me.Description.Size = New System.Drawing.Size(596, 21)
        Me.Description.TabIndex = 5
        '
        'Priority
        '
        Me.Priority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Priority.Items.AddRange(New Object() {"High", "Normal", "Low"})
        Me.Priority.Location = New System.Drawing.Point(88, 168)
        Me.Priority.Name = "Priority"
        Me.Priority.Size = New System.Drawing.Size(96, 21)
        Me.Priority.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 168)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(64, 16)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Priority"
        '
        'TimeSpent
        '
        Me.TimeSpent.Location = New System.Drawing.Point(376, 136)
        Me.TimeSpent.Name = "TimeSpent"
        Me.TimeSpent.Size = New System.Drawing.Size(56, 20)
        Me.TimeSpent.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(280, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 16)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Time Spent (mins)"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Assigned  to"
        '
        'Who
        '
        Me.Who.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Who.Location = New System.Drawing.Point(88, 136)
        Me.Who.Name = "Who"
        Me.Who.Size = New System.Drawing.Size(168, 21)
        Me.Who.TabIndex = 9
        '
        'Outlook
        '
        Me.Outlook.Location = New System.Drawing.Point(492, 136)
        Me.Outlook.Name = "Outlook"
        Me.Outlook.Size = New System.Drawing.Size(192, 16)
        Me.Outlook.TabIndex = 12
        Me.Outlook.Text = "Create entry in Outlook calendar"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Notes"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DateDue)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.FurtherAction)
        Me.GroupBox1.Controls.Add(Me.FurtherActionCheck)
        Me.GroupBox1.Controls.Add(Me.FutherActionComplete)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 280)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(676, 88)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'DateDue
        '
        Me.DateDue.Location = New System.Drawing.Point(80, 48)
        Me.DateDue.Name = "DateDue"
        Me.DateDue.Size = New System.Drawing.Size(88, 20)
        Me.DateDue.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(64, 16)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Date Due"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(64, 16)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Action"
        '
        'FurtherAction
        '
        Me.FurtherAction.Location = New System.Drawing.Point(80, 24)
        Me.FurtherAction.Name = "FurtherAction"
        Me.FurtherAction.Size = New System.Drawing.Size(580, 20)
        Me.FurtherAction.TabIndex = 2
        '
        'FurtherActionCheck
        '
        Me.FurtherActionCheck.Location = New System.Drawing.Point(8, 0)
        Me.FurtherActionCheck.Name = "FurtherActionCheck"
        Me.FurtherActionCheck.Size = New System.Drawing.Size(152, 16)
        Me.FurtherActionCheck.TabIndex = 0
        Me.FurtherActionCheck.Text = "Follow up action required"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DocView)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(699, 382)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Documents"
        '
        'DocView
        '
        Me.DocView.AdvisorRef = Nothing
        Me.DocView.GridTitle = "All Documents relating to this task"
        Me.DocView.Location = New System.Drawing.Point(8, 8)
        Me.DocView.Name = "DocView"
        Me.DocView.Size = New System.Drawing.Size(648, 272)
        Me.DocView.TabIndex = 0
        Me.DocView.TaskID = Nothing
        '
        'TaskDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(727, 455)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.CancelCmd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TaskDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Diary Item"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
