Option Strict On
Option Explicit On
Imports System.IO
Imports System.IO.Compression

Namespace Compression
    ''' <summary>
    ''' This class compresses an array of bytes 
    ''' using the Compression.GZipStream library
    ''' </summary>
    Public Class GZip
        Inherits CompressionBase

#Region "Methods"

        ''' <summary>
        ''' Compresses a byte array in memory.
        ''' </summary>
        ''' <param name="value">Value to compress.</param>
        ''' <returns>Compressed bytes.</returns>
        Public Overrides Function Compress(ByVal value As Byte()) As Byte()
            'You have to pass a GZipStream a Stream to write the zipped data to
            'Lets put it in a MemoryStream for now and return it as the outgoing byte array
            If IsEmptyOrNull(value) Then Return value

            Dim ms As New System.IO.MemoryStream()
            ' GZipStream adds a gzip header and CRC trailer, so this output can't be read by the
            ' Deflate or ICSharp classes, even though all of them use deflate.
            Using cs As New GZipStream(ms, CompressionMode.Compress)
                cs.Write(value, 0, value.Length)
            End Using
            ' Called after End Using, which flushes the final block. ToArray works on the closed
            ' MemoryStream.
            Return ms.ToArray()

        End Function

        ''' <summary>
        ''' Decompresses a byte array in memory.
        ''' </summary>
        ''' <param name="value">Value to decompress.</param>
        ''' <returns>Decompressed bytes.</returns>
        Public Overrides Function DecompressToBytes(ByVal value() As Byte) As Byte()
            If IsEmptyOrNull(value) Then Return value

            'Create the output byte Array
            Dim retval As New System.IO.MemoryStream
            Try

                'Get the compressed stream 
                Dim instream As New MemoryStream(value)
                Using gzStream As New GZipStream(instream, CompressionMode.Decompress, True)
                    ' Upper bound 32768, so the buffer holds 32769 bytes.
                    Dim buffer As Byte() = New Byte(32768) {}

                    Dim bytesread As Integer = 0

                    'Pull the data from the compressed stream 32k at a time
                    Do
                        bytesread = gzStream.Read(buffer, 0, buffer.Length)
                        'Write the decompressed data to a stream
                        If bytesread > 0 Then retval.Write(buffer, 0, bytesread)
                    Loop While Not bytesread = 0
                End Using

            Catch ex As Exception
                ' Bad input is reported and then rethrown to the caller.
                DataAccess.MsgBox(ex.Message(), MsgBoxStyle.Information, "The Key")
                Throw
            End Try

            Return retval.ToArray()

        End Function

#End Region

    End Class
End Namespace
