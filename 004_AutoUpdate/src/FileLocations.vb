Imports System.IO

Friend Module FileLocations

    Const REGKEY As String = "thekey"

#Region "Properties"
    ReadOnly Property ConfigFilePath() As String
        Get
            Dim path As String = GetSetting(REGKEY, "Install", "ConfigFilePath", "")
            If path.Length = 0 Then
                'default path for Windows XP
                Return System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & _
                "\GalnoRix\The Key\Config\"
            Else
                'Append a backslash
                If path.LastIndexOf("\") <> (path.Length - 1) Then
                    path = path & "\"
                End If
                Return path
            End If
        End Get
    End Property

    ReadOnly Property TempFilePath() As String
        Get
            Dim path As String = GetSetting(REGKEY, "Install", "TempFilePath", "")
            If path.Length = 0 Then
                'default path for Windows XP
                Return System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & _
                "\GalnoRix\The Key\Temp\"
            Else
                'Append a backslash
                If path.LastIndexOf("\") <> (path.Length - 1) Then
                    path = path & "\"
                End If
                Return path
            End If
        End Get
    End Property

    ReadOnly Property DataFilePath() As String
        Get
            Dim path As String = GetSetting(REGKEY, "Install", "DataFilePath", "")
            If path.Length = 0 Then
                'default path for Windows XP
                Return System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & _
                "\GalnoRix\The Key\Data\"
            Else
                'Append a backslash
                If path.LastIndexOf("\") <> (path.Length - 1) Then
                    path = path & "\"
                End If
                Return path
            End If
        End Get
    End Property
#End Region

#Region "Move Files"
    Public Sub MoveDirectory(ByVal SourcePath As DirectoryInfo, ByVal DestinationPath As DirectoryInfo)

        'Check to see if the directory exists, if not, create it 
        If DestinationPath.Exists = False Then DestinationPath.Create()

        'Move all files from the current directory to DestinationPath 
        For Each CurrentFile As FileInfo In SourcePath.GetFiles
            'This fix was put in to stop the moveto giving an error if using VISTA
            Dim filename As String
            If DestinationPath.FullName.LastIndexOf("\") < DestinationPath.FullName.Length - 1 Then
                filename = DestinationPath.FullName & "\" & CurrentFile.Name
            Else
                filename = DestinationPath.FullName & CurrentFile.Name
            End If

            If SourcePath.FullName.StartsWith(My.Computer.FileSystem.SpecialDirectories.ProgramFiles) Then
                CurrentFile.CopyTo(filename)
            Else
                CurrentFile.MoveTo(filename)
            End If

        Next

        'Now that all the files are moved, recursivly call this function 
        'in order to search for subdirectories 
        For Each CurrentDirectory As DirectoryInfo In SourcePath.GetDirectories
            MoveDirectory(CurrentDirectory, New DirectoryInfo(System.IO.Path.Combine(DestinationPath.FullName, CurrentDirectory.Name)))
        Next
    End Sub
#End Region

End Module
