' Turns a CRM client record and its mortgage sourcing details into a single integration client
' object, made up of applicants, solicitor, estate agent, property details and a product filter.
' GetClient drives the work: it builds one or two applicants through the per-applicant builders,
' then adds budget figures, contacts and filter settings from the same client data set. Several
' steps read only the first row of the Client, Client2, ffMortgage and current-mortgage tables.
' Small converter helpers turn the CRM's strings, enums and counts into the integration enums, and
' most of them fall back to a NONE member when no case matches. Most optional numeric and date
' values are copied only when the source column is not null, and each copy also sets the matching
' Specified flag.
Imports crmDBA
Imports crmDBA.ClientDataSet
Imports crmDBA.MortgageTypes
Imports crmLinks.MBIntegration
Imports GalnoRix

Namespace BrokerApplication
  ''' <summary>
  ''' Stateless mapper with only shared members. The builders take the client data as a parameter
  ''' and keep nothing between calls.
  ''' </summary>
  Public NotInheritable Class ClientObjectMapper

#Region "GetClient"

    ''' <summary>
    ''' Builds the whole integration client. The sourcing applicant option picks a single applicant
    ''' (first or second) or both for a joint case. Budget expenditure and savings go only onto the
    ''' applicant held in Applicant, which is applicant 1 in the joint case. Solicitor and estate
    ''' agent are attached only when their contact reference is non-empty and resolves to a contact
    ''' row. The filter then collects purchase type, buy-to-let flags, adverse credit, repayment
    ''' basis, loan figures, property details and, when a fact-find mortgage row exists, rate and
    ''' cashback preferences.
    ''' </summary>
    Public Shared Function GetClient(ByRef ClientData As crmDBA.Client, ByRef MortgageDetails As MortgageSourcingInfo, ByVal ErrorMessage As String) As crmLinks.MBIntegration.mbClientObject

      Dim IntegrationClient As New mbClientObject

      'Client
      'Applicants
      Dim Applicant As mbApplicant
      ' A one-element array for the single-applicant cases. Slot 0 is filled by the Select below.
      Dim ClientApplicants(0) As mbApplicant

      IntegrationClient.Applicants = ClientApplicants

      Select Case MortgageDetails.Applicant
        Case SourcingApplicantOption.First
          Applicant = GetApplicant1(ClientData)
          IntegrationClient.Applicants(0) = Applicant
        Case SourcingApplicantOption.Second
          Applicant = GetApplicant2(ClientData)
          IntegrationClient.Applicants(0) = Applicant
        Case SourcingApplicantOption.Joint
          ' ReDim without Preserve creates a new two-element array, so it has to be assigned to
          ' Applicants again. Otherwise the applicants would still point at the old one-element
          ' array and index 1 would be out of range.
          ReDim ClientApplicants(1)
          IntegrationClient.Applicants = ClientApplicants

          Applicant = GetApplicant1(ClientData)
          IntegrationClient.Applicants(0) = Applicant

          IntegrationClient.Applicants(1) = GetApplicant2(ClientData)
      End Select

      ' Only the first Client2 row is used. If there is none, the whole budget block below is
      ' skipped.
      Dim Client2Data As Client2Row : Client2Data = Nothing
      If (ClientData.Db.Client2.Rows.Count > 0) Then
        Client2Data = ClientData.Db.Client2(0)
      End If

      If (Client2Data IsNot Nothing) Then

        ' Affordability is created by the applicant builders only when a Client2 row exists, which
        ' is the same condition that guards this block, so it is present here. The expenditure
        ' objects are always created fresh, even when every budget column is null.
        Applicant.Affordability.Expenditure = New mbExpenditure
        Applicant.Affordability.Expenditure.CreditCards = New mbCreditCards

        ' Credit card and HP figures are stored as amounts outstanding, while the block after them
        ' fills the monthly expenditure figures.
        If (Client2Data.IsBudget_Credit_CardNull = False) Then
          Applicant.Affordability.Expenditure.CreditCards.TotalAmountOutstanding = Client2Data.Budget_Credit_Card
          Applicant.Affordability.Expenditure.CreditCards.TotalAmountOutstandingSpecified = True
        End If

        Applicant.Affordability.Expenditure.HPLoanAndRentalAgreements = New mbHPLoanAndRentalAgreements
        If (Client2Data.IsBudget_HPNull = False) Then
          Applicant.Affordability.Expenditure.HPLoanAndRentalAgreements.AmountOutstanding = Client2Data.Budget_HP
          Applicant.Affordability.Expenditure.HPLoanAndRentalAgreements.AmountOutstandingSpecified = True
        End If

        Applicant.Affordability.Expenditure.MonthlyExpenditure = New mbMonthlyExpenditure

        If (Client2Data.IsBudget_Council_TaxNull = False) Then
          Applicant.Affordability.Expenditure.MonthlyExpenditure.CouncilTax = Client2Data.Budget_Council_Tax
          Applicant.Affordability.Expenditure.MonthlyExpenditure.CouncilTaxSpecified = True
        End If

        If (Client2Data.IsBudget_Utility_BillsNull = False) Then
          Applicant.Affordability.Expenditure.MonthlyExpenditure.OtherUtility = Client2Data.Budget_Utility_Bills
          Applicant.Affordability.Expenditure.MonthlyExpenditure.OtherUtilitySpecified = True
        End If

        If (Client2Data.IsBudget_Travel_MotorNull = False) Then
          Applicant.Affordability.Expenditure.MonthlyExpenditure.TransportTotal = Client2Data.Budget_Travel_Motor
          Applicant.Affordability.Expenditure.MonthlyExpenditure.TransportTotalSpecified = True
        End If

        If (Client2Data.IsBudget_Telephone_MobileNull = False) Then
          Applicant.Affordability.Expenditure.MonthlyExpenditure.MobilePhone = Client2Data.Budget_Telephone_Mobile
          Applicant.Affordability.Expenditure.MonthlyExpenditure.MobilePhoneSpecified = True
        End If

        If (Client2Data.IsBudget_MaintenanceNull = False) Then
          Applicant.Affordability.Expenditure.MonthlyExpenditure.MaintenanceCSAPayments = Client2Data.Budget_Maintenance
          Applicant.Affordability.Expenditure.MonthlyExpenditure.MaintenanceCSAPaymentsSpecified = True
        End If

        If (Client2Data.IsBudget_Educational_FeesNull = False) Then
          ' OtherLiving adds up two columns. For example, educational fees of 120 and other
          ' spending of 80 give OtherLiving = 200. If only one is non-null, only that one is
          ' added.
          Applicant.Affordability.Expenditure.MonthlyExpenditure.OtherLiving += Client2Data.Budget_Educational_Fees
          Applicant.Affordability.Expenditure.MonthlyExpenditure.OtherLivingSpecified = True
        End If

        If (Client2Data.IsBudget_OtherNull = False) Then
          Applicant.Affordability.Expenditure.MonthlyExpenditure.OtherLiving += Client2Data.Budget_Other
          Applicant.Affordability.Expenditure.MonthlyExpenditure.OtherLivingSpecified = True
        End If

        ' The stored total outgoings figure is passed through as it is. It is not worked out again
        ' from the individual budget lines above.
        If (Client2Data.IsBudget_TotalOutgoingsNull = False) Then
          Applicant.Affordability.Expenditure.MonthlyExpenditure.MonthlyExpenditureTotal = Client2Data.Budget_TotalOutgoings
          Applicant.Affordability.Expenditure.MonthlyExpenditure.MonthlyExpenditureTotalSpecified = True
        End If

        ' Val reads the leading number from the savings text, so "2500" gives 2500 and non-numeric
        ' text gives 0. The balance is always flagged as specified, so a missing value is sent as
        ' 0.
        Applicant.Affordability.ReadilyAccessibleSavingsBalance = Val(ClientData.GetDataValue("Budget_Savings"))
        Applicant.Affordability.ReadilyAccessibleSavingsBalanceSpecified = True

      End If

      Dim Solicitor As mbSolicitor
      ' An empty solicitor reference skips the lookup. A reference that resolves to no contact
      ' leaves Solicitor unset on the client.
      If (MortgageDetails.Solicitor <> "") Then
        Dim SolicitorContact As crmDBA.ClientDataSet.ContactsRow = ClientData.getContact(MortgageDetails.Solicitor)
        If (Not IsNothing(SolicitorContact)) Then
          Solicitor = New mbSolicitor
          Solicitor.Name = SolicitorContact.Company_Name
          Solicitor.Address = New mbSolicitorAddress
          Solicitor.Address.Street = SolicitorContact.Address_Line1
          Solicitor.Address.Town = SolicitorContact.Address_Line2
          Solicitor.Address.District = SolicitorContact.Address_Line3
          Solicitor.Address.County = SolicitorContact.Address_Line4
          Solicitor.Address.PostalCode = SolicitorContact.Post_Code

          Solicitor.Contact = New mbSolicitorContact
          Solicitor.Contact.WorkTel = SolicitorContact.Tel_No
          Solicitor.Contact.Fax = SolicitorContact.Fax
          Solicitor.Contact.Name = SolicitorContact.Contact_Name
          Solicitor.Contact.Email = SolicitorContact.Email

          IntegrationClient.Solicitor = Solicitor
        End If
      End If

      Dim EstateAgent As mbEstateAgent
      If (MortgageDetails.EstateAgent <> "") Then
        Dim EstateAgentContact As crmDBA.ClientDataSet.ContactsRow = ClientData.getContact(MortgageDetails.EstateAgent)
        If (Not IsNothing(EstateAgentContact)) Then
          ' Same contact-to-party mapping as the solicitor, with the same address line order.
          EstateAgent = New mbEstateAgent
          EstateAgent.Name = EstateAgentContact.Company_Name
          EstateAgent.Address = New mbEstateAgentAddress
          EstateAgent.Address.Street = EstateAgentContact.Address_Line1
          EstateAgent.Address.Town = EstateAgentContact.Address_Line2
          EstateAgent.Address.District = EstateAgentContact.Address_Line3
          EstateAgent.Address.County = EstateAgentContact.Address_Line4
          EstateAgent.Address.PostalCode = EstateAgentContact.Post_Code

          EstateAgent.Contact = New mbEstateAgentContact
          EstateAgent.Contact.WorkTel = EstateAgentContact.Tel_No
          EstateAgent.Contact.Fax = EstateAgentContact.Fax
          EstateAgent.Contact.Name = EstateAgentContact.Contact_Name
          EstateAgent.Contact.Email = EstateAgentContact.Email

          IntegrationClient.EstateAgent = EstateAgent
        End If
      End If

      ' Property address lines map 2 to District and 3 to Town, following the sourcing record's
      ' own layout.
      Dim PropertyDetails As New mbPropertyDetails
      PropertyDetails.Address = New mbPropertyAddress
      PropertyDetails.Address.Street = MortgageDetails.Address_Line1
      PropertyDetails.Address.District = MortgageDetails.Address_Line2
      PropertyDetails.Address.Town = MortgageDetails.Address_Line3
      PropertyDetails.Address.County = MortgageDetails.Address_Line4
      PropertyDetails.Address.PostalCode = MortgageDetails.Address_PostCode
      PropertyDetails.YearOfConstruction = MortgageDetails.YearHouseBuilt
      IntegrationClient.PropertyDetails = PropertyDetails

      Dim ConnectFilter As New mbProductFilter
      Dim FilterAttributes As New mbFilterProductAttributes
      ' The buy-to-let rental income is always sent and flagged as specified, whatever the loan
      ' purpose, so non-buy-to-let cases send whatever value the sourcing details hold.
      FilterAttributes.BTLExpectedMonthlyRentalIncome = MortgageDetails.BuyToLetMonthlyRental
      FilterAttributes.BTLExpectedMonthlyRentalIncomeSpecified = True
      ConnectFilter.ProductAttributes = FilterAttributes

      ' Buy_To_Let_Purchase and Let_To_Buy are not listed in ConvertToMbEnum_PurchaseType, so they map to
      ' NONE. Buy_To_Let_Remortgage maps to REMORTGAGE.
      ConnectFilter.PurchaseType = ConvertToMbEnum_PurchaseType(MortgageDetails.LoanPurpose)
      ConnectFilter.PurchaseTypeSpecified = True

      ' Buy-to-let covers buy-to-let purchase, buy-to-let remortgage and let-to-buy. Only let-to-buy
      ' also sets the LetToBuy attribute below.
      ConnectFilter.BuyToLet = (MortgageDetails.LoanPurpose = LoanPurpose.Buy_To_Let_Purchase Or _
                                MortgageDetails.LoanPurpose = LoanPurpose.Buy_To_Let_Remortgage Or _
                                MortgageDetails.LoanPurpose = LoanPurpose.Let_To_Buy)

      'if mortage type is LetToBuy then add filter attribure to filter by lettobuy
      ConnectFilter.ProductAttributes.LetToBuy = (MortgageDetails.LoanPurpose = LoanPurpose.Let_To_Buy)
      ' The LetToBuy attribute is always flagged as specified, so a plain purchase sends an
      ' explicit False rather than leaving it out.
      ConnectFilter.ProductAttributes.LetToBuySpecified = True

      ConnectFilter.BuyToLetSpecified = True

      ' Adverse is True when either applicant's previous-credit-issues answer in the Client2 row
      ' is "Yes".
      ConnectFilter.Adverse = IsAdverse(ClientData)
      ConnectFilter.AdverseSpecified = True

      ' The shared-ownership flag is always sent. The percentage and value follow further down,
      ' only when it is True.
      ConnectFilter.SharedOwnership = MortgageDetails.Shared_Ownership
      ConnectFilter.SharedOwnershipSpecified = True

      ' Only three repayment methods have a basis. Interest only plus investment becomes
      ' INTEREST_ONLY, part and part becomes SPLIT, and anything else becomes NONE.
      ConnectFilter.RepaymentBasis = ConvertToMbEnum_RepaymentBasis(MortgageDetails.Repayment_Method)
      ConnectFilter.RepaymentBasisSpecified = True

      ' Interest only + Investment (an endowment or a pension in the fact find) sets the ENDOWMENT
      ' vehicle; every other method gets NONE.
      If (MortgageDetails.Repayment_Method = crmDBA.MortgageTypes.RepaymentMethods.Interest_only_plus_Investment) Then
        ConnectFilter.RepaymentVehicle = mbEnum_RepaymentVehicle.ENDOWMENT
      Else
        ConnectFilter.RepaymentVehicle = mbEnum_RepaymentVehicle.NONE
      End If
      ConnectFilter.RepaymentVehicleSpecified = True

      ' A part-and-part loan sends its interest-only portion converted to Integer. It reuses the
      ' full loan term as the interest-only term, because no separate term is read.
      If (MortgageDetails.Repayment_Method = crmDBA.MortgageTypes.RepaymentMethods.Part_and_Part) Then
        ConnectFilter.SplitLoanInterestOnlyAmount = CType(MortgageDetails.InterestOnly_Amount, Integer)
        ConnectFilter.SplitLoanInterestOnlyAmountSpecified = True
        ConnectFilter.SplitLoanInterestOnlyTerm = MortgageDetails.Term
        ConnectFilter.SplitLoanInterestOnlyTermSpecified = True
      End If

      ' Only the first current mortgage row feeds the remortgage section. A null or empty result
      ' leaves Remortgage unset.
      Dim CurrentMortgages As ClientDataSet.ClientProductsRow() = ClientData.GetCurrentMort()
      If Not CurrentMortgages Is Nothing AndAlso CurrentMortgages.Length > 0 Then

        Dim Remortgage As New mbFilterRemortgage

        ' The existing payment is sent only when the row has one. The provider name is copied
        ' whether it is set or not.
        If (CurrentMortgages(0).IsPaymentNull = False) Then
          Remortgage.ExistingMonthlyPayment = CurrentMortgages(0).Payment
          Remortgage.ExistingMonthlyPaymentSpecified = True
        End If

        Remortgage.CurrentLenderName = CurrentMortgages(0).Provider

        ConnectFilter.Remortgage = Remortgage
      End If

      ' Percentage and value are sent only for shared ownership, so a stale percentage on a
      ' non-shared case is not sent.
      If MortgageDetails.Shared_Ownership Then
        ConnectFilter.SharedOwnershipPercentage = MortgageDetails.SharedOwnershipPercentage
        ConnectFilter.SharedOwnershipPercentageSpecified = True

        ConnectFilter.SharedOwnershipValue = MortgageDetails.SharedOwnershipValue
        ConnectFilter.SharedOwnershipValueSpecified = True
      End If

      ' Term, loan amount and purchase price are always flagged as specified. The valuation is
      ' what is sent as the purchase price.
      ConnectFilter.LoanTerm = MortgageDetails.Term
      ConnectFilter.LoanTermSpecified = True

      ConnectFilter.LoanAmount = MortgageDetails.Loan_Amount
      ConnectFilter.LoanAmountSpecified = True

      ConnectFilter.PurchasePrice = MortgageDetails.Valuation
      ConnectFilter.PurchasePriceSpecified = True

      ' The deposit or equity is the valuation minus the loan, and is sent only when that is
      ' positive. For example, valuation 250000 and loan 200000 give 50000. A loan equal to or
      ' above the valuation leaves DepositEquity unspecified.
      If (MortgageDetails.Loan_Amount < MortgageDetails.Valuation) Then
        ConnectFilter.DepositEquity = MortgageDetails.Valuation - MortgageDetails.Loan_Amount
        ConnectFilter.DepositEquitySpecified = True
      End If

      ''PropertyDetails
      ConnectFilter.PropertyDetails = New mbFilterPropertyDetails

      ' House types and bungalows become HOUSE_OR_BUNGALOW, flats and maisonettes become
      ' FLAT_OR_MAISONETTE, and other types become NONE. The value is always flagged as specified.
      ConnectFilter.PropertyDetails.HouseFlat = ConvertToMbEnum_PropertyType(MortgageDetails.PropertyType)
      ConnectFilter.PropertyDetails.HouseFlatSpecified = True

      ' The bedroom count is mapped to the nearest bucket, with 7 or more going to SEVEN_PLUS.
      ConnectFilter.PropertyDetails.NumberOfBedrooms = ConvertToMbEnum_PropertyBedroom(MortgageDetails.NumberOfBedrooms)
      ConnectFilter.PropertyDetails.NumberOfBedroomsSpecified = True

      ' Tenure is a dynamic filter object, not an enum. For an unlisted tenure it is Nothing,
      ' which leaves the filter's tenure unset.
      ConnectFilter.PropertyDetails.Tenure = ConvertToTenure_mbDynamicFilter(MortgageDetails.Tenure)

      ' The remaining lease length is sent only for leasehold. For other tenures LeaseYears is not
      ' read.
      If MortgageDetails.Tenure = Intergration.eTenure.LeaseHold Then
        ConnectFilter.PropertyDetails.LeaseholdTermRemaining = MortgageDetails.LeaseYears
        ConnectFilter.PropertyDetails.LeaseholdTermRemainingSpecified = True
      End If

      ' Mortgage preferences
      Dim ClientMortData As ffMortgageRow = Nothing
      ' Rate and cashback preferences come from the first fact-find mortgage row. Without one,
      ' InitialRateType and the attribute list stay unset.
      If (ClientData.Db.ffMortgage.Rows.Count > 0) Then
        ClientMortData = ClientData.Db.ffMortgage(0)
      End If

      If (ClientMortData IsNot Nothing) Then

        ' Fixed and Discounted are each set only on a case-insensitive "Yes", so a "No" or a blank
        ' leaves them unspecified rather than False.
        Dim InitialRateType As New mbFilterInitialRateType

        If String.Compare(ClientMortData.Pref_FixCosts, "Yes", True) = 0 Then
          InitialRateType.Fixed = True
          InitialRateType.FixedSpecified = True
        End If

        If String.Compare(ClientMortData.Pref_Discount, "Yes", True) = 0 Then
          InitialRateType.Discounted = True
          InitialRateType.DiscountedSpecified = True
        End If

        ConnectFilter.InitialRateType = InitialRateType

        ' The attribute list is created before the cashback test. So when a fact-find row exists,
        ' the filter always carries an attribute list, which may be empty.
        If (ConnectFilter.ProductAttributes.Attributes Is Nothing) Then
          ConnectFilter.ProductAttributes.Attributes = New mbDynamicFilters
        End If

        ' Cashback is added as dynamic attribute id 4 with its label, through the append helper,
        ' so any earlier attributes are kept.
        If String.Compare(ClientMortData.Pref_Cashback, "Yes", True) = 0 Then
          AddValueToDynamicFilters(ConnectFilter.ProductAttributes.Attributes, 4, "Cashback")
        End If
      End If

      ' The product filter is attached last, inside a new wrapper filter object.
      IntegrationClient.Filter = New mbFilter
      IntegrationClient.Filter.ProductFilter = ConnectFilter

      Return IntegrationClient
    End Function

    ''' <summary>
    ''' Builds applicant 1 from the first Client row, plus the first Client2 row when there is one.
    ''' It expects at least one Client row, because index 0 is read without a check. Fields that
    ''' depend on Client2 (residential status, overtime, self-employed profits, employment type,
    ''' previous employer and affordability) are set only when that row exists. GetClient depends on
    ''' that last point when it fills the expenditure.
    ''' </summary>
    Private Shared Function GetApplicant1(ByVal ClientData As crmDBA.Client) As mbApplicant
      ' Applicant 1
      Dim ClientDataRecord As crmDBA.ClientDataSet.ClientRow = ClientData.Db.Client(0)

      ' The Client2 row is optional here. Every later use checks it for Nothing first.
      Dim ClientData2 As crmDBA.ClientDataSet.Client2Row = Nothing
      If (ClientData.Db.Client2.Rows.Count > 0) Then
        ClientData2 = ClientData.Db.Client2(0)
      End If

      Dim IntegrationApplicant1 As New crmLinks.MBIntegration.mbApplicant
      IntegrationApplicant1.Title = ClientDataRecord.Title_1
      IntegrationApplicant1.Firstname = ClientDataRecord.FirstName_1
      IntegrationApplicant1.Surname = ClientDataRecord.Surname_1
      ' Anything other than "Female" (case-insensitive), including a blank, maps to MALE.
      IntegrationApplicant1.Sex = ConvertToMbEnum_Sex(ClientDataRecord.Sex_1)
      IntegrationApplicant1.SexSpecified = True
      ' Smoker is True only for a case-insensitive "Yes".
      IntegrationApplicant1.IsSmoker = IsSmoker(ClientDataRecord.Smoker_1)

      ' The date of birth is sent only when stored. Otherwise DOBSpecified stays False.
      If ClientDataRecord.IsDOB_1Null = False Then
        IntegrationApplicant1.DOB = ClientDataRecord.DOB_1
        IntegrationApplicant1.DOBSpecified = True
      End If

      IntegrationApplicant1.Address = New mbApplicantAddress
      IntegrationApplicant1.Address.Street = ClientDataRecord.PresentAddress_Line1_1
      IntegrationApplicant1.Address.District = ClientDataRecord.PresentAddress_Line2_1
      IntegrationApplicant1.Address.Town = ClientDataRecord.PresentAddress_Line3_1
      IntegrationApplicant1.Address.County = ClientDataRecord.PresentAddress_Line4_1
      IntegrationApplicant1.Address.PostalCode = ClientDataRecord.PresentAddress_PostCode_1

      IntegrationApplicant1.CurrentAddress = New mbCurrentAddress

      ' The move-in date for the current address needs both a Client2 row and a non-null date.
      If ClientData2 IsNot Nothing AndAlso ClientData2.IsPresentAddress_DateMoved_1Null = False Then
        IntegrationApplicant1.CurrentAddress.DateFrom = ClientData2.PresentAddress_DateMoved_1
        IntegrationApplicant1.CurrentAddress.DateFromSpecified = True
      End If

      IntegrationApplicant1.Contact = New mbApplicantContact
      IntegrationApplicant1.Contact.HomeTel = ClientDataRecord.Home_Tel_No_1
      IntegrationApplicant1.Contact.WorkTel = ClientDataRecord.Work_Tel_No_1
      IntegrationApplicant1.Contact.MobileTel = ClientDataRecord.Mobile_Tel_No_1
      IntegrationApplicant1.Contact.Email = ClientDataRecord.Email_1

      ' Marital status is an exact upper-case match. For example, "married" becomes MARRIED, but
      ' "Widow" becomes NONE because only "WIDOWER" is listed.
      IntegrationApplicant1.MaritalStatus = ConvertToMbEnum_MaritalStatus(ClientDataRecord.MaritalStatus_1)
      IntegrationApplicant1.MaritalStatusSpecified = True

      IntegrationApplicant1.NationalInsuranceNumber = ClientDataRecord.National_InsuranceNo_1
      IntegrationApplicant1.PreviousSurname = ClientDataRecord.PreviousSurname_1
      IntegrationApplicant1.Nationality = ClientDataRecord.Nationality_1

      IntegrationApplicant1.Employment = New mbEmploymentDetails

      ' Basic income starts the salary. A self-employed last-year net profit may be added to it
      ' further down.
      If ClientDataRecord.IsBasic_Income_1Null = False Then
        IntegrationApplicant1.Employment.Salary = ClientDataRecord.Basic_Income_1
        IntegrationApplicant1.Employment.SalarySpecified = True
      End If

      IntegrationApplicant1.Employment.CurrentEmployer = New mbCurrentEmployer
      ' The status comes from a substring test on the employment text, checking "SELF EMPLOYED"
      ' and "NOT EMPLOYED" before plain "EMPLOYED".
      IntegrationApplicant1.Employment.EmploymentStatus = ConvertToMbEnum_EmploymentStatus(ClientDataRecord.Employment_Status_1)
      IntegrationApplicant1.Employment.EmploymentStatusSpecified = True

      ' employment proof

      If ClientData.Db.ffMortgage.Rows.Count > 0 AndAlso String.Compare(ClientData.Db.ffMortgage(0).Prove_Income_1, "No", True) = 0 Then
        ' Income proof is chosen in priority order. A fact-find answer of "No" to proving
        ' applicant 1's income forces self-certification, whatever the employment status.
        IntegrationApplicant1.Employment.EmploymentProof = mbEnum_EmploymentProof.SELF_CERTIFICATION
      ElseIf IntegrationApplicant1.Employment.EmploymentStatus = mbEnum_EmploymentStatus.SELF_EMPLOYED AndAlso _
             ClientData2 IsNot Nothing AndAlso ClientData2.IsseYearsAccountsNull = False Then

        ' For a self-employed applicant with a stored years-of-accounts value, that value sets the
        ' proof level: 1 gives one year, 2 gives two, 3 or more gives three, and anything else
        ' gives self-certification.
        IntegrationApplicant1.Employment.EmploymentProof = ConvertToMbEnum_EmploymentProof(ClientData2.seYearsAccounts)
      Else
        ' Otherwise the raw employment status text is matched exactly, in lower case. For example,
        ' "Employed" becomes ALL_EMP_REFERENCES, while any text not listed becomes NONE.
        IntegrationApplicant1.Employment.EmploymentProof = ConvertToMbEnum_EmploymentProof(ClientDataRecord.Employment_Status_1)
      End If

      ' Proof is always flagged as specified, even when the result is NONE.
      IntegrationApplicant1.Employment.EmploymentProofSpecified = True

      IntegrationApplicant1.Employment.CurrentEmployer.Name = ClientDataRecord.EmployerName_1
      IntegrationApplicant1.Employment.CurrentEmployer.Address = New mbEmployerAddress
      IntegrationApplicant1.Employment.CurrentEmployer.Address.Street = ClientDataRecord.EmployerAddress_Line1_1
      IntegrationApplicant1.Employment.CurrentEmployer.Address.Town = ClientDataRecord.EmployerAddress_Line2_1
      IntegrationApplicant1.Employment.CurrentEmployer.Address.District = ClientDataRecord.EmployerAddress_Line3_1
      IntegrationApplicant1.Employment.CurrentEmployer.Address.County = ClientDataRecord.EmployerAddress_Line4_1
      IntegrationApplicant1.Employment.CurrentEmployer.Address.PostalCode = ClientDataRecord.EmployerAddress_PostCode_1

      IntegrationApplicant1.Doctor = New mbDoctor
      IntegrationApplicant1.Doctor.Address = New mbDoctorAddress
      ' Doctor address lines follow the same Town-then-District order as the employer address.
      IntegrationApplicant1.Doctor.Address.Street = ClientDataRecord.DoctorAddress_Line1_1
      IntegrationApplicant1.Doctor.Address.Town = ClientDataRecord.DoctorAddress_Line2_1
      IntegrationApplicant1.Doctor.Address.District = ClientDataRecord.DoctorAddress_Line3_1
      IntegrationApplicant1.Doctor.Address.County = ClientDataRecord.DoctorAddress_Line4_1
      IntegrationApplicant1.Doctor.Address.PostalCode = ClientDataRecord.DoctorAddress_PostCode_1

      ' The previous address list is built only when the client has any address rows at all. That
      ' list can still be empty for this applicant, and then an empty array is assigned.
      If ClientData.Db.ClientAddress.Rows.Count > 0 Then
        Dim PreviousAddresses() As mbPreviousAddress

        Dim addresses As List(Of ClientDataSet.ClientAddressRow) = ClientData.GetAddressList(AddressTypes.Previous_Address, crmDBA.Applicant.App1)
        ' The upper bound is Count - 1, so the array has exactly one slot per previous address.
        ' For example, 3 addresses give slots 0 to 2.
        ReDim PreviousAddresses(addresses.Count - 1)

        ' Only the first two previous addresses are copied into slots 0 and 1. Any further slots
        ' stay Nothing.
        If addresses.Count > 0 Then
          PreviousAddresses(0) = New mbPreviousAddress
          PreviousAddresses(0).Street = addresses(0).Street
          PreviousAddresses(0).Town = addresses(0).Town
          PreviousAddresses(0).District = addresses(0).District
          PreviousAddresses(0).County = addresses(0).County
          PreviousAddresses(0).PostalCode = addresses(0).Postcode
          If (addresses(0).IsDateMovedInNull() = False) Then
            PreviousAddresses(0).DateFrom = addresses(0).DateMovedIn
            PreviousAddresses(0).DateFromSpecified = True
          End If
        End If

        If addresses.Count > 1 Then
          PreviousAddresses(1) = New mbPreviousAddress
          PreviousAddresses(1).Street = addresses(1).Street
          PreviousAddresses(1).Town = addresses(1).Town
          PreviousAddresses(1).District = addresses(1).District
          PreviousAddresses(1).County = addresses(1).County
          PreviousAddresses(1).PostalCode = addresses(1).Postcode
          If (addresses(1).IsDateMovedInNull() = False) Then
            PreviousAddresses(1).DateFrom = addresses(1).DateMovedIn
            PreviousAddresses(1).DateFromSpecified = True
          End If
        End If

        ' This replaces any previous addresses on the applicant with the array built above.
        IntegrationApplicant1.PreviousAddresses = PreviousAddresses
      End If

      ' Everything below needs the Client2 row. Without it the applicant has no affordability,
      ' residential status or previous employer.
      If (ClientData2 IsNot Nothing) Then

        ' The accountant reference is a single column on the Client2 row. The same lookup runs for
        ' applicant 2, so both applicants get the same accountant.
        If (ClientData2.AccountantRef <> "") Then
          Dim ClientAccountantContact As crmDBA.ClientDataSet.ContactsRow = ClientData.getContact(ClientData2.AccountantRef)
          If (Not IsNothing(ClientAccountantContact)) Then
            IntegrationApplicant1.Accountant = New mbAccountant
            IntegrationApplicant1.Accountant.Name = ClientAccountantContact.Company_Name
            IntegrationApplicant1.Accountant.Address = New mbAccountantAddress
            IntegrationApplicant1.Accountant.Address.Street = ClientAccountantContact.Address_Line1
            IntegrationApplicant1.Accountant.Address.Town = ClientAccountantContact.Address_Line2
            IntegrationApplicant1.Accountant.Address.District = ClientAccountantContact.Address_Line3
            IntegrationApplicant1.Accountant.Address.County = ClientAccountantContact.Address_Line4
            IntegrationApplicant1.Accountant.Address.PostalCode = ClientAccountantContact.Post_Code

            IntegrationApplicant1.Accountant.Contact = New mbAccountantContact
            IntegrationApplicant1.Accountant.Contact.WorkTel = ClientAccountantContact.Tel_No
            IntegrationApplicant1.Accountant.Contact.Fax = ClientAccountantContact.Fax
            IntegrationApplicant1.Accountant.Contact.Name = ClientAccountantContact.Contact_Name
            IntegrationApplicant1.Accountant.Contact.Email = ClientAccountantContact.Email
          End If
        End If

        If ClientData2.IsPresentAddress_DateMoved_1Null = False Then
          IntegrationApplicant1.CurrentAddress.DateFrom = ClientData2.PresentAddress_DateMoved_1
        End If

        ' The residential status is matched exactly in upper case. "Owner" becomes OWNER_OCCUPIER,
        ' "Tenant" becomes PRIVATE_TENANT, and text not listed becomes NONE.
        IntegrationApplicant1.ResidentialStatus = ConvertToMbEnum_ResidentialStatus(ClientData2.ResidentialStatus_1)
        IntegrationApplicant1.ResidentialStatusSpecified = True

        ' Guaranteed and regular overtime are each sent only when stored.
        If ClientData2.IsIncome_GuaranteedNull = False Then
          IntegrationApplicant1.Employment.GuaranteedOvertime = ClientData2.Income_Guaranteed
          IntegrationApplicant1.Employment.GuaranteedOvertimeSpecified = True
        End If

        If ClientData2.IsIncome_RegularNull = False Then
          IntegrationApplicant1.Employment.RegularOvertime = ClientData2.Income_Regular
          IntegrationApplicant1.Employment.RegularOvertimeSpecified = True
        End If

        ' Last year's self-employed net profit is added to the salary as well as sent as year 1
        ' profit. For example, basic income 18000 plus net profit 12000 gives Salary = 30000 and
        ' NetProfitYear1 = 12000.
        If ClientData2.IsseYearLastNetNull = False Then
          IntegrationApplicant1.Employment.Salary += ClientData2.seYearLastNet
          IntegrationApplicant1.Employment.SalarySpecified = True

          IntegrationApplicant1.Employment.NetProfitYear1 = ClientData2.seYearLastNet
          IntegrationApplicant1.Employment.NetProfitYear1Specified = True
        End If

        ' Net profits for years 2 and 3 are copied on their own and do not change the salary.
        If ClientData2.IsseYear2NetNull = False Then
          IntegrationApplicant1.Employment.NetProfitYear2 = ClientData2.seYear2Net
          IntegrationApplicant1.Employment.NetProfitYear2Specified = True
        End If

        If ClientData2.IsseYear3NetNull = False Then
          IntegrationApplicant1.Employment.NetProfitYear3 = ClientData2.seYear3Net
          IntegrationApplicant1.Employment.NetProfitYear3Specified = True
        End If

        ' The employment basis is matched exactly in upper case: "TEMP", "PERMANENT" or
        ' "CONTRACT", and anything else becomes NONE.
        IntegrationApplicant1.Employment.EmploymentType = ConvertToMbEnum_EmploymentType(ClientData2.EmployedBasis_1)
        IntegrationApplicant1.Employment.EmploymentTypeSpecified = True

        If ClientData2.IsEmployerStartDate_1Null = False Then
          IntegrationApplicant1.Employment.CurrentEmployer.StartDate = ClientData2.EmployerStartDate_1
          IntegrationApplicant1.Employment.CurrentEmployer.StartDateSpecified = True
        End If

        ' A single previous employer entry is always created when a Client2 row exists, even if
        ' its name is blank.
        Dim PreviousEmployer As New mbPreviousEmployer
        PreviousEmployer.Name = ClientData2.PreviousEmployerName_1
        Dim PreviousEmployers(0) As mbPreviousEmployer
        IntegrationApplicant1.Employment.PreviousEmployers = PreviousEmployers

        IntegrationApplicant1.Employment.PreviousEmployers(0) = PreviousEmployer

        ' Affordability and income are created here. GetClient later adds expenditure to this same
        ' object, so it must exist whenever a Client2 row exists.
        IntegrationApplicant1.Affordability = New mbAffordability
        IntegrationApplicant1.Affordability.Income = New mbIncome

        If ClientData2.IsTotalNetIncomePerMonthNull = False Then
          IntegrationApplicant1.Affordability.Income.TotalNetMonthlyIncome = ClientData2.TotalNetIncomePerMonth
          IntegrationApplicant1.Affordability.Income.TotalNetMonthlyIncomeSpecified = True
        End If
      End If

      Return IntegrationApplicant1
    End Function

    ''' <summary>
    ''' Builds applicant 2 from the "_2" columns of the first Client and Client2 rows, following the
    ''' same steps and fallbacks as the applicant 1 builder. One difference is that the
    ''' current-address move-in date is set only inside the Client2 block.
    ''' </summary>
    Private Shared Function GetApplicant2(ByVal ClientData As crmDBA.Client) As mbApplicant
      ' Applicant 2
      Dim ClientDataRecord As crmDBA.ClientDataSet.ClientRow = ClientData.Db.Client(0)

      Dim ClientData2 As crmDBA.ClientDataSet.Client2Row = Nothing
      If (ClientData.Db.Client2.Rows.Count > 0) Then
        ClientData2 = ClientData.Db.Client2(0)
      End If

      Dim IntegrationApplicant2 As New crmLinks.MBIntegration.mbApplicant
      IntegrationApplicant2.Title = ClientDataRecord.Title_2
      IntegrationApplicant2.Firstname = ClientDataRecord.FirstName_2
      IntegrationApplicant2.Surname = ClientDataRecord.Surname_2
      IntegrationApplicant2.Sex = ConvertToMbEnum_Sex(ClientDataRecord.Sex_2)
      IntegrationApplicant2.SexSpecified = True
      IntegrationApplicant2.IsSmoker = IsSmoker(ClientDataRecord.Smoker_2)

      If ClientDataRecord.IsDOB_2Null = False Then
        IntegrationApplicant2.DOB = ClientDataRecord.DOB_2
        IntegrationApplicant2.DOBSpecified = True
      End If

      IntegrationApplicant2.Address = New mbApplicantAddress
      IntegrationApplicant2.Address.Street = ClientDataRecord.PresentAddress_Line1_2
      IntegrationApplicant2.Address.District = ClientDataRecord.PresentAddress_Line2_2
      IntegrationApplicant2.Address.Town = ClientDataRecord.PresentAddress_Line3_2
      IntegrationApplicant2.Address.County = ClientDataRecord.PresentAddress_Line4_2
      IntegrationApplicant2.Address.PostalCode = ClientDataRecord.PresentAddress_PostCode_2

      ' The current address is created empty here. Its move-in date is added in the Client2 block
      ' below.
      IntegrationApplicant2.CurrentAddress = New mbCurrentAddress

      IntegrationApplicant2.Contact = New mbApplicantContact
      IntegrationApplicant2.Contact.HomeTel = ClientDataRecord.Home_Tel_No_2
      IntegrationApplicant2.Contact.WorkTel = ClientDataRecord.Work_Tel_No_2
      IntegrationApplicant2.Contact.MobileTel = ClientDataRecord.Mobile_Tel_No_2
      IntegrationApplicant2.Contact.Email = ClientDataRecord.Email_2

      IntegrationApplicant2.MaritalStatus = ConvertToMbEnum_MaritalStatus(ClientDataRecord.MaritalStatus_2)
      IntegrationApplicant2.MaritalStatusSpecified = True

      IntegrationApplicant2.NationalInsuranceNumber = ClientDataRecord.National_InsuranceNo_2
      IntegrationApplicant2.PreviousSurname = ClientDataRecord.PreviousSurname_2
      IntegrationApplicant2.Nationality = ClientDataRecord.Nationality_2

      IntegrationApplicant2.Employment = New mbEmploymentDetails
      If ClientDataRecord.IsBasic_Income_2Null = False Then
        IntegrationApplicant2.Employment.Salary = ClientDataRecord.Basic_Income_2
        IntegrationApplicant2.Employment.SalarySpecified = True
      End If
      IntegrationApplicant2.Employment.CurrentEmployer = New mbCurrentEmployer
      IntegrationApplicant2.Employment.EmploymentStatus = ConvertToMbEnum_EmploymentStatus(ClientDataRecord.Employment_Status_2)
      IntegrationApplicant2.Employment.EmploymentStatusSpecified = True

      If ClientData.Db.ffMortgage.Rows.Count > 0 AndAlso String.Compare(ClientData.Db.ffMortgage(0).Prove_Income_2, "No", True) = 0 Then
        ' A fact-find answer of "No" to proving applicant 2's income forces self-certification.
        ' Otherwise the years of accounts are used for self-employed applicants, and the
        ' employment text is used in all other cases.
        IntegrationApplicant2.Employment.EmploymentProof = mbEnum_EmploymentProof.SELF_CERTIFICATION
      ElseIf IntegrationApplicant2.Employment.EmploymentStatus = mbEnum_EmploymentStatus.SELF_EMPLOYED AndAlso _
             ClientData2 IsNot Nothing AndAlso ClientData2.IsseYearsAccounts_2Null = False Then

        IntegrationApplicant2.Employment.EmploymentProof = ConvertToMbEnum_EmploymentProof(ClientData2.seYearsAccounts_2)
      Else
        IntegrationApplicant2.Employment.EmploymentProof = ConvertToMbEnum_EmploymentProof(ClientDataRecord.Employment_Status_2)
      End If

      IntegrationApplicant2.Employment.EmploymentProofSpecified = True

      IntegrationApplicant2.Employment.CurrentEmployer.Name = ClientDataRecord.EmployerName_2
      IntegrationApplicant2.Employment.CurrentEmployer.Address = New mbEmployerAddress
      IntegrationApplicant2.Employment.CurrentEmployer.Address.Street = ClientDataRecord.EmployerAddress_Line1_2
      IntegrationApplicant2.Employment.CurrentEmployer.Address.Town = ClientDataRecord.EmployerAddress_Line2_2
      IntegrationApplicant2.Employment.CurrentEmployer.Address.District = ClientDataRecord.EmployerAddress_Line3_2
      IntegrationApplicant2.Employment.CurrentEmployer.Address.County = ClientDataRecord.EmployerAddress_Line4_2
      IntegrationApplicant2.Employment.CurrentEmployer.Address.PostalCode = ClientDataRecord.EmployerAddress_PostCode_2

      IntegrationApplicant2.Doctor = New mbDoctor
      IntegrationApplicant2.Doctor.Address = New mbDoctorAddress
      IntegrationApplicant2.Doctor.Address.Street = ClientDataRecord.DoctorAddress_Line1_2
      IntegrationApplicant2.Doctor.Address.Town = ClientDataRecord.DoctorAddress_Line2_2
      IntegrationApplicant2.Doctor.Address.District = ClientDataRecord.DoctorAddress_Line3_2
      IntegrationApplicant2.Doctor.Address.County = ClientDataRecord.DoctorAddress_Line4_2
      IntegrationApplicant2.Doctor.Address.PostalCode = ClientDataRecord.DoctorAddress_PostCode_2

      If ClientData.Db.ClientAddress.Rows.Count > 0 Then
        Dim PreviousAddresses() As mbPreviousAddress

        ' Previous addresses are filtered for the second applicant. The array sizing and the
        ' two-slot copy work as for applicant 1.
        Dim addresses As List(Of ClientDataSet.ClientAddressRow) = ClientData.GetAddressList(AddressTypes.Previous_Address, crmDBA.Applicant.App2)
        ReDim PreviousAddresses(addresses.Count - 1)

        If addresses.Count > 0 Then
          PreviousAddresses(0) = New mbPreviousAddress
          PreviousAddresses(0).Street = addresses(0).Street
          PreviousAddresses(0).Town = addresses(0).Town
          PreviousAddresses(0).District = addresses(0).District
          PreviousAddresses(0).County = addresses(0).County
          PreviousAddresses(0).PostalCode = addresses(0).Postcode
          If (addresses(0).IsDateMovedInNull() = False) Then
            PreviousAddresses(0).DateFrom = addresses(0).DateMovedIn
            PreviousAddresses(0).DateFromSpecified = True
          End If
        End If

        If addresses.Count > 1 Then
          PreviousAddresses(1) = New mbPreviousAddress
          PreviousAddresses(1).Street = addresses(1).Street
          PreviousAddresses(1).Town = addresses(1).Town
          PreviousAddresses(1).District = addresses(1).District
          PreviousAddresses(1).County = addresses(1).County
          PreviousAddresses(1).PostalCode = addresses(1).Postcode
          If (addresses(1).IsDateMovedInNull() = False) Then
            PreviousAddresses(1).DateFrom = addresses(1).DateMovedIn
            PreviousAddresses(1).DateFromSpecified = True
          End If
        End If

        IntegrationApplicant2.PreviousAddresses = PreviousAddresses
      End If

      If (ClientData2 IsNot Nothing) Then

        ' This reads the same single accountant reference as applicant 1, so a joint case shows
        ' one accountant on both applicants.
        If ClientData2.AccountantRef <> "" Then
          Dim ClientAccountantContact As crmDBA.ClientDataSet.ContactsRow = ClientData.getContact(ClientData2.AccountantRef)
          If (Not IsNothing(ClientAccountantContact)) Then
            IntegrationApplicant2.Accountant = New mbAccountant
            IntegrationApplicant2.Accountant.Name = ClientAccountantContact.Company_Name
            IntegrationApplicant2.Accountant.Address = New mbAccountantAddress
            IntegrationApplicant2.Accountant.Address.Street = ClientAccountantContact.Address_Line1
            IntegrationApplicant2.Accountant.Address.Town = ClientAccountantContact.Address_Line2
            IntegrationApplicant2.Accountant.Address.District = ClientAccountantContact.Address_Line3
            IntegrationApplicant2.Accountant.Address.County = ClientAccountantContact.Address_Line4
            IntegrationApplicant2.Accountant.Address.PostalCode = ClientAccountantContact.Post_Code

            IntegrationApplicant2.Accountant.Contact = New mbAccountantContact
            IntegrationApplicant2.Accountant.Contact.WorkTel = ClientAccountantContact.Tel_No
            IntegrationApplicant2.Accountant.Contact.Fax = ClientAccountantContact.Fax
            IntegrationApplicant2.Accountant.Contact.Name = ClientAccountantContact.Contact_Name
            IntegrationApplicant2.Accountant.Contact.Email = ClientAccountantContact.Email
          End If
        End If

        ' The Specified flag is set here together with the date, because this is the only place
        ' applicant 2's move-in date is filled.
        If ClientData2.IsPresentAddress_DateMoved_2Null = False Then
          IntegrationApplicant2.CurrentAddress.DateFrom = ClientData2.PresentAddress_DateMoved_2
          IntegrationApplicant2.CurrentAddress.DateFromSpecified = True
        End If

        IntegrationApplicant2.ResidentialStatus = ConvertToMbEnum_ResidentialStatus(ClientData2.ResidentialStatus_2)
        IntegrationApplicant2.ResidentialStatusSpecified = True

        If ClientData2.IsIncome_Guaranteed_2Null = False Then
          IntegrationApplicant2.Employment.GuaranteedOvertime = ClientData2.Income_Guaranteed_2
          IntegrationApplicant2.Employment.GuaranteedOvertimeSpecified = True
        End If

        If ClientData2.IsIncome_Regular_2Null = False Then
          IntegrationApplicant2.Employment.RegularOvertime = ClientData2.Income_Regular_2
          IntegrationApplicant2.Employment.RegularOvertimeSpecified = True
        End If

        ' Applicant 2's last-year net profit is added to the basic income and also sent as year 1
        ' profit, as for applicant 1.
        If ClientData2.IsseYearLastNet_2Null = False Then
          IntegrationApplicant2.Employment.Salary += ClientData2.seYearLastNet_2
          IntegrationApplicant2.Employment.SalarySpecified = True

          IntegrationApplicant2.Employment.NetProfitYear1 = ClientData2.seYearLastNet_2
          IntegrationApplicant2.Employment.NetProfitYear1Specified = True
        End If

        If ClientData2.IsseYear2Net_2Null = False Then
          IntegrationApplicant2.Employment.NetProfitYear2 = ClientData2.seYear2Net_2
          IntegrationApplicant2.Employment.NetProfitYear2Specified = True
        End If

        If ClientData2.IsseYear3Net_2Null = False Then
          IntegrationApplicant2.Employment.NetProfitYear3 = ClientData2.seYear3Net_2
          IntegrationApplicant2.Employment.NetProfitYear3Specified = True
        End If

        IntegrationApplicant2.Employment.EmploymentType = ConvertToMbEnum_EmploymentType(ClientData2.EmployedBasis_2)
        IntegrationApplicant2.Employment.EmploymentTypeSpecified = True

        If ClientData2.IsEmployerStartDate_2Null = False Then
          IntegrationApplicant2.Employment.CurrentEmployer.StartDate = ClientData2.EmployerStartDate_2
          IntegrationApplicant2.Employment.CurrentEmployer.StartDateSpecified = True
        End If

        Dim PreviousEmployer As New mbPreviousEmployer
        PreviousEmployer.Name = ClientData2.PreviousEmployerName_2
        Dim PreviousEmployers(0) As mbPreviousEmployer
        IntegrationApplicant2.Employment.PreviousEmployers = PreviousEmployers

        IntegrationApplicant2.Employment.PreviousEmployers(0) = PreviousEmployer

        IntegrationApplicant2.Affordability = New mbAffordability
        IntegrationApplicant2.Affordability.Income = New mbIncome

        If ClientData2.IsTotalNetIncomePerMonth_2Null = False Then
          IntegrationApplicant2.Affordability.Income.TotalNetMonthlyIncome = ClientData2.TotalNetIncomePerMonth_2
          IntegrationApplicant2.Affordability.Income.TotalNetMonthlyIncomeSpecified = True
        End If
      End If

      Return IntegrationApplicant2
    End Function

    ''' <summary>
    ''' Fills a single-value dynamic filter: one id, flagged as specified, and one description. It
    ''' replaces any earlier value rather than appending, and a Nothing filter is ignored.
    ''' </summary>
    Private Shared Sub AddValueToDynamicFilter(ByVal filter As mbDynamicFilter, ByVal filterId As Integer, ByVal description As String)
      If (filter IsNot Nothing) Then
        filter.Ids = filterId
        filter.IdsSpecified = True
        filter.Descriptions = description
      End If
    End Sub

    ''' <summary>
    ''' Appends one id and description pair to a dynamic filter list, creating either array on first
    ''' use. A Nothing filter is ignored.
    ''' </summary>
    Private Shared Sub AddValueToDynamicFilters(ByVal filter As mbDynamicFilters, ByVal filterId As Integer, ByVal description As String)
      If (filter IsNot Nothing) Then
        If (filter.Ids Is Nothing) Then
          ReDim filter.Ids(0)
        Else
          ' ReDim Preserve to an upper bound equal to the old length adds exactly one slot. For
          ' example, 2 ids become 3, and the new id goes at index 2.
          ReDim Preserve filter.Ids(filter.Ids.Length)
        End If

        If (filter.Descriptions Is Nothing) Then
          ReDim filter.Descriptions(0)
        Else
          ReDim Preserve filter.Descriptions(filter.Descriptions.Length)
        End If

        ' The new pair is written to the last slot of each array. The two arrays stay aligned only
        ' while all additions go through this method.
        filter.Ids(filter.Ids.Length - 1) = filterId
        filter.Descriptions(filter.Descriptions.Length - 1) = description
      End If
    End Sub

#End Region

#Region "Helper functions"

    ''' <summary>
    ''' Reads only the first Client2 row. No row, or neither applicant answering "Yes"
    ''' (case-insensitive) to previous credit issues, gives False.
    ''' </summary>
    Private Shared Function IsAdverse(ByVal ClientData As crmDBA.Client) As Boolean
      Dim Client2Data As Client2Row = Nothing
      If (ClientData.Db.Client2.Rows.Count > 0) Then
        Client2Data = ClientData.Db.Client2(0)
      End If

      Dim Adverse As Boolean = False
      If (Client2Data IsNot Nothing AndAlso (String.Compare(Client2Data.Prev_Credit_issues_1, "Yes", True) = 0 OrElse String.Compare(Client2Data.Prev_Credit_issues_2, "Yes", True) = 0)) Then
        Adverse = True
      End If

      Return Adverse
    End Function

    ''' <summary>
    ''' Maps the CRM repayment method to the filter basis. Methods not listed, including any new
    ''' ones, become NONE.
    ''' </summary>
    Private Shared Function ConvertToMbEnum_RepaymentBasis(ByVal value As RepaymentMethods) As mbEnum_RepaymentBasis
      Select Case value
        Case RepaymentMethods.Interest_only_plus_Investment
          Return mbEnum_RepaymentBasis.INTEREST_ONLY
        Case RepaymentMethods.Part_and_Part
          Return mbEnum_RepaymentBasis.SPLIT
        Case RepaymentMethods.Repayment
          Return mbEnum_RepaymentBasis.REPAYMENT
        Case Else
          Return mbEnum_RepaymentBasis.NONE
      End Select
    End Function

    ''' <summary>
    ''' True only for a case-insensitive "Yes". String.Compare treats Nothing as less than any
    ''' string, so Nothing gives False.
    ''' </summary>
    Private Shared Function IsNewBuild(ByVal value As String) As Boolean
      Dim newBuild As Boolean = False
      If (String.Compare(value, "Yes", True) = 0) Then
        newBuild = True
      End If
      Return newBuild
    End Function

    ''' <summary>
    ''' Same case-insensitive "Yes" test as the new-build check, and Nothing gives False here too.
    ''' </summary>
    Private Shared Function IsExCouncilHouse(ByVal value As String) As Boolean
      Dim exCouncill As Boolean = False
      If (String.Compare(value, "Yes", True) = 0) Then
        exCouncill = True
      End If
      Return exCouncill
    End Function

    ' Returns the tenure as a dynamic filter rather than as an enumeration
    Private Shared Function ConvertToTenure_mbDynamicFilter(ByVal value As Intergration.eTenure) As crmLinks.MBIntegration.mbDynamicFilter
      ' The tenure ids 5 to 8 are fixed values written into the filter, each with its label.
      Dim Tenure As New crmLinks.MBIntegration.mbDynamicFilter

      Select Case value
        Case Intergration.eTenure.Feuhold '= 2
          AddValueToDynamicFilter(Tenure, 7, "Feuhold")
        Case Intergration.eTenure.FlyingFreehold '= 4
          AddValueToDynamicFilter(Tenure, 8, "Flying freehold")
        Case Intergration.eTenure.FreeHold ' = 0
          AddValueToDynamicFilter(Tenure, 5, "Freehold")
        Case Intergration.eTenure.LeaseHold '= 1
          AddValueToDynamicFilter(Tenure, 6, "Leasehold")
        Case Else
          ' Returning Nothing for an unlisted tenure leaves the filter's tenure property empty,
          ' instead of sending an empty filter object.
          Tenure = Nothing
      End Select
      Return Tenure
    End Function

    ''' <summary>
    ''' Maps 0 to STUDIO and 1 to 6 to their own members. A negative count matches no case, so the
    ''' function returns the enum's zero value.
    ''' </summary>
    Private Shared Function ConvertToMbEnum_PropertyBedroom(ByVal value As Integer) As crmLinks.MBIntegration.mbEnum_PropertyBedroom
      Select Case value
        Case 0
          Return MBIntegration.mbEnum_PropertyBedroom.STUDIO
        Case 1
          Return MBIntegration.mbEnum_PropertyBedroom.ONE
        Case 2
          Return MBIntegration.mbEnum_PropertyBedroom.TWO
        Case 3
          Return MBIntegration.mbEnum_PropertyBedroom.THREE
        Case 4
          Return MBIntegration.mbEnum_PropertyBedroom.FOUR
        Case 5
          Return MBIntegration.mbEnum_PropertyBedroom.FIVE
        Case 6
          Return MBIntegration.mbEnum_PropertyBedroom.SIX
        ' Any count from 7 upward, for example 9, maps to SEVEN_PLUS.
        Case Is >= 7
          Return MBIntegration.mbEnum_PropertyBedroom.SEVEN_PLUS
      End Select
    End Function

    ''' <summary>
    ''' Terraced houses are grouped with houses. Any type not listed here maps to NONE.
    ''' </summary>
    Private Shared Function ConvertToMbEnum_PropertyType(ByVal value As MortgageTypes.PropertyTypes) As crmLinks.MBIntegration.mbEnum_PropertyType
      Select Case value
        Case MortgageTypes.PropertyTypes.House_Detached, _
             MortgageTypes.PropertyTypes.House_Semi_Detached, _
             MortgageTypes.PropertyTypes.House_Terraced, _
             MortgageTypes.PropertyTypes.Bungalow

          Return crmLinks.MBIntegration.mbEnum_PropertyType.HOUSE_OR_BUNGALOW

        Case MortgageTypes.PropertyTypes.Flat, _
             MortgageTypes.PropertyTypes.Maisonette
          Return crmLinks.MBIntegration.mbEnum_PropertyType.FLAT_OR_MAISONETTE

        Case Else
          Return crmLinks.MBIntegration.mbEnum_PropertyType.NONE
      End Select
    End Function

    ''' <summary>
    ''' Only the remortgage, house move, first-time buyer and right-to-buy purposes get a purchase
    ''' type. Every other purpose, including buy-to-let purchase and let-to-buy, becomes NONE.
    ''' </summary>
    Private Shared Function ConvertToMbEnum_PurchaseType(ByVal value As MortgageTypes.LoanPurpose) As crmLinks.MBIntegration.mbEnum_PurchaseType
      Select Case value
        Case MortgageTypes.LoanPurpose.House_Move
          Return MBIntegration.mbEnum_PurchaseType.HOME_MOVER
        Case MortgageTypes.LoanPurpose.First_Time_Buyer
          Return MBIntegration.mbEnum_PurchaseType.FIRST_TIME_BUYER
        Case MortgageTypes.LoanPurpose.Remortgage, MortgageTypes.LoanPurpose.Buy_To_Let_Remortgage 'MB requested 2 => re-mortgage
          Return MBIntegration.mbEnum_PurchaseType.REMORTGAGE
        Case MortgageTypes.LoanPurpose.Right_To_Buy
          Return MBIntegration.mbEnum_PurchaseType.RIGHT_TO_BUY
        Case Else
          Return MBIntegration.mbEnum_PurchaseType.NONE
      End Select
    End Function

    ''' <summary>
    ''' Matches the whole text after upper-casing, so "Owner" or "OWNER" gives OWNER_OCCUPIER, but
    ''' "Home owner" gives NONE.
    ''' </summary>
    Private Shared Function ConvertToMbEnum_ResidentialStatus(ByVal value As String) As crmLinks.MBIntegration.mbEnum_ResidentialStatus
      Select Case value.ToUpper
        Case "OWNER"
          Return MBIntegration.mbEnum_ResidentialStatus.OWNER_OCCUPIER
        Case "TENANT"
          Return MBIntegration.mbEnum_ResidentialStatus.PRIVATE_TENANT
        Case "LIVING WITH PARENTS"
          Return MBIntegration.mbEnum_ResidentialStatus.LIVING_WITH_PARENTS
        Case Else
          Return MBIntegration.mbEnum_ResidentialStatus.NONE
      End Select
    End Function

    ''' <summary>
    ''' Matches the whole text in upper case. Only four statuses are recognised, and anything else
    ''' becomes NONE.
    ''' </summary>
    Private Shared Function ConvertToMbEnum_MaritalStatus(ByVal value As String) As crmLinks.MBIntegration.mbEnum_MaritalStatus
      Select Case value.ToUpper
        Case "MARRIED"
          Return MBIntegration.mbEnum_MaritalStatus.MARRIED
        Case "SINGLE"
          Return MBIntegration.mbEnum_MaritalStatus.SINGLE
        Case "DIVORCED"
          Return MBIntegration.mbEnum_MaritalStatus.DIVORCED
        Case "WIDOWER"
          Return MBIntegration.mbEnum_MaritalStatus.WIDOWED
        Case Else
          Return MBIntegration.mbEnum_MaritalStatus.NONE
      End Select
    End Function

    ''' <summary>
    ''' True only for a case-insensitive "Yes", so "Y" or "1" counts as a non-smoker.
    ''' </summary>
    Private Shared Function IsSmoker(ByVal value As String) As Boolean
      Dim smoker As Boolean = False
      If (String.Compare(value, "Yes", True) = 0) Then
        smoker = True
      End If
      Return smoker
    End Function

    ''' <summary>
    ''' A two-way mapping: every value other than "Female" (case-insensitive) is sent as MALE.
    ''' </summary>
    Private Shared Function ConvertToMbEnum_Sex(ByVal value As String) As crmLinks.MBIntegration.mbEnum_Sex
      If (String.Compare(value, "Female", True) = 0) Then
        Return MBIntegration.mbEnum_Sex.FEMALE
      Else
        Return MBIntegration.mbEnum_Sex.MALE
      End If
    End Function

    ''' <summary>
    ''' Checks substrings on the upper-cased text. The order matters, because "SELF EMPLOYED" and
    ''' "NOT EMPLOYED" both contain "EMPLOYED". Checking them first stops, for example, "Not
    ''' employed" from becoming EMPLOYED.
    ''' </summary>
    Private Shared Function ConvertToMbEnum_EmploymentStatus(ByVal value As String) As crmLinks.MBIntegration.mbEnum_EmploymentStatus
      Dim name As String = value.ToUpper

      If (name.IndexOf("SELF EMPLOYED") > -1) Then
        Return mbEnum_EmploymentStatus.SELF_EMPLOYED
      ElseIf (name.IndexOf("NOT EMPLOYED") > -1) Then
        Return mbEnum_EmploymentStatus.NOT_EMPLOYED
      ElseIf (name.IndexOf("EMPLOYED") > -1) Then
        Return mbEnum_EmploymentStatus.EMPLOYED
      ElseIf (name.IndexOf("RETIRED") > -1) Then
        Return mbEnum_EmploymentStatus.RETIRED
      Else
        Return MBIntegration.mbEnum_EmploymentStatus.NONE
      End If
    End Function

    ''' <summary>
    ''' Turns the employment status text into a proof type, matching the whole lower-cased text.
    ''' "Self employed" needs accountants' statements and "not employed" is self-certified. Text not
    ''' listed becomes NONE.
    ''' </summary>
    Private Shared Function ConvertToMbEnum_EmploymentProof(ByVal value As String) As crmLinks.MBIntegration.mbEnum_EmploymentProof
      Select Case value.ToLower
        Case "self employed"
          Return MBIntegration.mbEnum_EmploymentProof.ACCOUNTANTS_STATEMENT
        Case "employed"
          Return MBIntegration.mbEnum_EmploymentProof.ALL_EMP_REFERENCES
        Case "retired"
          Return MBIntegration.mbEnum_EmploymentProof.RETIRED
        Case "not employed"
          Return MBIntegration.mbEnum_EmploymentProof.SELF_CERTIFICATION
        Case Else
          Return MBIntegration.mbEnum_EmploymentProof.NONE
      End Select
    End Function

    ''' <summary>
    ''' Turns a count of years of accounts into a proof level. Zero or a negative count falls back
    ''' to self-certification.
    ''' </summary>
    Private Shared Function ConvertToMbEnum_EmploymentProof(ByVal value As Integer) As crmLinks.MBIntegration.mbEnum_EmploymentProof
      Select Case value
        Case 1
          Return crmLinks.MBIntegration.mbEnum_EmploymentProof.ONE_YEARS_ACCOUNTS
        Case 2
          Return crmLinks.MBIntegration.mbEnum_EmploymentProof.TWO_YEARS_ACCOUNTS
        ' Counts above 3, for example 5, are still sent as three years of accounts.
        Case Is >= 3
          Return crmLinks.MBIntegration.mbEnum_EmploymentProof.THREE_YEARS_ACCOUNTS
        Case Else
          Return crmLinks.MBIntegration.mbEnum_EmploymentProof.SELF_CERTIFICATION
      End Select
    End Function

    ''' <summary>
    ''' Matches the employment basis text in upper case. Only the exact forms "TEMP", "PERMANENT"
    ''' and "CONTRACT" are recognised, so "Temporary" becomes NONE.
    ''' </summary>
    Private Shared Function ConvertToMbEnum_EmploymentType(ByVal value As String) As crmLinks.MBIntegration.mbEnum_EmploymentType
      Select Case value.ToUpper
        Case "TEMP"
          Return MBIntegration.mbEnum_EmploymentType.TEMPORARY
        Case "PERMANENT"
          Return MBIntegration.mbEnum_EmploymentType.PERMANENT
        Case "CONTRACT"
          Return MBIntegration.mbEnum_EmploymentType.CONTRACT
        Case Else
          Return MBIntegration.mbEnum_EmploymentType.NONE
      End Select
    End Function

#End Region

  End Class
End Namespace
