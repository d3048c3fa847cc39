<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CaseFees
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

    Friend WithEvents PaidIn As System.Windows.Forms.RadioButton
    Friend WithEvents PaidOut As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboMethod As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtChequeNo As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents PanelCheque As System.Windows.Forms.Panel
    Friend WithEvents chkRecieved As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TransactionDate As crm.DateLookup
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ButtonTakeCardPayment As System.Windows.Forms.Button
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.PaidIn = New System.Windows.Forms.RadioButton
        Me.PaidOut = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboMethod = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtChequeNo = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.chkRecieved = New System.Windows.Forms.CheckBox
        Me.PanelCheque = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.TransactionDate = New crm.DateLookup
        Me.Label6 = New System.Windows.Forms.Label
        Me.ButtonTakeCardPayment = New System.Windows.Forms.Button
        Me.PanelCheque.SuspendLayout()
        Me.SuspendLayout()
        '
        'PaidIn
        '
        Me.PaidIn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PaidIn.Location = New System.Drawing.Point(8, 16)
        Me.PaidIn.Name = "PaidIn"
        Me.PaidIn.Size = New System.Drawing.Size(88, 16)
        Me.PaidIn.TabIndex = 0
        Me.PaidIn.Text = "Paid In"
        '
        'PaidOut
        '
        Me.PaidOut.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PaidOut.Location = New System.Drawing.Point(176, 16)
        Me.PaidOut.Name = "PaidOut"
        Me.PaidOut.Size = New System.Drawing.Size(144, 16)
        Me.PaidOut.TabIndex = 1
        Me.PaidOut.Text = "Paid Out"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Type"
        '
        'cboType
        '
        Me.cboType.Items.AddRange(New Object() {"Booking Fee Client", "Booking Fee Lender", "CBITS Payments", "Credit Search Fee", "Employers Ref Fee", "Exist Lender Ref Fee", "Instruction Fee", "Introducer Payment", "Landlord Ref Fee", "Lender Admin Fee", "Marketing Allowance", "Misc Ref Fee", "Packaging Fee", "Refund from Lender", "Refund to App", "Refund to Applicant", "Solicitor Refund", "Sols Commission", "Valuation Fee", "Valuation/Admin Fee", "Valuation/Admin Override"})
        Me.cboType.Location = New System.Drawing.Point(80, 48)
        Me.cboType.MaxDropDownItems = 14
        Me.cboType.MaxLength = 50
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(208, 21)
        Me.cboType.Sorted = True
        Me.cboType.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Amount £"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(80, 101)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(120, 20)
        Me.txtAmount.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 127)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Method"
        '
        'cboMethod
        '
        Me.cboMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMethod.Items.AddRange(New Object() {"Credit Card", "Debit Card", "Cheque", "BACS", "Cash"})
        Me.cboMethod.Location = New System.Drawing.Point(80, 127)
        Me.cboMethod.Name = "cboMethod"
        Me.cboMethod.Size = New System.Drawing.Size(144, 21)
        Me.cboMethod.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "No."
        '
        'txtChequeNo
        '
        Me.txtChequeNo.Location = New System.Drawing.Point(48, 0)
        Me.txtChequeNo.MaxLength = 50
        Me.txtChequeNo.Name = "txtChequeNo"
        Me.txtChequeNo.Size = New System.Drawing.Size(112, 20)
        Me.txtChequeNo.TabIndex = 9
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(304, 287)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 24)
        Me.btnClose.TabIndex = 12
        Me.btnClose.Text = "Close"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Enabled = False
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(200, 287)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(96, 24)
        Me.btnOK.TabIndex = 11
        Me.btnOK.Text = "OK"
        '
        'chkRecieved
        '
        Me.chkRecieved.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRecieved.Location = New System.Drawing.Point(296, 164)
        Me.chkRecieved.Name = "chkRecieved"
        Me.chkRecieved.Size = New System.Drawing.Size(96, 16)
        Me.chkRecieved.TabIndex = 9
        Me.chkRecieved.Text = "Received"
        Me.chkRecieved.Visible = False
        '
        'PanelCheque
        '
        Me.PanelCheque.Controls.Add(Me.txtChequeNo)
        Me.PanelCheque.Controls.Add(Me.Label4)
        Me.PanelCheque.Location = New System.Drawing.Point(232, 127)
        Me.PanelCheque.Name = "PanelCheque"
        Me.PanelCheque.Size = New System.Drawing.Size(184, 24)
        Me.PanelCheque.TabIndex = 7
        Me.PanelCheque.Visible = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 192)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 16)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(8, 208)
        Me.txtNotes.MaxLength = 50
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(392, 73)
        Me.txtNotes.TabIndex = 10
        '
        'TransactionDate
        '
        Me.TransactionDate.BackColor = System.Drawing.Color.Transparent
        Me.TransactionDate.DateString = ""
        Me.TransactionDate.DisplayTime = False
        Me.TransactionDate.DontAllowFutureDates = False
        Me.TransactionDate.FutureDate = False
        Me.TransactionDate.Location = New System.Drawing.Point(80, 75)
        Me.TransactionDate.Name = "TransactionDate"
        Me.TransactionDate.NotMoreThan12MonthsAgo = False
        Me.TransactionDate.Size = New System.Drawing.Size(200, 20)
        Me.TransactionDate.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 20)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Transaction"
        '
        'ButtonTakeCardPayment
        '
        Me.ButtonTakeCardPayment.Location = New System.Drawing.Point(8, 160)
        Me.ButtonTakeCardPayment.Name = "ButtonTakeCardPayment"
        Me.ButtonTakeCardPayment.Size = New System.Drawing.Size(118, 23)
        Me.ButtonTakeCardPayment.TabIndex = 8
        Me.ButtonTakeCardPayment.Text = "Take Card Payment"
        Me.ButtonTakeCardPayment.UseVisualStyleBackColor = True
        Me.ButtonTakeCardPayment.Visible = False
        '
        'CaseFees
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(410, 323)
        Me.Controls.Add(Me.ButtonTakeCardPayment)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TransactionDate)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.PanelCheque)
        Me.Controls.Add(Me.chkRecieved)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.cboMethod)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PaidOut)
        Me.Controls.Add(Me.PaidIn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CaseFees"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Case Accounts"
        Me.PanelCheque.ResumeLayout(False)
        Me.PanelCheque.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
