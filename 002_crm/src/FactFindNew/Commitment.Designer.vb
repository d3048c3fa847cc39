Namespace FactFindNew
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Commitment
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
        Me.components = New System.ComponentModel.Container
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.cboComHolder = New System.Windows.Forms.ComboBox
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.cboComType = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.optComClearBalance = New crm.OptionYesNo
        Me.optComToBeRepaid = New crm.OptionYesNo
        Me.optRepayBeforeCompletion = New crm.OptionYesNo
        Me.numMonthsLeft = New crm.NumberBox
        Me.numBalance = New crm.NumberBox
        Me.numPayment = New crm.NumberBox
        Me.lblComClearBalance = New System.Windows.Forms.Label
        Me.lblRepayBeforeCompletion = New System.Windows.Forms.Label
        Me.lblComToBeRepaid = New System.Windows.Forms.Label
        Me.lblComMonthsLeft = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.MandatoryExtender1 = New crm.MandatoryExtender(Me.components)
        Me.CommitmentDetailsPanel = New System.Windows.Forms.Panel
        Me.GroupBox1.SuspendLayout()
        Me.CommitmentDetailsPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(289, 278)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(88, 24)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(390, 278)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 24)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'cboComHolder
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.cboComHolder, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.MandatoryExtender1.SetClients(Me.cboComHolder, crmDBA.SystemInfo.UserSettings.eCDversion.All)
        Me.MandatoryExtender1.SetContainer(Me.cboComHolder, Me.GroupBox1)
        Me.cboComHolder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboComHolder.Location = New System.Drawing.Point(228, 87)
        Me.MandatoryExtender1.SetMandatory(Me.cboComHolder, True)
        Me.cboComHolder.Name = "cboComHolder"
        Me.cboComHolder.Size = New System.Drawing.Size(184, 21)
        Me.cboComHolder.Sorted = True
        Me.cboComHolder.TabIndex = 4
        '
        'txtCompany
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtCompany, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.txtCompany, crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor)
        Me.MandatoryExtender1.SetContainer(Me.txtCompany, Nothing)
        Me.txtCompany.Location = New System.Drawing.Point(228, 9)
        Me.txtCompany.MaxLength = 50
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(184, 20)
        Me.txtCompany.TabIndex = 1
        '
        'cboComType
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.cboComType, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.MandatoryExtender1.SetClients(Me.cboComType, crmDBA.SystemInfo.UserSettings.eCDversion.All)
        Me.MandatoryExtender1.SetContainer(Me.cboComType, Me.GroupBox1)
        Me.cboComType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboComType.Items.AddRange(New Object() {"Child Maintenance", "Credit/Store Card", "HP Agreement", "Loan Agreement", "Rental Agreement"})
        Me.cboComType.Location = New System.Drawing.Point(231, 13)
        Me.MandatoryExtender1.SetMandatory(Me.cboComType, True)
        Me.cboComType.MaxLength = 50
        Me.cboComType.Name = "cboComType"
        Me.cboComType.Size = New System.Drawing.Size(184, 21)
        Me.cboComType.Sorted = True
        Me.cboComType.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CommitmentDetailsPanel)
        Me.GroupBox1.Controls.Add(Me.cboComType)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(466, 260)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'optComClearBalance
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.optComClearBalance, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optComClearBalance.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender1.SetClients(Me.optComClearBalance, crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor)
        Me.MandatoryExtender1.SetContainer(Me.optComClearBalance, Nothing)
        Me.optComClearBalance.Location = New System.Drawing.Point(228, 170)
        Me.optComClearBalance.Name = "optComClearBalance"
        Me.optComClearBalance.Size = New System.Drawing.Size(95, 16)
        Me.optComClearBalance.TabIndex = 7
        '
        'optComToBeRepaid
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.optComToBeRepaid, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optComToBeRepaid.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender1.SetClients(Me.optComToBeRepaid, crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor)
        Me.MandatoryExtender1.SetContainer(Me.optComToBeRepaid, Nothing)
        Me.optComToBeRepaid.Location = New System.Drawing.Point(228, 146)
        Me.optComToBeRepaid.Name = "optComToBeRepaid"
        Me.optComToBeRepaid.Size = New System.Drawing.Size(95, 16)
        Me.optComToBeRepaid.TabIndex = 6
        '
        'optRepayBeforeCompletion
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.optRepayBeforeCompletion, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optRepayBeforeCompletion.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender1.SetClients(Me.optRepayBeforeCompletion, crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor)
        Me.MandatoryExtender1.SetContainer(Me.optRepayBeforeCompletion, Nothing)
        Me.optRepayBeforeCompletion.Location = New System.Drawing.Point(228, 122)
        Me.optRepayBeforeCompletion.Name = "optRepayBeforeCompletion"
        Me.optRepayBeforeCompletion.Size = New System.Drawing.Size(95, 16)
        Me.optRepayBeforeCompletion.TabIndex = 5
        Me.optRepayBeforeCompletion.Visible = False
        '
        'numMonthsLeft
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.numMonthsLeft, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.numMonthsLeft, crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor)
        Me.MandatoryExtender1.SetContainer(Me.numMonthsLeft, Nothing)
        Me.numMonthsLeft.ForeColor = System.Drawing.Color.Black
        Me.numMonthsLeft.Location = New System.Drawing.Point(228, 197)
        Me.numMonthsLeft.MaxLength = 3
        Me.numMonthsLeft.Name = "numMonthsLeft"
        Me.numMonthsLeft.Readonly = False
        Me.numMonthsLeft.Size = New System.Drawing.Size(72, 20)
        Me.numMonthsLeft.TabIndex = 8
        Me.numMonthsLeft.Text = "0"
        Me.numMonthsLeft.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numMonthsLeft.Value = 0
        '
        'numBalance
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.numBalance, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.numBalance, crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor)
        Me.MandatoryExtender1.SetContainer(Me.numBalance, Nothing)
        Me.numBalance.ForeColor = System.Drawing.Color.Black
        Me.numBalance.Location = New System.Drawing.Point(228, 61)
        Me.numBalance.MaxLength = 8
        Me.numBalance.Name = "numBalance"
        Me.numBalance.Readonly = False
        Me.numBalance.Size = New System.Drawing.Size(72, 20)
        Me.numBalance.TabIndex = 3
        Me.numBalance.Text = "0"
        Me.numBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numBalance.Value = 0
        '
        'numPayment
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.numPayment, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.MandatoryExtender1.SetClients(Me.numPayment, crmDBA.SystemInfo.UserSettings.eCDversion.All)
        Me.MandatoryExtender1.SetContainer(Me.numPayment, Me.GroupBox1)
        Me.numPayment.ForeColor = System.Drawing.Color.Black
        Me.numPayment.Location = New System.Drawing.Point(228, 35)
        Me.MandatoryExtender1.SetMandatory(Me.numPayment, True)
        Me.numPayment.MaxLength = 8
        Me.numPayment.Name = "numPayment"
        Me.numPayment.Readonly = False
        Me.numPayment.Size = New System.Drawing.Size(72, 20)
        Me.numPayment.TabIndex = 2
        Me.numPayment.Text = "0"
        Me.numPayment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numPayment.Value = 0
        '
        'lblComClearBalance
        '
        Me.lblComClearBalance.Location = New System.Drawing.Point(3, 170)
        Me.lblComClearBalance.Name = "lblComClearBalance"
        Me.lblComClearBalance.Size = New System.Drawing.Size(222, 16)
        Me.lblComClearBalance.TabIndex = 48
        Me.lblComClearBalance.Text = "Do you repay the full amount each month?"
        Me.lblComClearBalance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRepayBeforeCompletion
        '
        Me.lblRepayBeforeCompletion.AutoSize = True
        Me.lblRepayBeforeCompletion.Location = New System.Drawing.Point(3, 122)
        Me.lblRepayBeforeCompletion.Name = "lblRepayBeforeCompletion"
        Me.lblRepayBeforeCompletion.Size = New System.Drawing.Size(183, 13)
        Me.lblRepayBeforeCompletion.TabIndex = 47
        Me.lblRepayBeforeCompletion.Text = "Will this be repaid before completion?"
        Me.lblRepayBeforeCompletion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRepayBeforeCompletion.Visible = False
        '
        'lblComToBeRepaid
        '
        Me.lblComToBeRepaid.Location = New System.Drawing.Point(3, 145)
        Me.lblComToBeRepaid.Name = "lblComToBeRepaid"
        Me.lblComToBeRepaid.Size = New System.Drawing.Size(158, 16)
        Me.lblComToBeRepaid.TabIndex = 47
        Me.lblComToBeRepaid.Text = "To Be Repaid With Mortgage"
        Me.lblComToBeRepaid.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblComMonthsLeft
        '
        Me.lblComMonthsLeft.Location = New System.Drawing.Point(3, 198)
        Me.lblComMonthsLeft.Name = "lblComMonthsLeft"
        Me.lblComMonthsLeft.Size = New System.Drawing.Size(136, 16)
        Me.lblComMonthsLeft.TabIndex = 46
        Me.lblComMonthsLeft.Text = "Months remaining"
        Me.lblComMonthsLeft.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Client"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(3, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 16)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Amount Outstanding £"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Payment £"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(3, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 16)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = "Company"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 16)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Type"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MandatoryExtender1
        '
        '
        'CommitmentDetailsPanel
        '
        Me.CommitmentDetailsPanel.Controls.Add(Me.cboComHolder)
        Me.CommitmentDetailsPanel.Controls.Add(Me.Label11)
        Me.CommitmentDetailsPanel.Controls.Add(Me.optComClearBalance)
        Me.CommitmentDetailsPanel.Controls.Add(Me.txtCompany)
        Me.CommitmentDetailsPanel.Controls.Add(Me.optComToBeRepaid)
        Me.CommitmentDetailsPanel.Controls.Add(Me.Label2)
        Me.CommitmentDetailsPanel.Controls.Add(Me.optRepayBeforeCompletion)
        Me.CommitmentDetailsPanel.Controls.Add(Me.Label4)
        Me.CommitmentDetailsPanel.Controls.Add(Me.numMonthsLeft)
        Me.CommitmentDetailsPanel.Controls.Add(Me.Label6)
        Me.CommitmentDetailsPanel.Controls.Add(Me.numBalance)
        Me.CommitmentDetailsPanel.Controls.Add(Me.lblComMonthsLeft)
        Me.CommitmentDetailsPanel.Controls.Add(Me.numPayment)
        Me.CommitmentDetailsPanel.Controls.Add(Me.lblComToBeRepaid)
        Me.CommitmentDetailsPanel.Controls.Add(Me.lblComClearBalance)
        Me.CommitmentDetailsPanel.Controls.Add(Me.lblRepayBeforeCompletion)
        Me.CommitmentDetailsPanel.Location = New System.Drawing.Point(3, 35)
        Me.CommitmentDetailsPanel.Name = "CommitmentDetailsPanel"
        Me.CommitmentDetailsPanel.Size = New System.Drawing.Size(451, 221)
        Me.CommitmentDetailsPanel.TabIndex = 49
        '
        'Commitment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(483, 314)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Commitment"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Commitment"
        Me.GroupBox1.ResumeLayout(False)
        Me.CommitmentDetailsPanel.ResumeLayout(False)
        Me.CommitmentDetailsPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents MandatoryExtender1 As crm.MandatoryExtender
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents lblComClearBalance As System.Windows.Forms.Label
    Private WithEvents lblComToBeRepaid As System.Windows.Forms.Label
    Friend WithEvents lblComMonthsLeft As System.Windows.Forms.Label
    Private WithEvents cboComHolder As System.Windows.Forms.ComboBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents cboComType As System.Windows.Forms.ComboBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents lblRepayBeforeCompletion As System.Windows.Forms.Label
    Friend WithEvents numPayment As crm.NumberBox
    Friend WithEvents numBalance As crm.NumberBox
    Friend WithEvents numMonthsLeft As crm.NumberBox
    Friend WithEvents optComClearBalance As crm.OptionYesNo
    Friend WithEvents optComToBeRepaid As crm.OptionYesNo
    Friend WithEvents optRepayBeforeCompletion As crm.OptionYesNo
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents CommitmentDetailsPanel As System.Windows.Forms.Panel

End Class
End Namespace
