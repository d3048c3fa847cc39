''' <summary>
''' None is 0, the value before any status is assigned. The status is stored as the member's
''' name, so each name the screens compare with is a member of its own.
''' </summary>
Public Enum SalesInfoStatus
    None
    Open
    Closed
    Abandoned
    Completed
    Active
    Inactive
    Deleted
End Enum
