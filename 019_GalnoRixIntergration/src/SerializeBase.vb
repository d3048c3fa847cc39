' Gives subclasses XML round-tripping through XmlSerializer, built from the runtime type so each
' subclass's own public properties are handled. Loading returns a new object and leaves the
' current instance unchanged.
Imports System.Xml.Serialization

<Serializable(), CLSCompliant(True)> Public MustInherit Class SerializeBase


    Public Function LoadFromXMLfile(Of T)(ByVal filename As String) As T

        Dim ser As New XmlSerializer(Me.GetType())
        Using fs As New IO.FileStream(filename, IO.FileMode.Open, IO.FileAccess.Read)
            ' The cast throws if T does not match the deserialized type; file and XML errors reach
            ' the caller.
            LoadFromXMLfile = CType(ser.Deserialize(fs), T)
        End Using

    End Function

    Public Function LoadFromXMLfile(ByVal filename As String) As Object
        Try
            Dim ser As New XmlSerializer(Me.GetType())
            Using fs As New IO.FileStream(filename, IO.FileMode.Open, IO.FileAccess.Read)
                LoadFromXMLfile = ser.Deserialize(fs)
            End Using
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function

    Public Overridable Sub SaveToXMLfile(ByVal filename As String)

        Dim x As New XmlSerializer(Me.GetType)
        Dim sw As New IO.StreamWriter(filename)
        x.Serialize(sw, Me)
        sw.Close()


    End Sub

    Public Overridable Function getXMLUTF8() As String

        Dim x As New XmlSerializer(Me.GetType)
        Dim ms As New IO.MemoryStream()
        Dim sw As New System.IO.StreamWriter(ms)

        x.Serialize(sw, Me)
        ' Closing flushes buffered text into ms, and ToArray still works on the closed
        ' MemoryStream.
        sw.Close()

        Return System.Text.Encoding.UTF8.GetString(ms.ToArray())

    End Function

End Class
