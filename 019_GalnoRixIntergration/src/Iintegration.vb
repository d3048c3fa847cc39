''' <summary>
''' Contract for starting an integration with client data and reading its results.
''' </summary>
Public Interface Iintegration
    Function Start(ByVal ClientInfo As ClientInformation) As Boolean
    ReadOnly Property LastError() As String
    ReadOnly Property QuoteInformation() As IntergrationReturnedData
End Interface
