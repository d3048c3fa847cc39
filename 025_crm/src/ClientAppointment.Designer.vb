<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientAppointment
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
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Advisor = New System.Windows.Forms.ComboBox
        Me.AppointmentLocation = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Description = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.ultraCalendarInfo1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tmlFinish = New TimeLookup
        Me.tmlStart = New TimeLookup
        Me.ApptDate = New DateLookup
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Advisor"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Location"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Date"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Start"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(23, 132)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Description"
        '
        'Advisor
        '
        Me.Advisor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Advisor.FormattingEnabled = True
        Me.Advisor.Location = New System.Drawing.Point(89, 25)
        Me.Advisor.Name = "Advisor"
        Me.Advisor.Size = New System.Drawing.Size(222, 21)
        Me.Advisor.TabIndex = 1
        '
        'AppointmentLocation
        '
        Me.AppointmentLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AppointmentLocation.FormattingEnabled = True
        Me.AppointmentLocation.Location = New System.Drawing.Point(89, 52)
        Me.AppointmentLocation.Name = "AppointmentLocation"
        Me.AppointmentLocation.Size = New System.Drawing.Size(222, 21)
        Me.AppointmentLocation.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(183, 109)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Finish"
        '
        'Description
        '
        Me.Description.Location = New System.Drawing.Point(89, 132)
        Me.Description.MaxLength = 500
        Me.Description.Multiline = True
        Me.Description.Name = "Description"
        Me.Description.Size = New System.Drawing.Size(222, 103)
        Me.Description.TabIndex = 11
        '
        'btnOK
        '
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(155, 250)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(236, 250)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'ultraCalendarInfo1
        '
        Me.ultraCalendarInfo1.DataBindingsForAppointments.BindingContextControl = Me
        '
        'ep
        '
        Me.ep.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ep.ContainerControl = Me
        '
        'tmlFinish
        '
        Me.tmlFinish.Hours = 0
        Me.tmlFinish.Location = New System.Drawing.Point(233, 106)
        Me.tmlFinish.Minutes = 0
        Me.tmlFinish.Name = "tmlFinish"
        Me.tmlFinish.Size = New System.Drawing.Size(78, 20)
        Me.tmlFinish.TabIndex = 9
        Me.tmlFinish.TimeOfDay = System.TimeSpan.Parse("00:00:00")
        Me.tmlFinish.TimeString = ""
        '
        'tmlStart
        '
        Me.tmlStart.Hours = 0
        Me.tmlStart.Location = New System.Drawing.Point(89, 106)
        Me.tmlStart.Minutes = 0
        Me.tmlStart.Name = "tmlStart"
        Me.tmlStart.Size = New System.Drawing.Size(78, 20)
        Me.tmlStart.TabIndex = 7
        Me.tmlStart.TimeOfDay = System.TimeSpan.Parse("00:00:00")
        Me.tmlStart.TimeString = ""
        '
        'ApptDate
        '
        Me.ApptDate.BackColor = System.Drawing.Color.Transparent
        Me.ApptDate.DateString = ""
        Me.ApptDate.DisplayTime = False
        Me.ApptDate.DontAllowFutureDates = False
        Me.ApptDate.FutureDate = False
        Me.ApptDate.Location = New System.Drawing.Point(89, 79)
        Me.ApptDate.Name = "ApptDate"
        Me.ApptDate.NotMoreThan12MonthsAgo = False
        Me.ApptDate.Size = New System.Drawing.Size(200, 20)
        Me.ApptDate.TabIndex = 5
        '
        'ClientAppointment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(337, 289)
        Me.Controls.Add(Me.tmlFinish)
        Me.Controls.Add(Me.tmlStart)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Description)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ApptDate)
        Me.Controls.Add(Me.AppointmentLocation)
        Me.Controls.Add(Me.Advisor)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ClientAppointment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Appointment"
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Advisor As System.Windows.Forms.ComboBox
    Friend WithEvents AppointmentLocation As System.Windows.Forms.ComboBox
    Friend WithEvents ApptDate As crm.DateLookup
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Description As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ultraCalendarInfo1 As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents tmlFinish As TimeLookup
    Friend WithEvents tmlStart As TimeLookup
    Protected WithEvents ep As System.Windows.Forms.ErrorProvider
End Class
