''' <summary>
''' Works out the install's config, temp and data folders, and moves folder trees between locations.
''' Each path property reads its own value from the "Install" section of the VB application settings
''' stored under the REGKEY name. A missing or empty value falls back to a fixed folder under the
''' common application data folder. A stored value always comes back with a trailing backslash, so
''' callers can append a file name straight on. MoveDirectory is separate and relies on none of
''' these properties.
''' </summary>
Module FileLocations
    Const REGKEY As String = "thekey"

    Public ReadOnly Property ConfigFilePath() As String
        Get
            Dim sKey As String = GetSetting(REGKEY, "Install", "ConfigFilePath", "")
            If sKey.Length = 0 Then
                sKey = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\GalnoRix\The Key\Config\"
            Else
                ' Adds the separator only when the last backslash is not the final character, so
                ' "D:\Cfg" becomes "D:\Cfg\" and "D:\Cfg\" is returned unchanged.
                If sKey.LastIndexOf("\") <> sKey.Length - 1 Then sKey &= "\"
            End If
            Return sKey
        End Get
    End Property

    Public ReadOnly Property TempFilePath() As String
        Get
            Dim sKey As String = GetSetting(REGKEY, "Install", "TempFilePath", "")
            If sKey.Length = 0 Then
                sKey = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\GalnoRix\The Key\Temp\"
            Else
                If sKey.LastIndexOf("\") <> sKey.Length - 1 Then sKey &= "\"
            End If
            Return sKey
        End Get
    End Property

    Public ReadOnly Property DataFilePath() As String
        Get
            Dim sKey As String = GetSetting(REGKEY, "Install", "DataFilePath", "")
            If sKey.Length = 0 Then
                sKey = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\GalnoRix\The Key\Data\"
            Else
                If sKey.LastIndexOf("\") <> sKey.Length - 1 Then sKey &= "\"
            End If
            Return sKey
        End Get
    End Property

    ''' <summary>
    ''' Moves every file from the source tree into the destination, creating destination folders as
    ''' needed; source folders are emptied of files but are not themselves removed.
    ''' </summary>
    Public Sub MoveDirectory(ByVal SourcePath As IO.DirectoryInfo, ByVal DestinationPath As IO.DirectoryInfo)
        Dim sDestFile As String
        Dim oSubDirs() As IO.DirectoryInfo
        Dim oFiles() As IO.FileInfo

        If Not DestinationPath.Exists Then
            DestinationPath.Create()
        End If

        '**** MOVE THE FILES IN ***
        oFiles = SourcePath.GetFiles
        For Each oFile As IO.FileInfo In oFiles
            ' Inserts a backslash only if the destination path does not already end with one, so
            ' file names are never joined without a separator.
            If DestinationPath.FullName.LastIndexOf("\") < DestinationPath.FullName.Length - 1 Then
                sDestFile = DestinationPath.FullName & "\" & oFile.Name
            Else
                sDestFile = DestinationPath.FullName & oFile.Name
            End If
            ' MoveTo throws if a file of that name already exists at the destination, which stops
            ' the move part way through.
            oFile.MoveTo(sDestFile)
        Next

        '*** NOW RECURSE INTO ANY SUB DIRS ***
        oSubDirs = SourcePath.GetDirectories
        For Each oDir As IO.DirectoryInfo In oSubDirs
            ' Each subfolder is handled recursively, so its files move into a matching subfolder
            ' of the destination.
            MoveDirectory(oDir, New IO.DirectoryInfo(IO.Path.Combine(DestinationPath.FullName, oDir.Name)))
        Next
    End Sub
End Module
