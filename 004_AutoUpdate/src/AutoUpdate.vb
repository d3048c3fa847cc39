Imports System.IO
Imports GalnoRix.Common


''' <summary>
''' Holds the flag read from the most recent release file.
''' </summary>
Public Class AutoUpdate
#Region "Constants"
    ReadOnly URL1 As String = My.Settings.UpdateURL1
    ReadOnly URL2 As String = My.Settings.UpdateURL2
#End Region

#Region "Class Level Variables"
    ''' <summary>
    ''' Set by each successful UpdateRequired from the downloaded file; a failed download leaves the
    ''' previous value untouched.
    ''' </summary>
    Private m_ForceUpdate As Boolean
#End Region

#Region "Properties"
    Public ReadOnly Property ForceUpdate() As Boolean
        Get
            Return m_ForceUpdate
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Downloads the release file for the given network version and compares its Version text with
    ''' CurrentVersion; any download failure yields False.
    ''' </summary>
    Public Function UpdateRequired(ByVal CurrentVersion As String, ByVal NetworkVersion As Long) As Boolean
        Dim oDownload As New Download
        ' With NetworkVersion 123 the file name is "version123.xml"; the URL2 form is passed as
        ' the third argument and the result is saved as version.xml in the system temp folder.
        If oDownload.DownloadFile(URL1 & "version" & NetworkVersion & ".xml", Path.GetTempPath & "version.xml", URL2 & "version" & NetworkVersion & ".xml") Then
            Dim data As ReleaseData = New ReleaseData
            DataAccess.LoadClass(Path.GetTempPath & "version.xml", data)
            m_ForceUpdate = data.ForceUpdate


            ' Plain string inequality, so an older or differently formatted version also counts as
            ' an update.
            If data.Version <> CurrentVersion Then
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Called after a zip is extracted into the application folder; copies the extracted Config and
    ''' Data files to their FileLocations destinations.
    ''' </summary>
    Public Shared Sub MoveInstalledFileToMyDocs()
        Dim filesToKeep As String() = {"offline.mdb", "clientData.mdb", "links.xml"}

        Try
            For Each FilePath As String In _
                Directory.GetFiles(Application.StartupPath & "\" & _
                "Config")

                Dim strConfig As String = FileLocations.ConfigFilePath & System.IO.Path.GetFileName(FilePath)
                Try
                    ' Clears attributes such as read-only so the overwriting copy can succeed;
                    ' errors, for example when the target does not exist yet, are ignored.
                    IO.File.SetAttributes(strConfig, IO.FileAttributes.Normal)
                Catch ex As Exception
                End Try
                File.Copy(FilePath, strConfig, True)
            Next
        Catch ex As Exception
            ' Any failure in the Config loop is shown and rethrown, so no Data files are copied.
            MsgBox("Error copying files " & ex.Message)
            Throw ex
        End Try

        If Directory.Exists(Application.StartupPath & "\" & "Data") Then
            For Each DataFilePath As String In Directory.GetFiles(Application.StartupPath & "\" & "Data")

                Dim canCopy As Boolean = True
                ' A listed file is skipped only when a copy already exists at the destination, so
                ' a first install still receives it; the name match ignores case.
                For Each fileToKeep As String In filesToKeep
                    If Path.GetFileName(DataFilePath).ToLower = fileToKeep.ToLower Then
                        If File.Exists(FileLocations.DataFilePath & System.IO.Path.GetFileName(DataFilePath)) Then
                            canCopy = False
                        End If
                    End If
                Next
                If canCopy Then
                    Dim strData As String = FileLocations.DataFilePath & System.IO.Path.GetFileName(DataFilePath)
                    File.Copy(DataFilePath, strData, True)

                End If

            Next
        End If
    End Sub

End Class
