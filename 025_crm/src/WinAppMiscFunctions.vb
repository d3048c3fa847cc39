Imports System.IO
Imports System.Reflection
Imports crmLinks

Module WinAppMiscFunctions
    ''' <summary>
    ''' Looks up a resource by its full manifest name and reads it all as text, returning an empty
    ''' string when no such resource exists.
    ''' </summary>
    Public Function GetEmbeddedString(ByVal strName As String) As String
        Dim strReturn As String = ""
        Dim currentAssembly As [Assembly] = [Assembly].GetExecutingAssembly()
        Dim file As Stream = currentAssembly.GetManifestResourceStream(strName)
        If Not file Is Nothing Then
            Using sr As StreamReader = New StreamReader(file)
                strReturn = sr.ReadToEnd()
            End Using
            Return (strReturn)
        End If

        Return ("")
    End Function

    ''' <summary>
    ''' Returns True only when the service replies exactly "Success". Any other reply is shown to
    ''' the user with the address. On an exception the function result is never assigned, so it
    ''' returns the default False after the message.
    ''' </summary>
    Function SendEmailWSnoProxy(ByVal [address] As String, ByVal [subject] As String, ByVal body As String) As Boolean
        Dim returnC As String
        Dim f As New crm.sollaVik.MI
        Try
            returnC = f.SendEmail("YOUR_API_KEY", [address], [subject], body)
            SendEmailWSnoProxy = (returnC = "Success")
            If Not returnC = "Success" Then
                GlobalFunctions.MsgBox("Error sending notification to " & [address] & ", " & returnC, MsgBoxStyle.Information, "The Key", False)
            End If
        Catch ex As Exception
            GlobalFunctions.MsgBox("Error sending notification to " & [address], MsgBoxStyle.Information, "The Key", False)
        End Try
    End Function
End Module
