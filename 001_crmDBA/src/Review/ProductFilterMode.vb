' Chooses whether a product filter works on reviews or maturities; Review is the default.
Namespace Review
Public Enum ProductFilterMode
    Review
    Maturities
End Enum
End Namespace
