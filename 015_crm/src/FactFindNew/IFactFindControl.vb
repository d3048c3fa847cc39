' Contract for a fact-find screen that a host loads from a crmDBA Client, saves back, sets
' read-only or integration-button state on, and moves between tabs with NextTabPage. Completeness
' and type changes come back through events, and FactFindTypeIsMortgage gives a Boolean shortcut
' beside the textual type.
Imports crmDBA

Namespace FactFindNew

    Public Interface IFactFindControl

        Event OnAllCompleteChanged(ByVal IsComplete As Boolean)
        Event OnNewMortgageCompleteChanged(ByVal IsComplete As Boolean)

        ''' <summary>
        ''' The type travels as a String here, not as the Lanvalor FactFindType enum.
        ''' </summary>
        Event OnFactFindTypeChanged(ByVal FactFindType As String)

        ReadOnly Property FactFindType() As String
        ReadOnly Property FactFindTypeIsMortgage() As Boolean
        Property [ReadOnly]() As Boolean
        Sub LoadData(ByVal pobjClientData As Client)
        Property ShowIntegrationButtons() As Boolean
        Sub SaveData()

        Event Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Sub NextTabPage()

    End Interface

End Namespace
