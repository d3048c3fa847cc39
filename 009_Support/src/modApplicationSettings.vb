Option Explicit On 

''' <summary>
''' Checks a published version file against the running version, and copies files installed beside
''' the executable into the configured config and data folders.
''' </summary>
Public Class AutoUpdate

    Const URL1 As String = "http://www.licensing.example/updates/"
    Const URL2 As String = "https://downloads.example/Default/Updates/"

    Dim m_ForceUpdate As Boolean

    Public ReadOnly Property ForceUpdate() As Boolean
        Get
            Return m_ForceUpdate
        End Get
    End Property


    Public Function UpdateRequired(ByVal CurrentVersion As String, ByVal NetworkVersion As Long) As Boolean
        Dim downloader As New Download
        ' For NetworkVersion 12 this fetches version12.xml and saves it in the temp folder as
        ' version.xml.
        If downloader.DownloadFile("http://www.licensing.example/updates/version" & NetworkVersion & ".xml", System.IO.Path.GetTempPath & "version.xml", "https://downloads.example/Default/Updates/version" & NetworkVersion & ".xml") Then
            Dim data As New ReleaseData
            crmDBA.DataAccess.LoadClass(System.IO.Path.GetTempPath & "version.xml", data)
            ' Set only after a successful download, so a failed check keeps the previous value,
            ' which is False at first.
            m_ForceUpdate = data.ForceUpdate
            ' Any difference counts, so a published version older than the current one also
            ' returns True.
            If data.Version <> CurrentVersion Then
                Return True
            End If
        End If

        Return False
    End Function

    Public Shared Sub MoveInstalledFileToMyDocs()
        Dim ConfigFile As String
        Dim Config As String
        Dim DocsConfig As String
        Dim Excluded As Boolean
        Dim Exclude() As String = {"offline.mdb", "clientdata.mdb", "links.xml"}
        Dim ex1 As Exception
        Dim text As String
        Dim ex2 As Exception

        Try
            For Each ConfigFile In System.IO.Directory.GetFiles(System.Windows.Forms.Application.StartupPath & "\config")
                DocsConfig = FileLocations.ConfigFilePath & System.IO.Path.GetFileName(ConfigFile)

                Try
                    ' Clears read-only and other attributes so the overwriting copy can replace
                    ' the file. The error raised when the target does not exist yet is ignored.
                    System.IO.File.SetAttributes(DocsConfig, System.IO.FileAttributes.Normal)
                Catch ex1
                End Try

                IO.File.Copy(ConfigFile, DocsConfig, True)
            Next

        Catch ex2
            MsgBox("Error copying files " & ex2.Message, MsgBoxStyle.Information, "The Key", False)
            ' One failed copy skips the remaining config files and the whole data step before the
            ' exception is rethrown.
            Throw ex2
        End Try

        If System.IO.Directory.Exists(System.Windows.Forms.Application.StartupPath & "\data") Then
            For Each Config In System.IO.Directory.GetFiles(System.Windows.Forms.Application.StartupPath & "\data")
                ' Excluded being True means copy. "Links.xml" lowers to "links.xml" and matches
                ' the list, so it is skipped only when the data folder already holds it. Every
                ' other file is copied over any existing one.
                Excluded = True
                For Each text In Exclude
                    If System.IO.Path.GetFileName(Config).ToLower = text Then
                        If System.IO.File.Exists(FileLocations.DataFilePath & System.IO.Path.GetFileName(Config)) Then
                            Excluded = False
                        End If
                    End If
                Next

                If Excluded Then
                    Dim DocsFile As String = FileLocations.DataFilePath & System.IO.Path.GetFileName(Config)
                    System.IO.File.Copy(Config, DocsFile, True)
                End If
            Next
        End If
    End Sub
End Class

Public Class ReleaseData
    Public Version As String
    Public ForceUpdate As Boolean
End Class
