' Bundles what an integration returns into one object: documents, insurance quotes, a card payment
' result and AVM data. It inherits XML loading and saving from SerializeBase. Each member starts
' as a new empty instance, so callers can fill it without null checks.
Imports STANDARDIZE.[New].Serialization.PropertyGrid.CommonTypes.PropertyGridConverter

<Serializable()> Public Class IntergrationReturnedData
    Inherits SerializeBase
    Private mDocuments As New Documents()
    Private mInsuranceQuote As New InsuranceQuotes()
    Public Property CreditCardPayment As New CreditCardPayment
    ''' <summary>
    ''' Assigning replaces the whole collection; assigning Nothing makes later reads return Nothing.
    ''' </summary>
    Public Property Documents As Documents
        Get
            Return mDocuments
        End Get
        Set(value As Documents)
            mDocuments = value
        End Set
    End Property
    Public Property InsuranceQuotes As InsuranceQuotes
        Get
            Return mInsuranceQuote
        End Get
        Set(value As InsuranceQuotes)
            mInsuranceQuote = value
        End Set
    End Property
    ''' <summary>
    ''' Information for the completed AVM 
    ''' </summary>
    ''' <remarks></remarks>
    Public Property AVMdata As New AVMdetail

End Class
