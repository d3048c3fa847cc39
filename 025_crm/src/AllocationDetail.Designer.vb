Partial Class AllocationDetail
  Inherits System.Windows.Forms.Form

  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Required for Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  Friend WithEvents txtIntroAmount As System.Windows.Forms.TextBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents txtAdvisor2Payment As NumberBox
  Friend WithEvents Label44 As System.Windows.Forms.Label
  Friend WithEvents txtAdvisor1Payment As NumberBox
  Friend WithEvents Label40 As System.Windows.Forms.Label
  Friend WithEvents CheckBoxUpdateAmountDue As System.Windows.Forms.CheckBox
  Friend WithEvents SaveData As System.Windows.Forms.Button
  Friend WithEvents Cancel As System.Windows.Forms.Button
  Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
  Friend WithEvents Label23 As System.Windows.Forms.Label
  Friend WithEvents Label22 As System.Windows.Forms.Label
  Friend WithEvents Label21 As System.Windows.Forms.Label
  Friend WithEvents Label19 As System.Windows.Forms.Label
  Friend WithEvents Label18 As System.Windows.Forms.Label
  Friend WithEvents Label17 As System.Windows.Forms.Label
  Friend WithEvents Label16 As System.Windows.Forms.Label
  Friend WithEvents txt2ndAdvisor As System.Windows.Forms.TextBox
  Friend WithEvents txtAdvisor As System.Windows.Forms.TextBox
  Friend WithEvents txtRemainingTotal As System.Windows.Forms.TextBox
  Friend WithEvents txt2ndAdvisorTotal As System.Windows.Forms.TextBox
  Friend WithEvents txtAdvisorTotal As System.Windows.Forms.TextBox
  Friend WithEvents TxtIntroducerTotal As System.Windows.Forms.TextBox
  Friend WithEvents txtIntroducer As System.Windows.Forms.TextBox
  Friend WithEvents txtIntroducerSplit As System.Windows.Forms.TextBox
  Friend WithEvents txt2ndAdvisorSplit As System.Windows.Forms.TextBox
  Friend WithEvents txtAdvisorSplit As System.Windows.Forms.TextBox
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents txtAmount As NumberBox
  Friend WithEvents txtClientName As System.Windows.Forms.TextBox
  Friend WithEvents ErrorProv As System.Windows.Forms.ErrorProvider
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Me.SaveData = New System.Windows.Forms.Button()
    Me.Cancel = New System.Windows.Forms.Button()
    Me.GroupBox5 = New System.Windows.Forms.GroupBox()
    Me.txtAdvisor2Payment = New crm.NumberBox()
    Me.Label44 = New System.Windows.Forms.Label()
    Me.txtAdvisor1Payment = New crm.NumberBox()
    Me.Label40 = New System.Windows.Forms.Label()
    Me.txtIntroAmount = New System.Windows.Forms.TextBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.txt2ndAdvisor = New System.Windows.Forms.TextBox()
    Me.txtAdvisor = New System.Windows.Forms.TextBox()
    Me.txtRemainingTotal = New System.Windows.Forms.TextBox()
    Me.txt2ndAdvisorTotal = New System.Windows.Forms.TextBox()
    Me.txtAdvisorTotal = New System.Windows.Forms.TextBox()
    Me.TxtIntroducerTotal = New System.Windows.Forms.TextBox()
    Me.Label23 = New System.Windows.Forms.Label()
    Me.Label22 = New System.Windows.Forms.Label()
    Me.Label21 = New System.Windows.Forms.Label()
    Me.txtIntroducer = New System.Windows.Forms.TextBox()
    Me.txtIntroducerSplit = New System.Windows.Forms.TextBox()
    Me.txt2ndAdvisorSplit = New System.Windows.Forms.TextBox()
    Me.txtAdvisorSplit = New System.Windows.Forms.TextBox()
    Me.Label19 = New System.Windows.Forms.Label()
    Me.Label18 = New System.Windows.Forms.Label()
    Me.Label17 = New System.Windows.Forms.Label()
    Me.Label16 = New System.Windows.Forms.Label()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.CheckBoxUpdateAmountDue = New System.Windows.Forms.CheckBox()
    Me.txtClientName = New System.Windows.Forms.TextBox()
    Me.txtAmount = New crm.NumberBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.ErrorProv = New System.Windows.Forms.ErrorProvider(Me.components)
    Me.GroupBox5.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    CType(Me.ErrorProv, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'SaveData
    '
    Me.SaveData.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.SaveData.Location = New System.Drawing.Point(303, 244)
    Me.SaveData.Name = "SaveData"
    Me.SaveData.Size = New System.Drawing.Size(104, 24)
    Me.SaveData.TabIndex = 3
    Me.SaveData.Text = "Save"
    '
    'Cancel
    '
    Me.Cancel.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.Cancel.Location = New System.Drawing.Point(413, 244)
    Me.Cancel.Name = "Cancel"
    Me.Cancel.Size = New System.Drawing.Size(104, 24)
    Me.Cancel.TabIndex = 4
    Me.Cancel.Text = "Cancel"
    '
    'GroupBox5
    '
    Me.GroupBox5.Controls.Add(Me.txtAdvisor2Payment)
    Me.GroupBox5.Controls.Add(Me.Label44)
    Me.GroupBox5.Controls.Add(Me.txtAdvisor1Payment)
    Me.GroupBox5.Controls.Add(Me.Label40)
    Me.GroupBox5.Controls.Add(Me.txtIntroAmount)
    Me.GroupBox5.Controls.Add(Me.Label3)
    Me.GroupBox5.Controls.Add(Me.txt2ndAdvisor)
    Me.GroupBox5.Controls.Add(Me.txtAdvisor)
    Me.GroupBox5.Controls.Add(Me.txtRemainingTotal)
    Me.GroupBox5.Controls.Add(Me.txt2ndAdvisorTotal)
    Me.GroupBox5.Controls.Add(Me.txtAdvisorTotal)
    Me.GroupBox5.Controls.Add(Me.TxtIntroducerTotal)
    Me.GroupBox5.Controls.Add(Me.Label23)
    Me.GroupBox5.Controls.Add(Me.Label22)
    Me.GroupBox5.Controls.Add(Me.Label21)
    Me.GroupBox5.Controls.Add(Me.txtIntroducer)
    Me.GroupBox5.Controls.Add(Me.txtIntroducerSplit)
    Me.GroupBox5.Controls.Add(Me.txt2ndAdvisorSplit)
    Me.GroupBox5.Controls.Add(Me.txtAdvisorSplit)
    Me.GroupBox5.Controls.Add(Me.Label19)
    Me.GroupBox5.Controls.Add(Me.Label18)
    Me.GroupBox5.Controls.Add(Me.Label17)
    Me.GroupBox5.Controls.Add(Me.Label16)
    Me.GroupBox5.Location = New System.Drawing.Point(8, 78)
    Me.GroupBox5.Name = "GroupBox5"
    Me.GroupBox5.Size = New System.Drawing.Size(509, 152)
    Me.GroupBox5.TabIndex = 1
    Me.GroupBox5.TabStop = False
    Me.GroupBox5.Text = "Adjust Splits"
    '
    'txtAdvisor2Payment
    '
    Me.txtAdvisor2Payment.DecimalPlaces = 2
    Me.txtAdvisor2Payment.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtAdvisor2Payment.Location = New System.Drawing.Point(234, 77)
    Me.txtAdvisor2Payment.MaxLength = 12
    Me.txtAdvisor2Payment.MaxValue = New Decimal(0)
    Me.txtAdvisor2Payment.Name = "txtAdvisor2Payment"
    Me.txtAdvisor2Payment.Readonly = False
    Me.txtAdvisor2Payment.Size = New System.Drawing.Size(50, 20)
    Me.txtAdvisor2Payment.TabIndex = 2
    Me.txtAdvisor2Payment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.txtAdvisor2Payment.Value = Nothing
    '
    'Label44
    '
    Me.Label44.Location = New System.Drawing.Point(220, 81)
    Me.Label44.Name = "Label44"
    Me.Label44.Size = New System.Drawing.Size(20, 16)
    Me.Label44.TabIndex = 31
    Me.Label44.Text = "£"
    '
    'txtAdvisor1Payment
    '
    Me.txtAdvisor1Payment.DecimalPlaces = 2
    Me.txtAdvisor1Payment.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtAdvisor1Payment.Location = New System.Drawing.Point(234, 54)
    Me.txtAdvisor1Payment.MaxLength = 12
    Me.txtAdvisor1Payment.MaxValue = New Decimal(0)
    Me.txtAdvisor1Payment.Name = "txtAdvisor1Payment"
    Me.txtAdvisor1Payment.Readonly = False
    Me.txtAdvisor1Payment.Size = New System.Drawing.Size(50, 20)
    Me.txtAdvisor1Payment.TabIndex = 0
    Me.txtAdvisor1Payment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.txtAdvisor1Payment.Value = Nothing
    '
    'Label40
    '
    Me.Label40.Location = New System.Drawing.Point(220, 56)
    Me.Label40.Name = "Label40"
    Me.Label40.Size = New System.Drawing.Size(20, 16)
    Me.Label40.TabIndex = 30
    Me.Label40.Text = "£"
    '
    'txtIntroAmount
    '
    Me.txtIntroAmount.Location = New System.Drawing.Point(234, 29)
    Me.txtIntroAmount.MaxLength = 12
    Me.txtIntroAmount.Name = "txtIntroAmount"
    Me.txtIntroAmount.ReadOnly = True
    Me.txtIntroAmount.Size = New System.Drawing.Size(50, 20)
    Me.txtIntroAmount.TabIndex = 24
    Me.txtIntroAmount.TabStop = False
    Me.txtIntroAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label3
    '
    Me.Label3.Location = New System.Drawing.Point(220, 29)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(20, 16)
    Me.Label3.TabIndex = 26
    Me.Label3.Text = "£"
    '
    'txt2ndAdvisor
    '
    Me.txt2ndAdvisor.Location = New System.Drawing.Point(79, 78)
    Me.txt2ndAdvisor.Name = "txt2ndAdvisor"
    Me.txt2ndAdvisor.ReadOnly = True
    Me.txt2ndAdvisor.Size = New System.Drawing.Size(128, 20)
    Me.txt2ndAdvisor.TabIndex = 13
    Me.txt2ndAdvisor.TabStop = False
    '
    'txtAdvisor
    '
    Me.txtAdvisor.Location = New System.Drawing.Point(79, 54)
    Me.txtAdvisor.Name = "txtAdvisor"
    Me.txtAdvisor.ReadOnly = True
    Me.txtAdvisor.Size = New System.Drawing.Size(128, 20)
    Me.txtAdvisor.TabIndex = 11
    Me.txtAdvisor.TabStop = False
    '
    'txtRemainingTotal
    '
    Me.txtRemainingTotal.Location = New System.Drawing.Point(378, 101)
    Me.txtRemainingTotal.Name = "txtRemainingTotal"
    Me.txtRemainingTotal.ReadOnly = True
    Me.txtRemainingTotal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.txtRemainingTotal.Size = New System.Drawing.Size(56, 20)
    Me.txtRemainingTotal.TabIndex = 23
    Me.txtRemainingTotal.TabStop = False
    '
    'txt2ndAdvisorTotal
    '
    Me.txt2ndAdvisorTotal.Location = New System.Drawing.Point(378, 77)
    Me.txt2ndAdvisorTotal.Name = "txt2ndAdvisorTotal"
    Me.txt2ndAdvisorTotal.ReadOnly = True
    Me.txt2ndAdvisorTotal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.txt2ndAdvisorTotal.Size = New System.Drawing.Size(56, 20)
    Me.txt2ndAdvisorTotal.TabIndex = 21
    Me.txt2ndAdvisorTotal.TabStop = False
    '
    'txtAdvisorTotal
    '
    Me.txtAdvisorTotal.Location = New System.Drawing.Point(378, 53)
    Me.txtAdvisorTotal.Name = "txtAdvisorTotal"
    Me.txtAdvisorTotal.ReadOnly = True
    Me.txtAdvisorTotal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.txtAdvisorTotal.Size = New System.Drawing.Size(56, 20)
    Me.txtAdvisorTotal.TabIndex = 20
    Me.txtAdvisorTotal.TabStop = False
    '
    'TxtIntroducerTotal
    '
    Me.TxtIntroducerTotal.Location = New System.Drawing.Point(378, 29)
    Me.TxtIntroducerTotal.Name = "TxtIntroducerTotal"
    Me.TxtIntroducerTotal.ReadOnly = True
    Me.TxtIntroducerTotal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.TxtIntroducerTotal.Size = New System.Drawing.Size(56, 20)
    Me.TxtIntroducerTotal.TabIndex = 19
    Me.TxtIntroducerTotal.TabStop = False
    '
    'Label23
    '
    Me.Label23.Location = New System.Drawing.Point(346, 77)
    Me.Label23.Name = "Label23"
    Me.Label23.Size = New System.Drawing.Size(32, 16)
    Me.Label23.TabIndex = 17
    Me.Label23.Text = "%"
    '
    'Label22
    '
    Me.Label22.Location = New System.Drawing.Point(346, 53)
    Me.Label22.Name = "Label22"
    Me.Label22.Size = New System.Drawing.Size(32, 16)
    Me.Label22.TabIndex = 16
    Me.Label22.Text = "%"
    '
    'Label21
    '
    Me.Label21.Location = New System.Drawing.Point(346, 29)
    Me.Label21.Name = "Label21"
    Me.Label21.Size = New System.Drawing.Size(32, 16)
    Me.Label21.TabIndex = 15
    Me.Label21.Text = "%"
    '
    'txtIntroducer
    '
    Me.txtIntroducer.Location = New System.Drawing.Point(79, 30)
    Me.txtIntroducer.Name = "txtIntroducer"
    Me.txtIntroducer.ReadOnly = True
    Me.txtIntroducer.Size = New System.Drawing.Size(128, 20)
    Me.txtIntroducer.TabIndex = 9
    Me.txtIntroducer.TabStop = False
    '
    'txtIntroducerSplit
    '
    Me.txtIntroducerSplit.Location = New System.Drawing.Point(290, 30)
    Me.txtIntroducerSplit.Name = "txtIntroducerSplit"
    Me.txtIntroducerSplit.ReadOnly = True
    Me.txtIntroducerSplit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.txtIntroducerSplit.Size = New System.Drawing.Size(56, 20)
    Me.txtIntroducerSplit.TabIndex = 15
    Me.txtIntroducerSplit.TabStop = False
    '
    'txt2ndAdvisorSplit
    '
    Me.txt2ndAdvisorSplit.Location = New System.Drawing.Point(290, 77)
    Me.txt2ndAdvisorSplit.MaxLength = 5
    Me.txt2ndAdvisorSplit.Name = "txt2ndAdvisorSplit"
    Me.txt2ndAdvisorSplit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.txt2ndAdvisorSplit.Size = New System.Drawing.Size(56, 20)
    Me.txt2ndAdvisorSplit.TabIndex = 3
    '
    'txtAdvisorSplit
    '
    Me.txtAdvisorSplit.Location = New System.Drawing.Point(290, 54)
    Me.txtAdvisorSplit.MaxLength = 5
    Me.txtAdvisorSplit.Name = "txtAdvisorSplit"
    Me.txtAdvisorSplit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.txtAdvisorSplit.Size = New System.Drawing.Size(56, 20)
    Me.txtAdvisorSplit.TabIndex = 1
    '
    'Label19
    '
    Me.Label19.Location = New System.Drawing.Point(15, 101)
    Me.Label19.Name = "Label19"
    Me.Label19.Size = New System.Drawing.Size(88, 16)
    Me.Label19.TabIndex = 15
    Me.Label19.Text = "Remaining"
    '
    'Label18
    '
    Me.Label18.Location = New System.Drawing.Point(15, 78)
    Me.Label18.Name = "Label18"
    Me.Label18.Size = New System.Drawing.Size(80, 16)
    Me.Label18.TabIndex = 12
    Me.Label18.Text = "2nd Advisor"
    '
    'Label17
    '
    Me.Label17.Location = New System.Drawing.Point(15, 54)
    Me.Label17.Name = "Label17"
    Me.Label17.Size = New System.Drawing.Size(80, 16)
    Me.Label17.TabIndex = 10
    Me.Label17.Text = "Advisor"
    '
    'Label16
    '
    Me.Label16.Location = New System.Drawing.Point(15, 30)
    Me.Label16.Name = "Label16"
    Me.Label16.Size = New System.Drawing.Size(80, 16)
    Me.Label16.TabIndex = 8
    Me.Label16.Text = "Introducer"
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.CheckBoxUpdateAmountDue)
    Me.GroupBox1.Controls.Add(Me.txtClientName)
    Me.GroupBox1.Controls.Add(Me.txtAmount)
    Me.GroupBox1.Controls.Add(Me.Label2)
    Me.GroupBox1.Controls.Add(Me.Label1)
    Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(509, 72)
    Me.GroupBox1.TabIndex = 0
    Me.GroupBox1.TabStop = False
    '
    'CheckBoxUpdateAmountDue
    '
    Me.CheckBoxUpdateAmountDue.AutoSize = True
    Me.CheckBoxUpdateAmountDue.Checked = True
    Me.CheckBoxUpdateAmountDue.CheckState = System.Windows.Forms.CheckState.Checked
    Me.CheckBoxUpdateAmountDue.Location = New System.Drawing.Point(201, 21)
    Me.CheckBoxUpdateAmountDue.Name = "CheckBoxUpdateAmountDue"
    Me.CheckBoxUpdateAmountDue.Size = New System.Drawing.Size(281, 17)
    Me.CheckBoxUpdateAmountDue.TabIndex = 1
    Me.CheckBoxUpdateAmountDue.Text = "Full payment received, update commission net amount"
    Me.CheckBoxUpdateAmountDue.UseVisualStyleBackColor = True
    '
    'txtClientName
    '
    Me.txtClientName.Location = New System.Drawing.Point(91, 47)
    Me.txtClientName.MaxLength = 50
    Me.txtClientName.Name = "txtClientName"
    Me.txtClientName.Size = New System.Drawing.Size(200, 20)
    Me.txtClientName.TabIndex = 2
    '
    'txtAmount
    '
    Me.txtAmount.DecimalPlaces = 2
    Me.txtAmount.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtAmount.Location = New System.Drawing.Point(91, 19)
    Me.txtAmount.MaxLength = 10
    Me.txtAmount.MaxValue = New Decimal(0)
    Me.txtAmount.Name = "txtAmount"
    Me.txtAmount.Readonly = False
    Me.txtAmount.Size = New System.Drawing.Size(104, 20)
    Me.txtAmount.TabIndex = 0
    Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.txtAmount.Value = Nothing
    Me.txtAmount.ZeroValueMessage = "Please enter a value"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(15, 47)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(64, 13)
    Me.Label2.TabIndex = 3
    Me.Label2.Text = "Client Name"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(15, 19)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(52, 13)
    Me.Label1.TabIndex = 1
    Me.Label1.Text = "Amount £"
    '
    'ErrorProv
    '
    Me.ErrorProv.BlinkRate = 0
    Me.ErrorProv.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
    Me.ErrorProv.ContainerControl = Me
    '
    'AllocationDetail
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(526, 277)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.GroupBox5)
    Me.Controls.Add(Me.Cancel)
    Me.Controls.Add(Me.SaveData)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "AllocationDetail"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Allocation Detail"
    Me.GroupBox5.ResumeLayout(False)
    Me.GroupBox5.PerformLayout()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    CType(Me.ErrorProv, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
End Class
