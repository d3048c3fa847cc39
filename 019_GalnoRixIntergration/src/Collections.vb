''' <summary>
''' Files returned by an integration.
''' </summary>
<Serializable()> Public Class Documents
    Inherits List(Of Document)
End Class

''' <summary>
''' Quotes returned by an integration.
''' </summary>
<Serializable()> Public Class InsuranceQuotes
    Inherits List(Of InsuranceQuote)
End Class
