Namespace Insurance
''' <summary>
''' What the Insurance Needs page asks of its controller: load, bind and save the client's insurance
''' answers and report whether they are complete.
''' </summary>
Public Interface IInsuranceNeedsController

    Sub Dispose(ByVal disposing As Boolean)
    Property ClientData() As crmDBA.Client
    Property InsuranceNeeds() As InsuranceNeeds

    Sub InitilizeScreen()

    Sub BindData()
    Sub BindDataCommon()
    Sub SaveData()
    Sub BindField(ByVal sender As Object, ByVal pobjFieldBinding As crm.FactFindNew.FieldBinding, ByVal pintApplicant As Integer, ByVal pobjValue As Object, ByVal pobjValueType As Type)

    ''' <summary>
    ''' Only the declaring class can raise an event, so this method lets callers trigger
    ''' FactFindControlValidating.
    ''' </summary>
    Sub FactFindControlRaiseValidating()

    Event FactFindControlValidating(ByVal sender As Object, ByVal e As FactFindEventArgs)

    Function IsComplete() As Boolean

End Interface
End Namespace
