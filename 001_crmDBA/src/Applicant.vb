''' <summary>
''' Which applicant a value applies to; None is the zero default.
''' </summary>
Public Enum Applicant
    None
    App1
    App2
    Joint
End Enum
