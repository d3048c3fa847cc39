''' <summary>
''' What PaySingleItem collects for one payment received against a single commission: amount,
''' date, method and reference, and whether the commission's amount due follows the amount paid.
''' </summary>
Public Class PaySingleItemData
    Public AmountReceived As Double
    Public DateReceived As Date
    Public Method As String = ""
    Public Reference As String = ""
    Public UpdateNetAmount As Boolean
End Class
