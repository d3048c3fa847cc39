Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO.Compression
Imports Microsoft.Win32
Imports GalnoRix.Common
Imports System.Threading.Thread
Imports System.Xml.XPath
Imports System.Xml
Imports System.Security.AccessControl
Imports System.Security.Principal


Class Main

#Region "Constants"
    Const URL1 As String = "http://www.updates-primary.example/updates/"
    Const URL2 As String = "https://updates-secondary.example/Default/Updates/"
    Public Shared CurrentVersion As String
    Public Shared NetworkVersion As Long
#End Region

#Region "Class Level Variables"
    Private Shared pw As New Pleasewait
#End Region

#Region " Main Functions"
    ''' <summary>
    ''' Entry point: "L" installs from a downloaded zip, "I" swaps in files staged with a ".new"
    ''' suffix and then ends the process, and no argument runs the update check; the other paths
    ''' then start thekey.exe.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub main()

        'Call this function on start to make sure the folders are accessible
        SetPermission()

        If My.Application.CommandLineArgs IsNot Nothing AndAlso My.Application.CommandLineArgs.Count > 0 Then
            If My.Application.CommandLineArgs(0) = "L" Then
                ' The second argument is the license key that names the zip in the temp folder.
                InstallFiles(My.Application.CommandLineArgs(1))
            ElseIf My.Application.CommandLineArgs(0) = "I" Then
                File.Copy(Application.StartupPath & "\" & "AutoUpdatenew.exe", Application.StartupPath & "\" & "AutoUpdate.exe", True)
                Dim strNewFiles() As String = Directory.GetFiles(Application.StartupPath, "*.new", SearchOption.TopDirectoryOnly)
                For Each sFile As String In strNewFiles
                    ' Strips the last ".new" ignoring case, so "Lib.dll.new" becomes "Lib.dll"; a
                    ' failure on one file is shown and the loop continues.
                    Dim strOldFile As String = sFile.Substring(0, sFile.LastIndexOf(".new", StringComparison.OrdinalIgnoreCase))
                    Try
                        File.Copy(sFile, strOldFile, True)
                        File.Delete(sFile)
                    Catch ex As Exception
                        MsgBox("Error replacing " & strOldFile & ", " & ex.Message)
                    End Try
                Next
                End
            End If
        Else
            Dim cdVersion As Long
            ' cdVersion.xml holds the number written by InstallFiles; if it is missing or not
            ' numeric, main exits without starting thekey.exe.
            Try
                Dim data As New ReleaseData
                DataAccess.LoadClass(Application.StartupPath & "\cdVersion.xml", data)
                cdVersion = CLng(data.Version)
            Catch ex As Exception
                MsgBox("error loading cd.xml")
                Exit Sub
            End Try
            ' The installed thekey.exe file version is the text compared with the downloaded
            ' Version.
            CurrentVersion = FileVersionInfo.GetVersionInfo(Application.StartupPath & "/thekey.exe").FileVersion
            NetworkVersion = cdVersion

            ' Shown modally, so main waits here until the dialog's worker finishes and closes it.
            pw.ShowDialog()
        End If
        Try
            System.Diagnostics.Process.Start(Path.Combine(System.Windows.Forms.Application.StartupPath(), "thekey.exe"))
        Catch ex As Exception
            MsgBox("Error launching thekey.exe")
        End Try

    End Sub
#End Region

#Region "Local Functions"


    ''' <summary>
    ''' Extracts the key-named zip from the temp folder into the application folder, copies its
    ''' files out, and saves the key's first three characters as the version.
    ''' </summary>
    Public Shared Sub InstallFiles(ByVal LicenseKey As String)
        'We now have a file abc.zip which we can use to perform the install
        Dim z As New Zip
        Dim ZipFile As String = Path.GetTempPath & LicenseKey & ".zip"
        'Does the file exist ?
        If Not File.Exists(ZipFile) Then Exit Sub

        Try
            If Not Zip.UnZip(ZipFile, Application.StartupPath) Then
                MsgBox("Error extracting install files")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Error extracting install files, " & ex.Message)
            Exit Sub
        End Try
        z = Nothing

        AutoUpdate.MoveInstalledFileToMyDocs()

        Try
            Dim data As New ReleaseData
            ' Key "123ABC" stores "123", which main later reads as NetworkVersion 123; a key
            ' shorter than three characters throws into the Catch below.
            data.Version = LicenseKey.Substring(0, 3)
            DataAccess.SaveClass(Application.StartupPath & "\cdVersion.xml", data)
        Catch ex As Exception
            MsgBox("error saving cdVersion.xml")
        End Try

    End Sub

#End Region

#Region "PermissionMethods"

    ''' <summary>
    ''' Runs before any argument handling, so the folders are opened up before files are written
    ''' there.
    ''' </summary>
    Friend Shared Sub SetPermission()
        SetPermissionForFolder(TempFilePath)
        SetPermissionForFolder(ConfigFilePath)
        SetPermissionForFolder(DataFilePath)
    End Sub

    Private Shared Sub SetPermissionForFolder(ByVal folder As String)
        ' Any exception, such as a missing folder, is swallowed and skips the remaining files of
        ' that folder.
        Try
            Dim fSecurity As DirectorySecurity = Directory.GetAccessControl(folder)
            ' ContainerInherit with InheritOnly makes the rule reach subfolders only, not the
            ' folder itself or its files.
            Dim rule As New FileSystemAccessRule("Everyone", FileSystemRights.FullControl, InheritanceFlags.ContainerInherit, PropagationFlags.InheritOnly, AccessControlType.Allow)
            fSecurity.AddAccessRule(rule)
            Directory.SetAccessControl(folder, fSecurity)
            Dim FileList As String()
            FileList = Directory.GetFiles(folder)
            ' Existing files get their own explicit rule, since the folder rule does not reach
            ' them.
            For Each FilePath As String In FileList
                Dim securityInfo As FileSecurity = File.GetAccessControl(FilePath)
                securityInfo.AddAccessRule(New FileSystemAccessRule("Everyone", _
                                                                    FileSystemRights.FullControl, AccessControlType.Allow))
                File.SetAccessControl(FilePath, securityInfo)
            Next
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
