Public Enum mbStatusCode As Integer
    OK = 1
    FAIL = 0
    ''' <summary>
    ''' Callers' other names for OK.
    ''' </summary>
    [True] = OK
    Success = OK
End Enum
