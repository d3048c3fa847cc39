''' <summary>
''' Provider categories, with Mortgage as the zero default and Insurance as one.
''' </summary>
Public Enum ProviderType
    Mortgage
    Insurance
End Enum
