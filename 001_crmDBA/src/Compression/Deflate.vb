Option Strict On
Option Explicit On
Imports System.IO
Imports System.IO.Compression

Namespace Compression
    ''' <summary>
    ''' This class compresses an array of bytes 
    ''' using the Compression.Deflate library
    ''' </summary>
    Public Class Deflate
        Inherits CompressionBase

#Region "Methods"

        ''' <summary>
        ''' Compresses a byte array in memory.
        ''' </summary>
        ''' <param name="value">Value to compress.</param>
        ''' <returns>Returns a compressed array of bytes.</returns>
        Public Overrides Function Compress(ByVal value As Byte()) As Byte()
            If IsEmptyOrNull(value) Then Return value

            Dim ms As New System.IO.MemoryStream()
            ' Disposing the DeflateStream flushes the final block and closes ms. ToArray still
            ' works on a closed MemoryStream, so it must come after End Using.
            Using cs As New DeflateStream(ms, CompressionMode.Compress)
                cs.Write(value, 0, value.Length)
            End Using
            Return ms.ToArray()

        End Function

        ''' <summary>
        ''' Decompresses an array of bytes in memory.
        ''' </summary>
        ''' <param name="value">Array of bytes to decompress.</param>
        ''' <returns>Decompressed array of bytes.</returns>
        Public Overrides Function DecompressToBytes(ByVal value() As Byte) As Byte()
            If IsEmptyOrNull(value) Then Return value

            'Create the output byte Array
            Dim retVal As New System.IO.MemoryStream
            Try

                'Get the compressed stream
                Dim inStream As New MemoryStream(value)
                ' True keeps inStream open after the DeflateStream is disposed.
                Using gzStream As New DeflateStream(inStream, CompressionMode.Decompress, True)
                    ' VB sizes arrays by upper bound, so this holds 32769 bytes.
                    Dim buffer As Byte() = New Byte(32768) {}

                    Dim bytesread As Integer = 0

                    'Pull the data from the compressed stream 32k at a time
                    Do
                        ' Read returns 0 only at end of stream. Smaller positive counts just mean
                        ' more data follows.
                        bytesread = gzStream.Read(buffer, 0, buffer.Length)
                        'Write the decompressed data to a stream
                        If bytesread > 0 Then retVal.Write(buffer, 0, bytesread)
                    Loop While bytesread <> 0
                End Using

            Catch ex As Exception
                ' Corrupt input is reported and then rethrown, so the caller never receives
                ' a partially inflated array as if it were valid.
                DataAccess.MsgBox(ex.Message(), MsgBoxStyle.Information, "The Key")
                Throw
            End Try

            Return retVal.ToArray()

        End Function
#End Region

    End Class
End Namespace
