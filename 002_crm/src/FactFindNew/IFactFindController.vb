' Defines what a fact-find controller must offer: loading and saving client data, moving to the
' next tab page, and raising events when completion state or fact-find type changes.
Namespace FactFindNew
Public Interface IFactFindController
    Sub Dispose(ByVal disposing As Boolean)

    Sub LoadData(ByVal pobjClientData As crmDBA.Client)
    Sub SaveData()

    Sub NextTabPage()

    ReadOnly Property ClientData() As crmDBA.Client
    ReadOnly Property FactFindType() As String
    ReadOnly Property FactFindTypeIsMortgage() As Boolean
    Property ShowIntegrationButtons() As Boolean

    Event OnAllCompleteChanged(ByVal IsComplete As Boolean)
    Event OnNewMortgageCompleteChanged(ByVal IsComplete As Boolean)
    Event OnFactFindTypeChanged(ByVal FactFindType As String)
End Interface
End Namespace
