Option Strict Off
Option Explicit On

''' <summary>
''' The install folders that DBSetting falls back to, read from the per-user settings that the
''' program's set-up writes (REGKEY\Install). Each path ends in a backslash so file names can be
''' appended.
''' </summary>
Module FileLocations

    Private Const REGKEY As String = "thekey"

    Public ReadOnly Property TempFilePath() As String
        Get
            Return InstallPath("TempFilePath", "Temp")
        End Get
    End Property

    Public ReadOnly Property DataFilePath() As String
        Get
            Return InstallPath("DataFilePath", "Data")
        End Get
    End Property

    Private Function InstallPath(ByVal key As String, ByVal folder As String) As String
        Dim path As String = GetSetting(REGKEY, "Install", key, "")
        If path.Length = 0 Then
            Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\GalnoRix\The Key\" & folder & "\"
        End If
        If path.LastIndexOf("\") <> path.Length - 1 Then path = path & "\"
        Return path
    End Function

End Module
