<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewLanvalorMeetingOutcomeDetail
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
        Me.gbxMeetingOutcome = New System.Windows.Forms.GroupBox
        Me.tmlNextMeeting = New crm.TimeLookup
        Me.lblNextMeetingTime = New System.Windows.Forms.Label
        Me.lblNextMeetingDate = New System.Windows.Forms.Label
        Me.dtlNextMeeting = New crm.DateLookup
        Me.rbNoOutcome = New System.Windows.Forms.RadioButton
        Me.rbFurtherMeeting = New System.Windows.Forms.RadioButton
        Me.rbSUNPApplied = New System.Windows.Forms.RadioButton
        Me.rbSignUp = New System.Windows.Forms.RadioButton
        Me.gbxSignUpSUNP = New System.Windows.Forms.GroupBox
        Me.gbxSUNP = New System.Windows.Forms.GroupBox
        Me.rbAIP = New System.Windows.Forms.RadioButton
        Me.lnkHeadStartCard = New System.Windows.Forms.LinkLabel
        Me.rbPAM = New System.Windows.Forms.RadioButton
        Me.numLoanAmount = New crm.NumberBox
        Me.lblLender = New System.Windows.Forms.Label
        Me.lblLoanAmount = New System.Windows.Forms.Label
        Me.Lender = New crm.ViewLanvalorLender
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.gbxMeetingOutcome.SuspendLayout()
        Me.gbxSignUpSUNP.SuspendLayout()
        Me.gbxSUNP.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbxMeetingOutcome
        '
        Me.gbxMeetingOutcome.Controls.Add(Me.tmlNextMeeting)
        Me.gbxMeetingOutcome.Controls.Add(Me.lblNextMeetingTime)
        Me.gbxMeetingOutcome.Controls.Add(Me.lblNextMeetingDate)
        Me.gbxMeetingOutcome.Controls.Add(Me.dtlNextMeeting)
        Me.gbxMeetingOutcome.Controls.Add(Me.rbNoOutcome)
        Me.gbxMeetingOutcome.Controls.Add(Me.rbFurtherMeeting)
        Me.gbxMeetingOutcome.Controls.Add(Me.rbSUNPApplied)
        Me.gbxMeetingOutcome.Controls.Add(Me.rbSignUp)
        Me.gbxMeetingOutcome.Controls.Add(Me.gbxSignUpSUNP)
        Me.gbxMeetingOutcome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbxMeetingOutcome.Location = New System.Drawing.Point(0, 0)
        Me.gbxMeetingOutcome.Name = "gbxMeetingOutcome"
        Me.gbxMeetingOutcome.Size = New System.Drawing.Size(582, 281)
        Me.gbxMeetingOutcome.TabIndex = 0
        Me.gbxMeetingOutcome.TabStop = False
        Me.gbxMeetingOutcome.Text = "Meeting Outcome"
        '
        'tmlNextMeeting
        '
        Me.tmlNextMeeting.Hours = 0
        Me.tmlNextMeeting.Location = New System.Drawing.Point(491, 207)
        Me.tmlNextMeeting.Minutes = 0
        Me.tmlNextMeeting.Name = "tmlNextMeeting"
        Me.tmlNextMeeting.Size = New System.Drawing.Size(78, 20)
        Me.tmlNextMeeting.TabIndex = 8
        Me.tmlNextMeeting.TimeOfDay = System.TimeSpan.Parse("00:00:00")
        Me.tmlNextMeeting.TimeString = ""
        '
        'lblNextMeetingTime
        '
        Me.lblNextMeetingTime.AutoSize = True
        Me.lblNextMeetingTime.Location = New System.Drawing.Point(455, 211)
        Me.lblNextMeetingTime.Name = "lblNextMeetingTime"
        Me.lblNextMeetingTime.Size = New System.Drawing.Size(30, 13)
        Me.lblNextMeetingTime.TabIndex = 7
        Me.lblNextMeetingTime.Text = "Time"
        '
        'lblNextMeetingDate
        '
        Me.lblNextMeetingDate.AutoSize = True
        Me.lblNextMeetingDate.Location = New System.Drawing.Point(182, 211)
        Me.lblNextMeetingDate.Name = "lblNextMeetingDate"
        Me.lblNextMeetingDate.Size = New System.Drawing.Size(30, 13)
        Me.lblNextMeetingDate.TabIndex = 5
        Me.lblNextMeetingDate.Text = "Date"
        '
        'dtlNextMeeting
        '
        Me.dtlNextMeeting.DateString = ""
        Me.dtlNextMeeting.DisplayTime = False
        Me.dtlNextMeeting.DontAllowFutureDates = False
        Me.dtlNextMeeting.FutureDate = False
        Me.dtlNextMeeting.Location = New System.Drawing.Point(222, 207)
        Me.dtlNextMeeting.Name = "dtlNextMeeting"
        Me.dtlNextMeeting.Size = New System.Drawing.Size(191, 24)
        Me.dtlNextMeeting.TabIndex = 6
        '
        'rbNoOutcome
        '
        Me.rbNoOutcome.AutoSize = True
        Me.rbNoOutcome.Location = New System.Drawing.Point(8, 253)
        Me.rbNoOutcome.Name = "rbNoOutcome"
        Me.rbNoOutcome.Size = New System.Drawing.Size(213, 17)
        Me.rbNoOutcome.TabIndex = 3
        Me.rbNoOutcome.TabStop = True
        Me.rbNoOutcome.Text = "No outcome agreed / no decision made"
        Me.rbNoOutcome.UseVisualStyleBackColor = True
        '
        'rbFurtherMeeting
        '
        Me.rbFurtherMeeting.AutoSize = True
        Me.rbFurtherMeeting.Location = New System.Drawing.Point(8, 208)
        Me.rbFurtherMeeting.Name = "rbFurtherMeeting"
        Me.rbFurtherMeeting.Size = New System.Drawing.Size(137, 17)
        Me.rbFurtherMeeting.TabIndex = 2
        Me.rbFurtherMeeting.TabStop = True
        Me.rbFurtherMeeting.Text = "Further meeting booked"
        Me.rbFurtherMeeting.UseVisualStyleBackColor = True
        '
        'rbSUNPApplied
        '
        Me.rbSUNPApplied.AutoSize = True
        Me.rbSUNPApplied.Location = New System.Drawing.Point(8, 96)
        Me.rbSUNPApplied.Name = "rbSUNPApplied"
        Me.rbSUNPApplied.Size = New System.Drawing.Size(108, 17)
        Me.rbSUNPApplied.TabIndex = 1
        Me.rbSUNPApplied.TabStop = True
        Me.rbSUNPApplied.Text = "SUNP Applied for"
        Me.rbSUNPApplied.UseVisualStyleBackColor = True
        '
        'rbSignUp
        '
        Me.rbSignUp.AutoSize = True
        Me.rbSignUp.Location = New System.Drawing.Point(8, 51)
        Me.rbSignUp.Name = "rbSignUp"
        Me.rbSignUp.Size = New System.Drawing.Size(63, 17)
        Me.rbSignUp.TabIndex = 0
        Me.rbSignUp.TabStop = True
        Me.rbSignUp.Text = "Sign Up"
        Me.rbSignUp.UseVisualStyleBackColor = True
        '
        'gbxSignUpSUNP
        '
        Me.gbxSignUpSUNP.Controls.Add(Me.gbxSUNP)
        Me.gbxSignUpSUNP.Controls.Add(Me.numLoanAmount)
        Me.gbxSignUpSUNP.Controls.Add(Me.lblLender)
        Me.gbxSignUpSUNP.Controls.Add(Me.lblLoanAmount)
        Me.gbxSignUpSUNP.Controls.Add(Me.Lender)
        Me.gbxSignUpSUNP.Location = New System.Drawing.Point(122, 23)
        Me.gbxSignUpSUNP.Name = "gbxSignUpSUNP"
        Me.gbxSignUpSUNP.Size = New System.Drawing.Size(447, 170)
        Me.gbxSignUpSUNP.TabIndex = 4
        Me.gbxSignUpSUNP.TabStop = False
        Me.gbxSignUpSUNP.Text = "Sign Up / SUNP"
        '
        'gbxSUNP
        '
        Me.gbxSUNP.Controls.Add(Me.rbAIP)
        Me.gbxSUNP.Controls.Add(Me.lnkHeadStartCard)
        Me.gbxSUNP.Controls.Add(Me.rbPAM)
        Me.gbxSUNP.Location = New System.Drawing.Point(12, 101)
        Me.gbxSUNP.Name = "gbxSUNP"
        Me.gbxSUNP.Size = New System.Drawing.Size(423, 57)
        Me.gbxSUNP.TabIndex = 4
        Me.gbxSUNP.TabStop = False
        Me.gbxSUNP.Text = "SUNP Type"
        '
        'rbAIP
        '
        Me.rbAIP.AutoSize = True
        Me.rbAIP.Location = New System.Drawing.Point(10, 26)
        Me.rbAIP.Name = "rbAIP"
        Me.rbAIP.Size = New System.Drawing.Size(42, 17)
        Me.rbAIP.TabIndex = 0
        Me.rbAIP.TabStop = True
        Me.rbAIP.Text = "AIP"
        Me.rbAIP.UseVisualStyleBackColor = True
        '
        'lnkHeadStartCard
        '
        Me.lnkHeadStartCard.AutoSize = True
        Me.lnkHeadStartCard.Location = New System.Drawing.Point(155, 28)
        Me.lnkHeadStartCard.Name = "lnkHeadStartCard"
        Me.lnkHeadStartCard.Size = New System.Drawing.Size(126, 13)
        Me.lnkHeadStartCard.TabIndex = 2
        Me.lnkHeadStartCard.TabStop = True
        Me.lnkHeadStartCard.Text = "Apply for Head Start card"
        '
        'rbPAM
        '
        Me.rbPAM.AutoSize = True
        Me.rbPAM.Location = New System.Drawing.Point(70, 26)
        Me.rbPAM.Name = "rbPAM"
        Me.rbPAM.Size = New System.Drawing.Size(48, 17)
        Me.rbPAM.TabIndex = 1
        Me.rbPAM.TabStop = True
        Me.rbPAM.Text = "PAM"
        Me.rbPAM.UseVisualStyleBackColor = True
        '
        'numLoanAmount
        '
        Me.numLoanAmount.Location = New System.Drawing.Point(100, 29)
        Me.numLoanAmount.MaxLength = 8
        Me.numLoanAmount.Name = "numLoanAmount"
        Me.numLoanAmount.Readonly = False
        Me.numLoanAmount.Size = New System.Drawing.Size(100, 20)
        Me.numLoanAmount.TabIndex = 1
        Me.numLoanAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numLoanAmount.Value = Nothing
        '
        'lblLender
        '
        Me.lblLender.AutoSize = True
        Me.lblLender.Location = New System.Drawing.Point(7, 68)
        Me.lblLender.Name = "lblLender"
        Me.lblLender.Size = New System.Drawing.Size(83, 13)
        Me.lblLender.TabIndex = 2
        Me.lblLender.Text = "Name of Lender"
        '
        'lblLoanAmount
        '
        Me.lblLoanAmount.AutoSize = True
        Me.lblLoanAmount.Location = New System.Drawing.Point(7, 32)
        Me.lblLoanAmount.Name = "lblLoanAmount"
        Me.lblLoanAmount.Size = New System.Drawing.Size(70, 13)
        Me.lblLoanAmount.TabIndex = 0
        Me.lblLoanAmount.Text = "Loan Amount"
        '
        'Lender
        '
        Me.Lender.Location = New System.Drawing.Point(100, 66)
        Me.Lender.Name = "Lender"
        Me.Lender.Size = New System.Drawing.Size(230, 24)
        Me.Lender.TabIndex = 3
        Me.Lender.Value = ""
        '
        'ep
        '
        Me.ep.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ep.ContainerControl = Me
        '
        'ViewLanvalorMeetingOutcomeDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbxMeetingOutcome)
        Me.Name = "ViewLanvalorMeetingOutcomeDetail"
        Me.Size = New System.Drawing.Size(582, 281)
        Me.gbxMeetingOutcome.ResumeLayout(False)
        Me.gbxMeetingOutcome.PerformLayout()
        Me.gbxSignUpSUNP.ResumeLayout(False)
        Me.gbxSignUpSUNP.PerformLayout()
        Me.gbxSUNP.ResumeLayout(False)
        Me.gbxSUNP.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rbPAM As System.Windows.Forms.RadioButton
    Friend WithEvents rbAIP As System.Windows.Forms.RadioButton
    Friend WithEvents lblLender As System.Windows.Forms.Label
    Friend WithEvents lblLoanAmount As System.Windows.Forms.Label
    Friend WithEvents Lender As crm.ViewLanvalorLender
    Friend WithEvents numLoanAmount As crm.NumberBox
    Friend WithEvents lnkHeadStartCard As System.Windows.Forms.LinkLabel
    Friend WithEvents gbxSUNP As System.Windows.Forms.GroupBox
    Protected WithEvents ep As System.Windows.Forms.ErrorProvider
    Protected WithEvents gbxMeetingOutcome As System.Windows.Forms.GroupBox
    Protected WithEvents gbxSignUpSUNP As System.Windows.Forms.GroupBox
    Protected WithEvents rbNoOutcome As System.Windows.Forms.RadioButton
    Protected WithEvents rbFurtherMeeting As System.Windows.Forms.RadioButton
    Protected WithEvents rbSUNPApplied As System.Windows.Forms.RadioButton
    Protected WithEvents rbSignUp As System.Windows.Forms.RadioButton
    Protected WithEvents tmlNextMeeting As crm.TimeLookup
    Protected WithEvents lblNextMeetingTime As System.Windows.Forms.Label
    Protected WithEvents lblNextMeetingDate As System.Windows.Forms.Label
    Protected WithEvents dtlNextMeeting As crm.DateLookup
End Class
