''' <summary>
''' Serializable yes/no answer; Yes is 0, so an unset field reads Yes.
''' </summary>
<Serializable()> _
Public Enum IncomeFluctuatingIncome
	Yes
	No
End Enum
