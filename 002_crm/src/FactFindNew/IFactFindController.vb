Namespace FactFindNew
''' <summary>
''' Fact-find screens load from and save to a client record, step through tabs, and report
''' completion changes.
''' </summary>
Public Interface IFactFindController
    Sub Dispose(ByVal disposing As Boolean)

    Sub LoadData(ByVal pobjClientData As crmDBA.Client)
    Sub SaveData()

    Sub NextTabPage()

    Event OnAllCompleteChanged(ByVal IsComplete As Boolean)
    Event OnNewMortgageCompleteChanged(ByVal IsComplete As Boolean)
    Event OnFactFindTypeChanged(ByVal FactFindType As String)
End Interface
End Namespace
