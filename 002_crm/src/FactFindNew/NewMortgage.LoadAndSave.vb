' Loads one client's mortgage and property fact-find rows into this control's fields and writes
' them back. The active CD version setting changes which panels, list items and mandatory flags
' apply. LoadData caches the client rows in m_ClientData, m_Client, m_Client2, m_ffMort and
' m_ffProp, then fills the controls. SaveData, the FactFindType setter, IsComplete and several
' handlers read those same cached fields, so LoadData has to run before them. The FactFindType
' setter adds or removes the mortgage tab and rebuilds the loan-type list. The event handlers show
' or hide dependent panels as answers change, keep the LTV label current, and pass validation and
' field changes up to the parent through events.
Imports System.Windows.Forms
Imports System.Text.RegularExpressions
Imports crmDBA.DataAccess
Imports crmDBA.DatabaseTypes
Imports System.Drawing


Namespace FactFindNew
Partial Public Class NewMortgage
    Inherits System.Windows.Forms.UserControl
    Implements IFieldBinding

    ' Protect constructor for this base control of a tabpage set.
    ' Implement IFieldBinding for fact find change control system.
    ' Controls of user control are added to this class in event handlers
    ' to give the full combined set of controls for the tab page sets
    '  IFieldBinding.SubControls
    '  OnAddedBindingEvents



    ''' <summary>
    ''' Implement in the base controls the real working once the data is loaded into the 
    ''' mortgage variable. Also data load may have been called on the sub controls manually.
    ''' Needs to assign the data loading to the base controls fields and perform any
    ''' initialization required.
    ''' </summary>
    ''' <param name="ClientData">Contains all the data</param>
    ''' <remarks></remarks>
    Public Overridable Sub LoadData(ByRef ClientData As crmDBA.Client)
        ' The extra variables are to give quick access to references
        m_ClientData = ClientData

        ' Row 0 is taken as the client, so an empty Client or Client2 table throws here, before
        ' any control has been filled.
        m_Client = m_ClientData.DB.Client.Rows(0)
        m_Client2 = CType(m_ClientData.DB.Client2.Rows(0), crmDBA.ClientDataSet.Client2Row)
        ' These two cached rows are the ones SaveData later writes into, and the ones the property
        ' dialog and FactFindType setter reuse.
        m_ffMort = m_ClientData.MortgageFactFindRow()
        m_ffProp = m_ClientData.PropertyFactFindRow()



        ' Each nullable column is tested with its Is...Null accessor first, because reading a
        ' typed-row property whose value is DBNull throws. When a column is null, the control
        ' keeps whatever value it already had.
        If Not m_ffProp.IsTenureNull Then cboTenure.Text = m_ffProp.Tenure
        If Not m_ffProp.IsLeaseYearsNull Then txtLease.Value = m_ffProp.LeaseYears

        If Not m_ffMort.IsPurchase_PriceNull() Then numHouseAmount.Value = m_ffMort.Purchase_Price
        If Not m_ffMort.IsLoan_AmountNull() Then numLoanAmount.Value = m_ffMort.Loan_Amount

        If Not m_ffMort.IsTermNull Then numTerm.Value = m_ffMort.Term
        If Not m_ffMort.IsValuationNull Then txtValuation.Value = m_ffMort.Valuation
        If Not m_ffMort.IsDepositNull Then numDeposit.Value = m_ffMort.Deposit
        txtDepsitSource.Text = m_ffMort.Deposit_Source

        If Not m_ffMort.IsAdditionalBorrowingNull Then optAddBorrow.SetValue(m_ffMort.AdditionalBorrowing)

        If Not m_ffMort.IsAdditionalBorrowingAmountNull Then
            ' A stored amount of zero is shown as an empty box. SaveData writes 0 when this box is
            ' empty and the answer is yes, so the two directions round-trip.
            If m_ffMort.AdditionalBorrowingAmount = 0 Then
                txtAddAmount.Value = Nothing
            Else
                txtAddAmount.Value = m_ffMort.AdditionalBorrowingAmount
            End If
        End If
        txtAddReason.Text = m_ffMort.AdditionalBorrowingReason

        ' The secondary loan reason lives in the sales-related values, not in m_ffMort. SaveData
        ' writes it back only for the Pink version.
        txtSecLoanReason.Text = m_ClientData.GetSalesRelatedValue("Sec_Loan_Reason")


        ' aditional stuff for pink cd
        If crm.GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Pink Then
            If Not m_ffMort.IsBTL_ExpectedRentalIncomeNull Then txtExpectedIncome.Value = m_ffMort.BTL_ExpectedRentalIncome
            If Not m_ffMort.IsBTL_TenantTypeNull Then txtTenant.Text = m_ffMort.BTL_TenantType

            ' save these on salesInfo CP

            If IsNumeric(m_ClientData.GetDataValue("Flat_Floor")) Then
                ' The IsNumeric guard means a stored empty or non-numeric value clears the box
                ' instead of reaching Convert.ToInt32.
                txtFlatFloor.Value = Convert.ToInt32(m_ClientData.GetDataValue("Flat_Floor"))
            Else
                txtFlatFloor.Value = Nothing
            End If

            If IsNumeric(m_ClientData.GetDataValue("Flat_Storeys")) Then
                txtStoreys.Value = Convert.ToInt32(m_ClientData.GetDataValue("Flat_Storeys"))
            Else
                txtStoreys.Value = Nothing
            End If

            txtBusType.Text = m_ClientData.GetDataValue("Business_Type")

            ' Above_CP is kept as the string that SaveData produces from
            ' optAboveCP.GetValueString.
            optAboveCP.SetValue(m_ClientData.GetDataValue("Above_CP"))

            'property - save these on propertyFactFind

            If Not m_ffProp.IsExLocalAuthorityNull() Then optExLA.SetValue(m_ffProp.ExLocalAuthority)
            If Not m_ffProp.IsNewBuildNull() Then optNewBuild.SetValue(m_ffProp.NewBuild)

            Me.ShowPinkPanel()

        End If

        ' For cdBlack, cdGold and cdAqua, the Pink panel is made visible but every child control
        ' in it is hidden and disabled. Of the Pink fields, this block loads only expected rental
        ' income. GetCDversion is called once per comparison because Or evaluates every operand.
        If crm.GlobalApp.User.UserSettings().GetCDversion() = crmDBA.SystemInfo.UserSettings.eCDversion.cdBlack Or _
            crm.GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.cdGold Or _
             crm.GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.cdAqua Then

            If Not m_ffMort.IsBTL_ExpectedRentalIncomeNull Then txtExpectedIncome.Value = m_ffMort.BTL_ExpectedRentalIncome

            ShowPinkPanel()

            Dim ctrl As Control
            For Each ctrl In pnlPink.Controls
                ctrl.Visible = False
                ctrl.Enabled = False
            Next

            ' These six fields sit in the hidden panel, so they are taken off the mandatory list;
            ' otherwise validation would fail on fields the user cannot reach.
            Me.SetMandatoryStatus(txtFlatFloor, pnlPink, False)
            Me.SetMandatoryStatus(txtStoreys, pnlPink, False)
            Me.SetMandatoryStatus(optExLA, pnlPink, False)
            Me.SetMandatoryStatus(optNewBuild, pnlPink, False)
            Me.SetMandatoryStatus(optAboveCP, pnlPink, False)
            Me.SetMandatoryStatus(txtBusType, pnlPink, False)

        End If

        ' For cdBrown, the repayment method and interest-only amount are hidden and not loaded.
        ' SaveData skips them for cdBrown too, so their stored values stay as they are.
        If crm.GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.cdBrown Then
            ' screens are different here hide this gui
            ComboBoxRepaymentMethod.Visible = False
            LabelRepaymentMethod.Visible = False
            NumberBoxInterestOnlyAmount.Visible = False
            LabelInterestOnlyAmount.Visible = False
        Else
            ' FindString does a case-insensitive prefix match and returns -1 when no item matches.
            ' Setting SelectedIndex to -1 leaves the combo with no selection.
            ComboBoxRepaymentMethod.SelectedIndex = ComboBoxRepaymentMethod.FindString(m_ClientData.GetSalesRelatedValue("Pref_RiskType"))

            If Not m_ffMort.IsInterestOnly_AmountNull() Then
                NumberBoxInterestOnlyAmount.Value = m_ffMort.InterestOnly_Amount
            End If
        End If


        ' this is here to compensate for an error in the data where added spaces ended up in the repayment method field
        Dim strLoanPurp As String = m_ffMort.Loan_Purpose.ToLower

        ' The comparison runs on the lowercased text, so any casing of "buy to let" matches. The
        ' corrected value goes into m_ffMort and then into the combo, so the next SaveData stores
        ' the corrected text.
        If strLoanPurp = "buy to let" Then
            ' correct typo in data error
            m_ffMort.Loan_Purpose = "Buy To Let Purchase"
        End If

        ' Whether this text matches a list item depends on the items the FactFindType setter and
        ' the Load handler have already put in cboLoanType.
        cboLoanType.Text = m_ffMort.Loan_Purpose

        'Loan Purpose dropdown hidden for fearless, and disabled: a hidden field is not mandatory
        If crm.GlobalApp.User.UserSettings().GetCDversion() = crmDBA.SystemInfo.UserSettings.eCDversion.Standard Then
            ' The field is both hidden and disabled, so it is not counted as mandatory.
            Label12.Visible = False
            cboLoanType.Visible = False
            cboLoanType.Enabled = False
        End If


        ' load property

        MortProperty.pAddress.Line1.Text = dbnonull(m_ffProp("Address_Line1"))
        ' Address and property details are read by column name through dbnonull, unlike the typed
        ' accessors used above. SaveData writes them back under the same column names.
        MortProperty.pAddress.Line2.Text = dbnonull(m_ffProp("Address_Line2"))
        MortProperty.pAddress.Line3.Text = dbnonull(m_ffProp("Address_Line3"))
        MortProperty.pAddress.Line4.Text = dbnonull(m_ffProp("Address_Line4"))
        ' The postcode is set through the address control's PostCode property rather than a Line
        ' text box.
        MortProperty.pAddress.PostCode = dbnonull(m_ffProp("Address_PostCode"))

        MortProperty.YearBuilt.Text = dbnonull(m_ffProp("YearHouseBuilt"))
        MortProperty.Bedrooms.Text = dbnonull(m_ffProp("NumberOfBedrooms"))
        MortProperty.PropType.Text = dbnonull(m_ffProp("Property_Type"))

        ' These option controls are loaded with SetValue and saved with SaveValue in SaveData,
        ' using the same column names.
        OptPropNonStd.SetValue(m_ffProp.NonStandard)
        optSharedOwner.SetValue(m_ffProp.Shared_Ownership)

        optOnlyProp.SetValue(m_ffProp.Only_Property_1)
        optMainRes.SetValue(m_ffProp.Main_Residence_1)
        optOthMort.SetValue(m_ffProp.Other_Mortgages_1)
        optClearOthMort.SetValue(m_ffProp.Clear_Other_Mortgages_1)


        ' Only the cdGold version hides the property control's copy options.
        If crm.GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.cdGold Then
            MortProperty.HideCopyOptions()
        End If

        ' Control and mandatory-flag initialization runs here only when m_bCalledFromBase is
        ' false, and only after every value above has been placed.
        If Not m_bCalledFromBase Then
            InitializeNewMortgageControl()
            InitializeMandatoryStatus()

        End If


    End Sub


    ''' <summary>
    ''' Copies control values back into the rows and client values that LoadData cached. It uses
    ''' m_ClientData, m_ffMort and m_ffProp directly, so calling it before LoadData has no rows to
    ''' write into.
    ''' </summary>
    Public Overridable Sub SaveData()
        Dim SaleRow As crmDBA.ClientDataSet.SalesInfoRow

        ' A change-history entry is made only when all of these hold: the 40 percent question is
        ' visible, a current sales row exists, the stored answer equals the option's yes string
        ' ignoring case, and the option is now not yes. Example: stored "YES" and the user now
        ' answers No gives one entry, with old value "YES" and the new value string.
        If lbl40PercentQuestion.Visible Then
            SaleRow = m_ClientData.CurrentSalesInfoRow()

            If Not SaleRow Is Nothing Then
                If Not m_ffProp.IsFortyPercentOccupationBTLNull Then
                    If String.Compare(m_ffProp.FortyPercentOccupationBTL, opt40PercentQuestion.GetYesString, True) = 0 Then
                        If Not opt40PercentQuestion.GetValue Then
                            Dim AppStr As String
                            ' The entry is recorded against the joint applicant when the client is
                            ' joint, otherwise against the first applicant.
                            If m_ClientData.isJoint() Then
                                AppStr = crmDBA.Applicant.Joint.ToString
                            Else
                                AppStr = crmDBA.Applicant.App1.ToString
                            End If

                            m_ClientData.CreateFactFindChangeHistory(SaleRow.UID, "New Mortgage", lbl40PercentQuestion.Text, m_ffProp.FortyPercentOccupationBTL, opt40PercentQuestion.GetValueString, AppStr)

                        End If
                    End If
                End If
            End If
        End If


        '***************** NEW CODE CALLED FROM BASE *******************************


        If crm.GlobalApp.User.UserSettings().GetCDversion <> crmDBA.SystemInfo.UserSettings.eCDversion.cdBrown Then updateNumeric(m_ffMort, "InterestOnly_Amount", NumberBoxInterestOnlyAmount.ValueAsText)
        ' Tenure, loan purpose and lease years are saved from the controls without any version
        ' check.
        updateString(m_ffProp, "Tenure", cboTenure.Text)
        updateString(m_ffMort, "Loan_Purpose", cboLoanType.Text)
        updateNumeric(m_ffProp, "LeaseYears", txtLease.Text)

        If m_ffMort.IsPurchase_PriceNull And Not m_ffMort.IsValuationNull Then
            updateNumeric(m_ffMort, "Purchase_Price", m_ffMort.Valuation.ToString)
        End If

        ' This code will write a blank value into the database if the user deletes the loan value.
        ' This is so that the mis-understanding that is cuased by the proceeding code, 
        ' "If Not numHouseAmount.ValueAsText Is Nothing Then updateNumeric(m_ffMort, "Purchase_Price" ..."
        ' is no continued.
        ' However, I don't think this code should be here and I beleive should be removed or at least
        ' change to match the proceeding. However, I do not want to do this as I have no knowledge of
        ' why this code was added. I beleive that the propblem of why a value gets saved, even after
        ' the user has deleted it should be addressed.
        If IsNumeric(numHouseAmount.Text) Then
            ' IsNumeric accepts grouped text such as "250,000", and the commas are stripped so
            ' that "250000" is passed on. Empty or non-numeric text is passed as an empty string
            ' instead.
            updateNumeric(m_ffMort, "Purchase_Price", numHouseAmount.Text.Replace(",", ""))
        Else
            updateNumeric(m_ffMort, "Purchase_Price", "")
        End If


        If IsNumeric(numLoanAmount.Text) Then
            updateNumeric(m_ffMort, "Loan_Amount", numLoanAmount.Text.Replace(",", ""))
        Else
            updateNumeric(m_ffMort, "Loan_Amount", "")
        End If

        ' Term follows the same numeric-or-empty pattern, but without stripping commas.
        If IsNumeric(numTerm.Text) Then
            updateNumeric(m_ffMort, "Term", numTerm.Text)
        Else
            updateNumeric(m_ffMort, "Term", "")
        End If

        ' Valuation and deposit pass the raw box text with no IsNumeric check.
        updateNumeric(m_ffMort, "Valuation", txtValuation.Text)
        updateNumeric(m_ffMort, "Deposit", numDeposit.Text)
        updateString(m_ffMort, "Deposit_Source", txtDepsitSource.Text)

        optAddBorrow.SaveValue(m_ffMort, "AdditionalBorrowing")

        ' The reason is written only when the answer is yes. Answering no leaves the previously
        ' stored reason in the row.
        If optAddBorrow.GetValue Then
            updateString(m_ffMort, "AdditionalBorrowingReason", txtAddReason.Text)
        End If

        ' A DBNull state means the question is unanswered, and then the amount column is set to
        ' null. If it is answered no, 0 is stored. If it is answered yes with "12,500", 12500 is
        ' stored. If TryParse fails, for example on "12.5", intAmount is 0, so 0 is stored.
        If Not IsDBNull(optAddBorrow.GetState()) Then
            Dim intAmount As Integer = 0

            If optAddBorrow.GetValue Then
                If txtAddAmount.Text.Trim <> String.Empty Then
                    ' strip out commas
                    Integer.TryParse(txtAddAmount.Text.Replace(",", ""), intAmount)
                End If

            End If

            updateNumeric(m_ffMort, "AdditionalBorrowingAmount", intAmount.ToString)
        Else

            If Not m_ffMort.IsAdditionalBorrowingAmountNull Then
                m_ffMort.SetAdditionalBorrowingAmountNull()
            End If
        End If

        ' These values are written only for the Pink version, matching the Pink-only block in
        ' LoadData. Flat floor, storeys, business type and Above_CP go to the client data values,
        ' while ex-local-authority and new-build go to the property row.
        If crm.GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Pink Then
            m_ClientData.SetSalesRelatedValue("Sec_Loan_Reason", txtSecLoanReason.Text)
            updateString(m_ffMort, "BTL_TenantType", txtTenant.Text)

            ' save these on salesInfo
            m_ClientData.SetDataValue("Flat_Floor", txtFlatFloor.ValueAsText)
            m_ClientData.SetDataValue("Flat_Storeys", txtStoreys.ValueAsText)
            m_ClientData.SetDataValue("Business_Type", txtBusType.Text)

            m_ClientData.SetDataValue("Above_CP", optAboveCP.GetValueString)

            'property - save these on propertyFactFind
            optExLA.SaveValue(m_ffProp, "ExLocalAuthority")
            optNewBuild.SaveValue(m_ffProp, "NewBuild")

        End If

        ' Expected rental income is saved for the same four versions that load it in LoadData.
        If crm.GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Pink _
        OrElse crm.GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.cdBlack _
        OrElse crm.GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.cdGold _
        OrElse crm.GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.cdAqua _
        Then
            updateNumeric(m_ffMort, "BTL_ExpectedRentalIncome", txtExpectedIncome.Text)
        End If


        'property

        updateString(m_ffProp, "Address_Line1", MortProperty.pAddress.Line1.Text)
        ' Each address line and the postcode are written back from the property control by column
        ' name.
        updateString(m_ffProp, "Address_Line2", MortProperty.pAddress.Line2.Text)
        updateString(m_ffProp, "Address_Line3", MortProperty.pAddress.Line3.Text)
        updateString(m_ffProp, "Address_Line4", MortProperty.pAddress.Line4.Text)
        updateString(m_ffProp, "Address_PostCode", MortProperty.pAddress.PostCode)

        ' IsNumeric is checked against Text, but ValueAsText is what gets saved. Non-numeric text
        ' saves an empty string.
        If IsNumeric(MortProperty.YearBuilt.Text) Then updateNumeric(m_ffProp, "YearHouseBuilt", MortProperty.YearBuilt.ValueAsText) Else updateNumeric(m_ffProp, "YearHouseBuilt", String.Empty)

        ' The bedroom count goes through updateString. Non-numeric text stores DBNull.Value rather
        ' than an empty string.
        If IsNumeric(MortProperty.Bedrooms.Text) Then
            updateString(m_ffProp, "NumberOfBedrooms", MortProperty.Bedrooms.Text)
        Else
            updateString(m_ffProp, "NumberOfBedrooms", DBNull.Value)
        End If

        updateString(m_ffProp, "Property_Type", MortProperty.PropType.Text)

        ' These six option controls are saved with SaveValue, which pairs with the SetValue calls
        ' in LoadData.
        OptPropNonStd.SaveValue(m_ffProp, "NonStandard")
        optSharedOwner.SaveValue(m_ffProp, "Shared_Ownership")

        optOnlyProp.SaveValue(m_ffProp, "Only_Property_1")
        optMainRes.SaveValue(m_ffProp, "Main_Residence_1")
        optOthMort.SaveValue(m_ffProp, "Other_Mortgages_1")
        optClearOthMort.SaveValue(m_ffProp, "Clear_Other_Mortgages_1")


        ' For every version except cdBrown, the repayment method is saved as a sales-related value
        ' under Pref_RiskType. That is the same key LoadData searches the combo with.
        If crm.GlobalApp.User.UserSettings().GetCDversion <> crmDBA.SystemInfo.UserSettings.eCDversion.cdBrown Then
            m_ClientData.SetSalesRelatedValue("Pref_RiskType", ComboBoxRepaymentMethod.Text)
            updateNumeric(m_ffMort, "InterestOnly_Amount", NumberBoxInterestOnlyAmount.Text)
        End If

    End Sub


    ''' <summary>
    ''' Called from LoadData for Pink and also for cdBlack, cdGold and cdAqua. For the latter three,
    ''' LoadData hides the panel's children after this call.
    ''' </summary>
    Private Sub ShowPinkPanel()
        ' This procedure has been added to help understand why the pnlPink.visible and enabled 
        ' were not being set to true.

        pnlPink.Visible = True
        pnlPink.Enabled = True

    End Sub

    Public Property FactFindType() As String
        Get
            Return m_FactFindType
        End Get
        Set(ByVal Value As String)
            ' Assigning Nothing is ignored, so the previous type and the current layout both stay
            ' in place.
            If Value Is Nothing Then Exit Property

            m_FactFindType = Value

            ' TabPage1 is removed for protection without a mortgage or secured loan, and for
            ' protection-only. Example: a type that is both protection and mortgage keeps the tab.
            ' The IndexOf checks stop the code from removing a tab that is absent or adding the
            ' same tab twice.
            If (crm.FormValidate.IsProtection(m_FactFindType) And Not crm.FormValidate.IsMortgage(m_FactFindType) And Not crm.FormValidate.IsSecuredLoan(m_FactFindType)) Or _
                    crm.FormValidate.IsProtectionOnly(m_FactFindType) Then
                'no mortgage details
                If Me.TabControl1.TabPages.IndexOf(Me.TabPage1) > -1 Then
                    Me.TabControl1.TabPages.Remove(Me.TabPage1)
                End If

                SetProperyQuestions(False)

            Else
                If Me.TabControl1.TabPages.IndexOf(Me.TabPage1) = -1 Then
                    Me.TabControl1.TabPages.Add(Me.TabPage1)
                End If

                SetProperyQuestions(True)

            End If


            ' The list is rebuilt only when the tab caption changes. Setting the same mortgage
            ' type again therefore keeps the current items and selection.
            If crm.FormValidate.IsMortgage(m_FactFindType) And Not (TabPage1.Text = "Mortgage") Then
                ' mortgage tab
                SecuredLoans.Visible = False
                TabPage1.Text = "Mortgage"

                cboLoanType.Items.Clear()

                cboLoanType.Items.Add("House Move")
                cboLoanType.Items.Add("Remortgage")
                cboLoanType.Items.Add("First Time Buyer")

                cboLoanType.Items.Add("Buy To Let Purchase")
                cboLoanType.Items.Add("Buy To Let Remortgage")

                cboLoanType.Items.Add("LifeTime")
                cboLoanType.Items.Add("Right To Buy")
                cboLoanType.Items.Add("Further Advance")

                ' For Pink mortgages, the Pink panel is shown and the secured-loan panel is
                ' hidden. The secured-loan branch below does the reverse.
                If crm.GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Pink Then
                    ' screens are different here write the Black CD code so full data is loaded
                    pnlPink.Visible = True
                    pnlPink.Enabled = True

                    pnlSecuredLoan.Visible = False
                    pnlSecuredLoan.Enabled = False

                End If

            End If

            ' As with the mortgage branch, the caption check limits rebuilding the list to the
            ' first switch into the loan layout.
            If crm.FormValidate.IsSecuredLoan(m_FactFindType) And Not (TabPage1.Text = "Loan") Then
                'secured loans tab

                ' Before LoadData there is no client yet, so the button stays hidden, as in client
                ' mode.
                If m_ClientData Is Nothing OrElse m_ClientData.ClientMode Then
                    SecuredLoans.Visible = False
                Else
                    ' The secured-loan button is shown only when _ShowIntegrationButtons is set
                    ' and the integration controller reports the control as visible for this
                    ' client.
                    SecuredLoans.Visible = _ShowIntegrationButtons And FactFindStandardIntegrationController.IsIntegrationControlVisible(GalnoRix.Intergration.eIntegrationType.SecuredLoan, m_ClientData)
                End If

                TabPage1.Text = "Loan"


                cboLoanType.Items.Clear()
                cboLoanType.Items.Add("Debt Repayment")
                cboLoanType.Items.Add("Home Improvement")


                If crm.GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Pink Then
                    ' screens are different here write the Black CD code so full data is loaded

                    pnlSecuredLoan.Visible = True
                    pnlSecuredLoan.Enabled = True
                    txtSecLoanReason.Visible = True

                    Me.pnlPink.Visible = False
                    Me.pnlPink.Enabled = False


                End If

            End If

            ' After a rebuild, the stored loan purpose is reapplied to the combo. Before LoadData,
            ' m_ffMort is Nothing and this step is skipped.
            If Not m_ffMort Is Nothing Then
                cboLoanType.Text = m_ffMort.Loan_Purpose
            End If

            ' For Pink protection-only fact finds, every control in the Pink panel is made
            ' non-mandatory and the panel is disabled. Then ValidateAll reruns validation under
            ' the new flags.
            If crm.GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Pink Then
                If crm.FormValidate.IsProtectionOnly(m_FactFindType) Then
                    mandatoryExtenderNewMortgage.SetAllControls(pnlPink, False)
                    pnlPink.Enabled = False

                    mandatoryExtenderNewMortgage.ValidateAll()


                Else

                    pnlPink.Enabled = True


                    ' In every other Pink case, all eight Pink fields are made mandatory again.
                    Me.SetMandatoryStatus(Me.txtExpectedIncome, Me.pnlPink, True)
                    Me.SetMandatoryStatus(Me.txtTenant, Me.pnlPink, True)
                    Me.SetMandatoryStatus(Me.txtFlatFloor, Me.pnlPink, True)
                    Me.SetMandatoryStatus(Me.txtStoreys, Me.pnlPink, True)
                    Me.SetMandatoryStatus(Me.optExLA, Me.pnlPink, True)
                    Me.SetMandatoryStatus(Me.optNewBuild, Me.pnlPink, True)
                    Me.SetMandatoryStatus(Me.optAboveCP, Me.pnlPink, True)
                    Me.SetMandatoryStatus(Me.txtBusType, Me.pnlPink, True)

                End If

            End If
        End Set
    End Property

#Region "Completeness Checking"
    ''' <summary>
    ''' The property sub-control is always validated. The mortgage fields count only while TabPage1
    ''' is in the tab control, so protection-only layouts skip them. ValidateAll and Validate run
    ''' before IsValid is read, so the result reflects the current values.
    ''' </summary>
    Public Overridable ReadOnly Property IsComplete() As Boolean
        Get
            Dim blnIsComplete As Boolean = True

            Me.MortProperty.mandatoryExtenderProperty.ValidateAll()
            Me.MortProperty.pAddress.Validate()
            blnIsComplete = blnIsComplete And Me.MortProperty.mandatoryExtenderProperty.IsValid
            blnIsComplete = blnIsComplete And Me.MortProperty.pAddress.IsValid

            If TabControl1.TabPages.IndexOf(Me.TabPage1) > -1 Then
                mandatoryExtenderNewMortgage.ValidateAll()

                If Not mandatoryExtenderNewMortgage.IsValid Then
                    blnIsComplete = False

                End If
            End If

            Return blnIsComplete
        End Get
    End Property

