Partial Class ComplaintDetail
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Detail = New System.Windows.Forms.TextBox
        Me.CloseWin = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Status = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtRedress = New System.Windows.Forms.TextBox
        Me.cboCompType = New System.Windows.Forms.ComboBox
        Me.cboCustType = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ClientName = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.ComplaintAgainst = New System.Windows.Forms.ComboBox
        Me.Complaintant = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Supervisor = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.FOSAmountPayOut = New System.Windows.Forms.TextBox
        Me.FOSFee = New System.Windows.Forms.TextBox
        Me.UpheldByFOS = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.ReasonNoClearReason = New System.Windows.Forms.CheckBox
        Me.ReasonBehaviour = New System.Windows.Forms.CheckBox
        Me.ReasonLostDocuments = New System.Windows.Forms.CheckBox
        Me.ReasonDelayed = New System.Windows.Forms.CheckBox
        Me.ReasonDocumentation = New System.Windows.Forms.CheckBox
        Me.ReasonMislead = New System.Windows.Forms.CheckBox
        Me.ReasonUpdates = New System.Windows.Forms.CheckBox
        Me.ReasonProduct = New System.Windows.Forms.CheckBox
        Me.ReasonLender = New System.Windows.Forms.CheckBox
        Me.ReasonCalls = New System.Windows.Forms.CheckBox
        Me.ReasonManaging = New System.Windows.Forms.CheckBox
        Me.cboBusType = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.ThirdPartyReferralType = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.ThirdPartyName = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.ReferredToThirdParty = New System.Windows.Forms.CheckBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Deadline = New System.Windows.Forms.Label
        Me.DateFinalResponseSent = New DateLookup
        Me.Label31 = New System.Windows.Forms.Label
        Me.DateLetterSent = New DateLookup
        Me.Label30 = New System.Windows.Forms.Label
        Me.ComplianceOfficer = New System.Windows.Forms.ComboBox
        Me.CASStatus = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.DateOfSale = New DateLookup
        Me.dteMade = New DateLookup
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ThirdParty = New System.Windows.Forms.Panel
        Me.DateComplaintantNotifiedOfThirdPartyReferral = New DateLookup
        Me.DateOfThirdPartyReferral = New DateLookup
        Me.PII = New System.Windows.Forms.Panel
        Me.DateApprovedByPII = New DateLookup
        Me.DatePIINotified = New DateLookup
        Me.FOS = New System.Windows.Forms.Panel
        Me.FOSDecisionDate = New DateLookup
        Me.dteFOS = New DateLookup
        Me.PIINotified = New System.Windows.Forms.CheckBox
        Me.ReferredToFOS = New System.Windows.Forms.CheckBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.OutCome = New System.Windows.Forms.ComboBox
        Me.dteClosed = New DateLookup
        Me.dteUpheld = New DateLookup
        Me.Withdrawn = New System.Windows.Forms.CheckBox
        Me.WeeksTakenToResolve = New System.Windows.Forms.Label
        Me.ReasonsForBeingUpheld = New System.Windows.Forms.Panel
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.DateOrOutCome = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.DaysTakenToResolve = New System.Windows.Forms.TextBox
        Me.PaymentSent = New System.Windows.Forms.CheckBox
        Me.PaymentOfferedToClient = New System.Windows.Forms.CheckBox
        Me.dteRedress = New DateLookup
        Me.lblNotes = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ThirdParty.SuspendLayout()
        Me.PII.SuspendLayout()
        Me.FOS.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.ReasonsForBeingUpheld.SuspendLayout()
        Me.SuspendLayout()
        '
        'Detail
        '
        Me.Detail.Location = New System.Drawing.Point(166, 326)
        Me.Detail.MaxLength = 8000
        Me.Detail.Multiline = True
        Me.Detail.Name = "Detail"
        Me.Detail.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Detail.Size = New System.Drawing.Size(186, 94)
        Me.Detail.TabIndex = 0
        '
        'CloseWin
        '
        Me.CloseWin.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CloseWin.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CloseWin.Location = New System.Drawing.Point(642, 539)
        Me.CloseWin.Name = "CloseWin"
        Me.CloseWin.Size = New System.Drawing.Size(96, 24)
        Me.CloseWin.TabIndex = 1
        Me.CloseWin.Text = "Close"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(19, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Status"
        '
        'Status
        '
        Me.Status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Status.Items.AddRange(New Object() {"Open", "Closed"})
        Me.Status.Location = New System.Drawing.Point(143, 37)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(84, 21)
        Me.Status.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(19, 326)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 18)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Detailed description"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(390, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(208, 16)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Date of Receipt"
        '
        'txtRedress
        '
        Me.txtRedress.Location = New System.Drawing.Point(523, 128)
        Me.txtRedress.Name = "txtRedress"
        Me.txtRedress.Size = New System.Drawing.Size(75, 20)
        Me.txtRedress.TabIndex = 35
        '
        'cboCompType
        '
        Me.cboCompType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCompType.Items.AddRange(New Object() {"", "Arrears handling", "Breach of contract", "Delays", "Disputes over sums/amounts", "Failure to carry out instructions", "Misleading advertising", "Misleading advice", "Other", "Other admin", "Overcharging", "Poor customer service", "Switching/churning"})
        Me.cboCompType.Location = New System.Drawing.Point(517, 99)
        Me.cboCompType.MaxDropDownItems = 14
        Me.cboCompType.Name = "cboCompType"
        Me.cboCompType.Size = New System.Drawing.Size(189, 21)
        Me.cboCompType.TabIndex = 29
        '
        'cboCustType
        '
        Me.cboCustType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCustType.Items.AddRange(New Object() {"Other", "Private individual complaints", "Small business"})
        Me.cboCustType.Location = New System.Drawing.Point(166, 69)
        Me.cboCustType.Name = "cboCustType"
        Me.cboCustType.Size = New System.Drawing.Size(186, 21)
        Me.cboCustType.TabIndex = 27
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(390, 99)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 16)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Complaint Type"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(19, 196)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 16)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Business Type"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(19, 68)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 16)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Customer Type"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(-2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(256, 16)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Date referred "
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(400, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 20)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Amount £"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(400, 159)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 24)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Date paid"
        '
        'ClientName
        '
        Me.ClientName.AutoSize = True
        Me.ClientName.Location = New System.Drawing.Point(11, 13)
        Me.ClientName.Name = "ClientName"
        Me.ClientName.Size = New System.Drawing.Size(0, 13)
        Me.ClientName.TabIndex = 37
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(19, 132)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(90, 13)
        Me.Label25.TabIndex = 7
        Me.Label25.Text = "Complaint against"
        '
        'ComplaintAgainst
        '
        Me.ComplaintAgainst.FormattingEnabled = True
        Me.ComplaintAgainst.Location = New System.Drawing.Point(166, 133)
        Me.ComplaintAgainst.MaxLength = 100
        Me.ComplaintAgainst.Name = "ComplaintAgainst"
        Me.ComplaintAgainst.Size = New System.Drawing.Size(186, 21)
        Me.ComplaintAgainst.TabIndex = 6
        '
        'Complaintant
        '
        Me.Complaintant.Location = New System.Drawing.Point(166, 37)
        Me.Complaintant.Name = "Complaintant"
        Me.Complaintant.ReadOnly = True
        Me.Complaintant.Size = New System.Drawing.Size(186, 20)
        Me.Complaintant.TabIndex = 5
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(19, 37)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(65, 13)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "Complainant"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Supervisor
        '
        Me.Supervisor.Location = New System.Drawing.Point(166, 101)
        Me.Supervisor.MaxLength = 100
        Me.Supervisor.Name = "Supervisor"
        Me.Supervisor.Size = New System.Drawing.Size(186, 20)
        Me.Supervisor.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(390, 132)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Compliance Officer"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(19, 101)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Supervisor"
        '
        'FOSAmountPayOut
        '
        Me.FOSAmountPayOut.Location = New System.Drawing.Point(179, 107)
        Me.FOSAmountPayOut.MaxLength = 10
        Me.FOSAmountPayOut.Name = "FOSAmountPayOut"
        Me.FOSAmountPayOut.Size = New System.Drawing.Size(75, 20)
        Me.FOSAmountPayOut.TabIndex = 42
        '
        'FOSFee
        '
        Me.FOSFee.Location = New System.Drawing.Point(179, 81)
        Me.FOSFee.MaxLength = 10
        Me.FOSFee.Name = "FOSFee"
        Me.FOSFee.Size = New System.Drawing.Size(75, 20)
        Me.FOSFee.TabIndex = 41
        '
        'UpheldByFOS
        '
        Me.UpheldByFOS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UpheldByFOS.FormattingEnabled = True
        Me.UpheldByFOS.Items.AddRange(New Object() {"Yes", "No", "Pending"})
        Me.UpheldByFOS.Location = New System.Drawing.Point(179, 54)
        Me.UpheldByFOS.Name = "UpheldByFOS"
        Me.UpheldByFOS.Size = New System.Drawing.Size(75, 21)
        Me.UpheldByFOS.TabIndex = 40
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(-2, 107)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(161, 13)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "Amount ordered to pay by FOS £"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(0, 82)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(55, 13)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "FOS fee £"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(-2, 53)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 13)
        Me.Label15.TabIndex = 37
        Me.Label15.Text = "Upheld by FOS"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(-2, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(256, 16)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "Date of FOS decision"
        '
        'ReasonNoClearReason
        '
        Me.ReasonNoClearReason.AutoSize = True
        Me.ReasonNoClearReason.Location = New System.Drawing.Point(0, 230)
        Me.ReasonNoClearReason.Name = "ReasonNoClearReason"
        Me.ReasonNoClearReason.Size = New System.Drawing.Size(213, 17)
        Me.ReasonNoClearReason.TabIndex = 10
        Me.ReasonNoClearReason.Text = "Frivolous + vexatious or no clear reason"
        Me.ReasonNoClearReason.UseVisualStyleBackColor = True
        '
        'ReasonBehaviour
        '
        Me.ReasonBehaviour.AutoSize = True
        Me.ReasonBehaviour.Location = New System.Drawing.Point(0, 207)
        Me.ReasonBehaviour.Name = "ReasonBehaviour"
        Me.ReasonBehaviour.Size = New System.Drawing.Size(132, 17)
        Me.ReasonBehaviour.TabIndex = 9
        Me.ReasonBehaviour.Text = "Behaviour/discourtesy"
        Me.ReasonBehaviour.UseVisualStyleBackColor = True
        '
        'ReasonLostDocuments
        '
        Me.ReasonLostDocuments.AutoSize = True
        Me.ReasonLostDocuments.Location = New System.Drawing.Point(0, 184)
        Me.ReasonLostDocuments.Name = "ReasonLostDocuments"
        Me.ReasonLostDocuments.Size = New System.Drawing.Size(115, 17)
        Me.ReasonLostDocuments.TabIndex = 8
        Me.ReasonLostDocuments.Text = "Loss of documents"
        Me.ReasonLostDocuments.UseVisualStyleBackColor = True
        '
        'ReasonDelayed
        '
        Me.ReasonDelayed.AutoSize = True
        Me.ReasonDelayed.Location = New System.Drawing.Point(0, 161)
        Me.ReasonDelayed.Name = "ReasonDelayed"
        Me.ReasonDelayed.Size = New System.Drawing.Size(118, 17)
        Me.ReasonDelayed.TabIndex = 7
        Me.ReasonDelayed.Text = "Delay in submission"
        Me.ReasonDelayed.UseVisualStyleBackColor = True
        '
        'ReasonDocumentation
        '
        Me.ReasonDocumentation.AutoSize = True
        Me.ReasonDocumentation.Location = New System.Drawing.Point(0, 138)
        Me.ReasonDocumentation.Name = "ReasonDocumentation"
        Me.ReasonDocumentation.Size = New System.Drawing.Size(207, 17)
        Me.ReasonDocumentation.TabIndex = 6
        Me.ReasonDocumentation.Text = "Incorrect completion of documentation"
        Me.ReasonDocumentation.UseVisualStyleBackColor = True
        '
        'ReasonMislead
        '
        Me.ReasonMislead.AutoSize = True
        Me.ReasonMislead.Location = New System.Drawing.Point(0, 115)
        Me.ReasonMislead.Name = "ReasonMislead"
        Me.ReasonMislead.Size = New System.Drawing.Size(130, 17)
        Me.ReasonMislead.TabIndex = 5
        Me.ReasonMislead.Text = "Misleading information"
        Me.ReasonMislead.UseVisualStyleBackColor = True
        '
        'ReasonUpdates
        '
        Me.ReasonUpdates.AutoSize = True
        Me.ReasonUpdates.Location = New System.Drawing.Point(0, 92)
        Me.ReasonUpdates.Name = "ReasonUpdates"
        Me.ReasonUpdates.Size = New System.Drawing.Size(132, 17)
        Me.ReasonUpdates.TabIndex = 4
        Me.ReasonUpdates.Text = "Failing to update client"
        Me.ReasonUpdates.UseVisualStyleBackColor = True
        '
        'ReasonProduct
        '
        Me.ReasonProduct.AutoSize = True
        Me.ReasonProduct.Location = New System.Drawing.Point(0, 69)
        Me.ReasonProduct.Name = "ReasonProduct"
        Me.ReasonProduct.Size = New System.Drawing.Size(127, 17)
        Me.ReasonProduct.TabIndex = 3
        Me.ReasonProduct.Text = "Product inappropriate"
        Me.ReasonProduct.UseVisualStyleBackColor = True
        '
        'ReasonLender
        '
        Me.ReasonLender.AutoSize = True
        Me.ReasonLender.Location = New System.Drawing.Point(0, 46)
        Me.ReasonLender.Name = "ReasonLender"
        Me.ReasonLender.Size = New System.Drawing.Size(123, 17)
        Me.ReasonLender.TabIndex = 2
        Me.ReasonLender.Text = "Lender inappropriate"
        Me.ReasonLender.UseVisualStyleBackColor = True
        '
        'ReasonCalls
        '
        Me.ReasonCalls.AutoSize = True
        Me.ReasonCalls.Location = New System.Drawing.Point(0, 23)
        Me.ReasonCalls.Name = "ReasonCalls"
        Me.ReasonCalls.Size = New System.Drawing.Size(111, 17)
        Me.ReasonCalls.TabIndex = 1
        Me.ReasonCalls.Text = "Not returning calls"
        Me.ReasonCalls.UseVisualStyleBackColor = True
        '
        'ReasonManaging
        '
        Me.ReasonManaging.AutoSize = True
        Me.ReasonManaging.Location = New System.Drawing.Point(0, 0)
        Me.ReasonManaging.Name = "ReasonManaging"
        Me.ReasonManaging.Size = New System.Drawing.Size(136, 17)
        Me.ReasonManaging.TabIndex = 0
        Me.ReasonManaging.Text = "Managing expectations"
        Me.ReasonManaging.UseVisualStyleBackColor = True
        '
        'cboBusType
        '
        Me.cboBusType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBusType.Items.AddRange(New Object() {"", "Cash Deposit ISA", "Credit Card", "Critical Illness", "Current Account", "Deposit/Savings", "Flexible Mortgage", "FSAVC", "Impaired Credit Mortgage", "Income Protection", "Income Withdrawal Product", "Investment Based Annuity", "Investment Bond", "Investment Trust", "Lifetime Mortgage", "Long Term Care", "Mortgage Endowment", "Motor", "Other", "Other Endowment", "Other GI/Pure Protection", "Other loans", "Other Regulated Investments", "Other Regulated Mortgage", "Other unregulated loan secured on land", "PEP/ISA", "Permanent Health", "Personal Pension", "Private Medical Insurance", "Property", "Self Cert Mortgage", "Share Derivative", "Stakeholder Pension", "Standard Annuity", "Term Assurance", "Unit Trust/OEIC", "Whole of Life"})
        Me.cboBusType.Location = New System.Drawing.Point(166, 197)
        Me.cboBusType.MaxDropDownItems = 14
        Me.cboBusType.Name = "cboBusType"
        Me.cboBusType.Size = New System.Drawing.Size(186, 21)
        Me.cboBusType.TabIndex = 28
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(19, 228)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(208, 16)
        Me.Label27.TabIndex = 33
        Me.Label27.Text = "Date of sale"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(-3, 79)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label21.Size = New System.Drawing.Size(149, 13)
        Me.Label21.TabIndex = 44
        Me.Label21.Text = "Complainant notified of referral"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(-3, 53)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 13)
        Me.Label20.TabIndex = 5
        Me.Label20.Text = "Date of referral"
        '
        'ThirdPartyReferralType
        '
        Me.ThirdPartyReferralType.FormattingEnabled = True
        Me.ThirdPartyReferralType.Items.AddRange(New Object() {"Partial", "Full"})
        Me.ThirdPartyReferralType.Location = New System.Drawing.Point(180, 28)
        Me.ThirdPartyReferralType.Name = "ThirdPartyReferralType"
        Me.ThirdPartyReferralType.Size = New System.Drawing.Size(74, 21)
        Me.ThirdPartyReferralType.TabIndex = 4
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(-3, 26)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(99, 13)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "Partial or full referral"
        '
        'ThirdPartyName
        '
        Me.ThirdPartyName.Location = New System.Drawing.Point(180, 2)
        Me.ThirdPartyName.MaxLength = 250
        Me.ThirdPartyName.Name = "ThirdPartyName"
        Me.ThirdPartyName.Size = New System.Drawing.Size(184, 20)
        Me.ThirdPartyName.TabIndex = 2
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(-3, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(101, 13)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Names of third party"
        '
        'ReferredToThirdParty
        '
        Me.ReferredToThirdParty.AutoSize = True
        Me.ReferredToThirdParty.Location = New System.Drawing.Point(19, 220)
        Me.ReferredToThirdParty.Name = "ReferredToThirdParty"
        Me.ReferredToThirdParty.Size = New System.Drawing.Size(228, 17)
        Me.ReferredToThirdParty.TabIndex = 0
        Me.ReferredToThirdParty.Text = "Complaint has been referred to a third party"
        Me.ReferredToThirdParty.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(-3, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(208, 16)
        Me.Label22.TabIndex = 34
        Me.Label22.Text = "Date notified"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(-3, 27)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(208, 16)
        Me.Label23.TabIndex = 35
        Me.Label23.Text = "Date approved"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(0, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(738, 500)
        Me.TabControl1.TabIndex = 44
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Deadline)
        Me.TabPage1.Controls.Add(Me.DateFinalResponseSent)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.DateLetterSent)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.ComplianceOfficer)
        Me.TabPage1.Controls.Add(Me.CASStatus)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.cboBusType)
        Me.TabPage1.Controls.Add(Me.ComplaintAgainst)
        Me.TabPage1.Controls.Add(Me.DateOfSale)
        Me.TabPage1.Controls.Add(Me.Complaintant)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.Supervisor)
        Me.TabPage1.Controls.Add(Me.cboCompType)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.Detail)
        Me.TabPage1.Controls.Add(Me.dteMade)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.cboCustType)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(730, 474)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Main details"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Deadline
        '
        Me.Deadline.Location = New System.Drawing.Point(393, 400)
        Me.Deadline.Name = "Deadline"
        Me.Deadline.Size = New System.Drawing.Size(313, 20)
        Me.Deadline.TabIndex = 48
        '
        'DateFinalResponseSent
        '
        Me.DateFinalResponseSent.BackColor = System.Drawing.Color.Transparent
        Me.DateFinalResponseSent.DateString = ""
        Me.DateFinalResponseSent.DisplayTime = False
        Me.DateFinalResponseSent.DontAllowFutureDates = False
        Me.DateFinalResponseSent.FutureDate = False
        Me.DateFinalResponseSent.Location = New System.Drawing.Point(517, 229)
        Me.DateFinalResponseSent.Name = "DateFinalResponseSent"
        Me.DateFinalResponseSent.Size = New System.Drawing.Size(207, 20)
        Me.DateFinalResponseSent.TabIndex = 41
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(390, 229)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(109, 26)
        Me.Label31.TabIndex = 40
        Me.Label31.Text = "Date final response sent"
        '
        'DateLetterSent
        '
        Me.DateLetterSent.BackColor = System.Drawing.Color.Transparent
        Me.DateLetterSent.DateString = ""
        Me.DateLetterSent.DisplayTime = False
        Me.DateLetterSent.DontAllowFutureDates = False
        Me.DateLetterSent.FutureDate = False
        Me.DateLetterSent.Location = New System.Drawing.Point(517, 197)
        Me.DateLetterSent.Name = "DateLetterSent"
        Me.DateLetterSent.Size = New System.Drawing.Size(207, 20)
        Me.DateLetterSent.TabIndex = 39
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(390, 197)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(208, 16)
        Me.Label30.TabIndex = 38
        Me.Label30.Text = "Date initial letter sent"
        '
        'ComplianceOfficer
        '
        Me.ComplianceOfficer.FormattingEnabled = True
        Me.ComplianceOfficer.Location = New System.Drawing.Point(517, 132)
        Me.ComplianceOfficer.MaxLength = 100
        Me.ComplianceOfficer.Name = "ComplianceOfficer"
        Me.ComplianceOfficer.Size = New System.Drawing.Size(189, 21)
        Me.ComplianceOfficer.TabIndex = 37
        '
        'CASStatus
        '
        Me.CASStatus.FormattingEnabled = True
        Me.CASStatus.Items.AddRange(New Object() {"", "CAS", "Trainee", "N/A"})
        Me.CASStatus.Location = New System.Drawing.Point(166, 260)
        Me.CASStatus.Name = "CASStatus"
        Me.CASStatus.Size = New System.Drawing.Size(186, 21)
        Me.CASStatus.TabIndex = 36
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(19, 259)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(122, 26)
        Me.Label28.TabIndex = 35
        Me.Label28.Text = "CAS Status of advisor at" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "date of sale"
        '
        'DateOfSale
        '
        Me.DateOfSale.BackColor = System.Drawing.Color.Transparent
        Me.DateOfSale.DateString = ""
        Me.DateOfSale.DisplayTime = False
        Me.DateOfSale.DontAllowFutureDates = False
        Me.DateOfSale.FutureDate = False
        Me.DateOfSale.Location = New System.Drawing.Point(166, 229)
        Me.DateOfSale.Name = "DateOfSale"
        Me.DateOfSale.Size = New System.Drawing.Size(186, 20)
        Me.DateOfSale.TabIndex = 34
        '
        'dteMade
        '
        Me.dteMade.BackColor = System.Drawing.Color.Transparent
        Me.dteMade.DateString = ""
        Me.dteMade.DisplayTime = False
        Me.dteMade.DontAllowFutureDates = False
        Me.dteMade.FutureDate = False
        Me.dteMade.Location = New System.Drawing.Point(517, 68)
        Me.dteMade.Name = "dteMade"
        Me.dteMade.Size = New System.Drawing.Size(207, 20)
        Me.dteMade.TabIndex = 15
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ThirdParty)
        Me.TabPage2.Controls.Add(Me.PII)
        Me.TabPage2.Controls.Add(Me.FOS)
        Me.TabPage2.Controls.Add(Me.PIINotified)
        Me.TabPage2.Controls.Add(Me.ReferredToFOS)
        Me.TabPage2.Controls.Add(Me.ReferredToThirdParty)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(730, 474)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Referrals"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ThirdParty
        '
        Me.ThirdParty.Controls.Add(Me.Label18)
        Me.ThirdParty.Controls.Add(Me.ThirdPartyReferralType)
        Me.ThirdParty.Controls.Add(Me.ThirdPartyName)
        Me.ThirdParty.Controls.Add(Me.Label19)
        Me.ThirdParty.Controls.Add(Me.Label20)
        Me.ThirdParty.Controls.Add(Me.DateComplaintantNotifiedOfThirdPartyReferral)
        Me.ThirdParty.Controls.Add(Me.Label21)
        Me.ThirdParty.Controls.Add(Me.DateOfThirdPartyReferral)
        Me.ThirdParty.Enabled = False
        Me.ThirdParty.Location = New System.Drawing.Point(41, 248)
        Me.ThirdParty.Name = "ThirdParty"
        Me.ThirdParty.Size = New System.Drawing.Size(393, 107)
        Me.ThirdParty.TabIndex = 49
        '
        'DateComplaintantNotifiedOfThirdPartyReferral
        '
        Me.DateComplaintantNotifiedOfThirdPartyReferral.BackColor = System.Drawing.Color.Transparent
        Me.DateComplaintantNotifiedOfThirdPartyReferral.DateString = ""
        Me.DateComplaintantNotifiedOfThirdPartyReferral.DisplayTime = False
        Me.DateComplaintantNotifiedOfThirdPartyReferral.DontAllowFutureDates = False
        Me.DateComplaintantNotifiedOfThirdPartyReferral.FutureDate = False
        Me.DateComplaintantNotifiedOfThirdPartyReferral.Location = New System.Drawing.Point(180, 81)
        Me.DateComplaintantNotifiedOfThirdPartyReferral.Name = "DateComplaintantNotifiedOfThirdPartyReferral"
        Me.DateComplaintantNotifiedOfThirdPartyReferral.Size = New System.Drawing.Size(213, 20)
        Me.DateComplaintantNotifiedOfThirdPartyReferral.TabIndex = 45
        '
        'DateOfThirdPartyReferral
        '
        Me.DateOfThirdPartyReferral.BackColor = System.Drawing.Color.Transparent
        Me.DateOfThirdPartyReferral.DateString = ""
        Me.DateOfThirdPartyReferral.DisplayTime = False
        Me.DateOfThirdPartyReferral.DontAllowFutureDates = False
        Me.DateOfThirdPartyReferral.FutureDate = False
        Me.DateOfThirdPartyReferral.Location = New System.Drawing.Point(180, 55)
        Me.DateOfThirdPartyReferral.Name = "DateOfThirdPartyReferral"
        Me.DateOfThirdPartyReferral.Size = New System.Drawing.Size(213, 20)
        Me.DateOfThirdPartyReferral.TabIndex = 43
        '
        'PII
        '
        Me.PII.Controls.Add(Me.DateApprovedByPII)
        Me.PII.Controls.Add(Me.DatePIINotified)
        Me.PII.Controls.Add(Me.Label22)
        Me.PII.Controls.Add(Me.Label23)
        Me.PII.Enabled = False
        Me.PII.Location = New System.Drawing.Point(41, 400)
        Me.PII.Name = "PII"
        Me.PII.Size = New System.Drawing.Size(393, 71)
        Me.PII.TabIndex = 49
        '
        'DateApprovedByPII
        '
        Me.DateApprovedByPII.BackColor = System.Drawing.Color.Transparent
        Me.DateApprovedByPII.DateString = ""
        Me.DateApprovedByPII.DisplayTime = False
        Me.DateApprovedByPII.DontAllowFutureDates = False
        Me.DateApprovedByPII.FutureDate = False
        Me.DateApprovedByPII.Location = New System.Drawing.Point(180, 27)
        Me.DateApprovedByPII.Name = "DateApprovedByPII"
        Me.DateApprovedByPII.Size = New System.Drawing.Size(213, 24)
        Me.DateApprovedByPII.TabIndex = 37
        '
        'DatePIINotified
        '
        Me.DatePIINotified.BackColor = System.Drawing.Color.Transparent
        Me.DatePIINotified.DateString = ""
        Me.DatePIINotified.DisplayTime = False
        Me.DatePIINotified.DontAllowFutureDates = False
        Me.DatePIINotified.FutureDate = False
        Me.DatePIINotified.Location = New System.Drawing.Point(180, 0)
        Me.DatePIINotified.Name = "DatePIINotified"
        Me.DatePIINotified.Size = New System.Drawing.Size(213, 24)
        Me.DatePIINotified.TabIndex = 36
        '
        'FOS
        '
        Me.FOS.Controls.Add(Me.FOSDecisionDate)
        Me.FOS.Controls.Add(Me.dteFOS)
        Me.FOS.Controls.Add(Me.UpheldByFOS)
        Me.FOS.Controls.Add(Me.FOSFee)
        Me.FOS.Controls.Add(Me.Label17)
        Me.FOS.Controls.Add(Me.Label16)
        Me.FOS.Controls.Add(Me.FOSAmountPayOut)
        Me.FOS.Controls.Add(Me.Label14)
        Me.FOS.Controls.Add(Me.Label15)
        Me.FOS.Controls.Add(Me.Label6)
        Me.FOS.Enabled = False
        Me.FOS.Location = New System.Drawing.Point(41, 65)
        Me.FOS.Name = "FOS"
        Me.FOS.Size = New System.Drawing.Size(393, 133)
        Me.FOS.TabIndex = 48
        '
        'FOSDecisionDate
        '
        Me.FOSDecisionDate.BackColor = System.Drawing.Color.Transparent
        Me.FOSDecisionDate.DateString = ""
        Me.FOSDecisionDate.DisplayTime = False
        Me.FOSDecisionDate.DontAllowFutureDates = False
        Me.FOSDecisionDate.FutureDate = False
        Me.FOSDecisionDate.Location = New System.Drawing.Point(179, 27)
        Me.FOSDecisionDate.Name = "FOSDecisionDate"
        Me.FOSDecisionDate.Size = New System.Drawing.Size(215, 24)
        Me.FOSDecisionDate.TabIndex = 36
        '
        'dteFOS
        '
        Me.dteFOS.BackColor = System.Drawing.Color.Transparent
        Me.dteFOS.DateString = ""
        Me.dteFOS.DisplayTime = False
        Me.dteFOS.DontAllowFutureDates = False
        Me.dteFOS.FutureDate = False
        Me.dteFOS.Location = New System.Drawing.Point(179, 0)
        Me.dteFOS.Name = "dteFOS"
        Me.dteFOS.Size = New System.Drawing.Size(215, 24)
        Me.dteFOS.TabIndex = 34
        '
        'PIINotified
        '
        Me.PIINotified.AutoSize = True
        Me.PIINotified.Location = New System.Drawing.Point(19, 372)
        Me.PIINotified.Name = "PIINotified"
        Me.PIINotified.Size = New System.Drawing.Size(160, 17)
        Me.PIINotified.TabIndex = 47
        Me.PIINotified.Text = "PI Insurers has been notified"
        Me.PIINotified.UseVisualStyleBackColor = True
        '
        'ReferredToFOS
        '
        Me.ReferredToFOS.AutoSize = True
        Me.ReferredToFOS.Location = New System.Drawing.Point(19, 37)
        Me.ReferredToFOS.Name = "ReferredToFOS"
        Me.ReferredToFOS.Size = New System.Drawing.Size(212, 17)
        Me.ReferredToFOS.TabIndex = 46
        Me.ReferredToFOS.Text = "Complaint has been referred to the FOS"
        Me.ReferredToFOS.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.OutCome)
        Me.TabPage3.Controls.Add(Me.dteClosed)
        Me.TabPage3.Controls.Add(Me.dteUpheld)
        Me.TabPage3.Controls.Add(Me.Withdrawn)
        Me.TabPage3.Controls.Add(Me.WeeksTakenToResolve)
        Me.TabPage3.Controls.Add(Me.ReasonsForBeingUpheld)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.DateOrOutCome)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Controls.Add(Me.DaysTakenToResolve)
        Me.TabPage3.Controls.Add(Me.PaymentSent)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.PaymentOfferedToClient)
        Me.TabPage3.Controls.Add(Me.Status)
        Me.TabPage3.Controls.Add(Me.txtRedress)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.dteRedress)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(730, 474)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Outcome"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'OutCome
        '
        Me.OutCome.FormattingEnabled = True
        Me.OutCome.Items.AddRange(New Object() {"Upheld", "Rejected"})
        Me.OutCome.Location = New System.Drawing.Point(143, 68)
        Me.OutCome.Name = "OutCome"
        Me.OutCome.Size = New System.Drawing.Size(130, 21)
        Me.OutCome.TabIndex = 49
        '
        'dteClosed
        '
        Me.dteClosed.BackColor = System.Drawing.Color.Transparent
        Me.dteClosed.DateString = ""
        Me.dteClosed.DisplayTime = False
        Me.dteClosed.DontAllowFutureDates = False
        Me.dteClosed.FutureDate = False
        Me.dteClosed.Location = New System.Drawing.Point(143, 378)
        Me.dteClosed.Name = "dteClosed"
        Me.dteClosed.Size = New System.Drawing.Size(186, 20)
        Me.dteClosed.TabIndex = 43
        '
        'dteUpheld
        '
        Me.dteUpheld.BackColor = System.Drawing.Color.Transparent
        Me.dteUpheld.DateString = ""
        Me.dteUpheld.DisplayTime = False
        Me.dteUpheld.DontAllowFutureDates = False
        Me.dteUpheld.FutureDate = False
        Me.dteUpheld.Location = New System.Drawing.Point(143, 69)
        Me.dteUpheld.Name = "dteUpheld"
        Me.dteUpheld.Size = New System.Drawing.Size(186, 20)
        Me.dteUpheld.TabIndex = 44
        '
        'Withdrawn
        '
        Me.Withdrawn.AutoSize = True
        Me.Withdrawn.Location = New System.Drawing.Point(524, 409)
        Me.Withdrawn.Name = "Withdrawn"
        Me.Withdrawn.Size = New System.Drawing.Size(170, 17)
        Me.Withdrawn.TabIndex = 48
        Me.Withdrawn.Text = "Complaint has been withdrawn"
        Me.Withdrawn.UseVisualStyleBackColor = True
        '
        'WeeksTakenToResolve
        '
        Me.WeeksTakenToResolve.Location = New System.Drawing.Point(198, 409)
        Me.WeeksTakenToResolve.Name = "WeeksTakenToResolve"
        Me.WeeksTakenToResolve.Size = New System.Drawing.Size(300, 20)
        Me.WeeksTakenToResolve.TabIndex = 47
        Me.WeeksTakenToResolve.Text = "This complaint has not yet been closed"
        '
        'ReasonsForBeingUpheld
        '
        Me.ReasonsForBeingUpheld.Controls.Add(Me.ReasonManaging)
        Me.ReasonsForBeingUpheld.Controls.Add(Me.ReasonCalls)
        Me.ReasonsForBeingUpheld.Controls.Add(Me.ReasonNoClearReason)
        Me.ReasonsForBeingUpheld.Controls.Add(Me.ReasonLender)
        Me.ReasonsForBeingUpheld.Controls.Add(Me.ReasonProduct)
        Me.ReasonsForBeingUpheld.Controls.Add(Me.ReasonBehaviour)
        Me.ReasonsForBeingUpheld.Controls.Add(Me.ReasonUpdates)
        Me.ReasonsForBeingUpheld.Controls.Add(Me.ReasonMislead)
        Me.ReasonsForBeingUpheld.Controls.Add(Me.ReasonLostDocuments)
        Me.ReasonsForBeingUpheld.Controls.Add(Me.ReasonDocumentation)
        Me.ReasonsForBeingUpheld.Controls.Add(Me.ReasonDelayed)
        Me.ReasonsForBeingUpheld.Enabled = False
        Me.ReasonsForBeingUpheld.Location = New System.Drawing.Point(143, 100)
        Me.ReasonsForBeingUpheld.Name = "ReasonsForBeingUpheld"
        Me.ReasonsForBeingUpheld.Size = New System.Drawing.Size(240, 247)
        Me.ReasonsForBeingUpheld.TabIndex = 46
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(20, 100)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(115, 34)
        Me.Label29.TabIndex = 45
        Me.Label29.Text = "Reason for complaint"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(19, 378)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(208, 16)
        Me.Label11.TabIndex = 41
        Me.Label11.Text = "Complaint closed"
        '
        'DateOrOutCome
        '
        Me.DateOrOutCome.Location = New System.Drawing.Point(19, 69)
        Me.DateOrOutCome.Name = "DateOrOutCome"
        Me.DateOrOutCome.Size = New System.Drawing.Size(208, 16)
        Me.DateOrOutCome.TabIndex = 42
        Me.DateOrOutCome.Text = "Complaint upheld"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(18, 409)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(115, 20)
        Me.Label26.TabIndex = 39
        Me.Label26.Text = "Days taken to resolve"
        '
        'DaysTakenToResolve
        '
        Me.DaysTakenToResolve.Location = New System.Drawing.Point(143, 409)
        Me.DaysTakenToResolve.Name = "DaysTakenToResolve"
        Me.DaysTakenToResolve.ReadOnly = True
        Me.DaysTakenToResolve.Size = New System.Drawing.Size(38, 20)
        Me.DaysTakenToResolve.TabIndex = 38
        '
        'PaymentSent
        '
        Me.PaymentSent.AutoSize = True
        Me.PaymentSent.Location = New System.Drawing.Point(523, 95)
        Me.PaymentSent.Name = "PaymentSent"
        Me.PaymentSent.Size = New System.Drawing.Size(102, 17)
        Me.PaymentSent.TabIndex = 37
        Me.PaymentSent.Text = "Payment made?"
        Me.PaymentSent.UseVisualStyleBackColor = True
        '
        'PaymentOfferedToClient
        '
        Me.PaymentOfferedToClient.AutoSize = True
        Me.PaymentOfferedToClient.Location = New System.Drawing.Point(523, 72)
        Me.PaymentOfferedToClient.Name = "PaymentOfferedToClient"
        Me.PaymentOfferedToClient.Size = New System.Drawing.Size(149, 17)
        Me.PaymentOfferedToClient.TabIndex = 36
        Me.PaymentOfferedToClient.Text = "Payment offered to client?"
        Me.PaymentOfferedToClient.UseVisualStyleBackColor = True
        '
        'dteRedress
        '
        Me.dteRedress.BackColor = System.Drawing.Color.Transparent
        Me.dteRedress.DateString = ""
        Me.dteRedress.DisplayTime = False
        Me.dteRedress.DontAllowFutureDates = False
        Me.dteRedress.FutureDate = False
        Me.dteRedress.Location = New System.Drawing.Point(524, 159)
        Me.dteRedress.Name = "dteRedress"
        Me.dteRedress.Size = New System.Drawing.Size(186, 20)
        Me.dteRedress.TabIndex = 33
        '
        'lblNotes
        '
        Me.lblNotes.Location = New System.Drawing.Point(4, 515)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(616, 48)
        Me.lblNotes.TabIndex = 30
        '
        'ComplaintDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(750, 575)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ClientName)
        Me.Controls.Add(Me.CloseWin)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ComplaintDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Complaint Detail"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ThirdParty.ResumeLayout(False)
        Me.ThirdParty.PerformLayout()
        Me.PII.ResumeLayout(False)
        Me.FOS.ResumeLayout(False)
        Me.FOS.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ReasonsForBeingUpheld.ResumeLayout(False)
        Me.ReasonsForBeingUpheld.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

    Friend WithEvents Detail As System.Windows.Forms.TextBox
    Friend WithEvents CloseWin As System.Windows.Forms.Button
    Friend WithEvents Status As System.Windows.Forms.ComboBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dteMade As DateLookup
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRedress As System.Windows.Forms.TextBox
    Friend WithEvents dteFOS As DateLookup
    Friend WithEvents dteRedress As DateLookup
    Friend WithEvents cboCompType As System.Windows.Forms.ComboBox
    Friend WithEvents cboCustType As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ClientName As System.Windows.Forms.Label
    Friend WithEvents Supervisor As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents FOSDecisionDate As DateLookup
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents FOSAmountPayOut As System.Windows.Forms.TextBox
    Friend WithEvents FOSFee As System.Windows.Forms.TextBox
    Friend WithEvents UpheldByFOS As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ReasonManaging As System.Windows.Forms.CheckBox
    Friend WithEvents ReasonNoClearReason As System.Windows.Forms.CheckBox
    Friend WithEvents ReasonBehaviour As System.Windows.Forms.CheckBox
    Friend WithEvents ReasonLostDocuments As System.Windows.Forms.CheckBox
    Friend WithEvents ReasonDelayed As System.Windows.Forms.CheckBox
    Friend WithEvents ReasonDocumentation As System.Windows.Forms.CheckBox
    Friend WithEvents ReasonMislead As System.Windows.Forms.CheckBox
    Friend WithEvents ReasonUpdates As System.Windows.Forms.CheckBox
    Friend WithEvents ReasonProduct As System.Windows.Forms.CheckBox
    Friend WithEvents ReasonLender As System.Windows.Forms.CheckBox
    Friend WithEvents ReasonCalls As System.Windows.Forms.CheckBox
    Friend WithEvents ThirdPartyName As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ReferredToThirdParty As System.Windows.Forms.CheckBox
    Friend WithEvents ThirdPartyReferralType As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents DateOfThirdPartyReferral As DateLookup
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents DateComplaintantNotifiedOfThirdPartyReferral As DateLookup
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents DatePIINotified As DateLookup
    Friend WithEvents DateApprovedByPII As DateLookup
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cboBusType As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents DaysTakenToResolve As System.Windows.Forms.TextBox
    Friend WithEvents PaymentSent As System.Windows.Forms.CheckBox
    Friend WithEvents PaymentOfferedToClient As System.Windows.Forms.CheckBox
    Friend WithEvents Complaintant As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ComplaintAgainst As System.Windows.Forms.ComboBox
    Friend WithEvents DateOfSale As DateLookup
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents dteClosed As DateLookup
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dteUpheld As DateLookup
    Friend WithEvents DateOrOutCome As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents CASStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ComplianceOfficer As System.Windows.Forms.ComboBox
    Friend WithEvents ReasonsForBeingUpheld As System.Windows.Forms.Panel
    Private WithEvents WeeksTakenToResolve As System.Windows.Forms.Label
    Friend WithEvents Withdrawn As System.Windows.Forms.CheckBox
    Friend WithEvents ReferredToFOS As System.Windows.Forms.CheckBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents PIINotified As System.Windows.Forms.CheckBox
    Friend WithEvents ThirdParty As System.Windows.Forms.Panel
    Friend WithEvents PII As System.Windows.Forms.Panel
    Friend WithEvents FOS As System.Windows.Forms.Panel
    Friend WithEvents DateFinalResponseSent As DateLookup
    Private WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents DateLetterSent As DateLookup
    Private WithEvents Label30 As System.Windows.Forms.Label
    Private WithEvents Deadline As System.Windows.Forms.Label
    Friend WithEvents OutCome As System.Windows.Forms.ComboBox
    Private WithEvents Label2 As System.Windows.Forms.Label
End Class
