' A serializable enum of product types, using explicit powers of two and zero for unknown.
Namespace Exchange
<Serializable()> Public Enum ProductType
     UNKnown = 0
    Phi = 8
    Ci_Wol = 16
    Term = 32
    CIC = 64
End Enum
End Namespace
