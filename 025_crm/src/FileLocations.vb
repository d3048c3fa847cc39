' Resolves the folders the application keeps its configuration, temporary and data files in, and
' moves a directory tree between locations. Each path property reads a value from the Visual Basic
' registry settings under the REGKEY application name, falls back to a fixed folder under the
' common application data folder when no value is stored, and always returns a path ending in a
' backslash so callers can append a file name directly. MoveDirectory works independently of these
' properties, walking a source tree recursively.
Option Strict Off
Option Explicit On 
Imports System.IO
Imports crmCommon.crmCommon

Module FileLocations

    Private Const REGKEY As String = "thekey"

    Public ReadOnly Property ConfigFilePath() As String
        Get
            ' GetSetting returns the default of an empty string when no value is stored, which
            ' selects the built-in folder below.
            Dim path As String = GetSetting(REGKEY, "Install", "ConfigFilePath", "")
            If path.Length = 0 Then
                Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\GalnoRix\The Key\Config\"
            Else
                ' A stored value such as "D:\Cfg" becomes "D:\Cfg\", while "D:\Cfg\" is returned
                ' unchanged.
                If path.LastIndexOf("\") <> path.Length - 1 Then
                    path = path & "\"
                End If
                Return path
            End If
        End Get
    End Property

    Public ReadOnly Property TempFilePath() As String
        Get
            Dim path As String = GetSetting(REGKEY, "Install", "TempFilePath", "")
            If path.Length = 0 Then
                Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\GalnoRix\The Key\Temp\"
            Else
                If path.LastIndexOf("\") <> path.Length - 1 Then
                    path = path & "\"
                End If
                Return path
            End If
        End Get
    End Property

    Public ReadOnly Property DataFilePath() As String
        Get
            Dim path As String = GetSetting(REGKEY, "Install", "DataFilePath", "")
            If path.Length = 0 Then
                Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\GalnoRix\The Key\Data\"
            Else
                If path.LastIndexOf("\") <> path.Length - 1 Then
                    path = path & "\"
                End If
                Return path
            End If
        End Get
    End Property

    ''' <summary>
    ''' Creates the destination first, moves the files at this level, then recurses into each
    ''' subdirectory with a matching destination subfolder, so the whole tree is rebuilt under
    ''' DestinationPath.
    ''' </summary>
    Public Sub MoveDirectory(ByVal SourcePath As DirectoryInfo, _
                             ByVal DestinationPath As DirectoryInfo)
        ' Check if the target directory exists, if not, create it.
        If Not DestinationPath.Exists Then
            DestinationPath.Create()
        End If

        ' Move each file into its new directory.
        Dim fi As FileInfo
        Dim di As DirectoryInfo

        Dim destName As String
        For Each fi In SourcePath.GetFiles()
            ' Inserts a separator only when the destination does not already end in one, e.g.
            ' "C:\New" plus "a.txt" gives "C:\New\a.txt", while "C:\" gives "C:\a.txt".
            If DestinationPath.FullName.LastIndexOf("\") < DestinationPath.FullName.Length - 1 Then
                destName = DestinationPath.FullName & "\" & fi.Name
            Else
                destName = DestinationPath.FullName & fi.Name
            End If
            ' FileInfo.MoveTo throws if a file of that name already exists at the destination.
            fi.MoveTo(destName)
        Next fi

        ' For each subdirectory in the source directory, call this
        ' subroutine recursively.
        For Each di In SourcePath.GetDirectories
            MoveDirectory(di, New DirectoryInfo(Path.Combine(DestinationPath.FullName, di.Name)))
        Next di
    End Sub

End Module
