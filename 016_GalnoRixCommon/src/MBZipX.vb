Imports System.IO
Imports Xceed.FileSystem
Imports Xceed.Compression.Formats
Imports Xceed.Zip

''' <summary>
''' Utility class that allows easy zipping/ unzipping of files or group of files.  The class
''' uses the Xcede.Zip dll for zipping and unzipping.
''' </summary>
''' <remarks></remarks>
Public Class MBZipX

#Region "Private Members"
#Region "Error Codes"
    Friend Const FILE_NOT_FOUND_ERROR As Long = 1000000
    Friend Const FOLDER_NOT_FOUND_ERROR As Long = FILE_NOT_FOUND_ERROR + 1
    Friend Const COMPRESSION_ERROR As Long = FOLDER_NOT_FOUND_ERROR + 1
    Friend Const DECOMPRESSION_ERROR As Long = COMPRESSION_ERROR + 1
    Friend Const UNEXPECTED_ERROR As Long = DECOMPRESSION_ERROR + 1

    Friend Const FILE_NOT_FOUND_ERROR_DESC As String = "The supplied file path does not exist."
    Friend Const FOLDER_NOT_FOUND_ERROR_DESC As String = "The supplied folder path does not exist."
    Friend Const COMPRESSION_ERROR_DESC As String = "Error during the zipping process."
    Friend Const DECOMPRESSION_ERROR_DESC As String = "Error during the un-zipping process."
    Friend Const UNEXPECTED_ERROR_DESC As String = "An unexpected error occurred."
#End Region
#End Region

#Region "Public Methods"
    Public Sub New()
        Xceed.Zip.Licenser.LicenseKey = "YOUR-XCEED-ZIP-LICENSE-KEY"
        Xceed.Compression.Formats.Licenser.LicenseKey = "YOUR-XCEED-ZIP-LICENSE-KEY"
    End Sub

    ''' <summary>
    '''  allows to zip a group of files and folders to a zip file
    ''' </summary>
    ''' <param name="FolderPath">Path of the folder you are zipping</param>
    ''' <param name="DestinationZipPath">Path of the zip file destination</param>
    ''' <param name="ReplaceExisting">Boolean determines whether or not to replace existing files</param>
    ''' <returns>
    ''' mbStatus object:
    ''' mbStatus.StatusCode = OK if successful, FAIL otherwise
    ''' mbStatus.MBError object is set if an error has occured.
    ''' </returns>
    ''' <remarks>
    ''' each file is zipped sepparately (.rar model)
    ''' </remarks>
    Public Function ZipDiskToDisk(ByVal FolderPath As String, _
                           ByVal DestinationZipPath As String, _
                           ByVal ReplaceExisting As Boolean, ByVal RecursiveZip As Boolean) As mbStatus

        Dim mbs As mbStatus = Nothing

        Try

            mbs = New mbStatus
            mbs.StatusCode = mbStatusCode.OK
            Dim dirFolder As New Xceed.FileSystem.DiskFolder(FolderPath)
            dirFolder.CopyFilesTo(New Xceed.Zip.ZipArchive(New Xceed.FileSystem.DiskFile(DestinationZipPath)), _
                            RecursiveZip, ReplaceExisting)


        Catch ex As Exception
            mbs.StatusCode = mbStatusCode.FAIL
            mbs.MBError = ErrorHelper.CreateMBError(ex, "MBZipX.ZipDiskToDisk")
        Finally

        End Try
        Return mbs
    End Function

    ''' <summary>
    ''' Allows to create a zip file and add files or entire folder hierarcies to it.
    ''' </summary>
    ''' <param name="FolderPath">Path of the folder you are zipping</param>
    ''' <param name="DestinationZipPath">Path of the zip file destination</param>
    ''' <param name="ReplaceExisting">Boolean determines whether or not to replace existing files</param>
    ''' <returns>
    ''' mbStatus object:
    ''' mbStatus.StatusCode = OK if successful, FAIL otherwise
    ''' mbStatus.MBError object is set if an error has occured.
    ''' </returns>
    ''' <remarks>
    ''' Please note that the RecursiveZip and PreservePaths values don't seem to work when
    ''' added to the defect.
    ''' </remarks>
    Public Function ZipDiskToDisk(ByVal FolderPath As String, _
                                   ByVal DestinationZipPath As String, _
                                   ByVal ReplaceExisting As Boolean, _
                                   ByVal RecursiveZip As Boolean, _
                                   ByVal PreservePaths As Boolean) As mbStatus

        Dim mbs As mbStatus = Nothing

        Try
            If Not IO.Directory.Exists(FolderPath) Then
                Throw New ApplicationException(FILE_NOT_FOUND_ERROR_DESC)
            End If

            Dim arFileList As String() = IO.Directory.GetFiles(FolderPath, "*.*", IO.SearchOption.AllDirectories)

            mbs = New mbStatus
            mbs.StatusCode = mbStatusCode.OK

            Xceed.Zip.QuickZip.Zip(DestinationZipPath, ReplaceExisting, RecursiveZip, PreservePaths, arFileList)

        Catch ex As Exception
            If mbs Is Nothing Then mbs = New mbStatus
            mbs.StatusCode = mbStatusCode.FAIL
            mbs.MBError = ErrorHelper.CreateMBError(ex, "MBZipX.ZipDiskToDisk")
        Finally

        End Try

        Return mbs
    End Function

    ''' <summary>
    ''' Compresses the files of a folder into a single array of bytes
    ''' </summary>
    ''' <param name="SourceFolder">Path of the folder whose files are compressed</param>
    ''' <param name="CompressedBytes">the ByRef return value that holds the compressed bytes once the call is made</param>
    ''' <returns>
    ''' mbStatus object:
    ''' mbStatus.StatusCode = OK if successful, FAIL otherwise
    ''' mbStatus.MBError object is set if an error has occured.
    ''' </returns>
    ''' <remarks></remarks>
    Public Function ZipToByteArray(ByVal SourceFolder As String, ByRef CompressedBytes As Byte()) As mbStatus

        'Creating an empty stream to keep the zip file content
        Dim memCompressedStream As MemoryStream = Nothing

        Dim zCompresseStream As XceedCompressedStream = Nothing
        Dim mbs As mbStatus = Nothing

        Try

            mbs = New mbStatus
            mbs.StatusCode = mbStatusCode.OK

            Dim dirFiles As String() = System.IO.Directory.GetFiles(SourceFolder)

            memCompressedStream = New System.IO.MemoryStream()

            zCompresseStream = New XceedCompressedStream(memCompressedStream)

            For Each sFile As String In dirFiles

                Using readStream As New FileStream(sFile, FileMode.Open)

                    Dim bytesToCompress(32768) As Byte 'buffer max size 32K
                    Dim bytesReaded As Integer = 0

                    'Compress the entrie file in blocks of 32K
                    Do
                        bytesReaded = readStream.Read(bytesToCompress, 0, bytesToCompress.Length)

                        If bytesReaded > 0 Then
                            'Compressing a block of 32K
                            zCompresseStream.Write(bytesToCompress, 0, bytesReaded)
                        End If
                    Loop Until bytesReaded = 0

                    readStream.Close()

                End Using

            Next

            'Closing the zip stream (end the compression thread)
            zCompresseStream.Close()

            'Create an array of compressed bytes
            CompressedBytes = memCompressedStream.ToArray()

        Catch ex As Exception
            mbs.StatusCode = mbStatusCode.FAIL
            mbs.MBError = ErrorHelper.CreateMBError(ex, "MBZipX.ZipToByteArray")
        Finally
            If zCompresseStream IsNot Nothing Then
                zCompresseStream.Close()
                zCompresseStream = Nothing
            End If
            If memCompressedStream IsNot Nothing Then
                memCompressedStream.Close()
                memCompressedStream = Nothing
            End If
        End Try


        Return mbs

    End Function

    ''' <summary>
    ''' Compresses a group of files passed in the bytes array
    ''' </summary>
    ''' <param name="files"> the ByRef return value of the compressed byetes by file.  Once the call is made the files array parameter will hold
    ''' the compressed bytes accessible via files(filenumber).FileBytes</param>
    ''' <returns>
    ''' mbStatus object:
    ''' mbStatus.StatusCode = OK if successful, FAIL otherwise
    ''' mbStatus.MBError object is set if an error has occured.
    ''' </returns>
    ''' <remarks></remarks>
    Public Function ZipToByteArray(ByRef files As MBFile()) As mbStatus

        'Creating an empty stream to keep the zip file content
        Dim memCompressedStream As MemoryStream = Nothing

        Dim zCompresseStream As XceedCompressedStream = Nothing
        Dim mbs As mbStatus = Nothing

        Try

            mbs = New mbStatus
            mbs.StatusCode = mbStatusCode.OK

            For Each mbf As MBFile In files

                memCompressedStream = New System.IO.MemoryStream()
                zCompresseStream = New XceedCompressedStream(memCompressedStream)

                Using readStream As New Global.System.IO.MemoryStream(mbf.FileBytes)

                    Dim bytesToCompress(32768) As Byte 'buffer max size 32K
                    Dim bytesReaded As Integer = 0

                    'Compress the entrie file in blocks of 32K
                    Do
                        bytesReaded = readStream.Read(bytesToCompress, 0, bytesToCompress.Length)

                        If bytesReaded > 0 Then
                            'Compressing a block of 32K
                            zCompresseStream.Write(bytesToCompress, 0, bytesReaded)
                        End If
                    Loop Until bytesReaded = 0

                    readStream.Close()

                End Using

                'Closing the zip stream (end the compression thread)
                zCompresseStream.Close()

                'Create an array of compressed bytes
                mbf.FileBytes = memCompressedStream.ToArray()

                memCompressedStream.Close()
            Next

        Catch ex As Exception
            mbs.StatusCode = mbStatusCode.FAIL
            mbs.MBError = ErrorHelper.CreateMBError(ex, "MBZipX.ZipToByteArray")
        Finally
            If memCompressedStream IsNot Nothing Then
                memCompressedStream.Close()
                memCompressedStream = Nothing
            End If
            If zCompresseStream IsNot Nothing Then
                zCompresseStream.Close()
                zCompresseStream = Nothing
            End If
        End Try

        Return mbs

    End Function

    ''' <summary>
    ''' Compresses the bytes passed into the function.
    ''' </summary>
    ''' <param name="bytes">Bytes to be zipped are passed in byRef, so once the function call is made
    ''' the bytes parameter will hold the compressed data</param>
    ''' <returns>
    ''' mbStatus object:
    ''' mbStatus.StatusCode = OK if successful, FAIL otherwise
    ''' mbStatus.MBError object is set if an error has occured.
    ''' </returns>
    ''' <remarks></remarks>
    Public Function ZipToByteArray(ByRef bytes As Byte()) As mbStatus

        'Creating an empty stream to keep the zip file content
        Dim memCompressedStream As MemoryStream = Nothing

        Dim zCompresseStream As XceedCompressedStream = Nothing
        Dim mbs As mbStatus = Nothing

        Try

            mbs = New mbStatus
            mbs.StatusCode = mbStatusCode.OK

            memCompressedStream = New System.IO.MemoryStream()
            zCompresseStream = New XceedCompressedStream(memCompressedStream)

            Using readStream As New Global.System.IO.MemoryStream(bytes)

                Dim bytesToCompress(32768) As Byte 'buffer max size 32K
                Dim bytesReaded As Integer = 0

                'Compress the entrie file in blocks of 32K
                Do
                    bytesReaded = readStream.Read(bytesToCompress, 0, bytesToCompress.Length)

                    If bytesReaded > 0 Then
                        'Compressing a block of 32K
                        zCompresseStream.Write(bytesToCompress, 0, bytesReaded)
                    End If
                Loop Until bytesReaded = 0

                readStream.Close()

            End Using

            'Closing the zip stream (end the compression thread)
            zCompresseStream.Close()

            'Create an array of compressed bytes
            bytes = memCompressedStream.ToArray()

            memCompressedStream.Close()

        Catch ex As Exception
            mbs.StatusCode = mbStatusCode.FAIL
            mbs.MBError = ErrorHelper.CreateMBError(ex, "MBZipX.ZipToByteArray")
        Finally
            If memCompressedStream IsNot Nothing Then
                memCompressedStream.Close()
                memCompressedStream = Nothing
            End If
            If zCompresseStream IsNot Nothing Then
                zCompresseStream.Close()
                zCompresseStream = Nothing
            End If
        End Try

        Return mbs

    End Function

    ''' <summary>
    ''' Zips a single file into an in-memory zip archive and returns the bytes of that archive.
    ''' </summary>
    ''' <param name="filePath"></param>
    ''' <param name="compressedBytes">return parameter that holds the compressed bytes</param>
    ''' <returns>
    ''' mbStatus object:
    ''' mbStatus.StatusCode = OK if successful, FAIL otherwise
    ''' mbStatus.MBError object is set if an error has occured.
    ''' </returns>
    ''' <remarks></remarks>
    Public Function ZipFileToByteArray(ByVal filePath As String, _
                                   ByRef compressedBytes() As Byte) As mbStatus

        Dim sourceFile As Xceed.FileSystem.DiskFile = Nothing
        Dim diskMemFile As Xceed.FileSystem.MemoryFile = Nothing
        Dim memStream As MemoryStream = Nothing
        Dim mbs As mbStatus = Nothing
        Dim memZip As Xceed.Zip.ZipArchive = Nothing
        Dim streamZip As Global.System.IO.Stream = Nothing
        Try

            mbs = New mbStatus
            mbs.StatusCode = mbStatusCode.OK

            sourceFile = New Xceed.FileSystem.DiskFile(filePath)
            diskMemFile = New Xceed.FileSystem.MemoryFile("RAM_File", "file.zip")
            memZip = New Xceed.Zip.ZipArchive(diskMemFile)
            If sourceFile.Exists Then
                sourceFile.CopyTo(memZip, True)
            End If

            memStream = New MemoryStream()
            streamZip = memZip.ZipFile.OpenRead()

            Dim buffer(1024) As Byte
            Dim read As Integer

            Do
                read = streamZip.Read(buffer, 0, buffer.Length)
                If (read > 0) Then
                    memStream.Write(buffer, 0, read)
                End If
            Loop Until read = 0

            streamZip.Close()

            compressedBytes = memStream.ToArray()

        Catch ex As Exception
            mbs.StatusCode = mbStatusCode.FAIL
            mbs.MBError = ErrorHelper.CreateMBError(ex, "MBZipX.ZipFileToByteArray")
        Finally
            If memStream IsNot Nothing Then
                memStream.Close()
                memStream = Nothing
            End If

            If streamZip IsNot Nothing Then
                streamZip.Close()
                streamZip = Nothing
            End If
            memZip = Nothing
            sourceFile = Nothing
            diskMemFile = Nothing
        End Try

        Return mbs

    End Function

    ''' <summary>
    ''' Assumes you filtered criteria needs to be compressed using the Zip format.  Pattern match is used to filter file
    ''' names match a pattern.  Typically this is used when you need to use the zip format and want to extract or 
    ''' inject a file using a more strict filter.
    ''' </summary>
    ''' <param name="ZipSourcePath">Path to the files routinely a zip file</param>
    ''' <param name="DestinationFolder">Path to the files to unzip</param>
    ''' <param name="ReplaceExisting">Boolean determines whether or not to replace existing files</param>
    ''' <param name="RecursiveZip">Boolean determines whether or not to use a recurive zip algorithm</param>
    ''' <param name="pattern">pattern is the file name mask.  This is the name of your file to look for.  This could
    ''' be empty if you just want to grab all files</param>
    ''' <returns>
    ''' mbStatus object:
    ''' mbStatus.StatusCode = OK if successful, FAIL otherwise
    ''' mbStatus.MBError object is set if an error has occured.
    ''' </returns>
    ''' <remarks></remarks>
    Public Function UnZipDiskToDisk(ByVal ZipSourcePath As String, _
                                    ByVal DestinationFolder As String, _
                                    ByVal ReplaceExisting As Boolean, _
                                    ByVal RecursiveZip As Boolean, _
                                    ByVal ParamArray pattern() As String) As mbStatus

        Dim destDirFolder As Xceed.FileSystem.DiskFolder = Nothing
        Dim mbs As mbStatus = Nothing
        Dim sourceZipFile As Xceed.Zip.ZipArchive = Nothing
        Dim patternList As String = ""

        Try

            mbs = New mbStatus
            mbs.StatusCode = mbStatusCode.OK

            patternList = buildZipPatternString(pattern)

            If Not IO.File.Exists(ZipSourcePath) Then
                Throw New ApplicationException(FILE_NOT_FOUND_ERROR_DESC)
            End If
            sourceZipFile = New Xceed.Zip.ZipArchive(New Xceed.FileSystem.DiskFile(ZipSourcePath))
            destDirFolder = New Xceed.FileSystem.DiskFolder(DestinationFolder)
            sourceZipFile.CopyFilesTo(destDirFolder, RecursiveZip, ReplaceExisting, patternList)
        Catch ex As Exception
            mbs.StatusCode = mbStatusCode.FAIL
            mbs.MBError = ErrorHelper.CreateMBError(ex, "MBZipX.UnZipDiskToDisk")
        Finally
            sourceZipFile = Nothing
            destDirFolder = Nothing
        End Try
        Return mbs
    End Function

    ''' <summary>
    ''' Saves a zip file to the disk with PreservePaths and RecursiveZip options
    ''' </summary>
    ''' <param name="ZipSourcePath"></param>
    ''' <param name="DestinationFolder"></param>
    ''' <param name="ReplaceExisting"></param>
    ''' <param name="RecursiveZip"></param>
    ''' <param name="PreservePaths"></param>
    ''' <param name="pattern"></param>
    ''' <returns>
    ''' mbStatus object:
    ''' mbStatus.StatusCode = OK if successful, FAIL otherwise
    ''' mbStatus.MBError object is set if an error has occured.
    ''' </returns>
    ''' <remarks></remarks>
    Public Function UnZipDiskToDisk(ByVal ZipSourcePath As String, _
                                    ByVal DestinationFolder As String, _
                                    ByVal ReplaceExisting As Boolean, _
                                    ByVal RecursiveZip As Boolean, _
                                    ByVal PreservePaths As Boolean, _
                                    ByVal ParamArray pattern() As String) As mbStatus

        Dim mbs As mbStatus = Nothing
        Try

            mbs = New mbStatus
            mbs.StatusCode = mbStatusCode.OK
            If Not IO.File.Exists(ZipSourcePath) Then
                Throw New ApplicationException(FILE_NOT_FOUND_ERROR_DESC)
            End If

            Xceed.Zip.QuickZip.Unzip(ZipSourcePath, DestinationFolder, ReplaceExisting, RecursiveZip, PreservePaths, pattern)

        Catch ex As Exception
            mbs.StatusCode = mbStatusCode.FAIL
            mbs.MBError = ErrorHelper.CreateMBError(ex, "MBZipX.UnZipDiskToDisk")
        Finally

        End Try
        Return mbs
    End Function

    ''' <summary>
    ''' Allows to decompress the bytes of a group of files.
    ''' </summary>
    ''' <param name="files">Files whose bytes are compressed; once the call is made each file holds
    ''' its decompressed bytes</param>
    ''' <returns>
    ''' mbStatus object:
    ''' mbStatus.StatusCode = OK if successful, FAIL otherwise
    ''' mbStatus.MBError object is set if an error has occured.
    ''' </returns>
    ''' <remarks></remarks>

    Public Function UnZipToByteArray(ByRef files As MBDiskFile()) As mbStatus

        Dim mbs As mbStatus = Nothing
        Try

            mbs = New mbStatus
            mbs.StatusCode = mbStatusCode.OK
            For Each f As MBDiskFile In files
                f.FileBytes = XceedCompressedStream.Decompress(f.FileBytes)
            Next

        Catch ex As Exception
            mbs.StatusCode = mbStatusCode.FAIL
            mbs.MBError = ErrorHelper.CreateMBError(ex, "MBZipX.UnZipToByteArray")
        Finally

        End Try
        Return mbs
    End Function



    ''' <summary>
    ''' Decompresses the bytes passed into the function.
    ''' </summary>
    ''' <param name="bytes">Bytes to be unzipped/decompressed are passed in byRef, so
    ''' once function call is made the bytes parameter will hold the decompressed data</param>
    ''' <returns>
    ''' mbStatus object:
    ''' mbStatus.StatusCode = OK if successful, FAIL otherwise
    ''' mbStatus.MBError object is set if an error has occured.
    ''' </returns>
    ''' <remarks></remarks>
    Public Function UnZipToByteArray(ByRef bytes As Byte()) As mbStatus

        Dim mbs As mbStatus = Nothing
        Try
            mbs = New mbStatus
            mbs.StatusCode = mbStatusCode.OK
            bytes = XceedCompressedStream.Decompress(bytes)
        Catch ex As Exception
            mbs.StatusCode = mbStatusCode.FAIL
            mbs.MBError = ErrorHelper.CreateMBError(ex, "MBZipX.UnZipToByteArray")
        End Try
        Return mbs
    End Function

    ''' <summary>
    ''' Assumes you filtered criteria needs to be compressed using the Zip format.  Pattern match is used to filter file
    ''' names match a pattern.  Typically this is used when you need to use the zip format and want to extract or 
    ''' inject a file using a more strict filter.
    ''' </summary>
    ''' <param name="ZipSourcePath">Path to the zip file</param>
    ''' <param name="DecompressedBytes"> the ByRef return value of the decompressed byetes by file.  Once the call is for the array of decompressedBytes
    ''' will be set upon completion</param>
    ''' <param name="pattern">pattern is the file name mask.  This is the name of your file to look for.  This could
    ''' be empty if you just want to grab all files</param>
    ''' <returns>
    ''' mbStatus object:
    ''' mbStatus.StatusCode = OK if successful, FAIL otherwise
    ''' mbStatus.MBError object is set if an error has occured.
    ''' </returns>
    ''' <remarks></remarks>
    Public Function UnZipToByteArray(ByVal ZipSourcePath As String, _
                                    ByRef DecompressedBytes() As Byte, _
                                    ByVal ParamArray pattern() As String) As mbStatus


        Dim memCompressedStream As MemoryStream = Nothing
        Dim mbs As mbStatus = Nothing


        Try
            mbs = New mbStatus
            mbs.StatusCode = mbStatusCode.OK
            Using inputStream As New IO.FileStream(ZipSourcePath, FileMode.Open)

                Dim buffer(inputStream.Length - 1) As Byte

                inputStream.Read(buffer, 0, buffer.Length)

                DecompressedBytes = XceedCompressedStream.Decompress(buffer)

                inputStream.Close()

            End Using

        Catch ex As Exception
            mbs.StatusCode = mbStatusCode.FAIL
            mbs.MBError = ErrorHelper.CreateMBError(ex, "MBZipX.UnZipToByteArray")
        Finally
            If memCompressedStream IsNot Nothing Then
                memCompressedStream.Close()
                memCompressedStream = Nothing
            End If

        End Try


        Return mbs
    End Function
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Helper function to properly format the zip "pattern" to properly zip or compress a group of files.
    ''' </summary>
    ''' <param name="pattern">String array of patterns or wildcards.  This is the name of your file to look for.  E.g., Loan files are named in the
    ''' following format LoanNum-LoanSequence.gyz.  If you have several loans you'd pass in string array of 16754-1|15879-3 </param>
    ''' <returns>Properly formatted string that the accompanying third party zip utility can use.</returns>
    ''' <remarks>
    ''' </remarks>
    Private Function buildZipPatternString(ByVal ParamArray pattern() As String) As String

        Dim patternList As String = ""

        If pattern IsNot Nothing Then
            For Each str As String In pattern
                patternList += str + "|"
            Next

            patternList = patternList.Trim("|"c)
        End If

        Return patternList
    End Function

    Private Function generateXMLWrapper(ByVal mbfiles As MBDiskFile()) As String
        Dim xmlDoc As XElement
        Dim xmlFiles As XElement

        xmlDoc = <document></document>
        xmlFiles = <files></files>
        xmlDoc.Add(xmlFiles)

        For Each mbf As MBDiskFile In mbfiles
            Dim xmlFile As XElement = <file name=<%= mbf.Name %> size=<%= mbf.Size %>><%= Convert.ToBase64String(mbf.FileBytes) %></file>
            'Add cd tags.
            xmlFile.SetValue("<![CDATA[" + xmlFile.Value + "]]>")
            'Add the file to the file element.
            xmlFiles.Add(xmlFile)
        Next


        Return xmlDoc.ToString
    End Function
#End Region
End Class
