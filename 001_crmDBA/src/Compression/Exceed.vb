Option Strict On
Option Explicit On
Imports GalnoRix.Common
Namespace Compression
    ''' <summary>
    ''' This class compresses an array of bytes 
    ''' using the Exceed library
    ''' </summary>
    Public Class Exceed
        Inherits CompressionBase

        ''' <summary>
        ''' Compresses an array of bytes in memory.
        ''' </summary>
        ''' <param name="Value">Array of bytes to compress.</param>
        ''' <returns>Compressed bytes.</returns>
        Public Overrides Function Compress(ByVal Value As Byte()) As Byte()

            ' Null or empty input is returned as given, while a library failure below returns
            ' Nothing.
            If IsEmptyOrNull(Value) Then Return Value

            Dim exceedLib As New GalnoRix.Common.MBZipX()

            Dim mbStatus As mbStatus = exceedLib.ZipToByteArray(Value)
            If mbStatus.StatusCode = mbStatusCode.[True] Then
                Return Value
            Else
                DataAccess.MsgBox(mbStatus.MBError.ErrorDescription(), MsgBoxStyle.Information, "The Key")
                ' Failure returns Nothing rather than raising an exception.
                Return Nothing
            End If

        End Function

        ''' <summary>
        ''' Decompressed an array of bytes in memory.
        ''' </summary>
        ''' <param name="value">Bytes to decompress.</param>
        ''' <returns>Uncompressed bytes.</returns>
        Public Overrides Function DecompressToBytes(ByVal value() As Byte) As Byte()
            ' Same rules as Compress: empty input is returned as given, and a library failure
            ' returns Nothing.
            If IsEmptyOrNull(value) Then Return value

            Dim exceedLib As New GalnoRix.Common.MBZipX()

            Dim mbStatus As mbStatus = exceedLib.UnZipToByteArray(value)

            If mbStatus.StatusCode = mbStatusCode.[True] Then
                Return value
            Else
                DataAccess.MsgBox(mbStatus.MBError.ErrorDescription(), MsgBoxStyle.Information, "The Key")
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Compresses a set of files to one compressed file.
        ''' </summary>
        ''' <param name="destinationzipfile">Path and name of the exit file.</param>
        ''' <param name="filestozip">Files to include in the compressed file.</param>
        ''' <returns>bool</returns>
        Public Shared Function ZipFiles(ByVal destinationzipfile As String, ByVal ParamArray filestozip() As String) As Boolean

            'Verify all the files are in place before we start copying anything or zipping anything
            'Notice that We have *NOT* started making any changes to the filesystem yet. 
            Dim file As String
            ' Every source is checked before the file system is changed. The first missing file
            ' ends the call with False.
            For Each file In filestozip
                If IO.File.Exists(file) = False Then
                    DataAccess.MsgBox("The file was not found. " + file, MsgBoxStyle.Information, "Zip Function")
                    Return False
                End If
                If String.IsNullOrEmpty(file) Then
                    DataAccess.MsgBox("A File Name is required.", MsgBoxStyle.Information, "Zip Function")
                    Return False
                End If
            Next

            'Lets start by creating a subdirectory in the temp directory with a unique name. 
            'We will copy out files down to this directory, then we will call zipdirectory to 
            'complete the processing 
            Dim processingdirectoryname As String = Now.ToString().Replace("/", "").Replace(":", "").Replace(" ", "")
            Dim processingdirectorypath As String = IO.Path.Combine(IO.Path.GetTempPath(), processingdirectoryname)

            'OK time to go ahead with the process. create the sub directory 
            IO.Directory.CreateDirectory(processingdirectorypath)

            Dim success As Boolean
            Try
                'Copy out source files to the processing directory 
                For Each file In filestozip
                    ' Only the file name is kept, so sources from different folders land side by side.
                    ' Two sources with the same name make File.Copy throw, because overwrite is off.
                    IO.File.Copy(file, IO.Path.Combine(processingdirectorypath, New IO.FileInfo(file).Name))
                Next
                'now system is ready for processing. call zip 
                success = ZipDirectory(destinationzipfile, processingdirectorypath, False)
            Finally
                'clean up by deleteing the files we have copied in there (so that at no time 
                'directory has than 1 copy of the actual files 
                For Each file In IO.Directory.GetFiles(processingdirectorypath)
                    ' Directory.Delete without recursion needs an empty folder, so the copies are
                    ' removed first. Cleanup runs whether or not zipping succeeded.
                    IO.File.Delete(file)
                Next
                IO.Directory.Delete(processingdirectorypath)
            End Try

            'return the result 
            Return success
        End Function


        ''' <summary>
        ''' Compresses a directory of files.
        ''' </summary>
        ''' <param name="destinationzipfile">Path and file name of the compressed file.</param>
        ''' <param name="directorytozip">Path to the directory to zip.</param>
        ''' <param name="preservePaths">Bool flag, if true puts the files into the structure they exit in on disk. If false puts all the files in the root of the compressed file.</param>
        ''' <returns>bool</returns>
        Public Shared Function ZipDirectory(ByVal destinationzipfile As String, _
            ByVal directorytozip As String, _
            ByVal preservePaths As Boolean) As Boolean

            If IO.Directory.Exists(directorytozip) = False Then
                DataAccess.MsgBox("The Directory was not found. " + directorytozip, MsgBoxStyle.Information, "Zip Function")
                Return False
            End If

            Dim ExceedLib As New GalnoRix.Common.MBZipX()
            Dim mbStatus As mbStatus = ExceedLib.ZipDiskToDisk(directorytozip, destinationzipfile, True, True, preservePaths)

            ' Only StatusCode True counts as success. Any other status is reported using the
            ' MBError description.
            If mbStatus.StatusCode = mbStatusCode.[True] Then
                Return True
            Else
                DataAccess.MsgBox(mbStatus.MBError.ErrorDescription(), MsgBoxStyle.Information, "The Key")
                Return False
            End If
        End Function

        ''' <summary>
        ''' Unzips a zip to a destination path.
        ''' </summary>
        ''' <param name="sourcezipfile">Path and name of the zip file to unzip.</param>
        ''' <param name="destinationpath">Path on disk to put the unzipped files in.</param>
        ''' <returns>bool</returns>
        Public Shared Function UnZipDirectory(ByVal sourcezipfile As String, ByVal destinationpath As String) As Boolean

            Dim ExceedLib As MBZipX
            Dim mbStatus As mbStatus

            ' A missing destination is created. A failure to create it is reported and gives
            ' False.
            If IO.Directory.Exists(destinationpath) = False Then
                Try
                    IO.Directory.CreateDirectory(destinationpath)
                Catch ex As Exception
                    DataAccess.MsgBox(ex.ToString(), MsgBoxStyle.Information, "Zip Function")
                    Return False
                End Try
            End If

            If String.IsNullOrEmpty(destinationpath) Then
                DataAccess.MsgBox("A Destination Path is required.", MsgBoxStyle.Information, "Zip Function")
                Return False
            End If

            ExceedLib = New MBZipX

            mbStatus = ExceedLib.UnZipDiskToDisk(sourcezipfile, destinationpath, True, True)
            If mbStatus.StatusCode = mbStatusCode.[True] Then
                Return True
            Else
                DataAccess.MsgBox(mbStatus.MBError.ErrorDescription(), MsgBoxStyle.Information, "The Key")
                Return False
            End If

        End Function

    End Class
End Namespace
