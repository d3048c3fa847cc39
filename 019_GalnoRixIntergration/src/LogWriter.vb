''' <summary>
''' Trace log shared by the plug-ins: each entry is appended to GalnoRix.Intergration.log in the
''' temp folder, with its time and level.
''' </summary>
Public NotInheritable Class LogWriter

    Private Shared ReadOnly LogFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "GalnoRix.Intergration.log")

    Public Shared Sub WriteLog(ByVal Level As Integer, ByVal Message As String, ByVal Detail As String)
        Dim sb As New Text.StringBuilder
        sb.Append(Now.ToString("yyyy-MM-dd HH:mm:ss")).Append(" [").Append(Level).Append("] ").AppendLine(Message)
        If Not String.IsNullOrEmpty(Detail) Then sb.AppendLine(Detail)
        SyncLock GetType(LogWriter)
            IO.File.AppendAllText(LogFile, sb.ToString)
        End SyncLock
    End Sub

End Class
