' Holds the settings of one database connection and derives from them the folders and the
' connection string that the data-access routines use. Method picks the route: "WS" means the web
' service, as IsOnlineDB and isAccessDb test, and any other value counts as a local database.
' ConnectString does two jobs. When set, it rewrites the folder of a ClientData.mdb or Offline.mdb
' file. When read, it adds or strips the Jet password clause, depending on RemovePassword.
' DocumentsFilePath and TempFilePath fall back to folders under the common application data folder
' when the configured path is empty or lies under Program Files or My Documents. Both are cached
' in Shared fields, so every instance sees the value last stored.
Imports System.IO

Partial Public Module DataAccess

    ''' <summary>
    ''' The values of DBSetting.SyncDirection: 0 no sync, 1 upload to the other database, 2 download,
    ''' 3 both, as the Support program's Network screen cycles them.
    ''' </summary>
    Public Enum SyncType
        SyncUpload = 1
        SyncDownload = 2
        Both = 3
    End Enum

    Public Class DBSetting
        Public Name As String
        ''' <summary>
        ''' Compared with "MSJET" and "WS" throughout the data-access code. The two-argument
        ''' constructor starts it as an empty string, which matches neither value.
        ''' </summary>
        Public Method As String
        ''' <summary>
        ''' Shared by all instances. The two-argument constructor resets it to Nothing, and the
        ''' first later read of DocumentsFilePath computes and caches it.
        ''' </summary>
        Private Shared _documentsFilePath As String
        Public DisableFileEncryption As Boolean
        ''' <summary>
        ''' Shared by all instances. It is set by the two-argument constructor or by the registry
        ''' fallback in TempFilePath, and TempFilePath checks it before the instance TempPath.
        ''' </summary>
        Private Shared _tempFilePath As String
        Public ClientListSearchOnly As Boolean
        ''' <summary>
        ''' Holds a SyncType value, or 0, which has no member in that enum.
        ''' </summary>
        Public SyncDirection As Integer
        Public SyncDB As Integer
        Public SyncRun As Boolean
        Public Branch As String
        Public NotSecure As Boolean 'Used for connect through HTTP requst
        Private _tempPath As String
        Private _filePath As String
        Public Property TempPath() As String
            Get
                Return _tempPath
            End Get
            Set(ByVal value As String)
                _tempPath = value
            End Set
        End Property

        ''' <summary>
        ''' The stored value always ends in a backslash, so an empty value becomes "\".
        ''' DocumentsFilePath treats "\" as unset.
        ''' </summary>
        Public Property FilePath() As String
            Get
                Return _filePath
            End Get
            Set(ByVal value As String)
                If value.EndsWith("\") Then
                    _filePath = value
                Else
                    _filePath = value & "\"
                End If

            End Set
        End Property

        Private _ConnectString As String
        Private _RemovePassword As Boolean

        ''' <summary>
        ''' Stores the connect string directly, so the ConnectString setter's folder rewrite is not
        ''' applied. TempPath goes to the shared temp field, not to the TempPath property, which
        ''' stays Nothing.
        ''' </summary>
        Public Sub New(ByVal ConnectString As String, ByVal TempPath As String)
            _ConnectString = ConnectString
            Name = ""
            Method = ""
            _documentsFilePath = Nothing
            _tempFilePath = TempPath
        End Sub

        ''' <summary>
        ''' Leaves every field at its default, so ConnectString must be assigned before
        ''' ConnectString, RemovePassword or isAccessDb read the stored string.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' The result is computed once and cached in the shared field. A FilePath of "D:\Data\"
        ''' becomes the documents folder. An empty FilePath, or one under Program Files or My
        ''' Documents, keeps the default under the common application data folder.
        ''' </summary>
        Public ReadOnly Property DocumentsFilePath() As String
            Get
                If Not _documentsFilePath Is Nothing Then Return _documentsFilePath
                _documentsFilePath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\GalnoRix\The Key\Data\Documents\"
                If Not IsNothing(FilePath) AndAlso Not FilePath = "\" AndAlso Not FilePath = String.Empty Then
                    ' The jump leaves the default path in place, so a configured folder under
                    ' Program Files or My Documents is never used for documents.
                    If FilePath.Contains(My.Computer.FileSystem.SpecialDirectories.ProgramFiles) Or FilePath.Contains(MyDocumentsLocation()) Then GoTo DocumentPathExit
                    _documentsFilePath = FilePath
                End If
