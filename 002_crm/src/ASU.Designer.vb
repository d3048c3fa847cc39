Partial Class ASU
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents cboASUtype As System.Windows.Forms.ComboBox
    Private WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents numASUbenefit As crm.NumberBox
    Friend WithEvents numApp1Percent As crm.NumberBox
    Friend WithEvents cboASUfeq As System.Windows.Forms.ComboBox
    Friend WithEvents numASUterm As crm.NumberBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ButtonQuote As System.Windows.Forms.Button
    Friend WithEvents grpASU As System.Windows.Forms.GroupBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboIPfor As System.Windows.Forms.ComboBox
    Private WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents optIPrecIncome As crm.OptionYesNo
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents numIPPercReq As crm.NumberBox
    Friend WithEvents numIPYears As crm.NumberBox
    Friend WithEvents PanelIncome As System.Windows.Forms.Panel
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtIPHowLong As System.Windows.Forms.TextBox
    Friend WithEvents txtIPSource As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ButtonIPQuote As System.Windows.Forms.Button
    Friend WithEvents grpIncomeProt As System.Windows.Forms.GroupBox

    'UserControl overrides dispose to clean up the component list.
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
    Friend WithEvents btnNotes As System.Windows.Forms.Button
    Friend WithEvents chkASUreq As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncomeProtReq As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnNotes = New System.Windows.Forms.Button
        Me.chkASUreq = New System.Windows.Forms.CheckBox
        Me.chkIncomeProtReq = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboASUtype = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cboASUfeq = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ButtonQuote = New System.Windows.Forms.Button
        Me.grpASU = New System.Windows.Forms.GroupBox
        Me.numASUterm = New crm.NumberBox
        Me.numApp1Percent = New crm.NumberBox
        Me.numASUbenefit = New crm.NumberBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboIPfor = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.optIPrecIncome = New crm.OptionYesNo
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.PanelIncome = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtIPHowLong = New System.Windows.Forms.TextBox
        Me.txtIPSource = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.ButtonIPQuote = New System.Windows.Forms.Button
        Me.grpIncomeProt = New System.Windows.Forms.GroupBox
        Me.numIPYears = New crm.NumberBox
        Me.numIPPercReq = New crm.NumberBox
        Me.grpASU.SuspendLayout()
        Me.PanelIncome.SuspendLayout()
        Me.grpIncomeProt.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnNotes
        '
        Me.btnNotes.Location = New System.Drawing.Point(16, 377)
        Me.btnNotes.Name = "btnNotes"
        Me.btnNotes.Size = New System.Drawing.Size(72, 24)
        Me.btnNotes.TabIndex = 4
        Me.btnNotes.Text = "Notes"
        '
        'chkASUreq
        '
        Me.chkASUreq.Location = New System.Drawing.Point(16, 200)
        Me.chkASUreq.Name = "chkASUreq"
        Me.chkASUreq.Size = New System.Drawing.Size(104, 16)
        Me.chkASUreq.TabIndex = 2
        Me.chkASUreq.Text = "ASU is required"
        '
        'chkIncomeProtReq
        '
        Me.chkIncomeProtReq.Location = New System.Drawing.Point(16, 0)
        Me.chkIncomeProtReq.Name = "chkIncomeProtReq"
        Me.chkIncomeProtReq.Size = New System.Drawing.Size(176, 16)
        Me.chkIncomeProtReq.TabIndex = 0
        Me.chkIncomeProtReq.Text = "Income Protection is required"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(24, 91)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(192, 13)
        Me.Label9.TabIndex = 62
        Me.Label9.Text = "If joint policy, % split required?   App1 %"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(24, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(216, 16)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "Frequency of payment? "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(24, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(162, 26)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Is cover required for Accident " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sickness and or Unemployment?"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(24, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(216, 16)
        Me.Label8.TabIndex = 61
        Me.Label8.Text = "What level of benefit is required £"
        '
        'cboASUtype
        '
        Me.cboASUtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboASUtype.Items.AddRange(New Object() {"ASU", "Acc & Sick", "Un only"})
        Me.cboASUtype.Location = New System.Drawing.Point(200, 29)
        Me.cboASUtype.Name = "cboASUtype"
        Me.cboASUtype.Size = New System.Drawing.Size(112, 21)
        Me.cboASUtype.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(24, 136)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(144, 16)
        Me.Label10.TabIndex = 64
        Me.Label10.Text = "Term of benefit period?"
        '
        'cboASUfeq
        '
        Me.cboASUfeq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboASUfeq.Items.AddRange(New Object() {"Monthly", "Quarterly", "Annually"})
        Me.cboASUfeq.Location = New System.Drawing.Point(200, 112)
        Me.cboASUfeq.Name = "cboASUfeq"
        Me.cboASUfeq.Size = New System.Drawing.Size(112, 21)
        Me.cboASUfeq.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(256, 137)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 16)
        Me.Label11.TabIndex = 71
        Me.Label11.Text = "Years"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButtonQuote
        '
        Me.ButtonQuote.Location = New System.Drawing.Point(474, 136)
        Me.ButtonQuote.Name = "ButtonQuote"
        Me.ButtonQuote.Size = New System.Drawing.Size(100, 23)
        Me.ButtonQuote.TabIndex = 5
        Me.ButtonQuote.Text = "Quote"
        Me.ButtonQuote.UseVisualStyleBackColor = True
        '
        'grpASU
        '
        Me.grpASU.Controls.Add(Me.ButtonQuote)
        Me.grpASU.Controls.Add(Me.Label11)
        Me.grpASU.Controls.Add(Me.numASUterm)
        Me.grpASU.Controls.Add(Me.cboASUfeq)
        Me.grpASU.Controls.Add(Me.numApp1Percent)
        Me.grpASU.Controls.Add(Me.numASUbenefit)
        Me.grpASU.Controls.Add(Me.Label10)
        Me.grpASU.Controls.Add(Me.cboASUtype)
        Me.grpASU.Controls.Add(Me.Label8)
        Me.grpASU.Controls.Add(Me.Label7)
        Me.grpASU.Controls.Add(Me.Label6)
        Me.grpASU.Controls.Add(Me.Label9)
        Me.grpASU.Enabled = False
        Me.grpASU.Location = New System.Drawing.Point(0, 200)
        Me.grpASU.Name = "grpASU"
        Me.grpASU.Size = New System.Drawing.Size(584, 171)
        Me.grpASU.TabIndex = 3
        Me.grpASU.TabStop = False
        '
        'numASUterm
        '
        Me.numASUterm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numASUterm.Location = New System.Drawing.Point(200, 136)
        Me.numASUterm.MaxLength = 2
        Me.numASUterm.Name = "numASUterm"
        Me.numASUterm.Readonly = False
        Me.numASUterm.Size = New System.Drawing.Size(34, 20)
        Me.numASUterm.TabIndex = 4
        Me.numASUterm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numASUterm.Value = Nothing
        '
        'numApp1Percent
        '
        Me.numApp1Percent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numApp1Percent.Location = New System.Drawing.Point(232, 88)
        Me.numApp1Percent.MaxLength = 3
        Me.numApp1Percent.Name = "numApp1Percent"
        Me.numApp1Percent.Readonly = False
        Me.numApp1Percent.Size = New System.Drawing.Size(40, 20)
        Me.numApp1Percent.TabIndex = 2
        Me.numApp1Percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numApp1Percent.Value = Nothing
        '
        'numASUbenefit
        '
        Me.numASUbenefit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numASUbenefit.Location = New System.Drawing.Point(200, 64)
        Me.numASUbenefit.MaxLength = 8
        Me.numASUbenefit.Name = "numASUbenefit"
        Me.numASUbenefit.Readonly = False
        Me.numASUbenefit.Size = New System.Drawing.Size(72, 20)
        Me.numASUbenefit.TabIndex = 1
        Me.numASUbenefit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numASUbenefit.Value = Nothing
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(272, 16)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "What percentage of income would be required %"
        '
        'cboIPfor
        '
        Me.cboIPfor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIPfor.Items.AddRange(New Object() {"1st App", "2nd App", "Joint"})
        Me.cboIPfor.Location = New System.Drawing.Point(224, 24)
        Me.cboIPfor.Name = "cboIPfor"
        Me.cboIPfor.Size = New System.Drawing.Size(112, 21)
        Me.cboIPfor.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(24, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(152, 16)
        Me.Label12.TabIndex = 52
        Me.Label12.Text = "Who is the protection for?"
        '
        'optIPrecIncome
        '
        Me.optIPrecIncome.BackColor = System.Drawing.Color.Transparent
        Me.optIPrecIncome.Location = New System.Drawing.Point(288, 48)
        Me.optIPrecIncome.Name = "optIPrecIncome"
        Me.optIPrecIncome.Size = New System.Drawing.Size(120, 16)
        Me.optIPrecIncome.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(264, 16)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "If unable to work would you still receive an income?"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(304, 16)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "Over what period would you require the benefit to be paid?"
        '
        'PanelIncome
        '
        Me.PanelIncome.Controls.Add(Me.Label2)
        Me.PanelIncome.Controls.Add(Me.Label3)
        Me.PanelIncome.Controls.Add(Me.txtIPHowLong)
        Me.PanelIncome.Controls.Add(Me.txtIPSource)
        Me.PanelIncome.Enabled = False
        Me.PanelIncome.Location = New System.Drawing.Point(40, 72)
        Me.PanelIncome.Name = "PanelIncome"
        Me.PanelIncome.Size = New System.Drawing.Size(512, 48)
        Me.PanelIncome.TabIndex = 2
        Me.PanelIncome.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(280, 16)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "If yes How much would you receive and for how long?"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(0, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(176, 16)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "What is the source of the Income?"
        '
        'txtIPHowLong
        '
        Me.txtIPHowLong.Location = New System.Drawing.Point(280, 0)
        Me.txtIPHowLong.MaxLength = 50
        Me.txtIPHowLong.Name = "txtIPHowLong"
        Me.txtIPHowLong.Size = New System.Drawing.Size(168, 20)
        Me.txtIPHowLong.TabIndex = 0
        '
        'txtIPSource
        '
        Me.txtIPSource.Location = New System.Drawing.Point(176, 24)
        Me.txtIPSource.MaxLength = 150
        Me.txtIPSource.Name = "txtIPSource"
        Me.txtIPSource.Size = New System.Drawing.Size(272, 20)
        Me.txtIPSource.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(368, 153)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 16)
        Me.Label13.TabIndex = 72
        Me.Label13.Text = "Years"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButtonIPQuote
        '
        Me.ButtonIPQuote.Location = New System.Drawing.Point(474, 145)
        Me.ButtonIPQuote.Name = "ButtonIPQuote"
        Me.ButtonIPQuote.Size = New System.Drawing.Size(100, 23)
        Me.ButtonIPQuote.TabIndex = 5
        Me.ButtonIPQuote.Text = "Quote"
        Me.ButtonIPQuote.UseVisualStyleBackColor = True
        '
        'grpIncomeProt
        '
        Me.grpIncomeProt.Controls.Add(Me.ButtonIPQuote)
        Me.grpIncomeProt.Controls.Add(Me.Label13)
        Me.grpIncomeProt.Controls.Add(Me.PanelIncome)
        Me.grpIncomeProt.Controls.Add(Me.numIPYears)
        Me.grpIncomeProt.Controls.Add(Me.numIPPercReq)
        Me.grpIncomeProt.Controls.Add(Me.Label5)
        Me.grpIncomeProt.Controls.Add(Me.Label1)
        Me.grpIncomeProt.Controls.Add(Me.optIPrecIncome)
        Me.grpIncomeProt.Controls.Add(Me.Label12)
        Me.grpIncomeProt.Controls.Add(Me.cboIPfor)
        Me.grpIncomeProt.Controls.Add(Me.Label4)
        Me.grpIncomeProt.Enabled = False
        Me.grpIncomeProt.Location = New System.Drawing.Point(0, 0)
        Me.grpIncomeProt.Name = "grpIncomeProt"
        Me.grpIncomeProt.Size = New System.Drawing.Size(584, 176)
        Me.grpIncomeProt.TabIndex = 1
        Me.grpIncomeProt.TabStop = False
        '
        'numIPYears
        '
        Me.numIPYears.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numIPYears.Location = New System.Drawing.Point(320, 152)
        Me.numIPYears.MaxLength = 2
        Me.numIPYears.Name = "numIPYears"
        Me.numIPYears.Readonly = False
        Me.numIPYears.Size = New System.Drawing.Size(33, 20)
        Me.numIPYears.TabIndex = 4
        Me.numIPYears.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numIPYears.Value = Nothing
        '
        'numIPPercReq
        '
        Me.numIPPercReq.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numIPPercReq.Location = New System.Drawing.Point(272, 126)
        Me.numIPPercReq.MaxLength = 3
        Me.numIPPercReq.Name = "numIPPercReq"
        Me.numIPPercReq.Readonly = False
        Me.numIPPercReq.Size = New System.Drawing.Size(48, 20)
        Me.numIPPercReq.TabIndex = 3
        Me.numIPPercReq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numIPPercReq.Value = Nothing
        '
        'ASU
        '
        Me.Controls.Add(Me.chkIncomeProtReq)
        Me.Controls.Add(Me.chkASUreq)
        Me.Controls.Add(Me.btnNotes)
        Me.Controls.Add(Me.grpASU)
        Me.Controls.Add(Me.grpIncomeProt)
        Me.Name = "ASU"
        Me.Size = New System.Drawing.Size(608, 409)
        Me.grpASU.ResumeLayout(False)
        Me.grpASU.PerformLayout()
        Me.PanelIncome.ResumeLayout(False)
        Me.PanelIncome.PerformLayout()
        Me.grpIncomeProt.ResumeLayout(False)
        Me.grpIncomeProt.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
