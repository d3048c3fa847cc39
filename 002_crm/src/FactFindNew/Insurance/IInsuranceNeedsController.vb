' Contract for an insurance-needs screen controller: it holds client and insurance-needs data,
' initialises, binds and saves the screen, binds single fields per applicant, and reports
' validation and completeness.
Imports crmDBA

Namespace FactFindNew.Insurance
Public Interface IInsuranceNeedsController

#Region " Interface members "

    Sub Dispose(ByVal disposing As Boolean)
    Property ClientData() As Client
    Property InsuranceNeeds() As InsuranceNeeds

    Sub InitilizeScreen()

    Sub BindData()
    Sub BindDataCommon()
    Sub SaveData()
    Sub BindField(ByVal sender As Object, ByVal pobjFieldBinding As FieldBinding, ByVal pintApplicant As Integer, ByVal pobjValue As Object, ByVal pobjValueType As Type)

    Sub FactFindControlRaiseValidating()

    Event FactFindControlValidating()


    Function IsComplete() As Boolean

#End Region


End Interface
End Namespace
