Option Strict Off
Option Explicit On

Imports crmDBA
Imports crmDBA.DataAccess

''' <summary>
''' Writing the form back into the product, mortgage and insurance rows, and the small helpers the
''' other partial files call (apply button, LTV, case fees, compliance flag, product kind).
''' </summary>
Partial Public Class ProductDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The status for which the status actions (emails, tasks) were last run, so that saving the
    ''' same status again (the form saves on MTE launch and twice while closing) does not repeat them.
    ''' </summary>
    Private _StatusActionsAppliedFor As String

#Region "Save"

    ''' <summary>
    ''' Copies every control back into its row. The update helpers write only on a real change, so a
    ''' read-only or untouched form leaves the rows' RowState alone. Each tab is saved only when the
    ''' product type shows it, because the mortgage and insurance rows exist only for those types.
    ''' </summary>
    Private Sub SaveData()
        If m_ProductRec Is Nothing Then Exit Sub
        If m_ProductRec.RowState = DataRowState.Detached OrElse m_ProductRec.RowState = DataRowState.Deleted Then Exit Sub
        ' A client opened read-only (and not under per-product locking) is never written from here.
        If GlobalApp.ClientData.ClientReadOnly AndAlso Not isProductLockingEnabled Then Exit Sub

        Try
            SaveProductMain()
            SaveCompliance()

            Select Case TypeList.Text
                Case "Mortgage", "Loan", "Other"
                    SaveMortgage()
                Case "Insurance"
                    SaveInsurance()
                Case "Investment"
                    Me.InvestmentDetail.SaveData()
            End Select

            SaveCommissionTab()

            ' Processing admins are held on the client, not on the product.
            SaveAdministrators()

            DataAccess.updateString(m_ProductRec, "ReasonForClosing", WorkList.ReasonForClosing.Text)

            If _CorporateSpecificControl IsNot Nothing AndAlso _CorporateSpecificControl.isDirty Then
                _CorporateSpecificControl.SaveData(New CorporateProductDetail.ProductInfo(Me, m_MortgageRec, m_ProductRec))
            End If

            ApplyStatusActions()
        Catch ex As Exception
            GlobalFunctions.LogError("ProductDetail.SaveData " & ex.ToString, False, True)
        End Try
    End Sub

    Private Sub SaveProductMain()
        If TypeList.Text <> "" AndAlso TypeList.Text <> "Please Select" Then
            DataAccess.updateString(m_ProductRec, "Type", TypeList.Text)
        End If
        DataAccess.updateString(m_ProductRec, "Basis", SubType.Text)
        DataAccess.updateString(m_ProductRec, "Status", StatusList.Text)

        ' Providers configured to be renamed ("RP:old" = new) are stored under the new name.
        Dim providerName As String = Provider.Text
        If RenameProvidersList IsNot Nothing AndAlso providerName <> "" AndAlso RenameProvidersList.ContainsKey(providerName) Then
            providerName = CStr(RenameProvidersList(providerName))
            Provider.Text = providerName
        End If
        DataAccess.updateString(m_ProductRec, "Provider", providerName)

        DataAccess.updateDate(m_ProductRec, "Next_Review_Date", ReviewDate.Text)
        DataAccess.updateBoolean(m_ProductRec, "NewBusiness", NewBusiness.Checked)
        DataAccess.updateString(m_ProductRec, "Advised_Sale", AdviceGiven.Text)
        DataAccess.updateString(m_ProductRec, "Regulated", cboRegulated.Text)
        DataAccess.updateString(m_ProductRec, "CaseReference", txtCaseRef.Text)
        DataAccess.updateString(m_ProductRec, "Description_Short", DescriptionTextBox.Text)
        DataAccess.updateString(m_ProductRec, "FlagStatus", cboFlagStatus.Text)
        If cboPipeline.Visible Then DataAccess.updateString(m_ProductRec, "ProductPipeline", cboPipeline.Text)

        ' The holder list shows the names with separators; the row keeps the plain entry at the
        ' same index (see Startup).
        If Holders.SelectedIndex >= 0 Then
            Dim plainHolders As String() = GlobalApp.ClientData.GetHolders(True)
            If Holders.SelectedIndex < plainHolders.Length Then
                DataAccess.updateString(m_ProductRec, "Holder", plainHolders(Holders.SelectedIndex))
            Else
                DataAccess.updateString(m_ProductRec, "Holder", Holders.Text)
            End If
        End If

        If CorporateRefTextBox.Visible Then DataAccess.updateString(m_ProductRec, "CorporateReference", CorporateRefTextBox.Text)

        ' The category lists are only filled for CD version 370 (FillInsuranceProductCategories).
        If CategoryComboBox.Visible Then
            DataAccess.updateString(m_ProductRec, "BasisSubType", CategoryComboBox.Text)
        ElseIf IPCategoryComboBox.Visible Then
            DataAccess.updateString(m_ProductRec, "BasisSubType", IPCategoryComboBox.Text)
        End If
    End Sub

    Private Sub SaveCompliance()
        DataAccess.updateBoolean(m_ProductRec, "Compliance_Flagged", chkAuditReq.Checked)
        DataAccess.updateString(m_ProductRec, "Compliance_FlagReason", txtComplianceNotes.Text)
        DataAccess.updateString(m_ProductRec, "Compliance_Actions_Req", txtAuditFollowup.Text)
        DataAccess.updateDate(m_ProductRec, "Compliance_Complete", dteAuditDate.Text)
        DataAccess.updateDate(m_ProductRec, "Compliance_Actions_Complete", dteFollowupDone.Text)
        DataAccess.updateDate(m_ProductRec, "Compliance_Actions_Requested", dteComplianceActionReq.Text)
    End Sub

    Private Sub SaveMortgage()
        If m_MortgageRec Is Nothing Then Exit Sub

        ' Contract number and offer conditions are bound, but a binding writes back only when its
        ' control is validated, so they are copied here as well.
        DataAccess.updateString(m_ProductRec, "Contract_Number", MortAccNo.Text)
        DataAccess.updateString(m_MortgageRec, "Offer_Conditions", OfferCont.Text)

        DataAccess.updateNumeric(m_MortgageRec, "Valuation", HouseAmount.Text)
        DataAccess.updateNumeric(m_MortgageRec, "Loan_Amount", LoanAmount.Text)
        DataAccess.updateNumeric(m_MortgageRec, "Term", Term.Text)
        DataAccess.updateNumeric(m_MortgageRec, "LTV", LTV.Text)
        DataAccess.updateNumeric(m_MortgageRec, "InterestOnly_Amount", InterestOnlyAmt.Text)
        DataAccess.updateString(m_MortgageRec, "Repayment_Method", RepaymentType.Text)
        DataAccess.updateString(m_MortgageRec, "RateType", RateType.Text)
        DataAccess.updateNumeric(m_MortgageRec, "CurrentRate", txtRate.Text)

        DataAccess.updateBoolean(m_MortgageRec, "BTL", BTL.Checked)
        DataAccess.updateBoolean(m_MortgageRec, "SelfCert", SelfCert.Checked)
        DataAccess.updateBoolean(m_MortgageRec, "Flexi_Overpay", Flexi.Checked)
        DataAccess.updateBoolean(m_MortgageRec, "Self_Build", SelfBuild.Checked)
        DataAccess.updateBoolean(m_MortgageRec, "Offset", Offset.Checked)
        DataAccess.updateBoolean(m_MortgageRec, "Cashback", CashBack.Checked)
        DataAccess.updateBoolean(m_MortgageRec, "Fast_Track", chkFastTrack.Checked)
        DataAccess.updateBoolean(m_MortgageRec, "Adverse", chkAdverse.Checked)

        DataAccess.updateString(m_MortgageRec, "Address_Line1", MortProperty.pAddress.Line1.Text)
        DataAccess.updateString(m_MortgageRec, "Address_Line2", MortProperty.pAddress.Line2.Text)
        DataAccess.updateString(m_MortgageRec, "Address_Line3", MortProperty.pAddress.Line3.Text)
        DataAccess.updateString(m_MortgageRec, "Address_Line4", MortProperty.pAddress.Line4.Text)
        DataAccess.updateString(m_MortgageRec, "Address_PostCode", MortProperty.pAddress.PostCode)
        DataAccess.updateNumeric(m_MortgageRec, "YearHouseBuilt", MortProperty.YearBuilt.Text)
        DataAccess.updateNumeric(m_MortgageRec, "NumberOfBedrooms", MortProperty.Bedrooms.Text)
        DataAccess.updateString(m_MortgageRec, "Property_Type", MortProperty.PropType.Text)

        If ValuationType.SelectedItem IsNot Nothing Then DataAccess.updateString(m_MortgageRec, "ValuationType", ValuationType.SelectedItem.ToString)
        DataAccess.updateString(m_MortgageRec, "BusinessType", BusinessType.Text)
        DataAccess.updateString(m_MortgageRec, "SubmissionRef", SubmisRef.Text)
        DataAccess.updateString(m_MortgageRec, "SubmissionPlatform", AppMethod.Text)
        DataAccess.updateString(m_MortgageRec, "OffPanel", txtOffPanel.Text)
        DataAccess.updateString(m_MortgageRec, "Portable", Portable.Text)
        DataAccess.updateString(m_MortgageRec, "ERP_Details", ERC.Text)

        ' Once an application date has been stored it is only rewritten while the box holds a date,
        ' so a cleared or disabled box cannot put the row back to no date (_ApplicationDateSet).
        If Not _ApplicationDateSet OrElse AppDate.HasValue Then
            DataAccess.updateDate(m_ProductRec, "Application_Date", AppDate.Text)
            If AppDate.HasValue Then _ApplicationDateSet = True
        End If
        DataAccess.updateDate(m_ProductRec, "Effective_Date", CompletDate.Text)
        DataAccess.updateDate(m_ProductRec, "EndDate", mEndDate.Text)
        DataAccess.updateDate(m_ProductRec, "NotTakenUpDate", NotTakenUpDateLookup.Text)
        DataAccess.updateDate(m_ProductRec, "BenefitEndDate", RateEndDate.Text)
        DataAccess.updateNumeric(m_ProductRec, "Payment", MortgageMonthlyCost.Text)
        DataAccess.updateString(m_ProductRec, "Description", MortProdDes.Text)

        DataAccess.updateDate(m_MortgageRec, "Offered_Date", txtOffered.Text)
        DataAccess.updateDate(m_MortgageRec, "Exchange_Date", txtExchange.Text)
        DataAccess.updateDate(m_MortgageRec, "Survey_Date", dteSurveyDate.Text)
        DataAccess.updateDate(m_MortgageRec, "Target_Exchange_Date", dteTargetExchange.Text)
        DataAccess.updateDate(m_MortgageRec, "Target_Completion_Date", dteTargetCompletion.Text)
        DataAccess.updateDate(m_MortgageRec, "Target_Offered_Date", dteTargetOffered.Text)
    End Sub

    Private Sub SaveInsurance()
        If m_InsuranceRec Is Nothing Then Exit Sub

        ' Dates, premium, frequency, description, contract number and not-taken-up date.
        GlobalApp.SaveProductSummary(m_ProductRec, InsSum)
        DataAccess.updateDate(m_InsuranceRec, "Accepted_Date", dteINSAccepted_Date.Text)
        DataAccess.updateString(m_ProductRec, "ReplacesProductRef", InsReplacesPolicy.ProductID)

        ' Only the sub tab shown for the sub type is saved, as it is the one that was loaded.
        If insurancesubtab.TabPages.Contains(TermTab) Then
            DataAccess.updateNumeric(m_InsuranceRec, "SumAssured", sumAssured.Text)
            If CiSumAssuredNumberBox.Visible Then DataAccess.updateNumeric(m_InsuranceRec, "CISumAssured", CiSumAssuredNumberBox.Text)
            DataAccess.updateNumeric(m_InsuranceRec, "Term", InsuranceTerm.Text)
            SaveYesNo(OptionYesNoGuaranteedPremium, m_InsuranceRec, "isPremium_Guaranteed")
            SaveYesNo(OptionYesNoWaiver, m_InsuranceRec, "hasWaiver")
            SaveYesNo(OptionYesNoterminalIllness, m_InsuranceRec, "hasTerminal_Illness_Benefit")
            If CmbTermBB.SelectedIndex >= 0 Then DataAccess.updateString(m_InsuranceRec, "Benefit_Basis", CmbTermBB.Text)
            If CmbtermBy.SelectedIndex >= 0 Then DataAccess.updateString(m_InsuranceRec, "Benefit_Increase_Value", CmbtermBy.Text)
        End If

        If insurancesubtab.TabPages.Contains(houseTab) Then
            DataAccess.updateBoolean(m_InsuranceRec, "BuildingsCover", Buildings.Checked)
            DataAccess.updateBoolean(m_InsuranceRec, "ContentsCover", Contents.Checked)
            DataAccess.updateNumeric(m_InsuranceRec, "BuildingsRebuildCost", BuildCover.Text)
            DataAccess.updateNumeric(m_InsuranceRec, "ContentsValue", ContentsCover.Text)
            DataAccess.updateBoolean(m_InsuranceRec, "BuildingsAcD", BuildAD.Checked)
            DataAccess.updateBoolean(m_InsuranceRec, "ContentsAcD", ContAD.Checked)
        End If

        If insurancesubtab.TabPages.Contains(BCProp) Then
            DataAccess.updateString(m_InsuranceRec, "Address_Line1", InsurePropertyDetails.pAddress.Line1.Text)
            DataAccess.updateString(m_InsuranceRec, "Address_Line2", InsurePropertyDetails.pAddress.Line2.Text)
            DataAccess.updateString(m_InsuranceRec, "Address_Line3", InsurePropertyDetails.pAddress.Line3.Text)
            DataAccess.updateString(m_InsuranceRec, "Address_Line4", InsurePropertyDetails.pAddress.Line4.Text)
            DataAccess.updateString(m_InsuranceRec, "Address_PostCode", InsurePropertyDetails.pAddress.PostCode)
            DataAccess.updateNumeric(m_InsuranceRec, "YearHouseBuilt", InsurePropertyDetails.YearBuilt.Text)
            DataAccess.updateNumeric(m_InsuranceRec, "NumberOfBedrooms", InsurePropertyDetails.Bedrooms.Text)
            DataAccess.updateString(m_InsuranceRec, "Property_Type", InsurePropertyDetails.PropType.Text)
        End If

        If insurancesubtab.TabPages.Contains(MPPItab) Then
            DataAccess.updateNumeric(m_InsuranceRec, "SumAssured", insMPPITotalCover.Text)
            If CboMPPIBenefitBasis.SelectedIndex >= 0 Then DataAccess.updateString(m_InsuranceRec, "Benefit_Basis", CboMPPIBenefitBasis.Text)
            If CboMPPIby.SelectedIndex >= 0 Then DataAccess.updateString(m_InsuranceRec, "Benefit_Increase_Value", CboMPPIby.Text)
            DataAccess.updateString(m_InsuranceRec, "Payable_For", TextBoxMPPIPayableFor.Text)
            DataAccess.updateString(m_InsuranceRec, "Deferred_Period", TextMPPIDefferedperiod.Text)
        End If

        If insurancesubtab.TabPages.Contains(IncomeProtection) Then
            DataAccess.updateNumeric(m_InsuranceRec, "Level_Of_Income", TextIPBoxLevelOfIncome.Text)
            SaveYesNo(OptionYesNoIPGuaranteedMin, m_InsuranceRec, "hasGuaranteed_Minimum")
            SaveYesNo(OptionYesNoIPWaiverOfPremium, m_InsuranceRec, "hasWaiver")
            DataAccess.updateString(m_InsuranceRec, "Payable_For", TextBoxIPPayableFor.Text)
            If CboIPBenefitBasis.SelectedIndex >= 0 Then DataAccess.updateString(m_InsuranceRec, "Benefit_Basis", CboIPBenefitBasis.Text)
            If CboIpBy.SelectedIndex >= 0 Then DataAccess.updateString(m_InsuranceRec, "Benefit_Increase_Value", CboIpBy.Text)
            DataAccess.updateString(m_InsuranceRec, "Deferred_Period", ComboBoxoIPDefferedPeriod.Text)
        End If
    End Sub

    ''' <summary>
    ''' The insurance yes/no columns are Boolean; an unanswered option leaves the column as it is.
    ''' </summary>
    Private Shared Sub SaveYesNo(ByVal opt As OptionYesNo, ByVal row As DataRow, ByVal field As String)
        If opt.IsNull() Then Exit Sub
        DataAccess.updateBoolean(row, field, opt.GetValue())
    End Sub

    ''' <summary>
    ''' The admin combos show user names; the client keeps user refs. An empty combo leaves the
    ''' stored admin alone (the combos are disabled once an admin is set, see Proccessing_Load).
    ''' </summary>
    Private Sub SaveAdministrators()
        If m_clientRec Is Nothing Then Exit Sub
        If Proccessing.Admin1.Text <> "" Then
            DataAccess.updateString(m_clientRec, "Admin1Ref", GlobalApp.User.FindUserByName(Proccessing.Admin1.Text))
        End If
        If Proccessing.Admin2.Text <> "" Then
            DataAccess.updateString(m_clientRec, "Admin2Ref", GlobalApp.User.FindUserByName(Proccessing.Admin2.Text))
        End If
    End Sub

    ''' <summary>
    ''' Runs the configured status actions once per new status (ApplyProductStatusChangedStatusActions
    ''' itself does nothing while the status equals the loaded one).
    ''' </summary>
    Private Sub ApplyStatusActions()
        If m_ProductRec.IsStatusNull Then Exit Sub
        If String.Compare(_StatusActionsAppliedFor, m_ProductRec.Status, True) = 0 Then Exit Sub
        If m_ProductRec.RowState = DataRowState.Unchanged Then Exit Sub
        GlobalApp.ClientData.ApplyProductStatusChangedStatusActions(m_ProductID)
        _StatusActionsAppliedFor = m_ProductRec.Status
    End Sub

#End Region

#Region "Helpers called by the other partial files"

    ''' <summary>
    ''' Apply (and Review) are offered when the case was quoted through an integration
    ''' (ApplicationData_Integration holds its name) and the case may be changed.
    ''' </summary>
    Private Function EnableApplyButton() As Boolean
        If m_ProductRec Is Nothing Then Return False
        If GlobalApp.ClientData.ClientReadOnly AndAlso Not isProductLockingEnabled Then Return False
        Return crmDBA.DataAccess.dbnonull(m_ProductRec("ApplicationData_Integration")).Trim <> ""
    End Function

    ''' <summary>
    ''' LTV = loan / valuation * 100, to two places. Without a valuation the LTV box is left alone.
    ''' </summary>
    Private Sub CalcLTVAmount()
        Dim valuation As Double = HouseAmount.GetDouble
        If valuation <= 0 Then Exit Sub
        LTV.Text = Math.Round(LoanAmount.GetDouble / valuation * 100, 2).ToString
    End Sub

    ''' <summary>
    ''' Opens the case fee dialog for a new entry, or for the entry selected in the case accounts grid
    ''' (column 0 holds its UID), and writes the dialog back to the ClientProductAcc row.
    ''' </summary>
    Private Sub OpenCaseFeeItem(ByVal IsNew As Boolean)
        Dim accRow As crmDBA.ClientDataSet.ClientProductAccRow = Nothing

        If Not IsNew Then
            Dim uid As String
            Try
                uid = CStr(CaseAccGrid.Item(CaseAccGrid.CurrentCell.RowNumber, 0))
            Catch ex As Exception
                GlobalFunctions.MsgBox("Please select an item from the list", MsgBoxStyle.Information, "The Key", False)
                Exit Sub
            End Try
            accRow = GlobalApp.ClientData.DB.ClientProductAcc.FindByClientRefProductIDUID(GlobalApp.ClientData.ClientRef, m_ProductID, uid)
            If accRow Is Nothing Then Exit Sub
        End If

        Dim frm As New CaseFees(m_ProductID)
        If accRow IsNot Nothing Then
            frm.cboType.Text = dbnonull(accRow("TransType"))
            If Not accRow.IsCreditAmountNull AndAlso accRow.CreditAmount <> 0 Then
                frm.PaidIn.Checked = True
                frm.txtAmount.Text = accRow.CreditAmount.ToString
            ElseIf Not accRow.IsDebitAmountNull Then
                frm.PaidOut.Checked = True
                frm.txtAmount.Text = accRow.DebitAmount.ToString
            End If
            frm.cboMethod.Text = dbnonull(accRow("PaymentMethod"))
            frm.txtChequeNo.Text = dbnonull(accRow("ChequeNo"))
            If Not accRow.IsRecievedNull Then frm.chkRecieved.Checked = accRow.Recieved
            frm.txtNotes.Text = dbnonull(accRow("Notes"))
            If Not accRow.IsTransactionDateNull Then frm.TransactionDate.DateValue = accRow.TransactionDate
        Else
            frm.TransactionDate.DateValue = Now.Date
        End If

        If frm.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        If Not IsNumeric(frm.txtAmount.Text) Then Exit Sub

        If accRow Is Nothing Then
            accRow = GlobalApp.ClientData.DB.ClientProductAcc.NewClientProductAccRow
            accRow.ClientRef = GlobalApp.ClientData.ClientRef
            accRow.ProductID = m_ProductID
            accRow.UID = DataAccess.uniqueKey
            GlobalApp.ClientData.DB.ClientProductAcc.AddClientProductAccRow(accRow)
        End If

        Dim amount As Double = CDbl(frm.txtAmount.Text)
        DataAccess.updateString(accRow, "TransType", frm.cboType.Text)
        If frm.PaidIn.Checked Then
            accRow.CreditAmount = amount
            accRow.DebitAmount = 0
            accRow.Recieved = frm.chkRecieved.Checked
        Else
            accRow.CreditAmount = 0
            accRow.DebitAmount = amount
            accRow.Recieved = False
        End If
        DataAccess.updateString(accRow, "PaymentMethod", frm.cboMethod.Text)
        DataAccess.updateString(accRow, "ChequeNo", If(frm.cboMethod.Text = "Cheque", frm.txtChequeNo.Text, ""))
        DataAccess.updateString(accRow, "Notes", frm.txtNotes.Text)
        If frm.TransactionDate.HasValue Then
            accRow.TransactionDate = frm.TransactionDate.DateValue
        Else
            DataAccess.updateDate(accRow, "TransactionDate", Now.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Flags the case for a compliance file check. The reason is what DoFlagCheck appended to the
    ''' compliance notes.
    ''' </summary>
    Private Sub MarkProductforAudit()
        chkAuditReq.Checked = True
        DataAccess.updateBoolean(m_ProductRec, "Compliance_Flagged", True)
        DataAccess.updateString(m_ProductRec, "Compliance_FlagReason", txtComplianceNotes.Text)
    End Sub

    Private Function isMortgageOrInsuranceProduct() As Boolean
        Select Case TypeList.Text
            Case "Mortgage", "Insurance"
                Return True
        End Select
        Return False
    End Function

    ''' <summary>
    ''' A new insurance case with no premium of its own whose form saw further products appear (an
    ''' integration started from it imported its quotes as insurance products) was only made to
    ''' launch that integration; the closing code deletes it instead of validating it. Any other
    ''' case that launched a quote (a mortgage case, a recorded policy) stays.
    ''' </summary>
    Private Function isProductJustBeingUsedToLaunchAnIntegration() As Boolean
        If m_ProductRec.RowState <> DataRowState.Added Then Return False
        If TypeList.Text <> "Insurance" OrElse InsSum.Premium.ValueAsDouble <> 0 Then Return False
        ' The integration's results arrive as products of their own, which raises the count.
        Return ClientD.DB.ClientProducts.Count > _ProductCountWhenFormLoaded
    End Function

#End Region

End Class
