Partial Class PaySingleItem
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub
	Friend WithEvents txtReference As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents txtAmountReceived As crm.NumberBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents btnOK As System.Windows.Forms.Button
	Friend WithEvents DateReceived As crm.DateLookup
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents CheckBoxUpdateAmountDue As System.Windows.Forms.CheckBox
	Friend WithEvents cboMethod As System.Windows.Forms.ComboBox

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.txtReference = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.DateReceived = New crm.DateLookup
		Me.txtAmountReceived = New crm.NumberBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.btnCancel = New System.Windows.Forms.Button
		Me.btnOK = New System.Windows.Forms.Button
		Me.Label9 = New System.Windows.Forms.Label
		Me.cboMethod = New System.Windows.Forms.ComboBox
		Me.CheckBoxUpdateAmountDue = New System.Windows.Forms.CheckBox
		Me.SuspendLayout()
		'
		'txtReference
		'
		Me.txtReference.Location = New System.Drawing.Point(128, 16)
		Me.txtReference.MaxLength = 50
		Me.txtReference.Name = "txtReference"
		Me.txtReference.Size = New System.Drawing.Size(120, 20)
		Me.txtReference.TabIndex = 3
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(16, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(88, 16)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = "Reference"
		'
		'DateReceived
		'
		Me.DateReceived.BackColor = System.Drawing.Color.Transparent
		Me.DateReceived.DateString = ""
		Me.DateReceived.DisplayTime = False
		Me.DateReceived.DontAllowFutureDates = False
		Me.DateReceived.FutureDate = False
		Me.DateReceived.Location = New System.Drawing.Point(128, 48)
		Me.DateReceived.Name = "DateReceived"
		Me.DateReceived.NotMoreThan12MonthsAgo = False
		Me.DateReceived.Size = New System.Drawing.Size(184, 24)
		Me.DateReceived.TabIndex = 4
		'
		'txtAmountReceived
		'
		Me.txtAmountReceived.AllowNegative = True
		Me.txtAmountReceived.AllowZero = False
		Me.txtAmountReceived.DecimalPlaces = 2
		Me.txtAmountReceived.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAmountReceived.Location = New System.Drawing.Point(128, 80)
		Me.txtAmountReceived.MaxLength = 9
		Me.txtAmountReceived.Name = "txtAmountReceived"
		Me.txtAmountReceived.Readonly = False
		Me.txtAmountReceived.Size = New System.Drawing.Size(120, 20)
		Me.txtAmountReceived.TabIndex = 8
		Me.txtAmountReceived.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtAmountReceived.Value = Nothing
		Me.txtAmountReceived.ZeroValueMessage = "Please enter a value other than 0"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(16, 48)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(79, 13)
		Me.Label3.TabIndex = 6
		Me.Label3.Text = "Date Received"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(16, 80)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(101, 13)
		Me.Label2.TabIndex = 7
		Me.Label2.Text = "Amount Received £"
		'
		'btnCancel
		'
		Me.btnCancel.CausesValidation = False
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnCancel.Location = New System.Drawing.Point(344, 176)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(96, 24)
		Me.btnCancel.TabIndex = 41
		Me.btnCancel.Text = "Cancel"
		'
		'btnOK
		'
		Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnOK.Location = New System.Drawing.Point(240, 176)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(96, 24)
		Me.btnOK.TabIndex = 40
		Me.btnOK.Text = "OK"
		'
		'Label9
		'
		Me.Label9.Location = New System.Drawing.Point(16, 112)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(80, 16)
		Me.Label9.TabIndex = 23
		Me.Label9.Text = "Paid Method"
		'
		'cboMethod
		'
		Me.cboMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboMethod.Items.AddRange(New Object() {"Credit Card", "Debit Card", "Cheque", "BACS"})
		Me.cboMethod.Location = New System.Drawing.Point(128, 112)
		Me.cboMethod.Name = "cboMethod"
		Me.cboMethod.Size = New System.Drawing.Size(120, 21)
		Me.cboMethod.TabIndex = 24
		'
		'CheckBoxUpdateAmountDue
		'
		Me.CheckBoxUpdateAmountDue.AutoSize = True
		Me.CheckBoxUpdateAmountDue.Checked = True
		Me.CheckBoxUpdateAmountDue.CheckState = System.Windows.Forms.CheckState.Checked
		Me.CheckBoxUpdateAmountDue.Location = New System.Drawing.Point(19, 148)
		Me.CheckBoxUpdateAmountDue.Name = "CheckBoxUpdateAmountDue"
		Me.CheckBoxUpdateAmountDue.Size = New System.Drawing.Size(281, 17)
		Me.CheckBoxUpdateAmountDue.TabIndex = 25
		Me.CheckBoxUpdateAmountDue.Text = "Full payment received, update commission net amount"
		Me.CheckBoxUpdateAmountDue.UseVisualStyleBackColor = True
		'
		'PaySingleItem
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(450, 208)
		Me.ControlBox = False
		Me.Controls.Add(Me.CheckBoxUpdateAmountDue)
		Me.Controls.Add(Me.cboMethod)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.txtAmountReceived)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.DateReceived)
		Me.Controls.Add(Me.txtReference)
		Me.Controls.Add(Me.Label1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "PaySingleItem"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Allocate Payment"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

End Class
