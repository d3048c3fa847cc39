Partial Class SetupIntegrations
    Inherits BaseScreen

    Friend WithEvents TabConveyancing As System.Windows.Forms.TabPage
    Friend WithEvents TabExchangeServer As System.Windows.Forms.TabPage
    Friend WithEvents NetworkCredentialUsername As System.Windows.Forms.TextBox
    Friend WithEvents UseExchangeServer As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents NetworkCredentialPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents NetworkCredentialDomain As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ExchangeServerAddress As System.Windows.Forms.TextBox
    Friend WithEvents TabCardPayment As System.Windows.Forms.TabPage
    Friend WithEvents Igcard As Integrators
    Friend WithEvents LbMerchantNumber As System.Windows.Forms.Label
    Friend WithEvents TextBoxMerchantNumber As System.Windows.Forms.TextBox
    Friend WithEvents TestExchange As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ExchangeMailBox As System.Windows.Forms.TextBox
    Friend WithEvents ExchangeMailboxFormat As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents IntegratorsSecuredLoans As Integrators
    Friend WithEvents CheckBoxDebug As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEnableReminders As System.Windows.Forms.CheckBox
    Friend WithEvents IgConveyancer As Integrators
    Friend WithEvents TabApplications As System.Windows.Forms.TabPage
    Friend WithEvents IgApplication As Integrators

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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents QASon As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents OutlookTrack As System.Windows.Forms.CheckBox
    Friend WithEvents AutoConfig As System.Windows.Forms.Button
    Friend WithEvents OutlookMonitor As System.Windows.Forms.CheckBox
    Friend WithEvents MBL As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents MBLpath As System.Windows.Forms.TextBox
    Friend WithEvents TrigoldPath As System.Windows.Forms.TextBox
    Friend WithEvents TriImport As System.Windows.Forms.Button
    Friend WithEvents btnMBLimport As System.Windows.Forms.Button
    Friend WithEvents LinkLicense As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtInertia As System.Windows.Forms.TextBox
    Friend WithEvents chkEnforms As System.Windows.Forms.CheckBox
    Friend WithEvents TabLocal As System.Windows.Forms.TabPage
    Friend WithEvents TabPostCode As System.Windows.Forms.TabPage
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtServerURL As System.Windows.Forms.TextBox
    Friend WithEvents optPAFnone As System.Windows.Forms.RadioButton
    Friend WithEvents optPAFAFD As System.Windows.Forms.RadioButton
    Friend WithEvents TabSMS As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSMSOriginator As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents optSMStextanywhere As System.Windows.Forms.RadioButton
    Friend WithEvents optSMSnone As System.Windows.Forms.RadioButton
    Friend WithEvents lblSMSpassword As System.Windows.Forms.Label
    Friend WithEvents lblSMSUsername As System.Windows.Forms.Label
    Friend WithEvents txtSMSpassword As System.Windows.Forms.TextBox
    Friend WithEvents txtSMSusername As System.Windows.Forms.TextBox
    Friend WithEvents btnSMStest As System.Windows.Forms.Button
    Friend WithEvents lnkTextAnyOpenAccount As System.Windows.Forms.LinkLabel
    Friend WithEvents chkScanShowUI As System.Windows.Forms.CheckBox
    Friend WithEvents Header1 As crm.Header
    Friend WithEvents Tab1 As System.Windows.Forms.TabControl
    Friend WithEvents TabIns As System.Windows.Forms.TabPage
    Friend WithEvents Insurance1 As crm.Insurance
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents chkEnableScan As System.Windows.Forms.CheckBox
    Friend WithEvents lnkAfClub As System.Windows.Forms.LinkLabel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.QASon = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.OutlookTrack = New System.Windows.Forms.CheckBox()
        Me.AutoConfig = New System.Windows.Forms.Button()
        Me.OutlookMonitor = New System.Windows.Forms.CheckBox()
        Me.MBL = New System.Windows.Forms.Label()
        Me.MBLpath = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TrigoldPath = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TriImport = New System.Windows.Forms.Button()
        Me.btnMBLimport = New System.Windows.Forms.Button()
        Me.LinkLicense = New System.Windows.Forms.LinkLabel()
        Me.txtInertia = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkEnforms = New System.Windows.Forms.CheckBox()
        Me.Tab1 = New System.Windows.Forms.TabControl()
        Me.TabLocal = New System.Windows.Forms.TabPage()
        Me.chkEnableScan = New System.Windows.Forms.CheckBox()
        Me.chkScanShowUI = New System.Windows.Forms.CheckBox()
        Me.TabSMS = New System.Windows.Forms.TabPage()
        Me.lnkTextAnyOpenAccount = New System.Windows.Forms.LinkLabel()
        Me.btnSMStest = New System.Windows.Forms.Button()
        Me.txtSMSpassword = New System.Windows.Forms.TextBox()
        Me.lblSMSpassword = New System.Windows.Forms.Label()
        Me.txtSMSusername = New System.Windows.Forms.TextBox()
        Me.lblSMSUsername = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.txtSMSOriginator = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.optSMStextanywhere = New System.Windows.Forms.RadioButton()
        Me.optSMSnone = New System.Windows.Forms.RadioButton()
        Me.TabIns = New System.Windows.Forms.TabPage()
        Me.lnkAfClub = New System.Windows.Forms.LinkLabel()
        Me.Insurance1 = New crm.Insurance()
        Me.TabPostCode = New System.Windows.Forms.TabPage()
        Me.txtServerURL = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.optPAFAFD = New System.Windows.Forms.RadioButton()
        Me.optPAFnone = New System.Windows.Forms.RadioButton()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.IntegratorsSecuredLoans = New crm.Integrators()
        Me.TabConveyancing = New System.Windows.Forms.TabPage()
        Me.IgConveyancer = New crm.Integrators()
        Me.TabExchangeServer = New System.Windows.Forms.TabPage()
        Me.ChkEnableReminders = New System.Windows.Forms.CheckBox()
        Me.CheckBoxDebug = New System.Windows.Forms.CheckBox()
        Me.ExchangeMailboxFormat = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ExchangeMailBox = New System.Windows.Forms.TextBox()
        Me.TestExchange = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ExchangeServerAddress = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.NetworkCredentialDomain = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NetworkCredentialPassword = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.NetworkCredentialUsername = New System.Windows.Forms.TextBox()
        Me.UseExchangeServer = New System.Windows.Forms.CheckBox()
        Me.TabCardPayment = New System.Windows.Forms.TabPage()
        Me.LbMerchantNumber = New System.Windows.Forms.Label()
        Me.TextBoxMerchantNumber = New System.Windows.Forms.TextBox()
        Me.Igcard = New crm.Integrators()
        Me.TabApplications = New System.Windows.Forms.TabPage()
        Me.IgApplication = New crm.Integrators()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Header1 = New crm.Header()
        Me.Tab1.SuspendLayout()
        Me.TabLocal.SuspendLayout()
        Me.TabSMS.SuspendLayout()
        Me.TabIns.SuspendLayout()
        Me.TabPostCode.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabConveyancing.SuspendLayout()
        Me.TabExchangeServer.SuspendLayout()
        Me.TabCardPayment.SuspendLayout()
        Me.TabApplications.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Quick Address (rapid)"
        Me.Label2.Visible = False
        '
        'QASon
        '
        Me.QASon.Location = New System.Drawing.Point(32, 88)
        Me.QASon.Name = "QASon"
        Me.QASon.Size = New System.Drawing.Size(80, 16)
        Me.QASon.TabIndex = 5
        Me.QASon.Text = "Enabled"
        Me.QASon.Visible = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 24)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Outlook"
        '
        'OutlookTrack
        '
        Me.OutlookTrack.Location = New System.Drawing.Point(32, 40)
        Me.OutlookTrack.Name = "OutlookTrack"
        Me.OutlookTrack.Size = New System.Drawing.Size(136, 16)
        Me.OutlookTrack.TabIndex = 2
        Me.OutlookTrack.Text = "Enable Outlook Links"
        '
        'AutoConfig
        '
        Me.AutoConfig.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.AutoConfig.Location = New System.Drawing.Point(448, 24)
        Me.AutoConfig.Name = "AutoConfig"
        Me.AutoConfig.Size = New System.Drawing.Size(152, 24)
        Me.AutoConfig.TabIndex = 1
        Me.AutoConfig.Text = "Auto Configure"
        '
        'OutlookMonitor
        '
        Me.OutlookMonitor.Location = New System.Drawing.Point(192, 40)
        Me.OutlookMonitor.Name = "OutlookMonitor"
        Me.OutlookMonitor.Size = New System.Drawing.Size(152, 16)
        Me.OutlookMonitor.TabIndex = 3
        Me.OutlookMonitor.Text = "Enable email recording"
        '
        'MBL
        '
        Me.MBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MBL.Location = New System.Drawing.Point(16, 120)
        Me.MBL.Name = "MBL"
        Me.MBL.Size = New System.Drawing.Size(56, 16)
        Me.MBL.TabIndex = 6
        Me.MBL.Text = "MBL"
        '
        'MBLpath
        '
        Me.MBLpath.Location = New System.Drawing.Point(112, 144)
        Me.MBLpath.Name = "MBLpath"
        Me.MBLpath.Size = New System.Drawing.Size(256, 20)
        Me.MBLpath.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(32, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Install Path"
        '
        'TrigoldPath
        '
        Me.TrigoldPath.Location = New System.Drawing.Point(112, 200)
        Me.TrigoldPath.Name = "TrigoldPath"
        Me.TrigoldPath.Size = New System.Drawing.Size(256, 20)
        Me.TrigoldPath.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(32, 200)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 16)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Install Path"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 176)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 16)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Trigold"
        '
        'TriImport
        '
        Me.TriImport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.TriImport.Location = New System.Drawing.Point(384, 200)
        Me.TriImport.Name = "TriImport"
        Me.TriImport.Size = New System.Drawing.Size(96, 24)
        Me.TriImport.TabIndex = 13
        Me.TriImport.Text = "Import Clients"
        '
        'btnMBLimport
        '
        Me.btnMBLimport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnMBLimport.Location = New System.Drawing.Point(384, 144)
        Me.btnMBLimport.Name = "btnMBLimport"
        Me.btnMBLimport.Size = New System.Drawing.Size(96, 24)
        Me.btnMBLimport.TabIndex = 9
        Me.btnMBLimport.Text = "Import Clients"
        '
        'LinkLicense
        '
        Me.LinkLicense.Location = New System.Drawing.Point(16, 343)
        Me.LinkLicense.Name = "LinkLicense"
        Me.LinkLicense.Size = New System.Drawing.Size(128, 16)
        Me.LinkLicense.TabIndex = 17
        Me.LinkLicense.TabStop = True
        Me.LinkLicense.Text = "Add/Modify Licence key"
        '
        'txtInertia
        '
        Me.txtInertia.Location = New System.Drawing.Point(128, 264)
        Me.txtInertia.Name = "txtInertia"
        Me.txtInertia.Size = New System.Drawing.Size(112, 20)
        Me.txtInertia.TabIndex = 16
        Me.txtInertia.Visible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 264)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 16)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "INERTIA Agency No."
        Me.Label3.Visible = False
        '
        'chkEnforms
        '
        Me.chkEnforms.Location = New System.Drawing.Point(16, 240)
        Me.chkEnforms.Name = "chkEnforms"
        Me.chkEnforms.Size = New System.Drawing.Size(136, 16)
        Me.chkEnforms.TabIndex = 14
        Me.chkEnforms.Text = "Enable Enforms Link"
        Me.chkEnforms.Visible = False
        '
        'Tab1
        '
        Me.Tab1.Controls.Add(Me.TabLocal)
        Me.Tab1.Controls.Add(Me.TabSMS)
        Me.Tab1.Controls.Add(Me.TabIns)
        Me.Tab1.Controls.Add(Me.TabPostCode)
        Me.Tab1.Controls.Add(Me.TabPage1)
        Me.Tab1.Controls.Add(Me.TabConveyancing)
        Me.Tab1.Controls.Add(Me.TabExchangeServer)
        Me.Tab1.Controls.Add(Me.TabCardPayment)
        Me.Tab1.Controls.Add(Me.TabApplications)
        Me.Tab1.Location = New System.Drawing.Point(8, 64)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.SelectedIndex = 0
        Me.Tab1.Size = New System.Drawing.Size(947, 478)
        Me.Tab1.TabIndex = 1
        '
        'TabLocal
        '
        Me.TabLocal.Controls.Add(Me.chkEnableScan)
        Me.TabLocal.Controls.Add(Me.chkScanShowUI)
        Me.TabLocal.Controls.Add(Me.OutlookMonitor)
        Me.TabLocal.Controls.Add(Me.Label4)
        Me.TabLocal.Controls.Add(Me.OutlookTrack)
        Me.TabLocal.Controls.Add(Me.AutoConfig)
        Me.TabLocal.Controls.Add(Me.Label5)
        Me.TabLocal.Controls.Add(Me.QASon)
        Me.TabLocal.Controls.Add(Me.btnMBLimport)
        Me.TabLocal.Controls.Add(Me.Label2)
        Me.TabLocal.Controls.Add(Me.MBL)
        Me.TabLocal.Controls.Add(Me.MBLpath)
        Me.TabLocal.Controls.Add(Me.Label7)
        Me.TabLocal.Controls.Add(Me.TriImport)
        Me.TabLocal.Controls.Add(Me.TrigoldPath)
        Me.TabLocal.Controls.Add(Me.Label6)
        Me.TabLocal.Controls.Add(Me.LinkLicense)
        Me.TabLocal.Controls.Add(Me.txtInertia)
        Me.TabLocal.Controls.Add(Me.Label3)
        Me.TabLocal.Controls.Add(Me.chkEnforms)
        Me.TabLocal.Location = New System.Drawing.Point(4, 22)
        Me.TabLocal.Name = "TabLocal"
        Me.TabLocal.Size = New System.Drawing.Size(939, 452)
        Me.TabLocal.TabIndex = 0
        Me.TabLocal.Text = "Local PC Settings"
        Me.TabLocal.UseVisualStyleBackColor = True
        '
        'chkEnableScan
        '
        Me.chkEnableScan.AutoSize = True
        Me.chkEnableScan.Location = New System.Drawing.Point(16, 283)
        Me.chkEnableScan.Name = "chkEnableScan"
        Me.chkEnableScan.Size = New System.Drawing.Size(107, 17)
        Me.chkEnableScan.TabIndex = 19
        Me.chkEnableScan.Text = "Enable Scanning"
        Me.chkEnableScan.UseVisualStyleBackColor = True
        '
        'chkScanShowUI
        '
        Me.chkScanShowUI.AutoSize = True
        Me.chkScanShowUI.Location = New System.Drawing.Point(16, 311)
        Me.chkScanShowUI.Name = "chkScanShowUI"
        Me.chkScanShowUI.Size = New System.Drawing.Size(203, 17)
        Me.chkScanShowUI.TabIndex = 18
        Me.chkScanShowUI.Text = "When Scanning show options screen"
        '
        'TabSMS
        '
        Me.TabSMS.Controls.Add(Me.lnkTextAnyOpenAccount)
        Me.TabSMS.Controls.Add(Me.btnSMStest)
        Me.TabSMS.Controls.Add(Me.txtSMSpassword)
        Me.TabSMS.Controls.Add(Me.lblSMSpassword)
        Me.TabSMS.Controls.Add(Me.txtSMSusername)
        Me.TabSMS.Controls.Add(Me.lblSMSUsername)
        Me.TabSMS.Controls.Add(Me.LinkLabel1)
        Me.TabSMS.Controls.Add(Me.txtSMSOriginator)
        Me.TabSMS.Controls.Add(Me.Label9)
        Me.TabSMS.Controls.Add(Me.optSMStextanywhere)
        Me.TabSMS.Controls.Add(Me.optSMSnone)
        Me.TabSMS.Location = New System.Drawing.Point(4, 22)
        Me.TabSMS.Name = "TabSMS"
        Me.TabSMS.Size = New System.Drawing.Size(939, 452)
        Me.TabSMS.TabIndex = 2
        Me.TabSMS.Text = "Text Messaging"
        Me.TabSMS.UseVisualStyleBackColor = True
        '
        'lnkTextAnyOpenAccount
        '
        Me.lnkTextAnyOpenAccount.Location = New System.Drawing.Point(264, 40)
        Me.lnkTextAnyOpenAccount.Name = "lnkTextAnyOpenAccount"
        Me.lnkTextAnyOpenAccount.Size = New System.Drawing.Size(120, 16)
        Me.lnkTextAnyOpenAccount.TabIndex = 10
        Me.lnkTextAnyOpenAccount.TabStop = True
        Me.lnkTextAnyOpenAccount.Text = "Open Account"
        '
        'btnSMStest
        '
        Me.btnSMStest.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSMStest.Location = New System.Drawing.Point(272, 248)
        Me.btnSMStest.Name = "btnSMStest"
        Me.btnSMStest.Size = New System.Drawing.Size(96, 24)
        Me.btnSMStest.TabIndex = 9
        Me.btnSMStest.Text = "Test"
        '
        'txtSMSpassword
        '
        Me.txtSMSpassword.Location = New System.Drawing.Point(112, 216)
        Me.txtSMSpassword.MaxLength = 11
        Me.txtSMSpassword.Name = "txtSMSpassword"
        Me.txtSMSpassword.Size = New System.Drawing.Size(152, 20)
        Me.txtSMSpassword.TabIndex = 6
        '
        'lblSMSpassword
        '
        Me.lblSMSpassword.Location = New System.Drawing.Point(16, 216)
        Me.lblSMSpassword.Name = "lblSMSpassword"
        Me.lblSMSpassword.Size = New System.Drawing.Size(88, 16)
        Me.lblSMSpassword.TabIndex = 5
        '
        'txtSMSusername
        '
        Me.txtSMSusername.Location = New System.Drawing.Point(112, 184)
        Me.txtSMSusername.MaxLength = 11
        Me.txtSMSusername.Name = "txtSMSusername"
        Me.txtSMSusername.Size = New System.Drawing.Size(152, 20)
        Me.txtSMSusername.TabIndex = 4
        '
        'lblSMSUsername
        '
        Me.lblSMSUsername.Location = New System.Drawing.Point(16, 184)
        Me.lblSMSUsername.Name = "lblSMSUsername"
        Me.lblSMSUsername.Size = New System.Drawing.Size(88, 16)
        Me.lblSMSUsername.TabIndex = 3
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(176, 40)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(152, 16)
        Me.LinkLabel1.TabIndex = 2
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "textanywhere.net"
        '
        'txtSMSOriginator
        '
        Me.txtSMSOriginator.Location = New System.Drawing.Point(112, 248)
        Me.txtSMSOriginator.MaxLength = 11
        Me.txtSMSOriginator.Name = "txtSMSOriginator"
        Me.txtSMSOriginator.Size = New System.Drawing.Size(152, 20)
        Me.txtSMSOriginator.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 248)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 16)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Originator"
        '
        'optSMStextanywhere
        '
        Me.optSMStextanywhere.Location = New System.Drawing.Point(16, 40)
        Me.optSMStextanywhere.Name = "optSMStextanywhere"
        Me.optSMStextanywhere.Size = New System.Drawing.Size(160, 16)
        Me.optSMStextanywhere.TabIndex = 1
        Me.optSMStextanywhere.Text = "TextAnywhere"
        '
        'optSMSnone
        '
        Me.optSMSnone.Checked = True
        Me.optSMSnone.Location = New System.Drawing.Point(16, 16)
        Me.optSMSnone.Name = "optSMSnone"
        Me.optSMSnone.Size = New System.Drawing.Size(320, 16)
        Me.optSMSnone.TabIndex = 0
        Me.optSMSnone.TabStop = True
        Me.optSMSnone.Text = "Not Available"
        '
        'TabIns
        '
        Me.TabIns.Controls.Add(Me.lnkAfClub)
        Me.TabIns.Controls.Add(Me.Insurance1)
        Me.TabIns.Location = New System.Drawing.Point(4, 22)
        Me.TabIns.Name = "TabIns"
        Me.TabIns.Size = New System.Drawing.Size(939, 452)
        Me.TabIns.TabIndex = 3
        Me.TabIns.Text = "Insurance"
        Me.TabIns.UseVisualStyleBackColor = True
        '
        'lnkAfClub
        '
        Me.lnkAfClub.Location = New System.Drawing.Point(3, 422)
        Me.lnkAfClub.Name = "lnkAfClub"
        Me.lnkAfClub.Size = New System.Drawing.Size(152, 23)
        Me.lnkAfClub.TabIndex = 1
        Me.lnkAfClub.TabStop = True
        Me.lnkAfClub.Text = "http://www.affinityclub.co.uk/"
        '
        'Insurance1
        '
        Me.Insurance1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Insurance1.Location = New System.Drawing.Point(0, 3)
        Me.Insurance1.Name = "Insurance1"
        Me.Insurance1.Size = New System.Drawing.Size(933, 416)
        Me.Insurance1.TabIndex = 0
        '
        'TabPostCode
        '
        Me.TabPostCode.Controls.Add(Me.txtServerURL)
        Me.TabPostCode.Controls.Add(Me.Label8)
        Me.TabPostCode.Controls.Add(Me.optPAFAFD)
        Me.TabPostCode.Controls.Add(Me.optPAFnone)
        Me.TabPostCode.Location = New System.Drawing.Point(4, 22)
        Me.TabPostCode.Name = "TabPostCode"
        Me.TabPostCode.Size = New System.Drawing.Size(939, 452)
        Me.TabPostCode.TabIndex = 1
        Me.TabPostCode.Text = "Address Lookup"
        Me.TabPostCode.UseVisualStyleBackColor = True
        '
        'txtServerURL
        '
        Me.txtServerURL.Location = New System.Drawing.Point(120, 64)
        Me.txtServerURL.Name = "txtServerURL"
        Me.txtServerURL.Size = New System.Drawing.Size(256, 20)
        Me.txtServerURL.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(40, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 16)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Server URL"
        '
        'optPAFAFD
        '
        Me.optPAFAFD.Location = New System.Drawing.Point(16, 40)
        Me.optPAFAFD.Name = "optPAFAFD"
        Me.optPAFAFD.Size = New System.Drawing.Size(320, 16)
        Me.optPAFAFD.TabIndex = 1
        Me.optPAFAFD.Text = "AFD postcode Everywhere"
        '
        'optPAFnone
        '
        Me.optPAFnone.Checked = True
        Me.optPAFnone.Location = New System.Drawing.Point(16, 16)
        Me.optPAFnone.Name = "optPAFnone"
        Me.optPAFnone.Size = New System.Drawing.Size(320, 16)
        Me.optPAFnone.TabIndex = 0
        Me.optPAFnone.TabStop = True
        Me.optPAFnone.Text = "Not Available"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(939, 452)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.Text = "Secured Loans"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.IntegratorsSecuredLoans)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(203, 295)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Secure Loans"
        '
        'IntegratorsSecuredLoans
        '
        Me.IntegratorsSecuredLoans.BackColor = System.Drawing.SystemColors.ControlLight
        Me.IntegratorsSecuredLoans.ButtonLabel = ""
        Me.IntegratorsSecuredLoans.Location = New System.Drawing.Point(6, 19)
        Me.IntegratorsSecuredLoans.Name = "IntegratorsSecuredLoans"
        Me.IntegratorsSecuredLoans.Size = New System.Drawing.Size(191, 266)
        Me.IntegratorsSecuredLoans.TabIndex = 2
        '
        'TabConveyancing
        '
        Me.TabConveyancing.Controls.Add(Me.IgConveyancer)
        Me.TabConveyancing.Location = New System.Drawing.Point(4, 22)
        Me.TabConveyancing.Name = "TabConveyancing"
        Me.TabConveyancing.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConveyancing.Size = New System.Drawing.Size(939, 452)
        Me.TabConveyancing.TabIndex = 5
        Me.TabConveyancing.Text = "Conveyancing"
        Me.TabConveyancing.UseVisualStyleBackColor = True
        '
        'IgConveyancer
        '
        Me.IgConveyancer.BackColor = System.Drawing.SystemColors.ControlLight
        Me.IgConveyancer.ButtonLabel = ""
        Me.IgConveyancer.Location = New System.Drawing.Point(6, 6)
        Me.IgConveyancer.Name = "IgConveyancer"
        Me.IgConveyancer.Size = New System.Drawing.Size(202, 377)
        Me.IgConveyancer.TabIndex = 20
        '
        'TabApplications
        '
        Me.TabApplications.Controls.Add(Me.IgApplication)
        Me.TabApplications.Location = New System.Drawing.Point(4, 22)
        Me.TabApplications.Name = "TabApplications"
        Me.TabApplications.Padding = New System.Windows.Forms.Padding(3)
        Me.TabApplications.Size = New System.Drawing.Size(939, 452)
        Me.TabApplications.TabIndex = 8
        Me.TabApplications.Text = "Applications"
        Me.TabApplications.UseVisualStyleBackColor = True
        '
        'IgApplication
        '
        Me.IgApplication.BackColor = System.Drawing.SystemColors.ControlLight
        Me.IgApplication.ButtonLabel = ""
        Me.IgApplication.Location = New System.Drawing.Point(6, 6)
        Me.IgApplication.Name = "IgApplication"
        Me.IgApplication.Size = New System.Drawing.Size(202, 377)
        Me.IgApplication.TabIndex = 0
        '
        'TabExchangeServer
        '
        Me.TabExchangeServer.Controls.Add(Me.ChkEnableReminders)
        Me.TabExchangeServer.Controls.Add(Me.CheckBoxDebug)
        Me.TabExchangeServer.Controls.Add(Me.ExchangeMailboxFormat)
        Me.TabExchangeServer.Controls.Add(Me.Label14)
        Me.TabExchangeServer.Controls.Add(Me.ExchangeMailBox)
        Me.TabExchangeServer.Controls.Add(Me.TestExchange)
        Me.TabExchangeServer.Controls.Add(Me.Label13)
        Me.TabExchangeServer.Controls.Add(Me.ExchangeServerAddress)
        Me.TabExchangeServer.Controls.Add(Me.Label12)
        Me.TabExchangeServer.Controls.Add(Me.NetworkCredentialDomain)
        Me.TabExchangeServer.Controls.Add(Me.Label11)
        Me.TabExchangeServer.Controls.Add(Me.NetworkCredentialPassword)
        Me.TabExchangeServer.Controls.Add(Me.Label10)
        Me.TabExchangeServer.Controls.Add(Me.NetworkCredentialUsername)
        Me.TabExchangeServer.Controls.Add(Me.UseExchangeServer)
        Me.TabExchangeServer.Location = New System.Drawing.Point(4, 22)
        Me.TabExchangeServer.Name = "TabExchangeServer"
        Me.TabExchangeServer.Size = New System.Drawing.Size(939, 452)
        Me.TabExchangeServer.TabIndex = 6
        Me.TabExchangeServer.Text = "Exchange Server"
        Me.TabExchangeServer.UseVisualStyleBackColor = True
        '
        'ChkEnableReminders
        '
        Me.ChkEnableReminders.AutoSize = True
        Me.ChkEnableReminders.Location = New System.Drawing.Point(132, 208)
        Me.ChkEnableReminders.Name = "ChkEnableReminders"
        Me.ChkEnableReminders.Size = New System.Drawing.Size(211, 17)
        Me.ChkEnableReminders.TabIndex = 14
        Me.ChkEnableReminders.Text = "Enable reminders for new appointments"
        Me.ChkEnableReminders.UseVisualStyleBackColor = True
        '
        'CheckBoxDebug
        '
        Me.CheckBoxDebug.AutoSize = True
        Me.CheckBoxDebug.Location = New System.Drawing.Point(132, 266)
        Me.CheckBoxDebug.Name = "CheckBoxDebug"
        Me.CheckBoxDebug.Size = New System.Drawing.Size(58, 17)
        Me.CheckBoxDebug.TabIndex = 13
        Me.CheckBoxDebug.Text = "Debug"
        Me.CheckBoxDebug.UseVisualStyleBackColor = True
        '
        'ExchangeMailboxFormat
        '
        Me.ExchangeMailboxFormat.AutoSize = True
        Me.ExchangeMailboxFormat.Location = New System.Drawing.Point(132, 185)
        Me.ExchangeMailboxFormat.Name = "ExchangeMailboxFormat"
        Me.ExchangeMailboxFormat.Size = New System.Drawing.Size(211, 17)
        Me.ExchangeMailboxFormat.TabIndex = 12
        Me.ExchangeMailboxFormat.Text = "Use complete email address for mailbox"
        Me.ExchangeMailboxFormat.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(47, 240)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 13)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "Mailbox"
        '
        'ExchangeMailBox
        '
        Me.ExchangeMailBox.Location = New System.Drawing.Point(132, 240)
        Me.ExchangeMailBox.Name = "ExchangeMailBox"
        Me.ExchangeMailBox.Size = New System.Drawing.Size(151, 20)
        Me.ExchangeMailBox.TabIndex = 10
        '
        'TestExchange
        '
        Me.TestExchange.Location = New System.Drawing.Point(304, 240)
        Me.TestExchange.Name = "TestExchange"
        Me.TestExchange.Size = New System.Drawing.Size(75, 23)
        Me.TestExchange.TabIndex = 9
        Me.TestExchange.Text = "Test"
        Me.TestExchange.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(47, 57)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(79, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Server Address"
        '
        'ExchangeServerAddress
        '
        Me.ExchangeServerAddress.Location = New System.Drawing.Point(132, 57)
        Me.ExchangeServerAddress.Name = "ExchangeServerAddress"
        Me.ExchangeServerAddress.Size = New System.Drawing.Size(247, 20)
        Me.ExchangeServerAddress.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(47, 148)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Domain"
        '
        'NetworkCredentialDomain
        '
        Me.NetworkCredentialDomain.Location = New System.Drawing.Point(132, 148)
        Me.NetworkCredentialDomain.Name = "NetworkCredentialDomain"
        Me.NetworkCredentialDomain.Size = New System.Drawing.Size(247, 20)
        Me.NetworkCredentialDomain.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(47, 122)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Password"
        '
        'NetworkCredentialPassword
        '
        Me.NetworkCredentialPassword.Location = New System.Drawing.Point(132, 122)
        Me.NetworkCredentialPassword.Name = "NetworkCredentialPassword"
        Me.NetworkCredentialPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.NetworkCredentialPassword.Size = New System.Drawing.Size(247, 20)
        Me.NetworkCredentialPassword.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(47, 96)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Username"
        '
        'NetworkCredentialUsername
        '
        Me.NetworkCredentialUsername.Location = New System.Drawing.Point(132, 96)
        Me.NetworkCredentialUsername.Name = "NetworkCredentialUsername"
        Me.NetworkCredentialUsername.Size = New System.Drawing.Size(247, 20)
        Me.NetworkCredentialUsername.TabIndex = 1
        '
        'UseExchangeServer
        '
        Me.UseExchangeServer.AutoSize = True
        Me.UseExchangeServer.Location = New System.Drawing.Point(18, 25)
        Me.UseExchangeServer.Name = "UseExchangeServer"
        Me.UseExchangeServer.Size = New System.Drawing.Size(256, 17)
        Me.UseExchangeServer.TabIndex = 0
        Me.UseExchangeServer.Text = "Use exchange server to save diary appointments"
        Me.UseExchangeServer.UseVisualStyleBackColor = True
        '
        'TabCardPayment
        '
        Me.TabCardPayment.Controls.Add(Me.LbMerchantNumber)
        Me.TabCardPayment.Controls.Add(Me.TextBoxMerchantNumber)
        Me.TabCardPayment.Controls.Add(Me.Igcard)
        Me.TabCardPayment.Location = New System.Drawing.Point(4, 22)
        Me.TabCardPayment.Name = "TabCardPayment"
        Me.TabCardPayment.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCardPayment.Size = New System.Drawing.Size(939, 452)
        Me.TabCardPayment.TabIndex = 7
        Me.TabCardPayment.Text = "Card Payments"
        Me.TabCardPayment.UseVisualStyleBackColor = True
        '
        'LbMerchantNumber
        '
        Me.LbMerchantNumber.AutoSize = True
        Me.LbMerchantNumber.Location = New System.Drawing.Point(7, 411)
        Me.LbMerchantNumber.Name = "LbMerchantNumber"
        Me.LbMerchantNumber.Size = New System.Drawing.Size(92, 13)
        Me.LbMerchantNumber.TabIndex = 2
        Me.LbMerchantNumber.Text = "Merchant Number"
        '
        'TextBoxMerchantNumber
        '
        Me.TextBoxMerchantNumber.Location = New System.Drawing.Point(118, 408)
        Me.TextBoxMerchantNumber.Name = "TextBoxMerchantNumber"
        Me.TextBoxMerchantNumber.Size = New System.Drawing.Size(159, 20)
        Me.TextBoxMerchantNumber.TabIndex = 1
        '
        'Igcard
        '
        Me.Igcard.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Igcard.ButtonLabel = ""
        Me.Igcard.Location = New System.Drawing.Point(6, 6)
        Me.Igcard.Name = "Igcard"
        Me.Igcard.Size = New System.Drawing.Size(202, 377)
        Me.Igcard.TabIndex = 0
        '
        'Header1
        '
        Me.Header1.BackColor = System.Drawing.Color.SteelBlue
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(967, 48)
        Me.Header1.TabIndex = 2
        Me.Header1.Title = "Integration"
        '
        'SetupIntegrations
        '
        Me.Controls.Add(Me.Header1)
        Me.Controls.Add(Me.Tab1)
        Me.Name = "SetupLinks"
        Me.Size = New System.Drawing.Size(967, 553)
        Me.Tab1.ResumeLayout(False)
        Me.TabLocal.ResumeLayout(False)
        Me.TabLocal.PerformLayout()
        Me.TabSMS.ResumeLayout(False)
        Me.TabSMS.PerformLayout()
        Me.TabIns.ResumeLayout(False)
        Me.TabPostCode.ResumeLayout(False)
        Me.TabPostCode.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabConveyancing.ResumeLayout(False)
        Me.TabExchangeServer.ResumeLayout(False)
        Me.TabExchangeServer.PerformLayout()
        Me.TabCardPayment.ResumeLayout(False)
        Me.TabCardPayment.PerformLayout()
        Me.TabApplications.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
