''' <summary>
''' Contract for sending a text message: credentials are write-only, and FailureReason exposes why a
''' Send call failed.
''' </summary>
Public Interface ISMSprovider
    ReadOnly Property FailureReason() As String
    Function Send(ByVal phoneNumber As String, ByVal message As String) As Boolean
    Property Originator() As String
    WriteOnly Property CDSUserName() As String
    WriteOnly Property Client_Name() As String
    WriteOnly Property UserName() As String
    ReadOnly Property UserNameFieldDescription() As String
    WriteOnly Property Password() As String
    ReadOnly Property PasswordFieldDescription() As String
End Interface


''' <summary>
''' none is 0, the value of an unset provider.
''' </summary>
Public Enum SMSProvider As Integer
    none
    textAnywhere
End Enum
