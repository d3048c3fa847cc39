' Drives a native address-lookup popup. GetAddress starts a session through QAS_Startup, passes
' the postcode in as a C string, and turns the returned text into CRLF-separated lines. It reports
' any warning flags in a message box and then shuts the session down. A failed start yields an
' empty string. A negative return also yields an empty string, with the error shown by
' QASUtilities.ErrorMessage.
Imports crmDBA

''' <summary>
''' Registered for COM under this ProgId, so COM callers create it by that name rather than by the
''' .NET class name.
''' </summary>
<System.Runtime.InteropServices.ProgId("clsMain_NET.clsMain")> Public Class qaMain


    Public Function GetAddress(ByRef strPostCode As String) As String
        Dim strOut As String = String.Empty
        Dim strErrStr As String
        Dim iCount, iSearchMode As Short
        Dim lngSearchMode As Integer
        Dim strOutds As String
        Dim strWarning As String
        Dim lngReturn As Integer

        If Not QAS_Startup() Then
            strOut = String.Empty
        Else
            strOutds = "" : strOutds = strOutds.PadRight(100)
            strErrStr = "" : strErrStr = strErrStr.PadRight(100)
            'Convert address to C type string
            strOutds = QASUtilities.MakeCString(strPostCode)
            lngSearchMode = 300

            lngReturn = QASDeclarations.QARapidUI_Popup(strOutds, strErrStr, lngSearchMode)

            strWarning = "Warning "

            ' Check response from QA
            If lngReturn < 0 Then
                QASUtilities.ErrorMessage(lngReturn)
            End If
            iCount = 1
            iSearchMode = 0
            If lngReturn > -1 Then
                ' Each pass takes the text before the next LF, trims it, appends it with CRLF
                ' unless it is blank, and then drops it. For example, "A\n \nB\n" gives "A" CRLF
                ' "B" CRLF, and any text after the last LF is discarded.
                While iCount > 0
                    iCount = InStr(strErrStr, vbLf)
                    If iCount > 0 Then
                        If Trim(Microsoft.VisualBasic.Left(strErrStr, iCount - 1)) <> "" Then
                            strOut = strOut & Trim(Microsoft.VisualBasic.Left(strErrStr, iCount - 1)) & vbCrLf
                        End If
                        strErrStr = Microsoft.VisualBasic.Mid(strErrStr, iCount + 1)
                    End If
                End While
                ' Check the warning flags
                If lngReturn > 1 Then
                    strWarning = "Warning"
                    If (lngReturn - 32) >= 0 Then
                        strWarning = strWarning & " : Subsitutions made"
                        lngReturn = (lngReturn - 32)
                    End If
                    If (lngReturn - 16) >= 0 Then
                        lngReturn = (lngReturn - 16)
                    End If
                    If (lngReturn - 8) >= 0 Then
                        strWarning = strWarning & " : Postcode Recoded"
                        lngReturn = (lngReturn - 8)
                    End If
                    If (lngReturn - 4) >= 0 Then
                        strWarning = strWarning & " : Address Field(s) Truncated"
                        lngReturn = (lngReturn - 4)
                    End If
                    If (lngReturn - 2) >= 0 Then
                        strWarning = strWarning & " : Address Element(s) Lost"
                    End If
                    If (strWarning <> "Warning") Then
                        DataAccess.MsgBox(strWarning & ".", MsgBoxStyle.Information, "The Key")
                    End If
                End If
            End If

            QASDeclarations.QARapidUI_Shutdown(0)
        End If


        Return strOut
    End Function

    Private Function QAS_Startup() As Boolean
        Dim lngErr As Integer
        Dim strLicenseFile As String
        Dim strDataset As String
        Dim strCustomerId As String
        Dim blnStart As Boolean


        ' Any earlier session is shut down first so the start below begins from a closed state.
        QASDeclarations.QARapidUI_Shutdown(0)

        strLicenseFile = "" : strDataset = ""
        strCustomerId = ""

        'Start the UI with just the 1 dataset
        lngErr = QASDeclarations.QARapidUI_Startup(strLicenseFile, strDataset, strCustomerId, 1)

        ' A nonzero code is reported and the session is shut down again. GetAddress then returns
        ' an empty string without calling the popup.
        If lngErr <> 0 Then
            QASUtilities.ErrorMessage((lngErr))
            QASDeclarations.QARapidUI_Shutdown(0)
            blnStart = False
        Else
            blnStart = True
        End If

        Return blnStart

    End Function


End Class
