' Stand-in for Xceed Zip for .NET (not served by any registry): only the members that
' 016_GalnoRixCommon calls, doing their work through DotNetZip. Archives are plain zip files and
' XceedCompressedStream writes zlib data, not Xceed's own compressed-stream format, so bytes
' compressed by the original library do not decompress here.

Namespace Xceed.FileSystem

    ''' <summary>
    ''' A file that can hold a zip archive.
    ''' </summary>
    Public MustInherit Class AbstractFile
        Public MustOverride ReadOnly Property Exists() As Boolean
        Public MustOverride Function OpenRead() As IO.Stream
        Friend MustOverride Sub WriteAll(ByVal bytes() As Byte)
    End Class

    Public Class DiskFile
        Inherits AbstractFile

        Friend ReadOnly FullName As String

        Public Sub New(ByVal path As String)
            FullName = IO.Path.GetFullPath(path)
        End Sub

        Public Overrides ReadOnly Property Exists() As Boolean
            Get
                Return IO.File.Exists(FullName)
            End Get
        End Property

        Public Overrides Function OpenRead() As IO.Stream
            Return IO.File.OpenRead(FullName)
        End Function

        Friend Overrides Sub WriteAll(ByVal bytes() As Byte)
            IO.File.WriteAllBytes(FullName, bytes)
        End Sub

        ''' <summary>
        ''' Adds this file to the root of the archive.
        ''' </summary>
        Public Sub CopyTo(ByVal destination As Xceed.Zip.ZipArchive, ByVal replaceExisting As Boolean)
            destination.AddFiles(New String() {FullName}, New String() {IO.Path.GetFileName(FullName)}, replaceExisting)
        End Sub
    End Class

    ''' <summary>
    ''' A file held in memory; it exists once something is written to it.
    ''' </summary>
    Public Class MemoryFile
        Inherits AbstractFile

        Private _bytes() As Byte

        Public Sub New(ByVal rootName As String, ByVal fileName As String)
        End Sub

        Public Overrides ReadOnly Property Exists() As Boolean
            Get
                Return _bytes IsNot Nothing
            End Get
        End Property

        Public Overrides Function OpenRead() As IO.Stream
            Return New IO.MemoryStream(_bytes, False)
        End Function

        Friend Overrides Sub WriteAll(ByVal bytes() As Byte)
            _bytes = bytes
        End Sub
    End Class

    Public Class DiskFolder

        Friend ReadOnly FullName As String

        Public Sub New(ByVal path As String)
            FullName = IO.Path.GetFullPath(path)
        End Sub

        ''' <summary>
        ''' Adds the folder's files to the archive under their paths relative to the folder.
        ''' </summary>
        Public Sub CopyFilesTo(ByVal destination As Xceed.Zip.ZipArchive, ByVal recursive As Boolean, ByVal replaceExisting As Boolean)
            Dim files As String() = IO.Directory.GetFiles(FullName, "*", If(recursive, IO.SearchOption.AllDirectories, IO.SearchOption.TopDirectoryOnly))
            Dim names(files.Length - 1) As String
            For i As Integer = 0 To files.Length - 1
                names(i) = files(i).Substring(FullName.TrimEnd(IO.Path.DirectorySeparatorChar).Length + 1)
            Next
            destination.AddFiles(files, names, replaceExisting)
        End Sub
    End Class

End Namespace

