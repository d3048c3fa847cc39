''' <summary>
''' Sends a notification e-mail through the central MI web service (the same service the complaint
''' and status-action notifications use). Returns True only when the service answers "Success".
''' </summary>
Public Class Email

    ''' <param name="ShowErrors">True shows a message when the e-mail could not be sent; callers that
    ''' report the failure themselves pass False.</param>
    Public Shared Function Send(ByVal ToAddress As String, ByVal Subject As String, ByVal Body As String, ByVal ShowErrors As Boolean) As Boolean
        If String.IsNullOrEmpty(ToAddress) Then Return False

        Dim rc As String = String.Empty
        Try
            Dim mi As New sollaVik.MI
            crmDBA.Proxy.SetWebService(mi)
            rc = mi.SendEmail("YOUR_SERVICE_KEY", ToAddress, Subject, Body)
        Catch ex As Exception
            rc = ex.Message
        End Try

        If rc = "Success" Then Return True

        crmDBA.DataAccess.LogError("Error sending notification to " & ToAddress & ", " & rc)
        If ShowErrors Then
            GlobalFunctions.MsgBox("Error sending notification to " & ToAddress & ", " & rc, MsgBoxStyle.Information, "The Key", False)
        End If
        Return False
    End Function

End Class