#End Region

    ''' <summary>
    ''' The comparison is exact and case-sensitive. Any tenure other than "Leasehold" hides and
    ''' disables the lease panel.
    ''' </summary>
    Private Sub cboTenure_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTenure.SelectedIndexChanged
        If cboTenure.Text = "Leasehold" Then

            Me.PanelLease.Enabled = True
            Me.PanelLease.Visible = True


        Else

            Me.PanelLease.Enabled = False
            Me.PanelLease.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' The dialog is read-only when either the client or the current sale is read-only. It receives
    ''' the cached property row m_ffProp.
    ''' </summary>
    Private Sub optSharedOwner_MoreClicked() Handles optSharedOwner.MoreClicked
        Dim dlg As crm.SharedOwner


        dlg = New crm.SharedOwner
        dlg.ReadOnly = m_ClientData.ClientReadOnly Or m_ClientData.IsCurrentSaleReadOnly

        dlg.LoadData(m_ffProp)
        dlg.ShowDialog()

        dlg = Nothing
    End Sub

    ''' <summary>
    ''' The value false, meaning this is not the only property, shows the more-property panel and
    ''' enables the three follow-up questions. The value true hides the panel and disables them.
    ''' </summary>
    Protected Overridable Sub optOnlyProp_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optOnlyProp.ValueChanged
        If value = False Then

            PanelMoreProp.Visible = True
            PanelMoreProp.Enabled = True

            optMainRes.Enabled = True
            optOthMort.Enabled = True
            optClearOthMort.Enabled = True
        Else
            PanelMoreProp.Visible = False
            PanelMoreProp.Enabled = False

            optMainRes.Enabled = False
            optOthMort.Enabled = False
            optClearOthMort.Enabled = False


        End If
    End Sub

    ''' <summary>
    ''' Only "Right To Buy" shows the valuation panel.
    ''' </summary>
    Protected Overridable Sub cboLoanType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLoanType.SelectedIndexChanged
        If cboLoanType.Text = "Right To Buy" Then

            PanelValuation.Visible = True
            PanelValuation.Enabled = True
        Else
            PanelValuation.Visible = False
            PanelValuation.Enabled = False
        End If


        ' Contains matches both "Buy To Let Purchase" and "Buy To Let Remortgage". For any other
        ' purpose, Pink keeps the rental fields visible but disabled, while other versions hide
        ' the income fields.
        If cboLoanType.Text.Contains("Buy To Let") Then
            lblExpectedRent.Visible = True
            lblExpectedRent.Enabled = True

            txtExpectedIncome.Visible = True
            txtExpectedIncome.Enabled = True

            If crm.GlobalApp.User.UserSettings.isPink Then
                txtTenant.Enabled = True
                txtTenant.Visible = True
                lblTenant.Visible = True

                lblTenant.Enabled = True
            End If


        Else

            If crm.GlobalApp.User.UserSettings.isPink Then
                txtTenant.Enabled = False
                lblTenant.Enabled = False
                lblExpectedRent.Enabled = False
                txtExpectedIncome.Enabled = False
            Else
                lblExpectedRent.Visible = False
                lblExpectedRent.Enabled = False
                txtExpectedIncome.Visible = False
                txtExpectedIncome.Enabled = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' The panel follows the control's current GetValue rather than the value argument.
    ''' </summary>
    Private Sub optAddBorrow_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optAddBorrow.ValueChanged
        Dim blnYes As Boolean = optAddBorrow.GetValue()

        pnlAddBorrow.Enabled = blnYes
        pnlAddBorrow.Visible = blnYes
    End Sub

    Private Sub txtAddAmount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddAmount.GotFocus
        ' This causes the insert to validate the number 
        txtAddAmount.CausesValidation = True
    End Sub

    ''' <summary>
    ''' Nothing here runs when GlobalApp.User is Nothing.
    ''' </summary>
    Private Sub FFProperty_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If crm.GlobalApp.User Is Nothing Then
            Exit Sub
        End If

        ' The FactFindType setter clears cboLoanType when it rebuilds the list. These additions
        ' therefore remain only if that rebuild happened before this Load handler ran.
        If crm.GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.cdBlue Then
            cboLoanType.Items.Add("Let To Buy")
            cboLoanType.Items.Add("Buy To Let Remortgage")
        End If

        If crm.GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.cdGold Then
            ' Removing an item that is not in the list leaves the list unchanged.
            cboLoanType.Items.Remove("LifeTime")
            cboLoanType.Items.Remove("Consolidation")
        End If

        If Not m_ClientData Is Nothing Then
            ' assign sales uid to copy options control
            OptPropNonStd.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
        End If

        ' Integration buttons depend on client data, so they are set up here only if LoadData has
        ' already run.
        If Not m_ClientData Is Nothing Then MakeIntegrationsVisible()
    End Sub

    ''' <summary>
    ''' Client mode hides both buttons. Otherwise SecuredLoans follows the integration controller
    ''' for secured-loan fact finds. ButtonConveyancing is only ever switched on here, so without a
    ''' coversheet integration it keeps its earlier visibility.
    ''' </summary>
    Private Sub MakeIntegrationsVisible()

        If m_ClientData.ClientMode Then
            SecuredLoans.Visible = False
            ButtonConveyancing.Visible = False
        Else
            If FormValidate.IsSecuredLoan(m_ClientData.FactFindType) Then
                SecuredLoans.Visible = FactFindStandardIntegrationController.IsIntegrationControlVisible(GalnoRix.Intergration.eIntegrationType.SecuredLoan, m_ClientData)
            Else
                SecuredLoans.Visible = False
            End If

            If crmLinks.Integrations.HasIntegrations(GalnoRix.Intergration.eIntegrationType.Coversheet, crm.GlobalApp.User) Then
                ButtonConveyancing.Visible = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Relays the property sub-control's validation event to this control's own listeners.
    ''' </summary>
    Protected Sub MortProperty_FactFindControlValidating() Handles MortProperty.FactFindControlValidating
        RaiseEvent FactFindControlValidating()
    End Sub

    ''' <summary>
    ''' The four flat-related fields are enabled only for Pink when the property type is exactly
    ''' "Flat". Any other type or version disables them.
    ''' </summary>
    Private Sub MortProperty_TypeChanged(ByVal newType As String) Handles MortProperty.TypeChanged
        If crm.GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Pink AndAlso _
           newType = "Flat" Then

            Me.optAboveCP.Enabled = True
            Me.txtFlatFloor.Enabled = True
            Me.txtStoreys.Enabled = True
            Me.txtBusType.Enabled = True

        Else
            Me.optAboveCP.Enabled = False
            Me.txtFlatFloor.Enabled = False
            Me.txtStoreys.Enabled = False
            Me.txtBusType.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' LTV is loan divided by house amount, times 100. Example: loan 150,000 and house 200,000
    ''' gives 75, shown as "75.00". The numLoanAmount handler uses the same formula, so editing
    ''' either box refreshes the label. If either box is non-numeric, the label is cleared.
    ''' </summary>
    Private Sub numHouseAmount_TextChanged(sender As Object, e As System.EventArgs) Handles numHouseAmount.TextChanged
        If IsNumeric(numHouseAmount.Text) AndAlso IsNumeric(numLoanAmount.Text) Then
            LTV.Text = (CInt(numLoanAmount.Text) / CInt(numHouseAmount.Text) * 100).ToString("#,##0.00")
        Else
            LTV.Text = Nothing
        End If
    End Sub

    'When numLoanAmount loses focus, the FieldChange event is raised with this control, the field
    'identifier and the entered value. The event handler in NewFactFind_GoldForm then handles the
    'updating of the data stores.
    Protected Sub numLoanAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numLoanAmount.Leave
        RaiseEvent FieldChange(Me, FFControl.Mortgage, FieldBinding.LoanAmount, numLoanAmount.Text, System.Type.GetType("Double"))
    End Sub

    Protected Sub numLoanAmount_TextChanged(sender As Object, e As System.EventArgs) Handles numLoanAmount.TextChanged
        If IsNumeric(numHouseAmount.Text) AndAlso IsNumeric(numLoanAmount.Text) Then
            LTV.Text = (CInt(numLoanAmount.Text) / CInt(numHouseAmount.Text) * 100).ToString("#,##0.00")
        Else
            LTV.Text = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The other-mortgages label is shown only while the option's answer is yes.
    ''' </summary>
    Private Sub optOthMort_ValueChanged(sender As Object, value As Boolean) Handles optOthMort.ValueChanged
        LabelOtherMortgages.Visible = optOthMort.GetValue()
    End Sub

    ''' <summary>
    ''' Switching tabs revalidates both mandatory extenders and the address, so markers on the newly
    ''' shown page are current.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        mandatoryExtenderNewMortgage.ValidateAll()
        MortProperty.mandatoryExtenderProperty.ValidateAll()

        MortProperty.pAddress.Validate()
    End Sub

    ''' <summary>
    ''' Passes mandatory-field validation in this control up through the same event the property
    ''' relay uses.
    ''' </summary>
    Protected Sub mandatoryExtenderNewMortgage_ControlValidating() Handles mandatoryExtenderNewMortgage.ControlValidating
        RaiseEvent FactFindControlValidating()
    End Sub

    Protected Overridable Sub btnCostOfMovingAnalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCostOfMovingAnalysis.Click

    End Sub

    Protected Overridable Sub txtEquitySavingsAvailable_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEquitySavingsAvailable.Leave

    End Sub

    ''' <summary>
    ''' New to change the synchronisation method of the entry of values and update of the client object.
    ''' This calls the FieldChangeEvent with this control and the control identifier, so all issues
    ''' are handled by the event handler in NewFactFind_Gold.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overridable Sub numTerm_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTerm.Leave
        RaiseEvent FieldChange(Me, FFControl.Mortgage, FieldBinding.LoanTerm, numTerm.Text, System.Type.GetType("Integer"))
    End Sub

    Protected Overridable Sub opt40PercentQuestion_ValueChanged(ByVal sender As System.Object, ByVal value As Boolean) Handles opt40PercentQuestion.ValueChanged

    End Sub

End Class
End Namespace