Namespace Xceed.Zip

    Public NotInheritable Class Licenser
        Public Shared Property LicenseKey As String
    End Class

    ''' <summary>
    ''' A zip archive kept in a disk or memory file.
    ''' </summary>
    Public Class ZipArchive

        Private ReadOnly _zipFile As Xceed.FileSystem.AbstractFile

        Public Sub New(ByVal zipFile As Xceed.FileSystem.AbstractFile)
            _zipFile = zipFile
        End Sub

        Public ReadOnly Property ZipFile() As Xceed.FileSystem.AbstractFile
            Get
                Return _zipFile
            End Get
        End Property

        ''' <summary>
        ''' Adds each file under the matching entry name; an entry already there is kept unless
        ''' replaceExisting.
        ''' </summary>
        Friend Sub AddFiles(ByVal files As String(), ByVal entryNames As String(), ByVal replaceExisting As Boolean)
            Using zip As Global.Ionic.Zip.ZipFile = Open()
                For i As Integer = 0 To files.Length - 1
                    Dim name As String = entryNames(i).Replace("\", "/")
                    If zip.ContainsEntry(name) Then
                        If Not replaceExisting Then Continue For
                        zip.RemoveEntry(name)
                    End If
                    zip.AddEntry(name, IO.File.ReadAllBytes(files(i)))
                Next
                Using ms As New IO.MemoryStream
                    zip.Save(ms)
                    _zipFile.WriteAll(ms.ToArray())
                End Using
            End Using
        End Sub

        Private Function Open() As Global.Ionic.Zip.ZipFile
            If Not _zipFile.Exists Then Return New Global.Ionic.Zip.ZipFile()
            Using s As IO.Stream = _zipFile.OpenRead(), ms As New IO.MemoryStream
                s.CopyTo(ms)
                ms.Position = 0
                Return Global.Ionic.Zip.ZipFile.Read(New IO.MemoryStream(ms.ToArray()))
            End Using
        End Function

        ''' <summary>
        ''' Extracts the entries whose file name matches one of the masks in filter ("a*.txt|b.xml";
        ''' empty for all) with their folders; entries in subfolders only when recursive.
        ''' </summary>
        Public Sub CopyFilesTo(ByVal destinationFolder As Xceed.FileSystem.DiskFolder, ByVal recursive As Boolean, ByVal replaceExisting As Boolean, ByVal filter As String)
            Extract(destinationFolder.FullName, recursive, replaceExisting, True, filter.Split("|"c))
        End Sub

        Friend Sub Extract(ByVal destinationFolder As String, ByVal recursive As Boolean, ByVal replaceExisting As Boolean, ByVal preservePaths As Boolean, ByVal masks As String())
            Dim patterns As New List(Of Text.RegularExpressions.Regex)
            For Each mask As String In masks
                If Not String.IsNullOrEmpty(mask) Then
                    patterns.Add(New Text.RegularExpressions.Regex("^" & Text.RegularExpressions.Regex.Escape(mask).Replace("\*", ".*").Replace("\?", ".") & "$", Text.RegularExpressions.RegexOptions.IgnoreCase))
                End If
            Next

            Using zip As Global.Ionic.Zip.ZipFile = Open()
                For Each entry As Global.Ionic.Zip.ZipEntry In zip
                    If entry.IsDirectory Then Continue For
                    Dim name As String = entry.FileName
                    If Not recursive AndAlso name.Contains("/") Then Continue For
                    Dim fileName As String = name.Substring(name.LastIndexOf("/"c) + 1)
                    If patterns.Count > 0 AndAlso Not patterns.Exists(Function(p) p.IsMatch(fileName)) Then Continue For

                    Dim target As String = IO.Path.Combine(destinationFolder, If(preservePaths, name.Replace("/"c, IO.Path.DirectorySeparatorChar), fileName))
                    If IO.File.Exists(target) AndAlso Not replaceExisting Then Continue For
                    IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(target))
                    Using fs As New IO.FileStream(target, IO.FileMode.Create)
                        entry.Extract(fs)
                    End Using
                Next
            End Using
        End Sub
    End Class

    Public NotInheritable Class QuickZip

        ''' <summary>
        ''' Adds the files to the zip file (created when missing): at its root, or with preservePaths
        ''' under their path on disk.
        ''' </summary>
        Public Shared Sub Zip(ByVal zipFileName As String, ByVal replaceExisting As Boolean, ByVal recursive As Boolean, ByVal preservePaths As Boolean, ByVal ParamArray filesToZip() As String)
            Dim names(filesToZip.Length - 1) As String
            For i As Integer = 0 To filesToZip.Length - 1
                Dim full As String = IO.Path.GetFullPath(filesToZip(i))
                names(i) = If(preservePaths, full.Substring(IO.Path.GetPathRoot(full).Length), IO.Path.GetFileName(full))
            Next
            Call New ZipArchive(New Xceed.FileSystem.DiskFile(zipFileName)).AddFiles(filesToZip, names, replaceExisting)
        End Sub

        ''' <summary>
        ''' Extracts the entries matching filesToUnzip (masks; none for all) into the folder.
        ''' </summary>
        Public Shared Sub Unzip(ByVal zipFileName As String, ByVal destFolder As String, ByVal replaceExisting As Boolean, ByVal recursive As Boolean, ByVal preservePaths As Boolean, ByVal ParamArray filesToUnzip() As String)
            Call New ZipArchive(New Xceed.FileSystem.DiskFile(zipFileName)).Extract(IO.Path.GetFullPath(destFolder), recursive, replaceExisting, preservePaths, filesToUnzip)
        End Sub
    End Class

End Namespace

Namespace Xceed.Compression.Formats

    Public NotInheritable Class Licenser
        Public Shared Property LicenseKey As String
    End Class

    ''' <summary>
    ''' Compresses what is written to it into the inner stream, which stays open after Close.
    ''' </summary>
    Public Class XceedCompressedStream

        Private _zlib As Global.Ionic.Zlib.ZlibStream

        Public Sub New(ByVal inner As IO.Stream)
            _zlib = New Global.Ionic.Zlib.ZlibStream(inner, Global.Ionic.Zlib.CompressionMode.Compress, True)
        End Sub

        Public Sub Write(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer)
            _zlib.Write(buffer, offset, count)
        End Sub

        ''' <summary>
        ''' Ends the compressed data; later calls do nothing.
        ''' </summary>
        Public Sub Close()
            If _zlib Is Nothing Then Return
            _zlib.Close()
            _zlib = Nothing
        End Sub

        ''' <summary>
        ''' Throws when the bytes are not compressed data.
        ''' </summary>
        Public Shared Function Decompress(ByVal buffer() As Byte) As Byte()
            Return Global.Ionic.Zlib.ZlibStream.UncompressBuffer(buffer)
        End Function
    End Class

End Namespace
