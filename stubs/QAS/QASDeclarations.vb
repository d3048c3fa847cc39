' Stand-in for the QuickAddress Pro API, a Windows DLL (with its licensed address data) that
' 003_crmLinks' qaMain and QASUtilities call through QASDeclarations. Neither the DLL nor an address
' data set can be had here, so the API starts no session: QARapidUI_Startup answers with the error
' for a missing data set, QAErrorMessage gives that error's text, and QASystemInfo has no lines.
Public Module QASDeclarations

    ''' <summary>
    ''' The error the API gives when no address data set is installed.
    ''' </summary>
    Public Const qaerr_NODATASET As Integer = -1

    Public Function QARapidUI_Startup(ByVal sLicenseFile As String, ByVal sDataset As String, ByVal sCustomerId As String, ByVal lFlags As Integer) As Integer
        Return qaerr_NODATASET
    End Function

    Public Sub QARapidUI_Shutdown(ByVal lFlags As Integer)
    End Sub

    Public Function QARapidUI_Popup(ByRef sSearch As String, ByRef sResult As String, ByVal lSearchMode As Integer) As Integer
        Return qaerr_NODATASET
    End Function

    ''' <summary>
    ''' Writes the error's text, ended by a null character, into the caller's buffer.
    ''' </summary>
    Public Sub QAErrorMessage(ByVal lErrorNo As Integer, ByRef sBuffer As String, ByVal lLength As Integer)
        Dim text As String = If(lErrorNo = qaerr_NODATASET, "No address data set is installed", "Error " & lErrorNo)
        sBuffer = Left(text, lLength - 1) & vbNullChar
    End Sub

    ''' <summary>
    ''' Non-zero: there is no information line with this number.
    ''' </summary>
    Public Function QASystemInfo(ByVal iLine As Short, ByRef sBuffer As String, ByVal lLength As Integer) As Integer
        Return qaerr_NODATASET
    End Function

End Module
