''' <summary>
''' Resolves the program's config, temp and data folders from per-user VB registry settings in the
''' "Install" section. When a setting is absent it falls back to a fixed folder under the common
''' application data directory. Every returned path ends in a backslash, so callers can append a
''' file name directly. A separate recursive routine moves a folder tree's files into another
''' folder.
''' </summary>
Module FileLocations
    ''' <summary>
    ''' Application name passed to every GetSetting call below.
    ''' </summary>
    Private Const REGKEY As String = "thekey"

    Public ReadOnly Property ConfigFilePath() As String
        Get
            ' A missing value comes back as the empty default, which selects the fallback folder.
            Dim str As String = GetSetting(REGKEY, "Install", "ConfigFilePath", "")
            If (str.Length = 0) Then
                Return (Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\GalnoRix\The Key\Config\")
            End If
            ' Adds the trailing separator when it is missing: for "D:\Cfg" the last backslash is
            ' at index 2 but the last index is 5, so the path becomes "D:\Cfg\".
            If (str.LastIndexOf("\") <> (str.Length - 1)) Then
                str = (str & "\")
            End If
            Return str
        End Get
    End Property

    Public ReadOnly Property TempFilePath() As String
        Get
            Dim str As String = GetSetting(REGKEY, "Install", "TempFilePath", "")
            If (str.Length = 0) Then
                Return (Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\GalnoRix\The Key\Temp\")
            End If
            If (str.LastIndexOf("\") <> (str.Length - 1)) Then
                str = (str & "\")
            End If
            Return str
        End Get
    End Property

    Public ReadOnly Property DataFilePath() As String
        Get
            Dim str As String = GetSetting(REGKEY, "Install", "DataFilePath", "")
            If (str.Length = 0) Then
                Return (Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\GalnoRix\The Key\Data\")
            End If
            If (str.LastIndexOf("\") <> (str.Length - 1)) Then
                str = (str & "\")
            End If
            Return str
        End Get
    End Property

    ''' <summary>
    ''' Moves files rather than copying them, then recurses into each subfolder. The source folders
    ''' are left behind empty, and an exception from MoveTo stops the move partway.
    ''' </summary>
    Public Sub MoveDirectory(ByVal SourcePath As System.IO.DirectoryInfo, ByVal DestinationPath As System.IO.DirectoryInfo)
        Dim fi As System.IO.FileInfo
        Dim file As String


        If Not DestinationPath.Exists Then
            DestinationPath.Create()
        End If
        For Each fi In SourcePath.GetFiles
            If DestinationPath.FullName.LastIndexOf("\") < (DestinationPath.FullName.Length - 1) Then
                file = DestinationPath.FullName & "\" & fi.Name

            Else
                file = DestinationPath.FullName & fi.Name

            End If

            fi.MoveTo(file)
        Next fi
        Dim di As System.IO.DirectoryInfo
        For Each di In SourcePath.GetDirectories
            MoveDirectory(di, New System.IO.DirectoryInfo(System.IO.Path.Combine(DestinationPath.FullName, di.Name)))
        Next di
    End Sub

End Module
