''' <summary>
''' The pages this fact find shares with crmFactFind. They stand here under the names its designer
''' places; the pages themselves are crmFactFind's.
''' </summary>
Public Class ClientAdditional
    Inherits crm.FactFindNew.ClientAdditional
End Class

Public Class Employment
    Inherits crm.FactFindNew.Employment
End Class

Public Class Financials
    Inherits crm.FactFindNew.Financials
End Class

Public Class NewMortgage
    Inherits crm.FactFindNew.NewMortgage
End Class

Public Class CurrentMortgage
    Inherits crm.FactFindNew.CurrentMortgage
End Class
