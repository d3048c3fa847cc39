Public Enum mbStatusCode As Integer
    OK = 1
    FAIL = 0
End Enum
