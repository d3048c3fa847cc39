' Serializable enumerations hold a mortgage applicant's smoker, sex and underwriting answers, one
' type per question. Yes and Male are 0, so a field never set reads Yes or Male rather than blank.
Imports crmDBA.Utilities

<Serializable()> _
Public Enum MortgageSourcingDataApplicantClientSmoker
	Yes
	No
End Enum

<Serializable()> _
Public Enum MortgageSourcingDataApplicantClientSex
	Male
	Female
End Enum

<Serializable()> _
Public Enum MortgageSourcingDataApplicantUnderwritingWorkHeights30Feet
	Yes
	No
End Enum

<Serializable()> _
Public Enum MortgageSourcingDataApplicantUnderwritingCountyCourtJudgements
	Yes
	No
End Enum

<Serializable()> _
Public Enum MortgageSourcingDataApplicantUnderwritingMedicalTreatmentAttention
	Yes
	No
End Enum

<Serializable()> _
Public Enum MortgageSourcingDataApplicantUnderwritingRefusedCredit
	Yes
	No
End Enum

<Serializable()> _
Public Enum MortgageSourcingDataApplicantUnderwritingArrears
	Yes
	No
End Enum

<Serializable()> _
Public Enum MortgageSourcingDataApplicantUnderwritingInsuranceRefused
	Yes
	No
End Enum

<Serializable()> _
Public Enum MortgageSourcingDataApplicantUnderwritingInsuranceSufferedLoss
	Yes
	No
End Enum

''' <summary>
''' Each answer is stored as 0 for Yes and 1 for No; no member stands for unanswered.
''' </summary>
<Serializable()> _
Public Enum MortgageSourcingDataApplicantUnderwritingConvictions
	Yes
	No
End Enum

<Serializable()> _
Public Enum MortgageSourcingDataApplicantUnderwritingSportsorPastimes
	Yes
	No
End Enum
