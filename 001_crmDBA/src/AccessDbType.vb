''' <summary>
''' Names five Access column types; bracketed members are keywords used as names.
''' </summary>
Public Enum AccessDbType

    TEXT
    LOGICAL
    [DATE]
    [LONG]
    [SINGLE]

End Enum
