''' <summary>
''' Wraps the QASDeclarations calls that fill a caller-supplied string buffer. Each caller pads a
''' buffer to 100 spaces and passes it with a length of 100. UnMakeCString then cuts the result at
''' the first null character. MakeCString does the reverse, adding a terminator to text going the
''' other way.
''' </summary>
Module QASUtilities

    Public Sub ErrorMessage(ByVal lErrorNo As Integer)
        Dim sErrorText As String = ""
        sErrorText = sErrorText.PadRight(100)
        Dim lLength As Integer = 100
        ' Non-negative codes are not treated as errors, so nothing is shown for them.
        If lErrorNo < 0 Then
            QASDeclarations.QAErrorMessage(lErrorNo, sErrorText, lLength)
            crmDBA.DataAccess.MsgBox("Error: " & UnMakeCString(sErrorText), MsgBoxStyle.OkOnly, "QuickAddress Pro API Error")
        End If
    End Sub

    Public Function WarningMessage(ByVal lErrorNo As Integer) As String
        Dim sErrorText As String = ""
        sErrorText = sErrorText.PadRight(100)
        Dim lLength As Integer = 100
        If lErrorNo < 0 Then
            QASDeclarations.QAErrorMessage(lErrorNo, sErrorText, lLength)
        End If
        ' Returned without UnMakeCString, so the terminator and padding are kept; for a
        ' non-negative code the result is just the 100 spaces.
        Return sErrorText
    End Function

    Public Function MakeCString(ByVal sArg As String) As String
        Return sArg & vbNullChar
    End Function

    Public Function SystemInfo() As String
        Dim iResult As Short
        Dim iLine As Short
        Dim sBuffer As String = ""
        sBuffer = sBuffer.PadRight(100)
        iLine = 0
        Dim sNewLine As String
        Dim sInfo As String
        Dim lLength As Integer = 100
        sNewLine = vbCrLf
        sInfo = ""
        Do While QASDeclarations.QASystemInfo(iLine, sBuffer, lLength) = 0
            sInfo = sInfo & UnMakeCString(sBuffer) & vbCrLf
            iLine += 1
        Loop
        ' The final call with line -1 has its result discarded.
        iResult = CShort(QASDeclarations.QASystemInfo(-1, sBuffer, 100))
        Return sInfo
    End Function

    Public Function UnMakeCString(ByVal sArg As String) As String
        Dim iPos As Short = CShort(InStr(sArg, vbNullChar))
        Dim sResult As String
        If iPos > 0 Then
            sResult = Mid(sArg, 1, iPos - 1)
        Else
            sResult = sArg
        End If
        Return sResult
    End Function

End Module
