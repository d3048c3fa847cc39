<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewVexSetup
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ViewVexSetup))
        Me.grpDiagnostics = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.cboRetainReportNotifications = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cboRetainStatusNotifications = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboRetainInstructions = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.grpVExAccess = New System.Windows.Forms.GroupBox
        Me.btnTestInformationURL = New System.Windows.Forms.Button
        Me.txtInstructionURL = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnTestInstructionURL = New System.Windows.Forms.Button
        Me.btnEditVExAccess = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtUsername = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtInformationURL = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSourceGUID = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpDiagnostics.SuspendLayout()
        Me.grpVExAccess.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDiagnostics
        '
        Me.grpDiagnostics.Controls.Add(Me.Label14)
        Me.grpDiagnostics.Controls.Add(Me.Label13)
        Me.grpDiagnostics.Controls.Add(Me.cboRetainReportNotifications)
        Me.grpDiagnostics.Controls.Add(Me.Label12)
        Me.grpDiagnostics.Controls.Add(Me.cboRetainStatusNotifications)
        Me.grpDiagnostics.Controls.Add(Me.Label9)
        Me.grpDiagnostics.Controls.Add(Me.cboRetainInstructions)
        Me.grpDiagnostics.Controls.Add(Me.Label5)
        Me.grpDiagnostics.Controls.Add(Me.Label4)
        Me.grpDiagnostics.Location = New System.Drawing.Point(3, 330)
        Me.grpDiagnostics.Name = "grpDiagnostics"
        Me.grpDiagnostics.Size = New System.Drawing.Size(501, 281)
        Me.grpDiagnostics.TabIndex = 8
        Me.grpDiagnostics.TabStop = False
        Me.grpDiagnostics.Text = "Logging / Diagnostics"
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label14.Location = New System.Drawing.Point(10, 227)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(485, 47)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = resources.GetString("Label14.Text")
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label13.Location = New System.Drawing.Point(10, 145)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(485, 39)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "o For each status notification received, The Key creates a new task on the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    appropriate mortgage r" & _
            "ecord. Deleting status notifications does not delete these tasks."
        '
        'cboRetainReportNotifications
        '
        Me.cboRetainReportNotifications.FormattingEnabled = True
        Me.cboRetainReportNotifications.Location = New System.Drawing.Point(121, 192)
        Me.cboRetainReportNotifications.Name = "cboRetainReportNotifications"
        Me.cboRetainReportNotifications.Size = New System.Drawing.Size(120, 21)
        Me.cboRetainReportNotifications.TabIndex = 17
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 195)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(98, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Report notifications"
        '
        'cboRetainStatusNotifications
        '
        Me.cboRetainStatusNotifications.FormattingEnabled = True
        Me.cboRetainStatusNotifications.Location = New System.Drawing.Point(121, 111)
        Me.cboRetainStatusNotifications.Name = "cboRetainStatusNotifications"
        Me.cboRetainStatusNotifications.Size = New System.Drawing.Size(120, 21)
        Me.cboRetainStatusNotifications.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 114)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 13)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Status notifications"
        '
        'cboRetainInstructions
        '
        Me.cboRetainInstructions.FormattingEnabled = True
        Me.cboRetainInstructions.Location = New System.Drawing.Point(121, 26)
        Me.cboRetainInstructions.Name = "cboRetainInstructions"
        Me.cboRetainInstructions.Size = New System.Drawing.Size(120, 21)
        Me.cboRetainInstructions.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label5.Location = New System.Drawing.Point(10, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(485, 53)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "o Use this setting to retain successful submissions to VEx for a short period of" & _
            " time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "o N.B. The Key always logs valuation instructions up t" & _
            "o the point of submission to VEx" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(107, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Valuation instructions"
        '
        'grpVExAccess
        '
        Me.grpVExAccess.Controls.Add(Me.btnTestInformationURL)
        Me.grpVExAccess.Controls.Add(Me.txtInstructionURL)
        Me.grpVExAccess.Controls.Add(Me.Label3)
        Me.grpVExAccess.Controls.Add(Me.btnTestInstructionURL)
        Me.grpVExAccess.Controls.Add(Me.btnEditVExAccess)
        Me.grpVExAccess.Controls.Add(Me.Label8)
        Me.grpVExAccess.Controls.Add(Me.txtPassword)
        Me.grpVExAccess.Controls.Add(Me.Label7)
        Me.grpVExAccess.Controls.Add(Me.txtUsername)
        Me.grpVExAccess.Controls.Add(Me.Label6)
        Me.grpVExAccess.Controls.Add(Me.txtInformationURL)
        Me.grpVExAccess.Controls.Add(Me.Label2)
        Me.grpVExAccess.Controls.Add(Me.txtSourceGUID)
        Me.grpVExAccess.Controls.Add(Me.Label1)
        Me.grpVExAccess.Location = New System.Drawing.Point(3, 3)
        Me.grpVExAccess.Name = "grpVExAccess"
        Me.grpVExAccess.Size = New System.Drawing.Size(501, 321)
        Me.grpVExAccess.TabIndex = 7
        Me.grpVExAccess.TabStop = False
        Me.grpVExAccess.Text = "VEx Access"
        '
        'btnTestInformationURL
        '
        Me.btnTestInformationURL.Location = New System.Drawing.Point(429, 276)
        Me.btnTestInformationURL.Name = "btnTestInformationURL"
        Me.btnTestInformationURL.Size = New System.Drawing.Size(42, 23)
        Me.btnTestInformationURL.TabIndex = 20
        Me.btnTestInformationURL.Text = "Test"
        Me.ToolTip1.SetToolTip(Me.btnTestInformationURL, "Send a test query.")
        Me.btnTestInformationURL.UseVisualStyleBackColor = True
        '
        'txtInstructionURL
        '
        Me.txtInstructionURL.AcceptsReturn = True
        Me.txtInstructionURL.Location = New System.Drawing.Point(121, 138)
        Me.txtInstructionURL.MaxLength = 100
        Me.txtInstructionURL.Name = "txtInstructionURL"
        Me.txtInstructionURL.ReadOnly = True
        Me.txtInstructionURL.Size = New System.Drawing.Size(302, 20)
        Me.txtInstructionURL.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.txtInstructionURL, "The internet address of the VEx web service which accepts live valuation instruct" & _
                "ions.")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 141)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Instruction URL"
        '
        'btnTestInstructionURL
        '
        Me.btnTestInstructionURL.Location = New System.Drawing.Point(429, 138)
        Me.btnTestInstructionURL.Name = "btnTestInstructionURL"
        Me.btnTestInstructionURL.Size = New System.Drawing.Size(42, 23)
        Me.btnTestInstructionURL.TabIndex = 17
        Me.btnTestInstructionURL.Text = "Test"
        Me.ToolTip1.SetToolTip(Me.btnTestInstructionURL, "Send a test query to check credentials.")
        Me.btnTestInstructionURL.UseVisualStyleBackColor = True
        '
        'btnEditVExAccess
        '
        Me.btnEditVExAccess.Location = New System.Drawing.Point(392, 28)
        Me.btnEditVExAccess.Name = "btnEditVExAccess"
        Me.btnEditVExAccess.Size = New System.Drawing.Size(79, 23)
        Me.btnEditVExAccess.TabIndex = 9
        Me.btnEditVExAccess.Text = "Edit Settings"
        Me.btnEditVExAccess.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label8.Location = New System.Drawing.Point(6, 33)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(485, 94)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = resources.GetString("Label8.Text")
        '
        'txtPassword
        '
        Me.txtPassword.AcceptsReturn = True
        Me.txtPassword.Location = New System.Drawing.Point(121, 208)
        Me.txtPassword.MaxLength = 25
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.ReadOnly = True
        Me.txtPassword.Size = New System.Drawing.Size(100, 20)
        Me.txtPassword.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.txtPassword, "The password  which provides access to the VEx instruction web service.")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 211)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Password"
        '
        'txtUsername
        '
        Me.txtUsername.AcceptsReturn = True
        Me.txtUsername.Location = New System.Drawing.Point(121, 173)
        Me.txtUsername.MaxLength = 25
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.ReadOnly = True
        Me.txtUsername.Size = New System.Drawing.Size(100, 20)
        Me.txtUsername.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.txtUsername, "The username which provides access to the VEx instruction web service.")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 176)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "User name"
        '
        'txtInformationURL
        '
        Me.txtInformationURL.AcceptsReturn = True
        Me.txtInformationURL.Location = New System.Drawing.Point(121, 279)
        Me.txtInformationURL.MaxLength = 100
        Me.txtInformationURL.Name = "txtInformationURL"
        Me.txtInformationURL.ReadOnly = True
        Me.txtInformationURL.Size = New System.Drawing.Size(302, 20)
        Me.txtInformationURL.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtInformationURL, "The internet address of the VEx web service which provides additional VEx informa" & _
                "tion.")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 282)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Information URL"
        '
        'txtSourceGUID
        '
        Me.txtSourceGUID.Location = New System.Drawing.Point(121, 244)
        Me.txtSourceGUID.MaxLength = 25
        Me.txtSourceGUID.Name = "txtSourceGUID"
        Me.txtSourceGUID.ReadOnly = True
        Me.txtSourceGUID.Size = New System.Drawing.Size(100, 20)
        Me.txtSourceGUID.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtSourceGUID, "The SourceGUID is terminology used by VEx." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "It identifies the sender of v" & _
                "aluation instructions.")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 251)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Source GUID"
        '
        'ViewVexSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpDiagnostics)
        Me.Controls.Add(Me.grpVExAccess)
        Me.Name = "ViewVexSetup"
        Me.Size = New System.Drawing.Size(736, 618)
        Me.grpDiagnostics.ResumeLayout(False)
        Me.grpDiagnostics.PerformLayout()
        Me.grpVExAccess.ResumeLayout(False)
        Me.grpVExAccess.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpDiagnostics As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboRetainReportNotifications As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboRetainStatusNotifications As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboRetainInstructions As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grpVExAccess As System.Windows.Forms.GroupBox
    Friend WithEvents btnEditVExAccess As System.Windows.Forms.Button
    Friend WithEvents txtSourceGUID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtInformationURL As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtInstructionURL As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnTestInstructionURL As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnTestInformationURL As System.Windows.Forms.Button

End Class
