' Serializable yes/no enumerations hold property, credit and existing-mortgage answers for
' mortgage sourcing, plus the insurance premium frequency. Yes is 0 in each, so an unset answer
' reads Yes.
Imports crmDBA.Utilities

<Serializable()> _
Public Enum MortgageSourcingDataPropertyToBeMortgagedOver17Occupying
	Yes
	No
End Enum

<Serializable()> _
Public Enum MortgageSourcingDataPropertyToBeMortgagedMainResidence
	Yes
	No
End Enum

<Serializable()> _
Public Enum MortgageSourcingDataPropertyToBeMortgagedRightToBuy
	Yes
	No
End Enum

<Serializable()> _
Public Enum MortgageSourcingDataApplicantFinancialCreditAgreementRepaid
	Yes
	No
End Enum

<Serializable()> _
Public Enum MortgageSourcingDataApplicantFinancialPreviousCreditProblems
	Yes
	No
End Enum

<Serializable()> _
Public Enum MortgageSourcingDataApplicantExistingMortgagePortableMortgage
	Yes
	No
End Enum

<Serializable()> _
Public Enum MortgageSourcingDataApplicantExistingMortgageCustomerPayPenalties
	Yes
	No
End Enum

<Serializable()> _
Public Enum MortgageSourcingDataApplicantFinancialChequeGuaranteeCard
	Yes
	No
End Enum

''' <summary>
''' Yearly is 0 and Monthly 1, so an unset frequency reads Yearly.
''' </summary>
<Serializable()> _
Public Enum MortgageSourcingDataInsurancePremiumFrequency
	Yearly
	Monthly
End Enum
