''' <summary>
''' Pairs a client product row and an insurance details row as one value.
''' </summary>
Public Structure InsuranceData
    Public Product As ClientDataSet.ClientProductsRow
    Public Insurance As ClientDataSet.InsuranceDetailsRow
End Structure
