Partial Class AdvisorAuditDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDevlopment As System.Windows.Forms.TextBox
    Friend WithEvents txtActoionPoints As System.Windows.Forms.TextBox
    Friend WithEvents txtFindings As System.Windows.Forms.TextBox
    Friend WithEvents cboComplianceUser As System.Windows.Forms.ComboBox
    Friend WithEvents cboSuper As System.Windows.Forms.ComboBox
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents cboScore As System.Windows.Forms.ComboBox
    Friend WithEvents dteComplete As crm.DateLookup
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dteRequired As crm.DateLookup
    Friend WithEvents dteReceived As crm.DateLookup
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDevlopment = New System.Windows.Forms.TextBox
        Me.txtActoionPoints = New System.Windows.Forms.TextBox
        Me.txtFindings = New System.Windows.Forms.TextBox
        Me.cboComplianceUser = New System.Windows.Forms.ComboBox
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.cboScore = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboSuper = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.dteReceived = New crm.DateLookup
        Me.dteRequired = New crm.DateLookup
        Me.dteComplete = New crm.DateLookup
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(640, 440)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dteReceived)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.dteRequired)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.dteComplete)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.txtDevlopment)
        Me.TabPage1.Controls.Add(Me.txtActoionPoints)
        Me.TabPage1.Controls.Add(Me.txtFindings)
        Me.TabPage1.Controls.Add(Me.cboComplianceUser)
        Me.TabPage1.Controls.Add(Me.cboStatus)
        Me.TabPage1.Controls.Add(Me.cboType)
        Me.TabPage1.Controls.Add(Me.cboScore)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(632, 414)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Main Details"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(336, 208)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(136, 16)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Response Received Date"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(40, 208)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(136, 16)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Response Required Date"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 376)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 16)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Date Completed"
        '
        'txtDevlopment
        '
        Me.txtDevlopment.Location = New System.Drawing.Point(40, 264)
        Me.txtDevlopment.Multiline = True
        Me.txtDevlopment.Name = "txtDevlopment"
        Me.txtDevlopment.Size = New System.Drawing.Size(560, 48)
        Me.txtDevlopment.TabIndex = 15
        '
        'txtActoionPoints
        '
        Me.txtActoionPoints.Location = New System.Drawing.Point(40, 152)
        Me.txtActoionPoints.Multiline = True
        Me.txtActoionPoints.Name = "txtActoionPoints"
        Me.txtActoionPoints.Size = New System.Drawing.Size(560, 48)
        Me.txtActoionPoints.TabIndex = 14
        '
        'txtFindings
        '
        Me.txtFindings.Location = New System.Drawing.Point(40, 64)
        Me.txtFindings.Multiline = True
        Me.txtFindings.Name = "txtFindings"
        Me.txtFindings.Size = New System.Drawing.Size(560, 56)
        Me.txtFindings.TabIndex = 13
        '
        'cboComplianceUser
        '
        Me.cboComplianceUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboComplianceUser.Location = New System.Drawing.Point(384, 376)
        Me.cboComplianceUser.Name = "cboComplianceUser"
        Me.cboComplianceUser.Size = New System.Drawing.Size(160, 21)
        Me.cboComplianceUser.TabIndex = 12
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Items.AddRange(New Object() {"Outstanding", "Complete", "Follow up Action Required"})
        Me.cboStatus.Location = New System.Drawing.Point(312, 16)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(208, 21)
        Me.cboStatus.TabIndex = 10
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Items.AddRange(New Object() {"Visit"})
        Me.cboType.Location = New System.Drawing.Point(88, 16)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(160, 21)
        Me.cboType.TabIndex = 9
        '
        'cboScore
        '
        Me.cboScore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScore.Items.AddRange(New Object() {"1. Satisfactory audit.  No areas for improvement identified", "2. Satisfactory audit.  Compliance is good but other areas for improvement noted", "3. Satisfactory audit although areas for improvement in compliance noted", "4. Unsatisfactory audit – actions noted for immediate improvement", "5. Unsatisfactory audit – remedial action required"})
        Me.cboScore.Location = New System.Drawing.Point(16, 344)
        Me.cboScore.Name = "cboScore"
        Me.cboScore.Size = New System.Drawing.Size(408, 21)
        Me.cboScore.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 328)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(320, 16)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "A summary guide to allow for future risk based monitoring"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 248)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(232, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Development training recommended "
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(232, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Action points "
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(232, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Summary of findings "
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(336, 376)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Auditor"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(264, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Status"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Audit Type"
        '
        'cboSuper
        '
        Me.cboSuper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSuper.Items.AddRange(New Object() {"On site", "Remote"})
        Me.cboSuper.Location = New System.Drawing.Point(96, 440)
        Me.cboSuper.Name = "cboSuper"
        Me.cboSuper.Size = New System.Drawing.Size(160, 21)
        Me.cboSuper.TabIndex = 11
        Me.cboSuper.Visible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 440)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Supervisor"
        Me.Label3.Visible = False
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.Location = New System.Drawing.Point(544, 456)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(104, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(432, 456)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(104, 24)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancel"
        '
        'dteReceived
        '
        Me.dteReceived.DateString = ""
        Me.dteReceived.DontAllowFutureDates = False
        Me.dteReceived.FutureDate = False
        Me.dteReceived.Location = New System.Drawing.Point(472, 208)
        Me.dteReceived.Name = "dteReceived"
        Me.dteReceived.Size = New System.Drawing.Size(128, 24)
        Me.dteReceived.TabIndex = 20
        '
        'dteRequired
        '
        Me.dteRequired.DateString = ""
        Me.dteRequired.DontAllowFutureDates = False
        Me.dteRequired.FutureDate = False
        Me.dteRequired.Location = New System.Drawing.Point(176, 208)
        Me.dteRequired.Name = "dteRequired"
        Me.dteRequired.Size = New System.Drawing.Size(128, 24)
        Me.dteRequired.TabIndex = 19
        '
        'dteComplete
        '
        Me.dteComplete.DateString = ""
        Me.dteComplete.DontAllowFutureDates = False
        Me.dteComplete.FutureDate = False
        Me.dteComplete.Location = New System.Drawing.Point(104, 376)
        Me.dteComplete.Name = "dteComplete"
        Me.dteComplete.Size = New System.Drawing.Size(200, 24)
        Me.dteComplete.TabIndex = 17
        '
        'AdvisorAuditDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(658, 488)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cboSuper)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AdvisorAuditDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Audit Detail"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
