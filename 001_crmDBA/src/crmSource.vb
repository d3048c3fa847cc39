''' <summary>
''' Who wrote a History row (History_Type). System notes, which the program writes itself, are 1.
''' </summary>
Public Enum crmSource As Short
    System = 1
End Enum
