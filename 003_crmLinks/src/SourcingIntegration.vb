''' <summary>
''' None is last (3), so an unset field defaults to GalnoRix, not None.
''' </summary>
Public Enum SourcingIntegration
	GalnoRix
	Trigold
	AllNewGalnoRix
	None
	' The names the fact find uses: the scenario sourcing (MTE) and the broker application.
	Scenario = GalnoRix
	Broker = AllNewGalnoRix
End Enum

Public Enum SourcingApplicantOption
	First
	Second
	Joint
	' The names the fact find and the products screen use.
	MainApplicant = First
	PrimaryClientApplication = First
	JointApplication = Joint
End Enum

Public Interface iMortgageSourcingIntegrationInterface

	Function Start(ByRef ClientData As crmDBA.Client, ByRef MortgageDetails As MortgageSourcingInfo, ByRef LinkInfo As Links) As Boolean

	ReadOnly Property LastError() As String
	ReadOnly Property QuoteInformation() As Generic.List(Of MortgageQuote)

End Interface
