' Three levels of how strongly a field is required.
Namespace FactFindNew.Lanvalor
Public Enum MandatoryStatus
    Mandatory
    [Optional]
    NotRequired
End Enum

End Namespace
