Namespace CorporateProductDetail
''' <summary>
''' A corporate's own panel on the product detail form: it loads from and saves into the
''' ProductInfo of the form, and takes part in its read-only, dirty and validity checks.
''' </summary>
Public Interface ICorporateSpecificControl

    Sub LoadData(ByVal Data As ProductInfo)
    Sub SaveData(ByVal Data As ProductInfo)

    ReadOnly Property isDirty() As Boolean
    Property [ReadOnly]() As Boolean
    Function IsValid() As Boolean

End Interface
End Namespace
