' Checks a web site for a newer release and copies files shipped beside the executable into the
' per-machine folders given by FileLocations. UpdateRequired downloads a versioned XML description
' into the temp folder, loads it into a ReleaseData and compares its version with the running one,
' recording whether the update is forced. MoveInstalledFileToMyDocs copies the config folder
' unconditionally and the data folder selectively.
Option Strict Off
Option Explicit On 
Imports crm.Data
Imports crmDBA.Index
Imports crmLinks
Imports System

Imports System.IO
Imports System.Windows.Forms
Imports crmDBA.DataAccess
Imports crmCommon.Logger
Imports crmCommon.crmMain.Colour
Imports crmCommon.crmMain
Imports crmCommon.crmCommon
Imports System.Security.Principal
Imports System.Web.Mail
Imports crmLinks.TALLATOROutlook
Imports crmLinks.MBRoutines
Imports Microsoft.Win32
Imports Microsoft.Win32.Registry

Public Class AutoUpdate

    ' The update site: settings UpdateURL1/UpdateURL2, as AutoUpdate.exe's.
    ReadOnly URL1 As String = My.Settings.UpdateURL1
    ReadOnly URL2 As String = My.Settings.UpdateURL2

    ''' <summary>
    ''' Stays False until UpdateRequired has downloaded and loaded a release file, so ForceUpdate
    ''' should be read only after that call.
    ''' </summary>
    Dim m_ForceUpdate As Boolean

    Public ReadOnly Property ForceUpdate() As Boolean
        Get
            Return m_ForceUpdate
        End Get
    End Property

    Public Function UpdateRequired(ByVal CurrentVersion As String, ByVal NetworkVersion As Long) As Boolean

        ' For NetworkVersion 12 the requested name is "version12.xml" under both URL1 and URL2,
        ' saved as version.xml in the temp folder; when the download reports failure no update is
        ' reported.
        If crmDBA.Proxy.DownloadFile(URL1 & "version" & NetworkVersion & ".xml", Path.GetTempPath & "version.xml", URL2 & "version" & NetworkVersion & ".xml") Then

            Dim r As ReleaseData = New ReleaseData()
            LoadClass(Path.GetTempPath & "version.xml", r)
            m_ForceUpdate = r.ForceUpdate

            ' Any difference in the version string counts, not only a newer one.
            If r.Version <> CurrentVersion Then
                Return True
            End If
        End If

        Return False

    End Function

    Public Shared Sub MoveInstalledFileToMyDocs()

        ' Names are compared without regard to case, and these files are skipped only when a copy
        ' already exists in the data folder.
        Dim DataFilesNotToReplace() As String = {"offline.mdb", "clientData.mdb", "links.xml"}

        Dim fileName As String, sSourceFile As String

        'Move config files from install to 'My Documents' if not exists.
        Try
            Dim aryFiles As Array
            aryFiles = Directory.GetFiles(Application.StartupPath & "\config")
            For Each sSourceFile In aryFiles
                fileName = FileLocations.ConfigFilePath & Path.GetFileName(sSourceFile)
                Try
                    ' Clearing attributes lets the overwriting copy replace a read-only file; the
                    ' error when the target does not yet exist is ignored.
                    System.IO.File.SetAttributes(fileName, IO.FileAttributes.Normal)
                Catch ex As Exception
                End Try
                System.IO.File.Copy(sSourceFile, fileName, True)
            Next
        Catch e As Exception
            GlobalFunctions.MsgBox("Error copying files " & e.Message, MsgBoxStyle.Information, "The Key", False)
            ' A failure here is shown to the user and rethrown, so the data files are not copied.
            Throw e
        End Try

        ' Unlike the config folder, a missing data folder is simply skipped.
        If Directory.Exists(Application.StartupPath & "\data") Then
            Dim aryFiles1 As Array
            aryFiles1 = Directory.GetFiles(Application.StartupPath & "\data")
            Dim dataFile As String
            For Each sSourceFile In aryFiles1

                ' Don't replace files that already exist or we need to keep.
                '
                Dim CopyFile As Boolean = True
                For Each fTemp As String In DataFilesNotToReplace
                    If Path.GetFileName(sSourceFile).ToLower = fTemp.ToLower Then
                        If IO.File.Exists(FileLocations.DataFilePath & Path.GetFileName(sSourceFile)) Then
                            CopyFile = False
                        End If
                    End If
                Next

                If CopyFile Then
                    dataFile = FileLocations.DataFilePath & Path.GetFileName(sSourceFile)
                    System.IO.File.Copy(sSourceFile, dataFile, True)
                End If
            Next
        End If
    End Sub

End Class

''' <summary>
''' UpdateRequired fills this from the downloaded XML and reads only Version and ForceUpdate.
''' </summary>
Public Class ReleaseData
    Public Version As String
    Public ForceUpdate As Boolean
End Class
