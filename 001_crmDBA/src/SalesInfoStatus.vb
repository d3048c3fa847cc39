''' <summary>
''' None is 0, the value before any status is assigned.
''' </summary>
Public Enum SalesInfoStatus
    None
    Open
    Closed
    Abandoned
End Enum
