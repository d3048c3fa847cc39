' Bundles the three objects a corporate product screen works with: the open ProductDetail form,
' the mortgage details row and the client product row. The constructor fills all three, and the
' properties let callers read or replace each one. These are object references, so every holder of
' an instance sees the same form and rows. A MortageRecord of Nothing is left for callers such as
' Submitter to handle.
Namespace CorporateProductDetail
Public Class ProductInfo
    Dim _currentInstanceOfForm As ProductDetail
    Dim _mortageRecord As crmDBA.ClientDataSet.MortgageDetailsRow
    Dim _productRecord As crmDBA.ClientDataSet.ClientProductsRow

    Public Property CurrentInstanceOfForm() As ProductDetail
        Get
            Return _currentInstanceOfForm
        End Get
        Set(ByVal value As ProductDetail)
            _currentInstanceOfForm = value
        End Set
    End Property

    Public Property MortageRecord() As crmDBA.ClientDataSet.MortgageDetailsRow
        Get
            Return _mortageRecord
        End Get
        Set(ByVal value As crmDBA.ClientDataSet.MortgageDetailsRow)
            _mortageRecord = value
        End Set
    End Property

    Public Property ProductRecord() As crmDBA.ClientDataSet.ClientProductsRow
        Get
            Return _productRecord
        End Get
        Set(ByVal value As crmDBA.ClientDataSet.ClientProductsRow)
            _productRecord = value
        End Set
    End Property

    Public Sub New(ByVal currentInstanceOfForm As ProductDetail, ByVal mortageRecord As crmDBA.ClientDataSet.MortgageDetailsRow, ByVal productRecord As crmDBA.ClientDataSet.ClientProductsRow)
        _currentInstanceOfForm = currentInstanceOfForm
        _mortageRecord = mortageRecord
        _productRecord = productRecord
    End Sub
End Class
End Namespace
