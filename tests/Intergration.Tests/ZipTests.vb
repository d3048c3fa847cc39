Imports System.IO
Imports GalnoRix.Common

''' <summary>
''' MBZipX, as crmDBA (Compression.Exceed) and AutoUpdate call it, through the Xceed stand-in.
''' </summary>
Public Class ZipTests

    ''' <summary>
    ''' Each call makes a new uniquely named folder under the temp path, so tests never share files.
    ''' </summary>
    Private Shared Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "zip" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' A folder with a subfolder zipped to disk and unzipped back gives the same files.
    ''' </summary>
    <Fact>
    Public Sub FolderZippedAndUnzippedBackKeepsItsFiles()
        Dim source = NewFolder()
        File.WriteAllText(Path.Combine(source, "a.txt"), "first file")
        Directory.CreateDirectory(Path.Combine(source, "sub"))
        ' Bytes 0 and 255 check that binary content comes back byte for byte and not through a
        ' text encoding.
        File.WriteAllBytes(Path.Combine(source, "sub", "b.bin"), New Byte() {0, 1, 2, 255})
        Dim zipFile = Path.Combine(NewFolder(), "out.zip")
        Dim target = NewFolder()

        Dim zip As New MBZipX
        Assert.Equal(mbStatusCode.[True], zip.ZipDiskToDisk(source, zipFile, True, True).StatusCode)
        Assert.Equal(mbStatusCode.Success, zip.UnZipDiskToDisk(zipFile, target, True, True).StatusCode)

        Assert.Equal("first file", File.ReadAllText(Path.Combine(target, "a.txt")))
        ' Finding b.bin under sub in the target shows that the folder structure was kept inside
        ' the zip.
        Assert.Equal(New Byte() {0, 1, 2, 255}, File.ReadAllBytes(Path.Combine(target, "sub", "b.bin")))
    End Sub

    ''' <summary>
    ''' ZipDirectory's form: without PreservePaths every file lands at the root of the zip.
    ''' </summary>
    <Fact>
    Public Sub ZipWithoutPreservePathsPutsFilesAtTheRoot()
        Dim source = NewFolder()
        Directory.CreateDirectory(Path.Combine(source, "sub"))
        File.WriteAllText(Path.Combine(source, "sub", "c.txt"), "deep")
        Dim zipFile = Path.Combine(NewFolder(), "flat.zip")
        Dim target = NewFolder()

        Dim zip As New MBZipX
        ' The fifth argument False turns off path preservation, so c.txt is unzipped at the
        ' target's root and not under sub.
        Assert.Equal(mbStatusCode.OK, zip.ZipDiskToDisk(source, zipFile, True, True, False).StatusCode)
        Assert.Equal(mbStatusCode.OK, zip.UnZipDiskToDisk(zipFile, target, True, True).StatusCode)

        Assert.Equal("deep", File.ReadAllText(Path.Combine(target, "c.txt")))
    End Sub

    ''' <summary>
    ''' Compress/DecompressToBytes: bytes compressed in memory come back unchanged.
    ''' </summary>
    <Fact>
    Public Sub BytesCompressedAndDecompressedComeBack()
        Dim original = Text.Encoding.UTF8.GetBytes(New String("x"c, 5000) & "end")
        ' The call hands back a shorter array through the variable it was given, so the clone
        ' keeps the original for the final comparison.
        Dim bytes = CType(original.Clone(), Byte())

        Dim zip As New MBZipX
        Assert.Equal(mbStatusCode.OK, zip.ZipToByteArray(bytes).StatusCode)
        Assert.True(bytes.Length < original.Length)
        Assert.Equal(mbStatusCode.OK, zip.UnZipToByteArray(bytes).StatusCode)

        Assert.Equal(original, bytes)
    End Sub

    <Fact>
    Public Sub UnzipOfAMissingFileFailsWithItsError()
        ' The zip path is built inside a fresh, empty folder, so it cannot exist.
        Dim status = New MBZipX().UnZipDiskToDisk(Path.Combine(NewFolder(), "none.zip"), NewFolder(), True, True, New String() {})

        Assert.Equal(mbStatusCode.FAIL, status.StatusCode)
        Assert.Equal("The supplied file path does not exist.", status.MBError.ErrorDescription)
    End Sub

    <Fact>
    Public Sub DecompressingBytesThatAreNotCompressedFails()
        ' Plain text is not in compressed form, so decompression must fail; only the presence of a
        ' description is checked, not its wording.
        Dim bytes = Text.Encoding.UTF8.GetBytes("plain text, never compressed")

        Dim status = New MBZipX().UnZipToByteArray(bytes)

        Assert.Equal(mbStatusCode.FAIL, status.StatusCode)
        Assert.False(String.IsNullOrEmpty(status.MBError.ErrorDescription))
    End Sub

End Class
