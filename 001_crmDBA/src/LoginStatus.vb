''' <summary>
''' Login outcomes held in a Byte; OK is zero and failure reasons follow.
''' </summary>
Public Enum LoginStatus As Byte
    OK
    AccountDisabled
    AccountLocked
    WrongUserName
    WrongPassword
End Enum
