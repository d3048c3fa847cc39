<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewContactHistoryDetail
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
        Me.tmlNextMeeting = New crm.TimeLookup
        Me.tmlContact = New crm.TimeLookup
        Me.lblNextMeetingTime = New System.Windows.Forms.Label
        Me.lblNextMeetingDate = New System.Windows.Forms.Label
        Me.dtlNextMeeting = New crm.DateLookup
        Me.lblMeetingOutcome = New System.Windows.Forms.Label
        Me.MeetingOutcome = New crm.ViewContactHistoryMeetingOutcome
        Me.ContactType = New crm.ViewContactHistoryType
        Me.txtPurpose = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtlContact = New crm.DateLookup
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.CreateTask = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CreateTask)
        Me.GroupBox1.Controls.Add(Me.tmlNextMeeting)
        Me.GroupBox1.Controls.Add(Me.tmlContact)
        Me.GroupBox1.Controls.Add(Me.lblNextMeetingTime)
        Me.GroupBox1.Controls.Add(Me.lblNextMeetingDate)
        Me.GroupBox1.Controls.Add(Me.dtlNextMeeting)
        Me.GroupBox1.Controls.Add(Me.lblMeetingOutcome)
        Me.GroupBox1.Controls.Add(Me.MeetingOutcome)
        Me.GroupBox1.Controls.Add(Me.ContactType)
        Me.GroupBox1.Controls.Add(Me.txtPurpose)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtlContact)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(662, 194)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Contact Details"
        '
        'tmlNextMeeting
        '
        Me.tmlNextMeeting.Hours = 0
        Me.tmlNextMeeting.Location = New System.Drawing.Point(564, 130)
        Me.tmlNextMeeting.Minutes = 0
        Me.tmlNextMeeting.Name = "tmlNextMeeting"
        Me.tmlNextMeeting.Size = New System.Drawing.Size(78, 20)
        Me.tmlNextMeeting.TabIndex = 13
        Me.tmlNextMeeting.TimeOfDay = System.TimeSpan.Parse("00:00:00")
        Me.tmlNextMeeting.TimeString = ""
        '
        'tmlContact
        '
        Me.tmlContact.Hours = 0
        Me.tmlContact.Location = New System.Drawing.Point(225, 39)
        Me.tmlContact.Minutes = 0
        Me.tmlContact.Name = "tmlContact"
        Me.tmlContact.Size = New System.Drawing.Size(78, 20)
        Me.tmlContact.TabIndex = 3
        Me.tmlContact.TimeOfDay = System.TimeSpan.Parse("00:00:00")
        Me.tmlContact.TimeString = ""
        '
        'lblNextMeetingTime
        '
        Me.lblNextMeetingTime.AutoSize = True
        Me.lblNextMeetingTime.Location = New System.Drawing.Point(561, 113)
        Me.lblNextMeetingTime.Name = "lblNextMeetingTime"
        Me.lblNextMeetingTime.Size = New System.Drawing.Size(30, 13)
        Me.lblNextMeetingTime.TabIndex = 12
        Me.lblNextMeetingTime.Text = "Time"
        '
        'lblNextMeetingDate
        '
        Me.lblNextMeetingDate.AutoSize = True
        Me.lblNextMeetingDate.Location = New System.Drawing.Point(337, 113)
        Me.lblNextMeetingDate.Name = "lblNextMeetingDate"
        Me.lblNextMeetingDate.Size = New System.Drawing.Size(96, 13)
        Me.lblNextMeetingDate.TabIndex = 10
        Me.lblNextMeetingDate.Text = "Next Meeting Date"
        '
        'dtlNextMeeting
        '
        Me.dtlNextMeeting.BackColor = System.Drawing.Color.Transparent
        Me.dtlNextMeeting.DateString = ""
        Me.dtlNextMeeting.DisplayTime = False
        Me.dtlNextMeeting.DontAllowFutureDates = False
        Me.dtlNextMeeting.FutureDate = False
        Me.dtlNextMeeting.Location = New System.Drawing.Point(340, 131)
        Me.dtlNextMeeting.Name = "dtlNextMeeting"
        Me.dtlNextMeeting.NotMoreThan12MonthsAgo = False
        Me.dtlNextMeeting.Size = New System.Drawing.Size(190, 24)
        Me.dtlNextMeeting.TabIndex = 11
        '
        'lblMeetingOutcome
        '
        Me.lblMeetingOutcome.AutoSize = True
        Me.lblMeetingOutcome.Location = New System.Drawing.Point(6, 134)
        Me.lblMeetingOutcome.Name = "lblMeetingOutcome"
        Me.lblMeetingOutcome.Size = New System.Drawing.Size(91, 13)
        Me.lblMeetingOutcome.TabIndex = 8
        Me.lblMeetingOutcome.Text = "Meeting Outcome"
        '
        'MeetingOutcome
        '
        Me.MeetingOutcome.Location = New System.Drawing.Point(106, 130)
        Me.MeetingOutcome.Name = "MeetingOutcome"
        Me.MeetingOutcome.Size = New System.Drawing.Size(197, 21)
        Me.MeetingOutcome.TabIndex = 9
        Me.MeetingOutcome.Value = ""
        Me.MeetingOutcome.ValueByEnum = crm.ContactHistoryMeetingOutcome.None
        '
        'ContactType
        '
        Me.ContactType.Location = New System.Drawing.Point(106, 80)
        Me.ContactType.Name = "ContactType"
        Me.ContactType.Size = New System.Drawing.Size(197, 21)
        Me.ContactType.TabIndex = 5
        Me.ContactType.Value = ""
        '
        'txtPurpose
        '
        Me.txtPurpose.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPurpose.Location = New System.Drawing.Point(340, 38)
        Me.txtPurpose.Multiline = True
        Me.txtPurpose.Name = "txtPurpose"
        Me.txtPurpose.Size = New System.Drawing.Size(303, 63)
        Me.txtPurpose.TabIndex = 7
        Me.txtPurpose.MaxLength = 256
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(337, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Purpose"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Contact Type"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(222, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Time"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Date"
        '
        'dtlContact
        '
        Me.dtlContact.BackColor = System.Drawing.Color.Transparent
        Me.dtlContact.DateString = ""
        Me.dtlContact.DisplayTime = False
        Me.dtlContact.DontAllowFutureDates = False
        Me.dtlContact.FutureDate = False
        Me.dtlContact.Location = New System.Drawing.Point(9, 38)
        Me.dtlContact.Name = "dtlContact"
        Me.dtlContact.NotMoreThan12MonthsAgo = False
        Me.dtlContact.Size = New System.Drawing.Size(200, 24)
        Me.dtlContact.TabIndex = 1
        '
        'ep
        '
        Me.ep.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ep.ContainerControl = Me
        '
        'CreateTask
        '
        Me.CreateTask.AutoSize = True
        Me.CreateTask.Checked = True
        Me.CreateTask.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CreateTask.Location = New System.Drawing.Point(13, 171)
        Me.CreateTask.Name = "CreateTask"
        Me.CreateTask.Size = New System.Drawing.Size(84, 17)
        Me.CreateTask.TabIndex = 14
        Me.CreateTask.Text = "Create Task"
        Me.CreateTask.UseVisualStyleBackColor = True
        '
        'ViewContactHistoryDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ViewContactHistoryDetail"
        Me.Size = New System.Drawing.Size(662, 194)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents ep As System.Windows.Forms.ErrorProvider
    Protected WithEvents dtlContact As crm.DateLookup
    Protected WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Protected WithEvents Label4 As System.Windows.Forms.Label
    Protected WithEvents Label3 As System.Windows.Forms.Label
    Protected WithEvents Label2 As System.Windows.Forms.Label
    Protected WithEvents Label1 As System.Windows.Forms.Label
    Protected WithEvents txtPurpose As System.Windows.Forms.TextBox
    Protected WithEvents ContactType As crm.ViewContactHistoryType
    Protected WithEvents lblNextMeetingTime As System.Windows.Forms.Label
    Protected WithEvents lblNextMeetingDate As System.Windows.Forms.Label
    Protected WithEvents dtlNextMeeting As crm.DateLookup
    Protected WithEvents lblMeetingOutcome As System.Windows.Forms.Label
    Protected WithEvents MeetingOutcome As crm.ViewContactHistoryMeetingOutcome
    Protected WithEvents tmlNextMeeting As crm.TimeLookup
    Protected WithEvents tmlContact As crm.TimeLookup
    Friend WithEvents CreateTask As System.Windows.Forms.CheckBox

End Class
