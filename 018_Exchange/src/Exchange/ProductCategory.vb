' The enum lists product categories, numbered implicitly from zero: UnKnown is 0 and
' Free_Navigation is 15.
Namespace Exchange
<Serializable()> Public Enum ProductCategory
     ''' <summary>
     ''' Adding or reordering members renumbers every member after that point.
     ''' </summary>
     UnKnown
    Own_Life
    Life_Of_Another
    Key_Person
    Term_Assurance
    Convertible_Term
    Renewable_Term
    Renewable_Convertible_Term
    Family_Income_Benefit
    Mortgage_Protection
    Gifts_Inter_Vivos
    Level_Decrement_Term
    Critical_Illness
    Whole_Of_Life
    Critical_Illness_With_Whole_Of_Life
    Free_Navigation
End Enum
End Namespace
