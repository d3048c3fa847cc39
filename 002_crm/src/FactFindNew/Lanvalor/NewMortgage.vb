' Adapts the shared new-mortgage screen to the Lanvalor fact-find types, where the FactFindType
' decides which loan and property fields apply and which must be filled in. LoadData records the
' type, lets the base class load its rows, copies the extra columns from m_ffMort and m_ffProp
' into controls, and fills in a default loan type. It then lays out the screen, applies the
' mandatory rules and decides whether the cost-of-moving button appears. Those steps run in that
' order because later steps re-show controls that earlier ones hide. The mandatory rules depend on
' the type and on m_Client2.InitialClientPosition. SaveData writes the same extra columns back
' after the base save.
Option Strict Off
Imports crm.FactFindNew
Imports crmDBA.DataAccess
Imports crmDBA.ClientDataSet
Imports System.Windows.Forms.Control

Namespace FactFindNew.Lanvalor

	Public Class NewMortgage
		Inherits crm.FactFindNew.NewMortgage

		''' <summary>
		''' Set first thing in LoadData, so the layout, the mandatory rules and the event handlers
		''' all read the type that was passed in.
		''' </summary>
		Private _objLanvalorFactfindType As FactFindType

		Public Sub New()
			MyBase.New(True)
			InitializeComponent()
		End Sub

		Public Property LanvalorFactFindType() As FactFindType
			Get
				Return Me._objLanvalorFactfindType
			End Get
			Set(ByVal Value As FactFindType)
				Me._objLanvalorFactfindType = Value
			End Set
		End Property

		Public Overrides ReadOnly Property IsComplete() As Boolean
			Get
				Return MyBase.IsComplete()
			End Get
		End Property

		''' <summary>
		''' Runs after SetLoanTypeDefault and before InitializeMandatoryStatus. That later step can
		''' show or hide the expected-rent controls again for each client position, and
		''' ShowCostOfMovingButton can undo the Visible = False set on btnCostOfMovingAnalysis here.
		''' </summary>
		Private Sub InitializeNewMortgageControl()

			Me.Label5.Text = "Purchase Price/Valuation £"
			Me.btnCostOfMovingAnalysis.Visible = False
			Me.lblExpectedRent.Text = "Expected Rental"

			'---expected rental
			Me.pnlPink.Visible = True
			Me.pnlPink.Enabled = True

			'---property questions
			Me.lblAboveCP.Enabled = False
			Me.optAboveCP.Enabled = False
			Me.lblAboveCP.Visible = False
			Me.optAboveCP.Visible = False
			Me.lblTenant.Enabled = False
			Me.txtTenant.Enabled = False
			Me.lblTenant.Visible = False
			Me.txtTenant.Visible = False
			Me.lblBusType.Enabled = False
			Me.txtBusType.Enabled = False
			Me.lblBusType.Visible = False
			Me.txtBusType.Visible = False
			Me.lblFlatFloor.Enabled = False
			Me.txtFlatFloor.Enabled = False
			Me.lblFlatFloor.Visible = False
			Me.txtFlatFloor.Visible = False
			Me.lblStoreys.Enabled = False
			Me.txtStoreys.Enabled = False
			Me.lblStoreys.Visible = False
			Me.txtStoreys.Visible = False
			Me.Label18.Enabled = False
			Me.optExLA.Enabled = False
			Me.Label18.Visible = False
			Me.optExLA.Visible = False
			Me.lblNewBuild.Enabled = False
			Me.optNewBuild.Enabled = False
			Me.lblNewBuild.Visible = False
			Me.optNewBuild.Visible = False

			'---remortgage specific stuff
			If Me.LanvalorFactFindType = Lanvalor.FactFindType.ProtectionOnly Then
				' ProtectionOnly gets no borrowing requirement, so the loan and
				' additional-borrowing inputs are locked and the property tab is removed from the
				' TabControl.
				Me.cboLoanType.Enabled = False
				Me.Label20.Enabled = False
				Me.optAddBorrow.Enabled = False
				Me.pnlAddBorrow.Enabled = False
				Me.txtAddAmount.Enabled = False
				Me.txtAddReason.Enabled = False
				Me.txtCostOfMoving.Enabled = False
				Me.lblCostOfMoving.Enabled = False
				Me.TabControl1.TabPages.Remove(Me.TabProperty)
			End If

		End Sub

		''' <summary>
		''' Alerts use back colour, apply only to the Lanvalor version, and report against the
		''' given container.
		''' </summary>
		Private Sub SetMandatoryStatus(ByVal pobjControl As System.Windows.Forms.Control, _
			ByVal pobjContainer As System.Windows.Forms.Control, _
			ByVal pblnMandatory As Boolean)

			Me.mandatoryExtenderNewMortgage.SetAlertStyle(pobjControl, crm.MandatoryExtender.AlertStyle.BackColour)
			Me.mandatoryExtenderNewMortgage.SetClients(pobjControl, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor})
			Me.mandatoryExtenderNewMortgage.SetContainer(pobjControl, pobjContainer)
			' Each call replaces the earlier settings for that control. The optOnlyProp handler
			' relies on this when it passes False, so the same control can stop being mandatory.
			Me.mandatoryExtenderNewMortgage.SetMandatory(pobjControl, pblnMandatory)

		End Sub

		''' <summary>
		''' A ProtectionOnly type adds no mandatory fields in either mortgage block. MortgageFound also
		''' covers term and property. Positions other than those listed in the Select Case change
		''' nothing. For buy-to-let, MortgageFound makes the 40 percent question mandatory, while
		''' MortgageLooking only enables it.
		''' </summary>
		Protected Overrides Sub InitializeMandatoryStatus()

			'---mortgage
			'---- Equity Available
			If Me.LanvalorFactFindType <> Lanvalor.FactFindType.ProtectionOnly Then
				' Applies to both MortgageFound and MortgageLooking, and to any type other than
				' ProtectionOnly.
				Me.SetMandatoryStatus(Me.txtEquitySavingsAvailable, Me.TabPage1, True)
			End If

			'---property
			If Me.LanvalorFactFindType = Lanvalor.FactFindType.MortgageFound Then
				'---do some RE-Mortgage fields also
				Me.SetMandatoryStatus(Me.numTerm, Me.TabPage1, True)

				'---property address components
				Me.MortProperty.pAddress.IsRequired = True
				' The property sub-control has its own SetMandatoryStatus, which takes the version
				' directly and no container.
				Me.MortProperty.SetMandatoryStatus(Me.MortProperty.YearBuilt, True, crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor)
				Me.MortProperty.SetMandatoryStatus(Me.MortProperty.Bedrooms, True, crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor)
				Me.MortProperty.SetMandatoryStatus(Me.MortProperty.PropType, True, crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor)

				'---rest of property settings
				Me.SetMandatoryStatus(Me.cboTenure, Me.TabProperty, True)
				Me.SetMandatoryStatus(Me.txtLease, Me.PanelLease, True)
				Me.SetMandatoryStatus(Me.OptPropNonStd, Me.TabProperty, True)
				Me.SetMandatoryStatus(Me.optOnlyProp, Me.TabProperty, True)
				' The position is lowercased before matching, so "BTL - Purchase" matches "btl -
				' purchase". A position that matches no case, or an empty one, leaves shared
				' ownership, the 40 percent question and the rental fields as they were.
				Select Case m_Client2.InitialClientPosition.ToLower
					Case "first time buyer", "homemover", "remortgage"
						Me.SetMandatoryStatus(Me.optSharedOwner, Me.TabProperty, True)
						' Residential positions have no buy-to-let questions, so those controls
						' are disabled and the expected-rent pair is hidden.
						Me.lbl40PercentQuestion.Enabled = False
						Me.opt40PercentQuestion.Enabled = False
						Me.lblMainReasonForBuying.Enabled = False
						Me.txtMainReasonForBuying.Enabled = False
						Me.lblExpectedRent.Enabled = False
						Me.txtExpectedIncome.Enabled = False
						Me.lblExpectedRent.Visible = False
						Me.txtExpectedIncome.Visible = False
					Case "btl - purchase", "btl - remortgage"
						' Buy-to-let makes shared ownership not apply, so that option and its
						' label are disabled rather than made mandatory.
						Me.optSharedOwner.Enabled = False
						Me.Label7.Enabled = False
						Me.SetMandatoryStatus(Me.opt40PercentQuestion, Me.TabProperty, True)
						Me.txtExpectedIncome.Enabled = True
						Me.txtExpectedIncome.Visible = True
						Me.lblExpectedRent.Enabled = True
						Me.lblExpectedRent.Visible = True
						Me.SetMandatoryStatus(Me.txtMainReasonForBuying, Me.TabProperty, True)
						Me.SetMandatoryStatus(Me.txtExpectedIncome, Me.pnlPink, True)
				End Select
			End If

			'---new mortgage
			If Me.LanvalorFactFindType <> Lanvalor.FactFindType.ProtectionOnly Then
				'---- Borrowing Requirement
				Me.SetMandatoryStatus(Me.cboLoanType, Me.TabPage1, True)
				Me.SetMandatoryStatus(Me.numHouseAmount, Me.TabPage1, True)
				Me.SetMandatoryStatus(Me.numLoanAmount, Me.TabPage1, True)
				Me.SetMandatoryStatus(Me.optAddBorrow, Me.TabPage1, True)
				' Additional-borrowing amount and reason are registered against pnlAddBorrow
				' instead of TabPage1.
				Me.SetMandatoryStatus(Me.txtAddAmount, Me.pnlAddBorrow, True)
				Me.SetMandatoryStatus(Me.txtAddReason, Me.pnlAddBorrow, True)

				'---- Deposit Amount
				Me.SetMandatoryStatus(Me.numDeposit, Me.TabPage1, True)

				'--- Deposit / Equity source
				Me.SetMandatoryStatus(Me.txtDepsitSource, Me.TabPage1, True)
				' Repeats the position switch for MortgageLooking, because the property block
				' above runs only for MortgageFound. Here the 40 percent question is enabled but
				' not marked mandatory.
				If Me.LanvalorFactFindType = Lanvalor.FactFindType.MortgageLooking Then
					Select Case m_Client2.InitialClientPosition.ToLower
						Case "first time buyer", "homemover", "remortgage"
							Me.SetMandatoryStatus(Me.optSharedOwner, Me.TabProperty, True)
							Me.lbl40PercentQuestion.Enabled = False
							Me.opt40PercentQuestion.Enabled = False
							Me.lblMainReasonForBuying.Enabled = False
							Me.txtMainReasonForBuying.Enabled = False
							Me.lblExpectedRent.Enabled = False
							Me.txtExpectedIncome.Enabled = False
							Me.lblExpectedRent.Visible = False
							Me.txtExpectedIncome.Visible = False
						Case "btl - purchase", "btl - remortgage"
							Me.Label7.Enabled = False
							Me.optSharedOwner.Enabled = False
							Me.lbl40PercentQuestion.Enabled = True
							Me.opt40PercentQuestion.Enabled = True
							Me.lblMainReasonForBuying.Enabled = True
							Me.txtMainReasonForBuying.Enabled = True
							Me.SetMandatoryStatus(Me.txtMainReasonForBuying, Me.TabProperty, True)
							Me.lblExpectedRent.Enabled = True
							Me.txtExpectedIncome.Enabled = True
							Me.lblExpectedRent.Visible = True
							Me.txtExpectedIncome.Visible = True
							Me.SetMandatoryStatus(Me.txtExpectedIncome, Me.pnlPink, True)
					End Select
				End If
			End If

		End Sub

		''' <summary>
		''' The base load must run before the copies below, because they read m_ffMort and m_ffProp.
		''' </summary>
		Public Overrides Sub LoadData(ByRef pobjClientData As crmDBA.Client, ByVal pobjLanvalorFactFindType As FactFindType)

			'---set this object's finds variable, so that it's available early
			Me.LanvalorFactFindType = pobjLanvalorFactFindType

			'---load up the data that the current user can see
			MyBase.LoadData(pobjClientData)

			'---second row, better Default Data
			If Not m_ffMort.IsEquityAvailableNull Then Me.txtEquitySavingsAvailable.Value = m_ffMort.EquityAvailable
			' Each column is copied only when it is not null. A null column leaves the control
			' with whatever value it already had.
			If Not m_ffMort.IsCostOfMovingNull Then Me.txtCostOfMoving.Value = m_ffMort.CostOfMoving
			If Not m_ffProp.IsFortyPercentOccupationBTLNull Then Me.opt40PercentQuestion.SetValue(m_ffProp.FortyPercentOccupationBTL)
			If Not m_ffProp.IsMainReasonForBuyingBTLNull Then Me.txtMainReasonForBuying.Text = m_ffProp.MainReasonForBuyingBTL
			If Not m_ffMort.IsBTL_ExpectedRentalIncomeNull Then Me.txtExpectedIncome.Value = m_ffMort.BTL_ExpectedRentalIncome

			'---should a LoanType be set by default?
			Me.SetLoanTypeDefault()

			'----set up the screen as we need it
			Me.InitializeNewMortgageControl()

			'---set the mandatory status for the controls that are mandatory
			Me.InitializeMandatoryStatus()

			' Must run after InitializeNewMortgageControl, which always hides the button. Without
			' this later call the button would stay hidden even when a template is set.
			Me.ShowCostOfMovingButton()

		End Sub

		Overloads Sub ShowCostOfMovingButton()

			Dim costOfMovingTemplateStr As String

			' A user with no CostOfMovingTemplate setting gets the empty default, which hides the
			' button.
			costOfMovingTemplateStr = crm.GlobalApp.User.GetValue("CostOfMovingTemplate", "")

			If costOfMovingTemplateStr <> "" Then
				Me.btnCostOfMovingAnalysis.Visible = True
				' Stores the template reference on the button so the click handler can pass it on.
				Me.btnCostOfMovingAnalysis.Tag = costOfMovingTemplateStr
			Else
				Me.btnCostOfMovingAnalysis.Visible = False
			End If

		End Sub

		Public Overrides Sub SaveData()

			Dim dr As DataRow

			' The base save runs first. The extra columns below are then written to the same
			' m_ffMort and m_ffProp rows.
			MyBase.SaveData()

			'---save all the controls on this form
			dr = Me.m_ffMort
			Call updateNumeric(dr, "EquityAvailable", Me.txtEquitySavingsAvailable.Text)
			dr = Me.m_ffMort
			Call updateNumeric(dr, "CostOfMoving", Me.txtCostOfMoving.Text)

			dr = Me.m_ffProp
			Me.opt40PercentQuestion.SaveValue(dr, "FortyPercentOccupationBTL")
			dr = Me.m_ffProp
			Call updateString(dr, "MainReasonForBuyingBTL", Me.txtMainReasonForBuying.Text)

			dr = Me.m_ffMort
			Call updateNumeric(dr, "BTL_ExpectedRentalIncome", Me.txtExpectedIncome.Text)
		End Sub

		''' <summary>
		''' Fills in the loan type only when it is blank, so a value loaded from saved data is kept.
		''' For example, a blank box with position "Homemover" becomes "House Move". Positions not
		''' listed leave the box blank.
		''' </summary>
		Private Sub SetLoanTypeDefault()

			'-----LoanType
			If Me.cboLoanType.Text.Trim = String.Empty Then
				Select Case m_Client2.InitialClientPosition.ToLower
					Case "first time buyer"
						Me.cboLoanType.Text = "First Time Buyer"
					Case "homemover"
						Me.cboLoanType.Text = "House Move"
					Case "remortgage"
						Me.cboLoanType.Text = "Remortgage"
					Case "btl - remortgage"
						Me.cboLoanType.Text = "Buy To Let Remortgage"
					Case "btl - purchase"
						Me.cboLoanType.Text = "Buy To Let Purchase"
					Case Else
						'---nothing to act on
				End Select
			End If

		End Sub

		''' <summary>
		''' This override is empty and does not call the base handler, so changing the loan type
		''' runs no base logic on this screen.
		''' </summary>
		Protected Overrides Sub cboLoanType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

		End Sub

		''' <summary>
		''' The base handler runs first. When this is the only property, none of the three are
		''' mandatory. Otherwise MortgageFound requires all three and MortgageLooking only optOthMort.
		''' Everything is revalidated at once so the alerts match the new rules.
		''' </summary>
		Protected Overrides Sub optOnlyProp_ValueChanged(ByVal sender As Object, ByVal value As Boolean)

			' The base handler runs before the Lanvalor rules so that these settings are applied
			' last.
			MyBase.optOnlyProp_ValueChanged(sender, value)

			' The value is False when the property is not the only one, which brings the follow-up
			' questions in PanelMoreProp into play.
			If Not value AndAlso Me.LanvalorFactFindType = Lanvalor.FactFindType.MortgageFound Then
				'---all are mandatory here
				Me.SetMandatoryStatus(Me.optMainRes, Me.PanelMoreProp, True)
				Me.SetMandatoryStatus(Me.optOthMort, Me.PanelMoreProp, True)
				Me.SetMandatoryStatus(Me.optClearOthMort, Me.PanelMoreProp, True)
			ElseIf Not value AndAlso Me.LanvalorFactFindType = Lanvalor.FactFindType.MortgageLooking Then
				'---only optOthMort is mandatory here
				Me.SetMandatoryStatus(Me.optMainRes, Me.PanelMoreProp, False)
				Me.SetMandatoryStatus(Me.optOthMort, Me.PanelMoreProp, True)
				Me.SetMandatoryStatus(Me.optClearOthMort, Me.PanelMoreProp, False)
			Else
				'---none are mandatory here
				Me.SetMandatoryStatus(Me.optMainRes, Me.PanelMoreProp, False)
				Me.SetMandatoryStatus(Me.optOthMort, Me.PanelMoreProp, False)
				Me.SetMandatoryStatus(Me.optClearOthMort, Me.PanelMoreProp, False)
			End If

			'---revalidate
			Me.mandatoryExtenderNewMortgage.ValidateAll()
			' Re-runs the screen's validation handler after all controls are revalidated, so the
			' screen reflects the new mandatory set.
			Me.mandatoryExtenderNewMortgage_ControlValidating()
		End Sub

		Protected Overrides Sub btnCostOfMovingAnalysis_Click(ByVal sender As Object, ByVal e As System.EventArgs)
			' The Tag is set only when a template exists, and the button is visible only in that
			' case.
			GlobalApp.CreateDocFromRef(Me.btnCostOfMovingAnalysis.Tag.ToString)
		End Sub

		Protected Overrides Sub txtEquitySavingsAvailable_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
			' Copies equity into the deposit only when no deposit has been entered. For example,
			' equity 20000 with a blank deposit gives a deposit of 20000, but an existing deposit
			' of 15000 is left as it is.
			If Not numDeposit.HasValue Then
				numDeposit.Value = txtEquitySavingsAvailable.Value
			End If
		End Sub

		Protected Overrides Sub numTerm_Leave(ByVal sender As Object, ByVal e As System.EventArgs)

			'---is the term going to be too long ?
			Dim objError As String = ""

			' A non-numeric term skips both checks. The second applicant is checked only when the
			' first produced no message, so at most one warning appears.
			If IsNumeric(Me.numTerm.Text) And (Not Me.m_Client.IsDOB_1Null) Then
				objError = Validations.RetirementAgeValidation(m_Client.DOB_1, Convert.ToInt32(numTerm.Text))
			End If

			If IsNumeric(Me.numTerm.Text) And (Not Me.m_Client.IsDOB_2Null) And objError = String.Empty Then
				objError = Validations.RetirementAgeValidation(m_Client.DOB_2, Convert.ToInt32(numTerm.Text))
			End If

			If objError <> String.Empty Then
				' The dialog title uses Validations.iRetirementAge, so it matches the age that
				' RetirementAgeValidation checks against.
				MessageBox.Show(objError, "Mortgage term ends after " & Validations.iRetirementAge.ToString & "th birthday", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			End If

			' The base handler runs whether or not a warning was shown.
			MyBase.numTerm_Leave(sender, e)

		End Sub

		Protected Overrides Sub opt40PercentQuestion_ValueChanged(ByVal sender As Object, ByVal value As Boolean)
			' The answer is compared in lower case against "yes". The warning appears only while
			' the form is visible, so a change made while it is hidden shows nothing.
			If Me.Visible And opt40PercentQuestion.Text.ToLower = "yes" Then
				MessageBox.Show("This mortgage will be covered by regulated mortgage rules. Please complete a full fact find", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			End If
		End Sub

	End Class

End Namespace
