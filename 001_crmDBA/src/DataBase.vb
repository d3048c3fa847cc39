''' <summary>
''' Database engine kinds, with UnKnown as the zero default value.
''' </summary>
Public Enum DataBase
    UnKnown
    Access
    SqlServer
End Enum
