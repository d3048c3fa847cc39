''' <summary>
''' Holds a named in-memory file as a byte array and tracks its length in Size, which only the
''' FileBytes setter updates.
''' </summary>
Public Class MBFile

    Private _name As String
    Private _fileBytes() As Byte
    Private _size As Integer

    Public Sub New()

    End Sub

    Public Sub New(ByVal fileByteArray() As Byte)
        FileBytes = fileByteArray
    End Sub


    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal Value As String)
            _name = Value
        End Set
    End Property
    Public Property FileBytes() As Byte()
        Get
            Return _fileBytes
        End Get
        Set(ByVal Value As Byte())
            ' Nothing or an empty array is stored but leaves Size at the previous non-empty
            ' length, so assigning 10 bytes and then an empty array keeps Size at 10.
            If Value IsNot Nothing _
                AndAlso Value.Length > 0 Then
                _size = Value.Length
            End If
            _fileBytes = Value
        End Set
    End Property

    Public ReadOnly Property Size() As Integer
        Get
            Return _size
        End Get
    End Property

End Class
