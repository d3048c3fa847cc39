''' <summary>
''' What the valuation instruction wizard works on: the client, case, mortgage, property and
''' advisor records the instruction is built from, and the instruction itself as its pages fill it.
''' </summary>
Public Class ValuationInstructionWizardData
    Public ClientRec As crmDBA.ClientDataSet.ClientRow
    Public ProductRec As crmDBA.ClientDataSet.ClientProductsRow
    Public MortgageRec As crmDBA.ClientDataSet.MortgageDetailsRow
    Public ffPropertyRec As crmDBA.ClientDataSet.ffPropertyRow
    Public UserRec As crmDBA.UserData.UsersRow
    Public KeyInstruction As KeyValuationInstructionWizardData
End Class
