Namespace Insurance
Partial Class ASUControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnNotes As System.Windows.Forms.Button


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnNotes = New System.Windows.Forms.Button
        Me.chkASUreq = New System.Windows.Forms.CheckBox
        Me.lblSplit = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboASUtype = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cboASUfeq = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.grpASU = New System.Windows.Forms.GroupBox
        Me.lblHowLong = New System.Windows.Forms.Label
        Me.lblWhereFrom = New System.Windows.Forms.Label
        Me.lblUnableToWork = New System.Windows.Forms.Label
        Me.lblHowMuch = New System.Windows.Forms.Label
        Me.LabelExistProt = New System.Windows.Forms.Label
        Me.optASUExistProt = New crm.OptionYesNoDontKnow
        Me.Label32 = New System.Windows.Forms.Label
        Me.App2AsuGroupBox = New System.Windows.Forms.GroupBox
        Me.lblMonths2 = New System.Windows.Forms.Label
        Me.optMatFacts2 = New crm.OptMore
        Me.numASUHowLong2 = New crm.NumberBox
        Me.txtASUSource2 = New System.Windows.Forms.TextBox
        Me.cboASUType2 = New System.Windows.Forms.ComboBox
        Me.numASUHowMuch2 = New crm.NumberBox
        Me.cboDeferred2 = New System.Windows.Forms.ComboBox
        Me.numASUBenefit2 = New crm.NumberBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.optASUrecIncome2 = New crm.OptionYesNo
        Me.cboASUfeq2 = New System.Windows.Forms.ComboBox
        Me.numASUterm2 = New crm.NumberBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.App2AsuQuoteButton = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.App1AsuGroupBox = New System.Windows.Forms.GroupBox
        Me.lblMonths = New System.Windows.Forms.Label
        Me.optMatFacts = New crm.OptMore
        Me.numASUHowLong = New crm.NumberBox
        Me.txtASUSource = New System.Windows.Forms.TextBox
        Me.cboDeferred = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.numASUHowMuch = New crm.NumberBox
        Me.numASUbenefit = New crm.NumberBox
        Me.numApp1Percent = New crm.NumberBox
        Me.optASUrecIncome = New crm.OptionYesNo
        Me.numASUterm = New crm.NumberBox
        Me.App1AsuQuoteButton = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.cboASUFor = New System.Windows.Forms.ComboBox
        Me.grpASU.SuspendLayout()
        Me.App2AsuGroupBox.SuspendLayout()
        Me.App1AsuGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnNotes
        '
        Me.btnNotes.Location = New System.Drawing.Point(640, 350)
        Me.btnNotes.Name = "btnNotes"
        Me.btnNotes.Size = New System.Drawing.Size(72, 24)
        Me.btnNotes.TabIndex = 25
        Me.btnNotes.Text = "Notes"
        '
        'chkASUreq
        '
        Me.chkASUreq.Location = New System.Drawing.Point(17, 3)
        Me.chkASUreq.Name = "chkASUreq"
        Me.chkASUreq.Size = New System.Drawing.Size(104, 16)
        Me.chkASUreq.TabIndex = 0
        Me.chkASUreq.Text = "ASU is required"
        '
        'lblSplit
        '
        Me.lblSplit.Location = New System.Drawing.Point(117, 225)
        Me.lblSplit.Name = "lblSplit"
        Me.lblSplit.Size = New System.Drawing.Size(185, 13)
        Me.lblSplit.TabIndex = 62
        Me.lblSplit.Text = "If joint policy, % split required?"
        Me.lblSplit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSplit.Visible = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(86, 246)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(216, 16)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "Frequency of payment? "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(15, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(287, 28)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Is cover required for Accident && Sickness and/or Unemployment?"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(86, 174)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(216, 16)
        Me.Label8.TabIndex = 61
        Me.Label8.Text = "What level of benefit is required £"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboASUtype
        '
        Me.cboASUtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboASUtype.Items.AddRange(New Object() {"ASU", "Acc & Sick", "Un only"})
        Me.cboASUtype.Location = New System.Drawing.Point(6, 27)
        Me.cboASUtype.Name = "cboASUtype"
        Me.cboASUtype.Size = New System.Drawing.Size(112, 21)
        Me.cboASUtype.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(158, 271)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(144, 16)
        Me.Label10.TabIndex = 64
        Me.Label10.Text = "Term of benefit period?"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboASUfeq
        '
        Me.cboASUfeq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboASUfeq.Items.AddRange(New Object() {"Monthly", "Quarterly", "Annually"})
        Me.cboASUfeq.Location = New System.Drawing.Point(6, 225)
        Me.cboASUfeq.Name = "cboASUfeq"
        Me.cboASUfeq.Size = New System.Drawing.Size(112, 21)
        Me.cboASUfeq.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(62, 251)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 16)
        Me.Label11.TabIndex = 71
        Me.Label11.Text = "years"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpASU
        '
        Me.grpASU.Controls.Add(Me.lblHowLong)
        Me.grpASU.Controls.Add(Me.lblWhereFrom)
        Me.grpASU.Controls.Add(Me.lblUnableToWork)
        Me.grpASU.Controls.Add(Me.lblHowMuch)
        Me.grpASU.Controls.Add(Me.LabelExistProt)
        Me.grpASU.Controls.Add(Me.btnNotes)
        Me.grpASU.Controls.Add(Me.optASUExistProt)
        Me.grpASU.Controls.Add(Me.Label32)
        Me.grpASU.Controls.Add(Me.App2AsuGroupBox)
        Me.grpASU.Controls.Add(Me.Label28)
        Me.grpASU.Controls.Add(Me.App1AsuGroupBox)
        Me.grpASU.Controls.Add(Me.Label27)
        Me.grpASU.Controls.Add(Me.cboASUFor)
        Me.grpASU.Controls.Add(Me.Label10)
        Me.grpASU.Controls.Add(Me.Label8)
        Me.grpASU.Controls.Add(Me.Label7)
        Me.grpASU.Controls.Add(Me.Label6)
        Me.grpASU.Controls.Add(Me.lblSplit)
        Me.grpASU.Enabled = False
        Me.grpASU.Location = New System.Drawing.Point(1, 3)
        Me.grpASU.Name = "grpASU"
        Me.grpASU.Size = New System.Drawing.Size(718, 380)
        Me.grpASU.TabIndex = 1
        Me.grpASU.TabStop = False
        '
        'lblHowLong
        '
        Me.lblHowLong.Location = New System.Drawing.Point(122, 121)
        Me.lblHowLong.Name = "lblHowLong"
        Me.lblHowLong.Size = New System.Drawing.Size(180, 16)
        Me.lblHowLong.TabIndex = 149
        Me.lblHowLong.Text = "For how long?"
        Me.lblHowLong.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHowLong.Visible = False
        '
        'lblWhereFrom
        '
        Me.lblWhereFrom.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblWhereFrom.Location = New System.Drawing.Point(104, 147)
        Me.lblWhereFrom.Name = "lblWhereFrom"
        Me.lblWhereFrom.Size = New System.Drawing.Size(198, 16)
        Me.lblWhereFrom.TabIndex = 146
        Me.lblWhereFrom.Text = "What is the source of the Income?"
        Me.lblWhereFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblWhereFrom.Visible = False
        '
        'lblUnableToWork
        '
        Me.lblUnableToWork.Location = New System.Drawing.Point(24, 77)
        Me.lblUnableToWork.Name = "lblUnableToWork"
        Me.lblUnableToWork.Size = New System.Drawing.Size(278, 16)
        Me.lblUnableToWork.TabIndex = 142
        Me.lblUnableToWork.Text = "If unable to work would you still receive an income?"
        Me.lblUnableToWork.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHowMuch
        '
        Me.lblHowMuch.Location = New System.Drawing.Point(22, 96)
        Me.lblHowMuch.Name = "lblHowMuch"
        Me.lblHowMuch.Size = New System.Drawing.Size(280, 16)
        Me.lblHowMuch.TabIndex = 143
        Me.lblHowMuch.Text = "If yes How much would you receive?"
        Me.lblHowMuch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHowMuch.Visible = False
        '
        'LabelExistProt
        '
        Me.LabelExistProt.Location = New System.Drawing.Point(-2, 350)
        Me.LabelExistProt.Name = "LabelExistProt"
        Me.LabelExistProt.Size = New System.Drawing.Size(424, 27)
        Me.LabelExistProt.TabIndex = 135
        Me.LabelExistProt.Text = "Do you have any existing accident, sickness and unemployment cover in place alrea" & _
            "dy?"
        Me.LabelExistProt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'optASUExistProt
        '
        Me.optASUExistProt.BackColor = System.Drawing.Color.Transparent
        Me.optASUExistProt.HideDontKnowOption = False
        Me.optASUExistProt.Location = New System.Drawing.Point(428, 355)
        Me.optASUExistProt.Name = "optASUExistProt"
        Me.optASUExistProt.Size = New System.Drawing.Size(187, 16)
        Me.optASUExistProt.TabIndex = 24
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(-6, 297)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(308, 33)
        Me.Label32.TabIndex = 112
        Me.Label32.Text = "Are there any material facts that should be disclosed relating to any medical con" & _
            "ditions, claims history etc? "
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'App2AsuGroupBox
        '
        Me.App2AsuGroupBox.Controls.Add(Me.lblMonths2)
        Me.App2AsuGroupBox.Controls.Add(Me.optMatFacts2)
        Me.App2AsuGroupBox.Controls.Add(Me.numASUHowLong2)
        Me.App2AsuGroupBox.Controls.Add(Me.txtASUSource2)
        Me.App2AsuGroupBox.Controls.Add(Me.cboASUType2)
        Me.App2AsuGroupBox.Controls.Add(Me.numASUHowMuch2)
        Me.App2AsuGroupBox.Controls.Add(Me.cboDeferred2)
        Me.App2AsuGroupBox.Controls.Add(Me.numASUBenefit2)
        Me.App2AsuGroupBox.Controls.Add(Me.Label30)
        Me.App2AsuGroupBox.Controls.Add(Me.optASUrecIncome2)
        Me.App2AsuGroupBox.Controls.Add(Me.cboASUfeq2)
        Me.App2AsuGroupBox.Controls.Add(Me.numASUterm2)
        Me.App2AsuGroupBox.Controls.Add(Me.Label31)
        Me.App2AsuGroupBox.Controls.Add(Me.App2AsuQuoteButton)
        Me.App2AsuGroupBox.Enabled = False
        Me.App2AsuGroupBox.Location = New System.Drawing.Point(514, 23)
        Me.App2AsuGroupBox.Name = "App2AsuGroupBox"
        Me.App2AsuGroupBox.Size = New System.Drawing.Size(200, 324)
        Me.App2AsuGroupBox.TabIndex = 2
        Me.App2AsuGroupBox.TabStop = False
        Me.App2AsuGroupBox.Text = "Applicant 2"
        Me.App2AsuGroupBox.Visible = False
        '
        'lblMonths2
        '
        Me.lblMonths2.AutoSize = True
        Me.lblMonths2.Location = New System.Drawing.Point(63, 101)
        Me.lblMonths2.Name = "lblMonths2"
        Me.lblMonths2.Size = New System.Drawing.Size(42, 13)
        Me.lblMonths2.TabIndex = 149
        Me.lblMonths2.Text = "Months"
        Me.lblMonths2.Visible = False
        '
        'optMatFacts2
        '
        Me.optMatFacts2.BackColor = System.Drawing.Color.Transparent
        Me.optMatFacts2.Location = New System.Drawing.Point(7, 275)
        Me.optMatFacts2.Name = "optMatFacts2"
        Me.optMatFacts2.NotesDescription = "Material Facts"
        Me.optMatFacts2.NotesRef = "ASUMFNote2"
        Me.optMatFacts2.SalesInfoUID = Nothing
        Me.optMatFacts2.Size = New System.Drawing.Size(164, 16)
        Me.optMatFacts2.TabIndex = 22
        '
        'numASUHowLong2
        '
        Me.numASUHowLong2.Enabled = False
        Me.numASUHowLong2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numASUHowLong2.Location = New System.Drawing.Point(6, 99)
        Me.numASUHowLong2.MaxLength = 3
        Me.numASUHowLong2.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numASUHowLong2.Name = "numASUHowLong2"
        Me.numASUHowLong2.Readonly = False
        Me.numASUHowLong2.Size = New System.Drawing.Size(37, 20)
        Me.numASUHowLong2.TabIndex = 16
        Me.numASUHowLong2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numASUHowLong2.Value = Nothing
        Me.numASUHowLong2.Visible = False
        '
        'txtASUSource2
        '
        Me.txtASUSource2.Location = New System.Drawing.Point(6, 125)
        Me.txtASUSource2.MaxLength = 150
        Me.txtASUSource2.Multiline = True
        Me.txtASUSource2.Name = "txtASUSource2"
        Me.txtASUSource2.Size = New System.Drawing.Size(164, 21)
        Me.txtASUSource2.TabIndex = 17
        Me.txtASUSource2.Visible = False
        '
        'cboASUType2
        '
        Me.cboASUType2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboASUType2.Items.AddRange(New Object() {"ASU", "Acc & Sick", "Un only"})
        Me.cboASUType2.Location = New System.Drawing.Point(6, 27)
        Me.cboASUType2.Name = "cboASUType2"
        Me.cboASUType2.Size = New System.Drawing.Size(112, 21)
        Me.cboASUType2.TabIndex = 13
        '
        'numASUHowMuch2
        '
        Me.numASUHowMuch2.Enabled = False
        Me.numASUHowMuch2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numASUHowMuch2.Location = New System.Drawing.Point(6, 74)
        Me.numASUHowMuch2.MaxLength = 8
        Me.numASUHowMuch2.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numASUHowMuch2.Name = "numASUHowMuch2"
        Me.numASUHowMuch2.Readonly = False
        Me.numASUHowMuch2.Size = New System.Drawing.Size(99, 20)
        Me.numASUHowMuch2.TabIndex = 15
        Me.numASUHowMuch2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numASUHowMuch2.Value = Nothing
        Me.numASUHowMuch2.Visible = False
        '
        'cboDeferred2
        '
        Me.cboDeferred2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDeferred2.Items.AddRange(New Object() {"30", "60", "90"})
        Me.cboDeferred2.Location = New System.Drawing.Point(6, 176)
        Me.cboDeferred2.Name = "cboDeferred2"
        Me.cboDeferred2.Size = New System.Drawing.Size(56, 21)
        Me.cboDeferred2.TabIndex = 19
        '
        'numASUBenefit2
        '
        Me.numASUBenefit2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numASUBenefit2.Location = New System.Drawing.Point(6, 152)
        Me.numASUBenefit2.MaxLength = 8
        Me.numASUBenefit2.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numASUBenefit2.Name = "numASUBenefit2"
        Me.numASUBenefit2.Readonly = False
        Me.numASUBenefit2.Size = New System.Drawing.Size(100, 20)
        Me.numASUBenefit2.TabIndex = 18
        Me.numASUBenefit2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numASUBenefit2.Value = Nothing
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(85, 179)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(29, 13)
        Me.Label30.TabIndex = 80
        Me.Label30.Text = "days"
        '
        'optASUrecIncome2
        '
        Me.optASUrecIncome2.BackColor = System.Drawing.Color.Transparent
        Me.optASUrecIncome2.Location = New System.Drawing.Point(6, 54)
        Me.optASUrecIncome2.Name = "optASUrecIncome2"
        Me.optASUrecIncome2.Size = New System.Drawing.Size(120, 16)
        Me.optASUrecIncome2.TabIndex = 14
        '
        'cboASUfeq2
        '
        Me.cboASUfeq2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboASUfeq2.Items.AddRange(New Object() {"Monthly", "Quarterly", "Annually"})
        Me.cboASUfeq2.Location = New System.Drawing.Point(6, 225)
        Me.cboASUfeq2.Name = "cboASUfeq2"
        Me.cboASUfeq2.Size = New System.Drawing.Size(112, 21)
        Me.cboASUfeq2.TabIndex = 20
        '
        'numASUterm2
        '
        Me.numASUterm2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numASUterm2.Location = New System.Drawing.Point(6, 250)
        Me.numASUterm2.MaxLength = 2
        Me.numASUterm2.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numASUterm2.Name = "numASUterm2"
        Me.numASUterm2.Readonly = False
        Me.numASUterm2.Size = New System.Drawing.Size(34, 20)
        Me.numASUterm2.TabIndex = 21
        Me.numASUterm2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numASUterm2.Value = Nothing
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(61, 251)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(40, 16)
        Me.Label31.TabIndex = 71
        Me.Label31.Text = "years"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'App2AsuQuoteButton
        '
        Me.App2AsuQuoteButton.AutoSize = True
        Me.App2AsuQuoteButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.App2AsuQuoteButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App2AsuQuoteButton.Location = New System.Drawing.Point(6, 294)
        Me.App2AsuQuoteButton.Name = "App2AsuQuoteButton"
        Me.App2AsuQuoteButton.Size = New System.Drawing.Size(46, 23)
        Me.App2AsuQuoteButton.TabIndex = 23
        Me.App2AsuQuoteButton.Text = "Quote"
        Me.App2AsuQuoteButton.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(20, 197)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(282, 16)
        Me.Label28.TabIndex = 111
        Me.Label28.Text = "What deferred period is required? "
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'App1AsuGroupBox
        '
        Me.App1AsuGroupBox.Controls.Add(Me.lblMonths)
        Me.App1AsuGroupBox.Controls.Add(Me.optMatFacts)
        Me.App1AsuGroupBox.Controls.Add(Me.numASUHowLong)
        Me.App1AsuGroupBox.Controls.Add(Me.txtASUSource)
        Me.App1AsuGroupBox.Controls.Add(Me.cboASUtype)
        Me.App1AsuGroupBox.Controls.Add(Me.cboDeferred)
        Me.App1AsuGroupBox.Controls.Add(Me.Label29)
        Me.App1AsuGroupBox.Controls.Add(Me.numASUHowMuch)
        Me.App1AsuGroupBox.Controls.Add(Me.numASUbenefit)
        Me.App1AsuGroupBox.Controls.Add(Me.numApp1Percent)
        Me.App1AsuGroupBox.Controls.Add(Me.optASUrecIncome)
        Me.App1AsuGroupBox.Controls.Add(Me.cboASUfeq)
        Me.App1AsuGroupBox.Controls.Add(Me.Label11)
        Me.App1AsuGroupBox.Controls.Add(Me.numASUterm)
        Me.App1AsuGroupBox.Controls.Add(Me.App1AsuQuoteButton)
        Me.App1AsuGroupBox.Location = New System.Drawing.Point(308, 23)
        Me.App1AsuGroupBox.Name = "App1AsuGroupBox"
        Me.App1AsuGroupBox.Size = New System.Drawing.Size(200, 324)
        Me.App1AsuGroupBox.TabIndex = 1
        Me.App1AsuGroupBox.TabStop = False
        Me.App1AsuGroupBox.Text = "Applicant 1"
        '
        'lblMonths
        '
        Me.lblMonths.AutoSize = True
        Me.lblMonths.Location = New System.Drawing.Point(63, 102)
        Me.lblMonths.Name = "lblMonths"
        Me.lblMonths.Size = New System.Drawing.Size(42, 13)
        Me.lblMonths.TabIndex = 148
        Me.lblMonths.Text = "Months"
        Me.lblMonths.Visible = False
        '
        'optMatFacts
        '
        Me.optMatFacts.BackColor = System.Drawing.Color.Transparent
        Me.optMatFacts.Location = New System.Drawing.Point(7, 275)
        Me.optMatFacts.Name = "optMatFacts"
        Me.optMatFacts.NotesDescription = "Material Facts"
        Me.optMatFacts.NotesRef = "ASUMFNote1"
        Me.optMatFacts.SalesInfoUID = Nothing
        Me.optMatFacts.Size = New System.Drawing.Size(164, 16)
        Me.optMatFacts.TabIndex = 11
        '
        'numASUHowLong
        '
        Me.numASUHowLong.Enabled = False
        Me.numASUHowLong.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numASUHowLong.Location = New System.Drawing.Point(6, 99)
        Me.numASUHowLong.MaxLength = 3
        Me.numASUHowLong.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numASUHowLong.Name = "numASUHowLong"
        Me.numASUHowLong.Readonly = False
        Me.numASUHowLong.Size = New System.Drawing.Size(37, 20)
        Me.numASUHowLong.TabIndex = 4
        Me.numASUHowLong.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numASUHowLong.Value = Nothing
        Me.numASUHowLong.Visible = False
        '
        'txtASUSource
        '
        Me.txtASUSource.Location = New System.Drawing.Point(6, 125)
        Me.txtASUSource.MaxLength = 150
        Me.txtASUSource.Multiline = True
        Me.txtASUSource.Name = "txtASUSource"
        Me.txtASUSource.Size = New System.Drawing.Size(164, 21)
        Me.txtASUSource.TabIndex = 5
        Me.txtASUSource.Visible = False
        '
        'cboDeferred
        '
        Me.cboDeferred.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDeferred.Items.AddRange(New Object() {"30", "60", "90"})
        Me.cboDeferred.Location = New System.Drawing.Point(6, 176)
        Me.cboDeferred.Name = "cboDeferred"
        Me.cboDeferred.Size = New System.Drawing.Size(56, 21)
        Me.cboDeferred.TabIndex = 7
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(85, 180)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(29, 13)
        Me.Label29.TabIndex = 80
        Me.Label29.Text = "days"
        '
        'numASUHowMuch
        '
        Me.numASUHowMuch.Enabled = False
        Me.numASUHowMuch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numASUHowMuch.Location = New System.Drawing.Point(6, 73)
        Me.numASUHowMuch.MaxLength = 8
        Me.numASUHowMuch.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numASUHowMuch.Name = "numASUHowMuch"
        Me.numASUHowMuch.Readonly = False
        Me.numASUHowMuch.Size = New System.Drawing.Size(99, 20)
        Me.numASUHowMuch.TabIndex = 3
        Me.numASUHowMuch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numASUHowMuch.Value = Nothing
        Me.numASUHowMuch.Visible = False
        '
        'numASUbenefit
        '
        Me.numASUbenefit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numASUbenefit.Location = New System.Drawing.Point(6, 152)
        Me.numASUbenefit.MaxLength = 8
        Me.numASUbenefit.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numASUbenefit.Name = "numASUbenefit"
        Me.numASUbenefit.Readonly = False
        Me.numASUbenefit.Size = New System.Drawing.Size(100, 20)
        Me.numASUbenefit.TabIndex = 6
        Me.numASUbenefit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numASUbenefit.Value = Nothing
        '
        'numApp1Percent
        '
        Me.numApp1Percent.AllowZero = False
        Me.numApp1Percent.Enabled = False
        Me.numApp1Percent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numApp1Percent.Location = New System.Drawing.Point(6, 201)
        Me.numApp1Percent.MaxLength = 3
        Me.numApp1Percent.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.numApp1Percent.Name = "numApp1Percent"
        Me.numApp1Percent.Readonly = False
        Me.numApp1Percent.Size = New System.Drawing.Size(40, 20)
        Me.numApp1Percent.TabIndex = 8
        Me.numApp1Percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numApp1Percent.Value = Nothing
        Me.numApp1Percent.Visible = False
        '
        'optASUrecIncome
        '
        Me.optASUrecIncome.BackColor = System.Drawing.Color.Transparent
        Me.optASUrecIncome.Location = New System.Drawing.Point(6, 54)
        Me.optASUrecIncome.Name = "optASUrecIncome"
        Me.optASUrecIncome.Size = New System.Drawing.Size(120, 16)
        Me.optASUrecIncome.TabIndex = 2
        '
        'numASUterm
        '
        Me.numASUterm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numASUterm.Location = New System.Drawing.Point(7, 250)
        Me.numASUterm.MaxLength = 2
        Me.numASUterm.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numASUterm.Name = "numASUterm"
        Me.numASUterm.Readonly = False
        Me.numASUterm.Size = New System.Drawing.Size(34, 20)
        Me.numASUterm.TabIndex = 10
        Me.numASUterm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numASUterm.Value = Nothing
        '
        'App1AsuQuoteButton
        '
        Me.App1AsuQuoteButton.AutoSize = True
        Me.App1AsuQuoteButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.App1AsuQuoteButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App1AsuQuoteButton.Location = New System.Drawing.Point(6, 294)
        Me.App1AsuQuoteButton.Name = "App1AsuQuoteButton"
        Me.App1AsuQuoteButton.Size = New System.Drawing.Size(46, 23)
        Me.App1AsuQuoteButton.TabIndex = 12
        Me.App1AsuQuoteButton.Text = "Quote"
        Me.App1AsuQuoteButton.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(15, 19)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(146, 16)
        Me.Label27.TabIndex = 73
        Me.Label27.Text = "Who is the protection for?"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboASUFor
        '
        Me.cboASUFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboASUFor.Items.AddRange(New Object() {"1st App", "2nd App", "Joint", "Both"})
        Me.cboASUFor.Location = New System.Drawing.Point(165, 16)
        Me.cboASUFor.Name = "cboASUFor"
        Me.cboASUFor.Size = New System.Drawing.Size(112, 21)
        Me.cboASUFor.TabIndex = 0
        '
        'ASUControl
        '
        Me.Controls.Add(Me.chkASUreq)
        Me.Controls.Add(Me.grpASU)
        Me.Name = "ASUControl"
        Me.Size = New System.Drawing.Size(723, 386)
        Me.grpASU.ResumeLayout(False)
        Me.App2AsuGroupBox.ResumeLayout(False)
        Me.App2AsuGroupBox.PerformLayout()
        Me.App1AsuGroupBox.ResumeLayout(False)
        Me.App1AsuGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkASUreq As System.Windows.Forms.CheckBox
    Private WithEvents lblSplit As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboASUtype As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents numASUbenefit As crm.NumberBox
    Friend WithEvents numApp1Percent As crm.NumberBox
    Friend WithEvents cboASUfeq As System.Windows.Forms.ComboBox
    Friend WithEvents numASUterm As crm.NumberBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents grpASU As System.Windows.Forms.GroupBox
    Private WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cboASUFor As System.Windows.Forms.ComboBox
    Friend WithEvents App2AsuGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents App1AsuGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents cboASUType2 As System.Windows.Forms.ComboBox
    Friend WithEvents numASUBenefit2 As crm.NumberBox
    Friend WithEvents cboDeferred2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cboDeferred As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cboASUfeq2 As System.Windows.Forms.ComboBox
    Friend WithEvents numASUterm2 As crm.NumberBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents optMatFacts2 As crm.OptMore
    Friend WithEvents App2AsuQuoteButton As System.Windows.Forms.Button
    Friend WithEvents optMatFacts As crm.OptMore
    Friend WithEvents App1AsuQuoteButton As System.Windows.Forms.Button
    Friend WithEvents LabelExistProt As System.Windows.Forms.Label
    Friend WithEvents optASUExistProt As crm.OptionYesNoDontKnow
    Private WithEvents lblUnableToWork As System.Windows.Forms.Label
    Private WithEvents lblHowMuch As System.Windows.Forms.Label
    Friend WithEvents numASUHowMuch2 As crm.NumberBox
    Friend WithEvents optASUrecIncome2 As crm.OptionYesNo
    Friend WithEvents numASUHowMuch As crm.NumberBox
    Friend WithEvents optASUrecIncome As crm.OptionYesNo
    Private WithEvents lblWhereFrom As System.Windows.Forms.Label
    Friend WithEvents txtASUSource2 As System.Windows.Forms.TextBox
    Friend WithEvents txtASUSource As System.Windows.Forms.TextBox
    Private WithEvents lblHowLong As System.Windows.Forms.Label
    Friend WithEvents numASUHowLong2 As crm.NumberBox
    Friend WithEvents numASUHowLong As crm.NumberBox
    Friend WithEvents lblMonths2 As System.Windows.Forms.Label
    Friend WithEvents lblMonths As System.Windows.Forms.Label

End Class
End Namespace
