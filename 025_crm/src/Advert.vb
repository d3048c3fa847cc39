Imports System.Web.Services
Imports System.Xml.Serialization
Imports crmDBA

''' <summary>
''' Each advert's file bytes are compressed as they are added and stay compressed when saved, so
''' DeCompressAdverts must be run after LoadFromFile before the bytes can be used.
''' </summary>
<Serializable> _
Public Class Adverts
    Public CDVersion As String
    Public a() As Advert
    ''' <summary>
    ''' Returns 0 while the array has never been allocated, so AddAdvert can use the count as the
    ''' next free index.
    ''' </summary>
    Public ReadOnly Property TotalAdverts() As Integer
        Get
            If a Is Nothing Then
                Return 0
            End If
            Return a.Length
        End Get
    End Property

    Public Sub AddAdvert(ByVal description As String, ByVal url As String, ByVal filename As String, ByVal filedata() As Byte)
        ' The array grows by one slot per call: with two adverts idx is 2, and ReDim Preserve a(2)
        ' gives length 3 and keeps the first two entries.
        Dim idx As Integer = TotalAdverts
        ReDim Preserve a(idx)
        a(idx) = New Advert
        'add the data so we get the compression
        With a(idx)
            .Description = description
            .Url = url
            .FileName = filename
            ' The bytes are compressed before storing, so FileData holds compressed data until
            ' DeCompressAdverts is called.
            .FileData = New crmDBA.Compress().Compress(filedata)
            .DateAdded = Now
        End With
    End Sub

    Public Sub SaveToFile(ByVal filename As String)
        crmDBA.DataAccess.SaveClass(filename, Me)
    End Sub

    Public Shared Function LoadFromFile(ByVal filename As String) As Adverts
        ' The new instance is passed to LoadClass as an Object and cast back to Adverts when the
        ' call returns.
        Dim a As Object = New Adverts()
        crmDBA.DataAccess.LoadClass(filename, a)
        Return CType(a, Adverts)
    End Function

    ''' <summary>
    ''' Replaces each FileData with its decompressed bytes in place, so it should run once per
    ''' loaded set, since a second call would decompress the current bytes again.
    ''' </summary>
    Public Sub DeCompressAdverts()
        If a Is Nothing Then Exit Sub
        Dim i As Integer
        For i = 0 To a.Length - 1
            With New Compress
                a(i).FileData = .DeCompress(a(i).FileData)
            End With
        Next
    End Sub

End Class

<Serializable()> _
Public Class Advert
    ''' <summary>
    ''' In XML output DateAdded is written as an attribute named CreatedDate.
    ''' </summary>
    <XmlAttribute(AttributeName:="CreatedDate")> _
    Public DateAdded As Date
    Public Description As String
    Public FileData() As Byte
    <XmlAttribute(AttributeName:="name")> _
    Public FileName As String
    Public Url As String
End Class