DocumentPathExit:
                Return _documentsFilePath
            End Get
        End Property

        ''' <summary>
        ''' When the My Documents folder cannot be resolved, this returns fixed placeholder text
        ''' instead of throwing. The Contains and StartsWith checks in this class then compare
        ''' against that text.
        ''' </summary>
        Private Shared Function MyDocumentsLocation() As String
            Try
                Return My.Computer.FileSystem.SpecialDirectories.MyDocuments
            Catch ex As Exception
                Return "MyDocsDoesNotExist"
            End Try
        End Function

        ''' <summary>
        ''' Precedence is as follows. First, "NONE" is returned unchanged. Next comes the shared
        ''' cached path, redirected to FileLocations.TempFilePath when it lies under My Documents.
        ''' Then comes the instance TempPath, with empty or Program Files or My Documents values
        ''' replaced by the common temp folder. Last, only when TempPath is Nothing, the registry
        ''' setting is used.
        ''' </summary>
        Public ReadOnly Property TempFilePath() As String
            Get
                ' "NONE" makes ShowError and RecordToErrorTextFile show a message box instead of
                ' writing error.txt.
                If TempPath = "NONE" Then Return TempPath
                Dim myd As String = MyDocumentsLocation()
                If Not _tempFilePath Is Nothing Then
                    If _tempFilePath.StartsWith(myd) Then
                        Return FileLocations.TempFilePath
                    Else
                        Return _tempFilePath
                    End If
                End If
                ' This branch returns without caching, so it is evaluated again on every read.
                If Not IsNothing(TempPath) Then
                    If TempPath.Contains(My.Computer.FileSystem.SpecialDirectories.ProgramFiles) _
                         Or TempPath.Contains(myd) _
                         Or TempPath = String.Empty Then
                        Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\GalnoRix\The Key\Temp\"
                    Else
                        Return TempPath
                    End If
                Else
                    ' This branch is reached only when both the shared field and TempPath are
                    ' Nothing. It reads the Temp/FilePath registry setting and uses the default
                    ' folder when the setting is empty.
                    Dim d As String = GetSetting("thekey", "Temp", "FilePath", "")
                    If d.Length = 0 Then d = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\GalnoRix\The Key\Temp\"
                    ' The path gets a trailing backslash, because callers append file names such
                    ' as "error.txt" directly.
                    If d.LastIndexOf("\") <> d.Length - 1 Then
                        _tempFilePath = d & "\"
                    Else
                        _tempFilePath = d
                    End If
                End If
                Return _tempFilePath
            End Get
        End Property

        Public Property ConnectString() As String
            Get
                ' Connect strings naming these two database files are returned exactly as stored,
                ' with no password handling.
                If _ConnectString.ToLower.IndexOf("mblildat.mdb") <> -1 Then Return _ConnectString
                If _ConnectString.ToLower.IndexOf("mbcdb.mdb") <> -1 Then Return _ConnectString
                ' The check ignores case. When RemovePassword is on, the password clause is
                ' removed and the [KeyDataFilePath] placeholder becomes
                ' FileLocations.DataFilePath. Otherwise the clause is appended on every read, but
                ' the stored string is not changed.
                If _ConnectString.ToUpper.IndexOf(".MDB") <> -1 Then
                    If RemovePassword Then
                        Return _ConnectString.Replace("Jet OLEDB:Database Password=""" & MDB_PASS & """;", "").Replace("[KeyDataFilePath]", FileLocations.DataFilePath)
                    Else
                        Return _ConnectString & "Jet OLEDB:Database Password=""" & MDB_PASS & """;"
                    End If
                End If
                Return _ConnectString
            End Get
            Set(ByVal value As String)
                ' For "Data Source=C:\Old\ClientData.mdb", startIndex points just past "SOURCE="
                ' (IndexOf plus its 7 characters). count spans "C:\Old\", which is replaced by
                ' FileLocations.DataFilePath. String.Replace replaces every occurrence of that
                ' folder text. The value must contain "SOURCE=" before the file name.
                Dim startIndex As Integer
                Dim count As Integer

                If value.ToUpper.IndexOf("CLIENTDATA.MDB") <> -1 Then
                    startIndex = value.ToUpper.IndexOf("SOURCE=") + 7
                    count = value.ToUpper.IndexOf("CLIENTDATA.MDB") - startIndex
                    _ConnectString = value.Replace(value.Substring(startIndex, count), FileLocations.DataFilePath)
                ElseIf value.ToUpper.IndexOf("OFFLINE.MDB") <> -1 Then
                    startIndex = value.ToUpper.IndexOf("SOURCE=") + 7
                    count = value.ToUpper.IndexOf("OFFLINE.MDB") - startIndex
                    _ConnectString = value.Replace(value.Substring(startIndex, count), FileLocations.DataFilePath)
                Else
                    _ConnectString = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' This option will substitute Clientdata.mdb or Offline.mdb file location strings with the current documents folder, stripping password out of connectionstring
        ''' </summary>
        Public Property RemovePassword() As Boolean
            Get
                Return _RemovePassword
            End Get
            Set(ByVal value As Boolean)
                ' Turning this on strips the password clause from the stored string at once. The
                ' getter then strips any remaining clause and fills in the data file path on each
                ' read.
                _RemovePassword = value
                'We need to recreate the bloody thing in case the documents folder has changed because it is using old attachment path
                If value Then _ConnectString = _ConnectString.Replace("Jet OLEDB:Database Password=""" & MDB_PASS & """;", "")
            End Set
        End Property

        ''' <summary>
        ''' Returns False when "SQLOLEDB" occurs after the first character of the stored string, or
        ''' when Method is "WS". Any other Method, including an empty one, counts as Access.
        ''' </summary>
        Public Function isAccessDb() As Boolean
            'Check database provider or connection for ms server string
            If _ConnectString.LastIndexOf("SQLOLEDB") > 0 Then Return False
            If Method = "WS" Then Return False Else Return True
        End Function

        Public Function IsOnlineDB() As Boolean
            Return Method = "WS"
        End Function

    End Class

End Module
