Imports System.IO        ' Namespace for file system functions.
Imports System.IO.IsolatedStorage       ' Namespace for isolated storage and streams.
Imports System.Xml.Serialization
Imports System.Text

''' <summary>
''' Appends "[description]" entries to one text file per logger in the user's roaming,
''' assembly-scoped isolated storage. Read, write and delete failures show a message box instead of
''' throwing.
''' </summary>
Public NotInheritable Class IsoloatedStorageTextFileLogger

    Private _filename As String
    Private _isolatedstoragefile As IsolatedStorageFile

    Public Function Filename() As String
        Return _filename
    End Function

    Public Sub New()
        Try
            ' The name comes from this instance's hash code, so a new logger does not reopen the
            ' file an earlier one wrote. Keep the same instance to read entries back.
            _filename = Me.GetHashCode() & ".ug"
            ' Put the store into isolated storage.
            _isolatedstoragefile = IsolatedStorageFile.GetStore( _
              IsolatedStorageScope.User Or _
              IsolatedStorageScope.Assembly Or _
              IsolatedStorageScope.Roaming, Nothing, Nothing)

        Catch e1 As IsolatedStorageException
            HandleError(e1.Message)
        Catch e As Exception
            HandleError(e.ToString())
        End Try
    End Sub

    ' Read the contents of the file and return it.
    Public Overrides Function ToString() As String
        Return ReadToEnd()
    End Function

    ''' <summary>
    ''' Before the first write the file does not exist, so Open fails, a message box shows and an
    ''' empty string is returned.
    ''' </summary>
    Public Function ReadToEnd() As String
        Dim RetVal As String = String.Empty
        Dim Reader As StreamReader
        Dim oIsolatedStorageFileStream As IsolatedStorageFileStream

        ' Code to read the contents of an isolated storage file.
        Try

            ' Open the file from isolated storage.
            oIsolatedStorageFileStream = New IsolatedStorageFileStream(_filename, _
                FileMode.Open, _isolatedstoragefile)

            ' Get a StreamReader object.
            Using (oIsolatedStorageFileStream)
                Reader = New StreamReader (oIsolatedStorageFileStream)

                ' Read the stream from the beginning.
                Using (Reader)
                    RetVal = Reader.ReadToEnd()
                    Reader.Close ()
                End Using
                oIsolatedStorageFileStream.Close()
            End Using
        Catch e1 As IsolatedStorageException
            HandleError(e1.Message)
        Catch e As Exception
            HandleError(e.ToString())
        End Try

        ReadToEnd = RetVal
    End Function

    ''' <summary>
    ''' FileMode.Append creates the file on the first write and allows only FileAccess.Write.
    ''' </summary>
    Public Sub Write (ByVal description as String, value as String)
        Dim sb As New StringBuilder()
        sb.Append("[").Append(description).Append("]").AppendLine()
        sb.Append(value).AppendLine().AppendLine()

        Dim Writer As StreamWriter
        Dim oIsolatedStorageFileStream As IsolatedStorageFileStream

        ' Create data and write it to a file in isolated storage.
        Try
            ' Create a file in isolated storage.
            oIsolatedStorageFileStream = New IsolatedStorageFileStream(_filename, _
             FileMode.Append, FileAccess.Write, _isolatedstoragefile)

            ' Get a StreamWriter to write to the file.
            Using (oIsolatedStorageFileStream)
                Writer = New StreamWriter(oIsolatedStorageFileStream)
                Using (Writer)
                    ' WriteLine adds a third line break, so entries are separated by two blank
                    ' lines: "[Sql Statement]", "SELECT 1", "", "".
                    Writer.WriteLine(sb.ToString)
                    Writer.Close()
                End Using
                oIsolatedStorageFileStream.Close()
            End Using
        Catch e1 As IsolatedStorageException
            HandleError(e1.Message)
        Catch e As Exception
            HandleError(e.ToString())
        End Try
    End Sub

    Public Sub Delete()
        Try
            _isolatedstoragefile.DeleteFile(_filename)
        Catch e1 As IsolatedStorageException
            HandleError(e1.Message)
        Catch e As Exception
            HandleError(e.ToString())
        End Try
    End Sub

    Public Sub HandleError (ByVal value as String)
        crmDBA.DataAccess.MsgBox(value, MsgBoxStyle.Information, "The Key")
    End Sub

    ''' <summary>
    ''' Serialization runs outside any Try, so a type XmlSerializer cannot handle throws to the
    ''' caller instead of showing a message.
    ''' </summary>
    Public Sub WriteObjectAsXMLString (Of T)(ByVal description As String, ByVal value As T)
        Dim Serializer As New XmlSerializer(GetType(T))
        Dim Stream As New MemoryStream()
        Dim Writer As StreamWriter = New StreamWriter(Stream)
        Serializer.Serialize(Writer, value)
        ' Close flushes the writer into the MemoryStream. ToArray still works after the stream is
        ' closed.
        Writer.Close()

        Write(description, Encoding.UTF8.GetString (Stream.ToArray()))
    End Sub

End Class
