''' <summary>
''' Integer error codes, with zero for an unclassified error.
''' </summary>
Public Enum mbErrorCode As Integer
     UnclasifiedError = 0
     ClientNotFound = &H10000000
     ''' <summary>
     ''' Derived from ClientNotFound, so changing that value also shifts this code.
     ''' </summary>
     UserNotFound = ClientNotFound + &H1000000 ' 0x11000000
End Enum
