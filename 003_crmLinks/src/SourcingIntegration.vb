''' <summary>
''' None is last (3), so an unset field defaults to GalnoRix, not None.
''' </summary>
Public Enum SourcingIntegration
	GalnoRix
	Trigold
	AllNewGalnoRix
	None
End Enum

Public Enum SourcingApplicantOption
	First
	Second
	Joint
End Enum

Public Interface iMortgageSourcingIntegrationInterface

	Function Start(ByRef ClientData As crmDBA.Client, ByRef MortgageDetails As MortgageSourcingInfo, ByRef LinkInfo As Links) As Boolean

	ReadOnly Property LastError() As String
	ReadOnly Property QuoteInformation() As Generic.List(Of MortgageQuote)

End Interface
