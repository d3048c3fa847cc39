Namespace Controller
''' <summary>
''' A Sesame eNBS form of a product (mortgage or insurance): Submit sends the product's details to
''' the corporate eNBS and returns whether it was accepted; ReadOnlyLoad shows what was submitted.
''' </summary>
Public Interface ISubmiteNBS

    Function Submit(ByRef drProduct As crmDBA.ClientDataSet.ClientProductsRow) As Boolean
    Sub ReadOnlyLoad(ByVal drProduct As crmDBA.ClientDataSet.ClientProductsRow)

End Interface
End Namespace
