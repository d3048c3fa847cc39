''' <summary>
''' Loads a file from disk into the inherited byte buffer. The path-taking constructor checks that
''' the path is non-empty and exists, stores it, then calls Create. Create opens the file read-only,
''' sizes FileBytes to the stream length, reads the file in, and fills Name from the file name when
''' Name is empty. Create reports failure as an mbStatus rather than throwing, and the constructor
''' turns that FAIL into an ApplicationException.
''' </summary>
Public Class MBDiskFile
    Inherits MBFile

    Private Const _FILE_PATH_NOT_SUPPLIED As Long = 1000005
    Private Const _FILE_PATH_NOT_SUPPLIED_DESC As String = "Error file path not supplied"
    Private _path As String

    Public Sub New()
        Try
            If Path = "" Then
                Throw (New Exception(_FILE_PATH_NOT_SUPPLIED_DESC))
            End If

            If Not System.IO.File.Exists(Path) Then
                Throw (New Exception("The supplied file path does not exist."))
            End If

            If FileBytes Is Nothing OrElse FileBytes.Length = 0 Then
                Create()
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub New(ByVal Path As String)
        If Path = "" Then
            Throw (New ApplicationException(_FILE_PATH_NOT_SUPPLIED_DESC))
        End If

        If Not System.IO.File.Exists(Path) Then
            Throw (New ApplicationException("The supplied file path does not exist."))
        End If

        ' Path must be stored before Create runs, because Create opens the file through this
        ' property.
        Me.Path = Path

        If FileBytes Is Nothing OrElse FileBytes.Length = 0 Then
            If Create().StatusCode = mbStatusCode.FAIL Then
                Throw (New ApplicationException("The supplied file could not be read."))
            End If
        End If
    End Sub

    Public Property Path() As String
        Get
            Return _path
        End Get
        Set(ByVal Value As String)
            _path = Value
        End Set
    End Property

    Private Function Create() As mbStatus
        Dim mbs As mbStatus = Nothing

        Try
            mbs = New mbStatus
            With mbs
                .StatusCode = mbStatusCode.OK
                .StatusDate = Date.Now
            End With
            Dim stream As New System.IO.FileStream(Path, IO.FileMode.Open, IO.FileAccess.Read)
            Using stream
                ' ReDim takes an upper bound, hence the minus one: a 10-byte file gives indices 0
                ' to 9, and an empty file gives a zero-length array.
                ReDim FileBytes(stream.Length - 1)
                stream.Read(FileBytes, 0, FileBytes.Length)
                stream.Close()
            End Using


            If Name = "" Then
                Name = System.IO.Path.GetFileName(Path)
            End If



        Catch ex As Exception
            mbs.StatusCode = mbStatusCode.FAIL
            mbs.MBError = ErrorHelper.CreateMBError(ex, "MBZipX.Create")
        End Try

        Return mbs
    End Function


End Class
