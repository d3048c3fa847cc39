<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddType
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAddType))
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.chkWhole = New System.Windows.Forms.CheckBox()
        Me.chkLimited = New System.Windows.Forms.CheckBox()
        Me.chkSingle = New System.Windows.Forms.CheckBox()
        Me.chkAdvice = New System.Windows.Forms.CheckBox()
        Me.txtFee = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRefund = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtComp = New System.Windows.Forms.TextBox()
        Me.txtWTypes = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtLTypes = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSTypes = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSName = New System.Windows.Forms.TextBox()
        Me.butOK = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.cboFeeType = New System.Windows.Forms.ComboBox()
        Me.lblFee = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.pnlFixed = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtLapp = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtLoutset = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlPct = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtLpct = New System.Windows.Forms.TextBox()
        Me.pnlHourly = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtLhour = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tabAdd = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtRamt = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.optFfixed = New System.Windows.Forms.RadioButton()
        Me.optFfull = New System.Windows.Forms.RadioButton()
        Me.optFnone = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.pnlFixed.SuspendLayout()
        Me.pnlPct.SuspendLayout()
        Me.pnlHourly.SuspendLayout()
        Me.tabAdd.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Items.AddRange(New Object() {"Mortgage", "Insurance", "Investment", "Lifetime"})
        Me.cboType.Location = New System.Drawing.Point(8, 32)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(240, 22)
        Me.cboType.TabIndex = 0
        '
        'chkWhole
        '
        Me.chkWhole.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkWhole.Location = New System.Drawing.Point(16, 104)
        Me.chkWhole.Name = "chkWhole"
        Me.chkWhole.Size = New System.Drawing.Size(128, 24)
        Me.chkWhole.TabIndex = 1
        Me.chkWhole.Text = "Whole Market"
        '
        'chkLimited
        '
        Me.chkLimited.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkLimited.Location = New System.Drawing.Point(16, 184)
        Me.chkLimited.Name = "chkLimited"
        Me.chkLimited.Size = New System.Drawing.Size(128, 24)
        Me.chkLimited.TabIndex = 3
        Me.chkLimited.Text = "Limited Number"
        '
        'chkSingle
        '
        Me.chkSingle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkSingle.Location = New System.Drawing.Point(16, 264)
        Me.chkSingle.Name = "chkSingle"
        Me.chkSingle.Size = New System.Drawing.Size(128, 24)
        Me.chkSingle.TabIndex = 5
        Me.chkSingle.Text = "Single Provider"
        '
        'chkAdvice
        '
        Me.chkAdvice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAdvice.Location = New System.Drawing.Point(16, 64)
        Me.chkAdvice.Name = "chkAdvice"
        Me.chkAdvice.Size = New System.Drawing.Size(152, 24)
        Me.chkAdvice.TabIndex = 8
        Me.chkAdvice.Text = "Advice Given"
        '
        'txtFee
        '
        Me.txtFee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFee.Location = New System.Drawing.Point(8, 160)
        Me.txtFee.Multiline = True
        Me.txtFee.Name = "txtFee"
        Me.txtFee.Size = New System.Drawing.Size(224, 80)
        Me.txtFee.TabIndex = 9
        Me.txtFee.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 18)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Business Type"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 18)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Refund Explanation"
        '
        'txtRefund
        '
        Me.txtRefund.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRefund.Location = New System.Drawing.Point(16, 176)
        Me.txtRefund.Multiline = True
        Me.txtRefund.Name = "txtRefund"
        Me.txtRefund.Size = New System.Drawing.Size(224, 72)
        Me.txtRefund.TabIndex = 10
        Me.txtRefund.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 280)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(129, 18)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Compensation Scheme"
        '
        'txtComp
        '
        Me.txtComp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComp.Location = New System.Drawing.Point(16, 304)
        Me.txtComp.Multiline = True
        Me.txtComp.Name = "txtComp"
        Me.txtComp.Size = New System.Drawing.Size(224, 80)
        Me.txtComp.TabIndex = 11
        Me.txtComp.Text = ""
        '
        'txtWTypes
        '
        Me.txtWTypes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWTypes.Enabled = False
        Me.txtWTypes.Location = New System.Drawing.Point(32, 152)
        Me.txtWTypes.Name = "txtWTypes"
        Me.txtWTypes.Size = New System.Drawing.Size(184, 22)
        Me.txtWTypes.TabIndex = 2
        Me.txtWTypes.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(32, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 18)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Contract Types"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(32, 208)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 18)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Contract Types"
        '
        'txtLTypes
        '
        Me.txtLTypes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLTypes.Enabled = False
        Me.txtLTypes.Location = New System.Drawing.Point(32, 232)
        Me.txtLTypes.Name = "txtLTypes"
        Me.txtLTypes.Size = New System.Drawing.Size(184, 22)
        Me.txtLTypes.TabIndex = 4
        Me.txtLTypes.Text = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(32, 288)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 18)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Contract Types"
        '
        'txtSTypes
        '
        Me.txtSTypes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSTypes.Enabled = False
        Me.txtSTypes.Location = New System.Drawing.Point(32, 312)
        Me.txtSTypes.Name = "txtSTypes"
        Me.txtSTypes.Size = New System.Drawing.Size(184, 22)
        Me.txtSTypes.TabIndex = 6
        Me.txtSTypes.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(32, 336)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 18)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Provider Name"
        '
        'txtSName
        '
        Me.txtSName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSName.Location = New System.Drawing.Point(32, 360)
        Me.txtSName.Name = "txtSName"
        Me.txtSName.Size = New System.Drawing.Size(184, 22)
        Me.txtSName.TabIndex = 7
        Me.txtSName.Text = ""
        '
        'butOK
        '
        Me.butOK.BackColor = System.Drawing.Color.White
        Me.butOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butOK.Location = New System.Drawing.Point(200, 440)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(72, 23)
        Me.butOK.TabIndex = 20
        Me.butOK.Text = "OK"
        '
        'butCancel
        '
        Me.butCancel.BackColor = System.Drawing.Color.White
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butCancel.Location = New System.Drawing.Point(112, 440)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(72, 23)
        Me.butCancel.TabIndex = 21
        Me.butCancel.Text = "Cancel"
        '
        'cboFeeType
        '
        Me.cboFeeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFeeType.Items.AddRange(New Object() {"None", "Fixed", "Percentage", "Hourly", "Fee & Commission", "Other"})
        Me.cboFeeType.Location = New System.Drawing.Point(8, 24)
        Me.cboFeeType.Name = "cboFeeType"
        Me.cboFeeType.Size = New System.Drawing.Size(224, 22)
        Me.cboFeeType.TabIndex = 22
        '
        'lblFee
        '
        Me.lblFee.AutoSize = True
        Me.lblFee.Location = New System.Drawing.Point(8, 136)
        Me.lblFee.Name = "lblFee"
        Me.lblFee.Size = New System.Drawing.Size(91, 18)
        Me.lblFee.TabIndex = 23
        Me.lblFee.Text = "Fee Explanation"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pnlFixed)
        Me.GroupBox1.Controls.Add(Me.cboFeeType)
        Me.GroupBox1.Controls.Add(Me.lblFee)
        Me.GroupBox1.Controls.Add(Me.txtFee)
        Me.GroupBox1.Controls.Add(Me.pnlPct)
        Me.GroupBox1.Controls.Add(Me.pnlHourly)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 256)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Fee"
        '
        'pnlFixed
        '
        Me.pnlFixed.Controls.Add(Me.Label11)
        Me.pnlFixed.Controls.Add(Me.txtLapp)
        Me.pnlFixed.Controls.Add(Me.Label12)
        Me.pnlFixed.Controls.Add(Me.Label10)
        Me.pnlFixed.Controls.Add(Me.txtLoutset)
        Me.pnlFixed.Controls.Add(Me.Label2)
        Me.pnlFixed.Location = New System.Drawing.Point(8, 56)
        Me.pnlFixed.Name = "pnlFixed"
        Me.pnlFixed.Size = New System.Drawing.Size(224, 72)
        Me.pnlFixed.TabIndex = 24
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(96, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 23)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Application"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLapp
        '
        Me.txtLapp.Location = New System.Drawing.Point(32, 40)
        Me.txtLapp.Name = "txtLapp"
        Me.txtLapp.Size = New System.Drawing.Size(56, 22)
        Me.txtLapp.TabIndex = 4
        Me.txtLapp.Text = ""
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(16, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(16, 23)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "£"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(96, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 23)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Outset"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLoutset
        '
        Me.txtLoutset.Location = New System.Drawing.Point(32, 8)
        Me.txtLoutset.Name = "txtLoutset"
        Me.txtLoutset.Size = New System.Drawing.Size(56, 22)
        Me.txtLoutset.TabIndex = 1
        Me.txtLoutset.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "£"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlPct
        '
        Me.pnlPct.Controls.Add(Me.Label17)
        Me.pnlPct.Controls.Add(Me.txtLpct)
        Me.pnlPct.Location = New System.Drawing.Point(8, 56)
        Me.pnlPct.Name = "pnlPct"
        Me.pnlPct.Size = New System.Drawing.Size(224, 72)
        Me.pnlPct.TabIndex = 26
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(80, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 23)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "% of the loan"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLpct
        '
        Me.txtLpct.Location = New System.Drawing.Point(16, 8)
        Me.txtLpct.Name = "txtLpct"
        Me.txtLpct.Size = New System.Drawing.Size(56, 22)
        Me.txtLpct.TabIndex = 1
        Me.txtLpct.Text = ""
        '
        'pnlHourly
        '
        Me.pnlHourly.Controls.Add(Me.Label15)
        Me.pnlHourly.Controls.Add(Me.txtLhour)
        Me.pnlHourly.Controls.Add(Me.Label16)
        Me.pnlHourly.Location = New System.Drawing.Point(8, 56)
        Me.pnlHourly.Name = "pnlHourly"
        Me.pnlHourly.Size = New System.Drawing.Size(224, 72)
        Me.pnlHourly.TabIndex = 25
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(96, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 23)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "per hour"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLhour
        '
        Me.txtLhour.Location = New System.Drawing.Point(32, 8)
        Me.txtLhour.Name = "txtLhour"
        Me.txtLhour.Size = New System.Drawing.Size(56, 22)
        Me.txtLhour.TabIndex = 1
        Me.txtLhour.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(16, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 23)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "£"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabAdd
        '
        Me.tabAdd.Controls.Add(Me.TabPage1)
        Me.tabAdd.Controls.Add(Me.TabPage2)
        Me.tabAdd.Controls.Add(Me.TabPage3)
        Me.tabAdd.Location = New System.Drawing.Point(8, 8)
        Me.tabAdd.Name = "tabAdd"
        Me.tabAdd.SelectedIndex = 0
        Me.tabAdd.Size = New System.Drawing.Size(264, 424)
        Me.tabAdd.TabIndex = 25
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.cboType)
        Me.TabPage1.Controls.Add(Me.chkAdvice)
        Me.TabPage1.Controls.Add(Me.chkLimited)
        Me.TabPage1.Controls.Add(Me.txtSName)
        Me.TabPage1.Controls.Add(Me.chkSingle)
        Me.TabPage1.Controls.Add(Me.txtSTypes)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtLTypes)
        Me.TabPage1.Controls.Add(Me.chkWhole)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.txtWTypes)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(256, 397)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(256, 398)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Fee"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txtRamt)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.optFfixed)
        Me.TabPage3.Controls.Add(Me.optFfull)
        Me.TabPage3.Controls.Add(Me.optFnone)
        Me.TabPage3.Controls.Add(Me.txtRefund)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.txtComp)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(256, 397)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Refund"
        '
        'txtRamt
        '
        Me.txtRamt.Enabled = False
        Me.txtRamt.Location = New System.Drawing.Point(48, 104)
        Me.txtRamt.Name = "txtRamt"
        Me.txtRamt.Size = New System.Drawing.Size(56, 22)
        Me.txtRamt.TabIndex = 16
        Me.txtRamt.Text = ""
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(32, 104)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 23)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "£"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'optFfixed
        '
        Me.optFfixed.Location = New System.Drawing.Point(16, 80)
        Me.optFfixed.Name = "optFfixed"
        Me.optFfixed.Size = New System.Drawing.Size(176, 24)
        Me.optFfixed.TabIndex = 14
        Me.optFfixed.Text = "Fixed Refund"
        '
        'optFfull
        '
        Me.optFfull.Location = New System.Drawing.Point(16, 48)
        Me.optFfull.Name = "optFfull"
        Me.optFfull.Size = New System.Drawing.Size(176, 24)
        Me.optFfull.TabIndex = 13
        Me.optFfull.Text = "Full Refund"
        '
        'optFnone
        '
        Me.optFnone.Checked = True
        Me.optFnone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optFnone.Location = New System.Drawing.Point(16, 16)
        Me.optFnone.Name = "optFnone"
        Me.optFnone.Size = New System.Drawing.Size(176, 24)
        Me.optFnone.TabIndex = 12
        Me.optFnone.TabStop = True
        Me.optFnone.Text = "No Refund"
        '
        'frmAddType
        '
        Me.AcceptButton = Me.butOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(282, 472)
        Me.Controls.Add(Me.tabAdd)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOK)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAddType"
        Me.Text = "Add Business Type"
        Me.GroupBox1.ResumeLayout(False)
        Me.pnlFixed.ResumeLayout(False)
        Me.pnlPct.ResumeLayout(False)
        Me.pnlHourly.ResumeLayout(False)
        Me.tabAdd.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents chkWhole As System.Windows.Forms.CheckBox
    Friend WithEvents chkLimited As System.Windows.Forms.CheckBox
    Friend WithEvents chkSingle As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdvice As System.Windows.Forms.CheckBox
    Friend WithEvents txtFee As System.Windows.Forms.TextBox
    Friend WithEvents txtRefund As System.Windows.Forms.TextBox
    Friend WithEvents txtComp As System.Windows.Forms.TextBox
    Friend WithEvents txtWTypes As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLTypes As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSTypes As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSName As System.Windows.Forms.TextBox
    Friend WithEvents butOK As System.Windows.Forms.Button
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents cboFeeType As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlFixed As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtLapp As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents pnlHourly As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtLhour As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents pnlPct As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtLpct As System.Windows.Forms.TextBox
    Friend WithEvents tabAdd As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents lblFee As System.Windows.Forms.Label
    Friend WithEvents txtLoutset As System.Windows.Forms.TextBox
    Friend WithEvents optFnone As System.Windows.Forms.RadioButton
    Friend WithEvents optFfull As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents optFfixed As System.Windows.Forms.RadioButton
    Friend WithEvents txtRamt As System.Windows.Forms.TextBox
End Class
