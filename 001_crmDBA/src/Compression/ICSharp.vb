Option Strict On
Option Explicit On

Namespace Compression
    ''' <summary>
    ''' This class compresses an array of bytes 
    ''' using the SharpZipLib library
    ''' </summary>
    Public Class ICSharp
        Inherits CompressionBase

#Region "Methods"
        ''' <summary>
        ''' Compresses a byte array in memory.
        ''' </summary>
        ''' <param name="value">Value to compress.</param>
        ''' <returns>Returns a compressed array of bytes.</returns>
        Public Overrides Function Compress(ByVal value As Byte()) As Byte()
            'You have to pass a Deflation an outgoing Stream to write the output to
            'Lets put it in a MemoryStream for now and return it as the outgoing byte array
            If IsEmptyOrNull(value) Then Return value

            Dim ms As New IO.MemoryStream()
            ' DeflaterOutputStream writes a zlib header and Adler-32 trailer, so the output
            ' matches neither the Deflate nor the GZip class. Decompress it with this class.
            Dim os As IO.Stream = New ICSharpCode.SharpZipLib.Zip.Compression.Streams.DeflaterOutputStream(ms)
            os.Write(value, 0, value.Length)
            ' Close finishes the deflater and writes its last block. ToArray before this would
            ' return incomplete data.
            os.Close()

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
            Dim retVal As New IO.MemoryStream

            Try
                'Get the compressed stream
                Dim instream As IO.Stream
                ' InflaterInputStream expects the zlib header written by Compress.
                instream = New ICSharpCode.SharpZipLib.Zip.Compression.Streams.InflaterInputStream(New IO.MemoryStream(value))
                ' Upper bound 32768, so the buffer holds 32769 bytes.
                Dim buffer As Byte() = New Byte(32768) {}
                Dim bytesread As Integer = 0
                'Pull the data from the compressed stream 32k at a time
                Do
                    bytesread = instream.Read(buffer, 0, buffer.Length)
                    'Write the decompressed data to a stream
                    If bytesread > 0 Then retVal.Write(buffer, 0, bytesread)
                Loop While Not bytesread = 0 'if 0 bytes read we are at the end of the stream
                'return the uncompressed data

                Return retVal.ToArray()

            Catch ex As Exception
                ' Errors are reported and then rethrown, as in Deflate and GZip, so partial data
                ' is never taken for the full result.
                DataAccess.MsgBox(ex.Message(), MsgBoxStyle.Information, "The Key")
                Throw
            End Try

            'Return the uncompressed data
            Return retVal.ToArray()
        End Function
#End Region

    End Class
End Namespace
