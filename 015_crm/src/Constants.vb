''' <summary>
''' Shared text constants used across the application: validation prompts and the no-access message
''' shown to users, the "True", "Yes" and "No" strings, three version code strings, and a day-first
''' date-and-time format pattern.
''' </summary>
Public Module Constants
    Public Const PLEASE_COMPLETE As String = "Please complete"
    Public Const PLEASE_COMPLETE_ONE_CONTACT_NUMBER As String = "Please enter at least one contact telephone number"
    Public Const PLEASE_SELECT_INTRODUCER As String = "Please select an Introducer"
    Public Const NOACCESS As String = "Sorry you do not have access to this part of the system"
    Public Const sTrue As String = "True"
    Public Const YES As String = "Yes"
    Public Const NO As String = "No"
    Public Const VERSION_SELNOVAN As String = "140"
    Public Const VERSION_COBALT As String = "340"
    Public Const VERSION_MONEYPILOT As String = "330"
    Public Const DATE_AND_TIME As String = "dd/MM/yyyy HH:mm"
End Module
