Option Strict On
Option Explicit On
Imports System.Text
Imports System.IO
Namespace Compression
    ''' <summary>
    ''' This is an Abstract (Interface for .Net) class that provides 
    ''' the Base functionality to inherited objects so they can
    ''' provide the compress and uncompress method.
    ''' </summary>
    Public MustInherit Class CompressionBase
#Region "Abstract Methods"
        ''' <summary>
        ''' Abstract value used to encapsulate the differences between .NET CLR 
        ''' and SharpZipLib compression functions.
        ''' </summary>
        ''' <param name="value">Byte array to compress.</param>
        ''' <returns>Returns a compressed byte array.</returns>
        Public MustOverride Function Compress(ByVal value() As Byte) As Byte()

        ''' <summary>
        ''' Abstract value used to encapsulate the differences between .NET CLR 
        ''' and SharpZipLib compression functions.
        ''' </summary>
        ''' <param name="value">Byte array to decompress.</param>
        ''' <returns>Returns a byte array of uncompressed data.</returns>
        Public MustOverride Function DecompressToBytes(ByVal value() As Byte) As Byte()
#End Region

#Region "Common Methods"

#Region "String Methods"
        ''' <summary>
        ''' Compresses a string.
        ''' </summary>
        ''' <param name="value">String to compress.</param>
        ''' <returns>A compressed array of bytes.</returns>
        Public Function Compress(ByVal value As String) As Byte()
            ' UTF-8 here must match the decoding in DeCompressToString. For example, "é" becomes
            ' two bytes.
            Dim bvalue As Byte() = Encoding.UTF8.GetBytes(value)
            Return Compress(bvalue)
        End Function

        ''' <summary>
        ''' Decompresses a byte array to a string.
        ''' </summary>
        ''' <param name="value">Array of bytes to decompress.</param>
        ''' <returns>A decompressed string.</returns>
        Public Function DeCompressToString(ByVal value() As Byte) As String
            Return Encoding.UTF8.GetString(Me.DecompressToBytes(value))
        End Function
#End Region

#Region "File Methods"
        ''' <summary>
        ''' Decompresses a file.
        ''' </summary>
        ''' <param name="sourceFile">Source file.</param>
        ''' <param name="destinationFile">Destination file.</param>
        ''' <param name="deleteSourceFile">Boolean Flag, if true will delete the source file otherwise not.</param>
        Public Sub DecompressFile(ByVal sourceFile As String, ByVal destinationFile As String, ByVal deleteSourceFile As Boolean)
            ' A missing source is reported through DataAccess.MsgBox. The call then returns
            ' without raising an error or touching the destination.
            If CantFindFile(sourceFile) = True Then
                Return
            End If
            ' The whole source is read into memory first, so source and destination may be the
            ' same path.
            Dim value As Byte() = File.ReadAllBytes(sourceFile)
            ' The source is removed only after the destination has been written.
            WriteAndDeleteSource(sourceFile, destinationFile, Me.DecompressToBytes(value), deleteSourceFile)
        End Sub

        ''' <summary>
        ''' Decompresses a file.
        ''' </summary>
        ''' <param name="sourceFile">Source file.</param>
        ''' <param name="destinationFile">Destination file.</param>
        Public Sub DecompressFile(ByVal sourceFile As String, ByVal destinationFile As String)
            DecompressFile(sourceFile, destinationFile, False)
        End Sub

        ''' <summary>
        ''' Decompresses a file.
        ''' </summary>
        ''' <param name="file">Source file.</param>
        Public Sub DecompressFile(ByVal file As String)
            ' In place: same path with delete True, so the file is replaced by its decompressed
            ' contents.
            Me.DecompressFile(file, file, True)
        End Sub

        ''' <summary>
        ''' Compresses a file.
        ''' </summary>
        ''' <param name="sourceFile">Source file.</param>
        ''' <param name="destinationFile">Destination file.</param>
        ''' <param name="deletesourceFile">Boolean Flag, if true will delete the source file otherwise not.</param>
        Public Sub CompressFile(ByVal sourceFile As String, ByVal destinationFile As String, ByVal deletesourceFile As Boolean)
            If CantFindFile(sourceFile) = True Then
                Return
            End If

            ' Same read-then-write order as DecompressFile.
            Dim value As Byte() = File.ReadAllBytes(sourceFile)
            WriteAndDeleteSource(sourceFile, destinationFile, Me.Compress(value), deletesourceFile)
        End Sub

        ''' <summary>
        ''' Compresses a file.
        ''' </summary>
        ''' <param name="sourceFile">Source file.</param>
        ''' <param name="destinationFile">Destination file.</param>
        Public Sub CompressFile(ByVal sourceFile As String, ByVal destinationFile As String)
            CompressFile(sourceFile, destinationFile, False)
        End Sub

        ''' <summary>
        ''' Compresses a file.
        ''' </summary>
        ''' <param name="file">Source file.</param>
        Public Sub CompressFile(ByVal file As String)
            ' In place: the file is replaced by its compressed contents.
            Me.CompressFile(file, file, True)
        End Sub
#End Region

#End Region

#Region "Private Methods"
        ''' <summary>
        ''' Checks for a file on disk.
        ''' </summary>
        ''' <param name="file">File to find on disk.</param>
        ''' <returns>Returns true if the file cannot be found, otherwise false.</returns>
        Private Function CantFindFile(ByVal file As String) As Boolean
            If IO.File.Exists(file) = False Then
                DataAccess.MsgBox("the file " + file + " cannot be found.", MsgBoxStyle.Information, "The Key")
                Return True
            End If
            Return False
        End Function

        ''' <summary>
        ''' Deletes a file from disk.
        ''' </summary>
        ''' <param name="file">Full path to file to delete from disk.</param>
        Private Sub DeleteFile(ByVal file As String)
            ' Clearing attributes first lets a read-only file be deleted, since File.Delete throws
            ' on read-only files.
            IO.File.SetAttributes(file, FileAttributes.Normal)
            IO.File.Delete(file)
        End Sub

        ''' <summary>
        ''' Writes the result to the destination, then deletes the source if requested and it is a different path.
        ''' </summary>
        Private Sub WriteAndDeleteSource(ByVal sourceFile As String, ByVal destinationFile As String, ByVal result As Byte(), ByVal deleteSourceFile As Boolean)
            If result Is Nothing Then
                Throw New ArgumentNullException("result")
            End If
            Dim samePath As Boolean = String.Equals(Path.GetFullPath(sourceFile), Path.GetFullPath(destinationFile), StringComparison.OrdinalIgnoreCase)
            If deleteSourceFile = True AndAlso samePath = True Then
                IO.File.SetAttributes(sourceFile, FileAttributes.Normal)
            End If
            IO.File.WriteAllBytes(destinationFile, result)
            If deleteSourceFile = True AndAlso samePath = False Then
                DeleteFile(sourceFile)
            End If
        End Sub
#End Region

#Region "Protected Methods"
        ''' <summary>
        ''' Returns true is the array is empty or null.
        ''' </summary>
        ''' <param name="value">Byte array to check.</param>
        ''' <returns>bool</returns>
        Protected Function IsEmptyOrNull(ByVal value() As Byte) As Boolean
            ' Subclasses return the input unchanged when this is true. After the message, Nothing
            ' comes back as Nothing and an empty array comes back as the same empty array.
            If value Is Nothing OrElse value.Length = 0 Then
                DataAccess.MsgBox("The byte array must contain a value and cannot be null.", MsgBoxStyle.Information, "The Key")
                Return True
            End If
            Return False
        End Function
#End Region

    End Class
End Namespace
