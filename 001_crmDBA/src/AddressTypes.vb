''' <summary>
''' Three address kinds with explicit codes 32, 34 and 35, not numbered from zero.
''' </summary>
Public Enum AddressTypes
    Previous_Address = 32
    Current_Property_PostalAddress = 34
    Mortgage_Property_PostalAddress = 35
End Enum
