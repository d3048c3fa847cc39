''' <summary>
''' One fund holding of an investment as FundDetail edits it.
''' </summary>
Public Structure FundDetailData
    Public Ref As String
    Public FundName As String
    Public Units As Integer
    Public Price As Double
End Structure
