Imports System
Imports System.Diagnostics
Imports System.Drawing
Imports System.Windows.Forms

Namespace FactFindNew
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FactFind
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Not components Is Nothing Then
                components.Dispose()
            End If
			If disposing AndAlso Not Controller Is Nothing Then
				Controller.Dispose(disposing)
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FactFind))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabClient1 = New System.Windows.Forms.TabPage()
        Me.ClientAdditonal1 = New crm.FactFindNew.ClientAdditional()
        Me.TabClientLanvalor = New System.Windows.Forms.TabPage()
        Me.ClientAdditionalLanvalor = New crm.FactFindNew.Lanvalor.ClientAdditional()
        Me.TabMortPref = New System.Windows.Forms.TabPage()
        Me.MortPrefs1 = New crm.MortPrefs()
        Me.TabNewMort = New System.Windows.Forms.TabPage()
        Me.NewProperty1 = New crm.FactFindNew.NewMortgage()
        Me.TabCurMort = New System.Windows.Forms.TabPage()
        Me.CurrentMortgage1 = New crm.FactFindNew.CurrentMortgage()
        Me.TabFinancials = New System.Windows.Forms.TabPage()
        Me.Financials1 = New crm.FactFindNew.Financials()
        Me.TabFinancialsLanvalor = New System.Windows.Forms.TabPage()
        Me.FinancialsLanvalor = New crm.FactFindNew.Lanvalor.Financials()
        Me.TabEmploy = New System.Windows.Forms.TabPage()
        Me.Employment = New crm.FactFindNew.Employment()
		Me.TabPlans = New System.Windows.Forms.TabPage()
		Me.RemoveExistingProductButton = New System.Windows.Forms.Button()
		Me.AddExistingProductButton = New System.Windows.Forms.Button()
		Me.ProductList1 = New crm.ProductList()
		Me.TabInsure = New System.Windows.Forms.TabPage()
        Me.InsuranceNeeds = New crm.FactFindNew.Insurance.InsuranceNeeds()
        Me.TabNotes = New System.Windows.Forms.TabPage()
        Me.Notes1 = New crm.Notes()
        Me.TabAffordabilityLanvalor = New System.Windows.Forms.TabPage()
        Me.AffordabilityControl1 = New crm.FactFindNew.Affordability()
        Me.TabEmployLanvalor = New System.Windows.Forms.TabPage()
        Me.EmploymentLanvalor = New crm.FactFindNew.Lanvalor.Employment()
        Me.TabCurMortLanvalor = New System.Windows.Forms.TabPage()
        Me.CurrentMortgageLanvalor = New crm.FactFindNew.Lanvalor.CurrentMortgage()
        Me.TabNewMortgLanvalor = New System.Windows.Forms.TabPage()
        Me.NewMortgageLanvalor = New crm.FactFindNew.Lanvalor.NewMortgage()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.chkMortgage = New System.Windows.Forms.CheckBox()
        Me.chkGI = New System.Windows.Forms.CheckBox()
        Me.chkLoan = New System.Windows.Forms.CheckBox()
        Me.lblCode = New System.Windows.Forms.Label()
        Me.lblGNetworkCode = New System.Windows.Forms.Label()
        Me.chkGI2 = New System.Windows.Forms.CheckBox()
        Me.ToolTipMessage = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabClient1.SuspendLayout()
        Me.TabClientLanvalor.SuspendLayout()
        Me.TabMortPref.SuspendLayout()
        Me.TabNewMort.SuspendLayout()
        Me.TabCurMort.SuspendLayout()
        Me.TabFinancials.SuspendLayout()
        Me.TabFinancialsLanvalor.SuspendLayout()
        Me.TabEmploy.SuspendLayout()
        Me.TabPlans.SuspendLayout()
        Me.TabInsure.SuspendLayout()
        Me.TabNotes.SuspendLayout()
        Me.TabAffordabilityLanvalor.SuspendLayout()
        Me.TabEmployLanvalor.SuspendLayout()
        Me.TabCurMortLanvalor.SuspendLayout()
        Me.TabNewMortgLanvalor.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabClient1)
        Me.TabControl1.Controls.Add(Me.TabClientLanvalor)
        Me.TabControl1.Controls.Add(Me.TabMortPref)
        Me.TabControl1.Controls.Add(Me.TabNewMort)
        Me.TabControl1.Controls.Add(Me.TabCurMort)
        Me.TabControl1.Controls.Add(Me.TabFinancials)
        Me.TabControl1.Controls.Add(Me.TabFinancialsLanvalor)
        Me.TabControl1.Controls.Add(Me.TabEmploy)
        Me.TabControl1.Controls.Add(Me.TabPlans)
        Me.TabControl1.Controls.Add(Me.TabInsure)
        Me.TabControl1.Controls.Add(Me.TabNotes)
        Me.TabControl1.Controls.Add(Me.TabAffordabilityLanvalor)
        Me.TabControl1.Controls.Add(Me.TabEmployLanvalor)
        Me.TabControl1.Controls.Add(Me.TabCurMortLanvalor)
        Me.TabControl1.Controls.Add(Me.TabNewMortgLanvalor)
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Location = New System.Drawing.Point(0, 22)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(776, 580)
        Me.TabControl1.TabIndex = 4
        '
        'TabClient1
        '
        Me.TabClient1.Controls.Add(Me.ClientAdditonal1)
        Me.TabClient1.ImageIndex = 0
        Me.TabClient1.Location = New System.Drawing.Point(4, 23)
        Me.TabClient1.Name = "TabClient1"
        Me.TabClient1.Size = New System.Drawing.Size(768, 553)
        Me.TabClient1.TabIndex = 1
        Me.TabClient1.Text = "Client Cont."
        Me.TabClient1.UseVisualStyleBackColor = True
        Me.TabClient1.Visible = False
        '
        'ClientAdditonal1
        '
        Me.ClientAdditonal1.FactFindType = Nothing
        Me.ClientAdditonal1.Location = New System.Drawing.Point(0, 8)
        Me.ClientAdditonal1.Name = "ClientAdditonal1"
        Me.ClientAdditonal1.Size = New System.Drawing.Size(792, 506)
        Me.ClientAdditonal1.TabIndex = 1
        '
        'TabClientLanvalor
        '
        Me.TabClientLanvalor.Controls.Add(Me.ClientAdditionalLanvalor)
        Me.TabClientLanvalor.Location = New System.Drawing.Point(4, 23)
        Me.TabClientLanvalor.Name = "TabClientLanvalor"
        Me.TabClientLanvalor.Size = New System.Drawing.Size(768, 553)
        Me.TabClientLanvalor.TabIndex = 10
        Me.TabClientLanvalor.Text = "Client Cont."
        Me.TabClientLanvalor.UseVisualStyleBackColor = True
        '
        'ClientAdditionalLanvalor
        '
        Me.ClientAdditionalLanvalor.FactFindType = ""
        Me.ClientAdditionalLanvalor.Location = New System.Drawing.Point(0, 8)
        Me.ClientAdditionalLanvalor.Name = "ClientAdditionalLanvalor"
        Me.ClientAdditionalLanvalor.Size = New System.Drawing.Size(712, 506)
        Me.ClientAdditionalLanvalor.TabIndex = 0
        '
        'TabMortPref
        '
        Me.TabMortPref.Controls.Add(Me.MortPrefs1)
        Me.TabMortPref.ImageIndex = 0
        Me.TabMortPref.Location = New System.Drawing.Point(4, 23)
        Me.TabMortPref.Name = "TabMortPref"
        Me.TabMortPref.Size = New System.Drawing.Size(768, 553)
        Me.TabMortPref.TabIndex = 0
        Me.TabMortPref.Text = "Preferences"
        Me.TabMortPref.UseVisualStyleBackColor = True
        '
        'MortPrefs1
        '
        Me.MortPrefs1.BackColor = System.Drawing.Color.Transparent
        Me.MortPrefs1.LanvalorFactFindType = crm.FactFindNew.Lanvalor.FactFindType.NotKnown
        Me.MortPrefs1.Location = New System.Drawing.Point(8, 8)
        Me.MortPrefs1.Name = "MortPrefs1"
        Me.MortPrefs1.Size = New System.Drawing.Size(757, 545)
        Me.MortPrefs1.TabIndex = 0
        '
        'TabNewMort
        '
        Me.TabNewMort.Controls.Add(Me.NewProperty1)
        Me.TabNewMort.ImageIndex = 0
        Me.TabNewMort.Location = New System.Drawing.Point(4, 23)
        Me.TabNewMort.Name = "TabNewMort"
        Me.TabNewMort.Size = New System.Drawing.Size(768, 553)
        Me.TabNewMort.TabIndex = 5
        Me.TabNewMort.Text = "New Mortgage"
        Me.TabNewMort.UseVisualStyleBackColor = True
        '
        'NewProperty1
        '
        Me.NewProperty1.BackColor = System.Drawing.Color.Transparent
        Me.NewProperty1.FactFindType = Nothing
        Me.NewProperty1.Location = New System.Drawing.Point(0, 3)
        Me.NewProperty1.Margin = New System.Windows.Forms.Padding(0)
        Me.NewProperty1.Name = "NewProperty1"
        Me.NewProperty1.Size = New System.Drawing.Size(768, 514)
        Me.NewProperty1.TabIndex = 0
        '
        'TabCurMort
        '
        Me.TabCurMort.Controls.Add(Me.CurrentMortgage1)
        Me.TabCurMort.Location = New System.Drawing.Point(4, 23)
        Me.TabCurMort.Name = "TabCurMort"
        Me.TabCurMort.Size = New System.Drawing.Size(768, 553)
        Me.TabCurMort.TabIndex = 4
        Me.TabCurMort.Text = "Current Mortgage"
        Me.TabCurMort.UseVisualStyleBackColor = True
        '
        'CurrentMortgage1
        '
        Me.CurrentMortgage1.Location = New System.Drawing.Point(4, 4)
        Me.CurrentMortgage1.Name = "CurrentMortgage1"
        Me.CurrentMortgage1.Size = New System.Drawing.Size(749, 513)
        Me.CurrentMortgage1.TabIndex = 0
        '
        'TabFinancials
        '
        Me.TabFinancials.Controls.Add(Me.Financials1)
        Me.TabFinancials.ImageIndex = 0
        Me.TabFinancials.Location = New System.Drawing.Point(4, 23)
        Me.TabFinancials.Name = "TabFinancials"
        Me.TabFinancials.Size = New System.Drawing.Size(768, 553)
        Me.TabFinancials.TabIndex = 3
        Me.TabFinancials.Text = "Financials"
        Me.TabFinancials.UseVisualStyleBackColor = True
        '
        'Financials1
        '
        Me.Financials1.FactFindType = ""
        Me.Financials1.Location = New System.Drawing.Point(8, 8)
        Me.Financials1.Name = "Financials1"
        Me.Financials1.Size = New System.Drawing.Size(712, 456)
        Me.Financials1.TabIndex = 0
        '
        'TabFinancialsLanvalor
        '
        Me.TabFinancialsLanvalor.Controls.Add(Me.FinancialsLanvalor)
        Me.TabFinancialsLanvalor.Location = New System.Drawing.Point(4, 23)
        Me.TabFinancialsLanvalor.Name = "TabFinancialsLanvalor"
        Me.TabFinancialsLanvalor.Size = New System.Drawing.Size(768, 553)
        Me.TabFinancialsLanvalor.TabIndex = 11
        Me.TabFinancialsLanvalor.Text = "Financials"
        Me.TabFinancialsLanvalor.UseVisualStyleBackColor = True
        '
        'FinancialsLanvalor
        '
        Me.FinancialsLanvalor.LanvalorFactFindType = crm.FactFindNew.Lanvalor.FactFindType.NotKnown
        Me.FinancialsLanvalor.FactFindType = ""
        Me.FinancialsLanvalor.Location = New System.Drawing.Point(8, 8)
        Me.FinancialsLanvalor.Name = "FinancialsLanvalor"
        Me.FinancialsLanvalor.Size = New System.Drawing.Size(742, 485)
        Me.FinancialsLanvalor.TabIndex = 0
        '
        'TabEmploy
        '
        Me.TabEmploy.Controls.Add(Me.Employment)
        Me.TabEmploy.ImageIndex = 0
        Me.TabEmploy.Location = New System.Drawing.Point(4, 23)
        Me.TabEmploy.Name = "TabEmploy"
        Me.TabEmploy.Size = New System.Drawing.Size(768, 553)
        Me.TabEmploy.TabIndex = 2
        Me.TabEmploy.Text = "Employment"
        Me.TabEmploy.UseVisualStyleBackColor = True
        Me.TabEmploy.Visible = False
        '
        'Employment
        '
        Me.Employment.FactFindType = Nothing
        Me.Employment.Location = New System.Drawing.Point(8, 0)
        Me.Employment.Name = "Employment"
        Me.Employment.Size = New System.Drawing.Size(720, 538)
        Me.Employment.TabIndex = 1
        '
	    'TabPlans
	    '
	    Me.TabPlans.Controls.Add(Me.RemoveExistingProductButton)
	    Me.TabPlans.Controls.Add(Me.AddExistingProductButton)
	    Me.TabPlans.Controls.Add(Me.ProductList1)
	    Me.TabPlans.Location = New System.Drawing.Point(4, 23)
	    Me.TabPlans.Name = "TabPlans"
	    Me.TabPlans.Size = New System.Drawing.Size(768, 553)
	    Me.TabPlans.TabIndex = 7
	    Me.TabPlans.Text = "Existing Plans"
	    Me.TabPlans.UseVisualStyleBackColor = True
		'
		'RemoveExistingProductButton
		'
		Me.RemoveExistingProductButton.Location = New System.Drawing.Point(578, 350)
		Me.RemoveExistingProductButton.Name = "RemoveExistingProductButton"
		Me.RemoveExistingProductButton.Size = New System.Drawing.Size(173, 26)
		Me.RemoveExistingProductButton.TabIndex = 2
		Me.RemoveExistingProductButton.Text = "Remove existing product"
		Me.RemoveExistingProductButton.UseVisualStyleBackColor = True
		'
		'AddExistingProductButton
		'
		Me.AddExistingProductButton.Location = New System.Drawing.Point(397, 350)
		Me.AddExistingProductButton.Name = "AddExistingProductButton"
		Me.AddExistingProductButton.Size = New System.Drawing.Size(173, 26)
		Me.AddExistingProductButton.TabIndex = 1
		Me.AddExistingProductButton.Text = "Add existing product"
		Me.AddExistingProductButton.UseVisualStyleBackColor = True
		'
		'ProductList1
		'
		Me.ProductList1.LanvalorFactFindType = crm.FactFindNew.Lanvalor.FactFindType.NotKnown
		Me.ProductList1.InsuranceMode = True
		Me.ProductList1.Location = New System.Drawing.Point(8, 16)
		Me.ProductList1.Name = "ProductList1"
		Me.ProductList1.ShowAll = False
		Me.ProductList1.ShowAllCurrent = False
		Me.ProductList1.Size = New System.Drawing.Size(752, 328)
		Me.ProductList1.TabIndex = 0
		'
		'TabInsure
		'
		Me.TabInsure.Controls.Add(Me.InsuranceNeeds)
		Me.TabInsure.ImageIndex = 0
		Me.TabInsure.Location = New System.Drawing.Point(4, 23)
		Me.TabInsure.Name = "TabInsure"
		Me.TabInsure.Size = New System.Drawing.Size(768, 553)
		Me.TabInsure.TabIndex = 6
		Me.TabInsure.Text = "Insurance"
		Me.TabInsure.UseVisualStyleBackColor = True
		'
		'InsuranceNeeds
		'
		Me.InsuranceNeeds.Controller = Nothing
		Me.InsuranceNeeds.FactFindController = Nothing
		Me.InsuranceNeeds.Location = New System.Drawing.Point(9, 9)
		Me.InsuranceNeeds.MortgageAmount = 0
		Me.InsuranceNeeds.Name = "InsuranceNeeds"
		Me.InsuranceNeeds.Size = New System.Drawing.Size(747, 530)
		Me.InsuranceNeeds.TabIndex = 0
		'
		'TabNotes
		'
		Me.TabNotes.Controls.Add(Me.Notes1)
		Me.TabNotes.Location = New System.Drawing.Point(4, 23)
		Me.TabNotes.Name = "TabNotes"
		Me.TabNotes.Size = New System.Drawing.Size(768, 553)
		Me.TabNotes.TabIndex = 8
		Me.TabNotes.Text = "Notes"
		Me.TabNotes.UseVisualStyleBackColor = True
		Me.TabNotes.Visible = False
		'
		'Notes1
		'
		Me.Notes1.Location = New System.Drawing.Point(16, 16)
		Me.Notes1.Name = "Notes1"
		Me.Notes1.NotesContext = crm.Notes.NotesContextEnum.Insurance
		Me.Notes1.ReadOnly = True
		Me.Notes1.Size = New System.Drawing.Size(728, 472)
		Me.Notes1.TabIndex = 1
		'
		'TabAffordabilityLanvalor
		'
		Me.TabAffordabilityLanvalor.Controls.Add(Me.AffordabilityControl1)
		Me.TabAffordabilityLanvalor.ImageIndex = 0
		Me.TabAffordabilityLanvalor.Location = New System.Drawing.Point(4, 23)
		Me.TabAffordabilityLanvalor.Name = "TabAffordabilityLanvalor"
		Me.TabAffordabilityLanvalor.Padding = New System.Windows.Forms.Padding(3)
		Me.TabAffordabilityLanvalor.Size = New System.Drawing.Size(768, 553)
		Me.TabAffordabilityLanvalor.TabIndex = 9
		Me.TabAffordabilityLanvalor.Text = "Affordability"
		Me.TabAffordabilityLanvalor.UseVisualStyleBackColor = True
		'
		'AffordabilityControl1
		'
		Me.AffordabilityControl1.Location = New System.Drawing.Point(0, 0)
		Me.AffordabilityControl1.Name = "AffordabilityControl1"
		Me.AffordabilityControl1.Size = New System.Drawing.Size(780, 508)
		Me.AffordabilityControl1.TabIndex = 0
		'
		'TabEmployLanvalor
		'
		Me.TabEmployLanvalor.Controls.Add(Me.EmploymentLanvalor)
		Me.TabEmployLanvalor.ImageIndex = 0
		Me.TabEmployLanvalor.Location = New System.Drawing.Point(4, 23)
		Me.TabEmployLanvalor.Name = "TabEmployLanvalor"
		Me.TabEmployLanvalor.Size = New System.Drawing.Size(768, 553)
		Me.TabEmployLanvalor.TabIndex = 12
		Me.TabEmployLanvalor.Text = "Employment"
		Me.TabEmployLanvalor.UseVisualStyleBackColor = True
		'
		'EmploymentLanvalor
		'
		Me.EmploymentLanvalor.LanvalorFactFindType = crm.FactFindNew.Lanvalor.FactFindType.NotKnown
		Me.EmploymentLanvalor.FactFindType = Nothing
		Me.EmploymentLanvalor.Location = New System.Drawing.Point(3, 3)
		Me.EmploymentLanvalor.Name = "EmploymentLanvalor"
		Me.EmploymentLanvalor.Size = New System.Drawing.Size(733, 553)
		Me.EmploymentLanvalor.TabIndex = 0
		'
		'TabCurMortLanvalor
		'
		Me.TabCurMortLanvalor.Controls.Add(Me.CurrentMortgageLanvalor)
		Me.TabCurMortLanvalor.Location = New System.Drawing.Point(4, 23)
		Me.TabCurMortLanvalor.Name = "TabCurMortLanvalor"
		Me.TabCurMortLanvalor.Size = New System.Drawing.Size(768, 553)
		Me.TabCurMortLanvalor.TabIndex = 13
		Me.TabCurMortLanvalor.Text = "Current Mortg."
		Me.TabCurMortLanvalor.UseVisualStyleBackColor = True
		'
		'CurrentMortgageLanvalor
		'
		Me.CurrentMortgageLanvalor.LanvalorFactFindType = crm.FactFindNew.Lanvalor.FactFindType.NotKnown
		Me.CurrentMortgageLanvalor.Location = New System.Drawing.Point(4, 4)
		Me.CurrentMortgageLanvalor.Name = "CurrentMortgageLanvalor"
		Me.CurrentMortgageLanvalor.Size = New System.Drawing.Size(761, 513)
		Me.CurrentMortgageLanvalor.TabIndex = 0
		'
		'TabNewMortgLanvalor
		'
		Me.TabNewMortgLanvalor.Controls.Add(Me.NewMortgageLanvalor)
		Me.TabNewMortgLanvalor.Location = New System.Drawing.Point(4, 23)
		Me.TabNewMortgLanvalor.Name = "TabNewMortgLanvalor"
		Me.TabNewMortgLanvalor.Size = New System.Drawing.Size(768, 553)
		Me.TabNewMortgLanvalor.TabIndex = 14
		Me.TabNewMortgLanvalor.Text = "New Mortg."
		Me.TabNewMortgLanvalor.UseVisualStyleBackColor = True
		'
		'NewMortgageLanvalor
		'
		Me.NewMortgageLanvalor.BackColor = System.Drawing.Color.Transparent
		Me.NewMortgageLanvalor.LanvalorFactFindType = crm.FactFindNew.Lanvalor.FactFindType.NotKnown
		Me.NewMortgageLanvalor.FactFindType = Nothing
		Me.NewMortgageLanvalor.Location = New System.Drawing.Point(0, 4)
		Me.NewMortgageLanvalor.Margin = New System.Windows.Forms.Padding(0)
		Me.NewMortgageLanvalor.Name = "NewMortgageLanvalor"
		Me.NewMortgageLanvalor.Size = New System.Drawing.Size(714, 513)
		Me.NewMortgageLanvalor.TabIndex = 0
		'
		'ImageList1
		'
		Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
		Me.ImageList1.Images.SetKeyName(0, "")
		Me.ImageList1.Images.SetKeyName(1, "")
		'
		'chkMortgage
		'
		Me.chkMortgage.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.chkMortgage.Location = New System.Drawing.Point(0, 0)
		Me.chkMortgage.Name = "chkMortgage"
		Me.chkMortgage.Size = New System.Drawing.Size(96, 16)
		Me.chkMortgage.TabIndex = 0
		Me.chkMortgage.Text = "Mortgage"
		'
		'chkGI
		'
		Me.chkGI.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.chkGI.Location = New System.Drawing.Point(112, 0)
		Me.chkGI.Name = "chkGI"
		Me.chkGI.Size = New System.Drawing.Size(104, 16)
		Me.chkGI.TabIndex = 1
		Me.chkGI.Text = "Protection/GI"
		'
		'chkLoan
		'
		Me.chkLoan.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.chkLoan.Location = New System.Drawing.Point(240, 0)
		Me.chkLoan.Name = "chkLoan"
		Me.chkLoan.Size = New System.Drawing.Size(104, 16)
		Me.chkLoan.TabIndex = 2
		Me.chkLoan.Text = "Secured Loan"
		'
		'lblCode
		'
		Me.lblCode.Location = New System.Drawing.Point(480, 0)
		Me.lblCode.Name = "lblCode"
		Me.lblCode.Size = New System.Drawing.Size(104, 16)
		Me.lblCode.TabIndex = 9
		Me.lblCode.Text = "GlobalApp.Network_Code:"
		Me.lblCode.Visible = False
		'
		'lblGNetworkCode
		'
		Me.lblGNetworkCode.BackColor = System.Drawing.SystemColors.ActiveCaptionText
		Me.lblGNetworkCode.Location = New System.Drawing.Point(592, 0)
		Me.lblGNetworkCode.Name = "lblGNetworkCode"
		Me.lblGNetworkCode.Size = New System.Drawing.Size(128, 16)
		Me.lblGNetworkCode.TabIndex = 10
		Me.lblGNetworkCode.Text = "Label1"
		Me.lblGNetworkCode.Visible = False
		'
		'chkGI2
		'
		Me.chkGI2.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.chkGI2.Location = New System.Drawing.Point(352, 0)
		Me.chkGI2.Name = "chkGI2"
		Me.chkGI2.Size = New System.Drawing.Size(104, 16)
		Me.chkGI2.TabIndex = 3
		Me.chkGI2.Text = "GI"
		Me.chkGI2.Visible = False
		'
		'FactFind
		'
		Me.Controls.Add(Me.chkGI2)
		Me.Controls.Add(Me.lblGNetworkCode)
		Me.Controls.Add(Me.lblCode)
		Me.Controls.Add(Me.chkLoan)
		Me.Controls.Add(Me.chkGI)
		Me.Controls.Add(Me.chkMortgage)
		Me.Controls.Add(Me.TabControl1)
		Me.Name = "FactFind"
		Me.Size = New System.Drawing.Size(792, 620)
		Me.TabControl1.ResumeLayout(False)
		Me.TabClient1.ResumeLayout(False)
		Me.TabClientLanvalor.ResumeLayout(False)
		Me.TabMortPref.ResumeLayout(False)
		Me.TabNewMort.ResumeLayout(False)
		Me.TabCurMort.ResumeLayout(False)
		Me.TabFinancials.ResumeLayout(False)
		Me.TabFinancialsLanvalor.ResumeLayout(False)
		Me.TabEmploy.ResumeLayout(False)
		Me.TabPlans.ResumeLayout(False)
		Me.TabInsure.ResumeLayout(False)
		Me.TabNotes.ResumeLayout(False)
		Me.TabAffordabilityLanvalor.ResumeLayout(False)
		Me.TabEmployLanvalor.ResumeLayout(False)
		Me.TabCurMortLanvalor.ResumeLayout(False)
		Me.TabNewMortgLanvalor.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents ToolTipMessage As System.Windows.Forms.ToolTip
    Friend WithEvents TabMortPref As System.Windows.Forms.TabPage
    Friend WithEvents TabClient1 As System.Windows.Forms.TabPage
    Friend WithEvents TabEmploy As System.Windows.Forms.TabPage
    Friend WithEvents ClientAdditonal1 As crm.FactFindNew.ClientAdditional
    Friend WithEvents MortPrefs1 As crm.MortPrefs
    Friend WithEvents Employment As crm.FactFindNew.Employment
    Friend WithEvents TabInsure As System.Windows.Forms.TabPage
	Friend WithEvents TabPlans As System.Windows.Forms.TabPage
	Friend WithEvents TabCurMort As System.Windows.Forms.TabPage
    Friend WithEvents TabFinancials As System.Windows.Forms.TabPage
	Friend WithEvents TabNewMort As System.Windows.Forms.TabPage
    Friend WithEvents chkGI As System.Windows.Forms.CheckBox
    Friend WithEvents Financials1 As crm.FactFindNew.Financials
    Friend WithEvents NewProperty1 As crm.FactFindNew.NewMortgage
    Friend WithEvents InsuranceNeeds As crm.FactFindNew.Insurance.InsuranceNeeds
    Friend WithEvents ProductList1 As crm.ProductList
    Friend WithEvents TabNotes As System.Windows.Forms.TabPage
    Friend WithEvents Notes1 As crm.Notes
    Friend WithEvents chkLoan As System.Windows.Forms.CheckBox
    Friend WithEvents lblCode As System.Windows.Forms.Label
    Friend WithEvents lblGNetworkCode As System.Windows.Forms.Label
    Friend WithEvents chkGI2 As System.Windows.Forms.CheckBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TabAffordabilityLanvalor As System.Windows.Forms.TabPage
    Friend WithEvents AffordabilityControl1 As crm.FactFindNew.Affordability
    Friend WithEvents TabClientLanvalor As System.Windows.Forms.TabPage
    Friend WithEvents ClientAdditionalLanvalor As crm.FactFindNew.Lanvalor.ClientAdditional
    Friend WithEvents TabFinancialsLanvalor As System.Windows.Forms.TabPage
    Friend WithEvents FinancialsLanvalor As crm.FactFindNew.Lanvalor.Financials
    Friend WithEvents TabEmployLanvalor As System.Windows.Forms.TabPage
    Friend WithEvents EmploymentLanvalor As crm.FactFindNew.Lanvalor.Employment
    Friend WithEvents TabCurMortLanvalor As System.Windows.Forms.TabPage
    Friend WithEvents CurrentMortgage1 As crm.FactFindNew.CurrentMortgage
    Friend WithEvents CurrentMortgageLanvalor As crm.FactFindNew.Lanvalor.CurrentMortgage
    Friend WithEvents TabNewMortgLanvalor As System.Windows.Forms.TabPage
    Friend WithEvents NewMortgageLanvalor As crm.FactFindNew.Lanvalor.NewMortgage
    Friend WithEvents chkMortgage As System.Windows.Forms.CheckBox
    Public WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents RemoveExistingProductButton As System.Windows.Forms.Button
	Friend WithEvents AddExistingProductButton As System.Windows.Forms.Button

End Class
End Namespace
