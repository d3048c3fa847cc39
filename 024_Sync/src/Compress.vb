''' <summary>
''' Compresses and restores byte arrays with the SharpZipLib deflate streams, and converts strings
''' to and from UTF-16 bytes with UnicodeEncoding so that text can pass through the same path.
''' Compress writes the whole input through a DeflaterOutputStream into a MemoryStream, and it
''' closes the deflater before ToArray so that the final compressed block is flushed into the
''' buffer. DeCompress reads an InflaterInputStream in chunks of 4097 bytes and grows its output
''' array with ReDim Preserve after each read. When Read returns zero, it trims the array to exactly
''' the total read. On any exception inside its Try, either method shows a message box and returns
''' Nothing.
''' </summary>
Public Class Compress
       Public Function Compress(ByVal Input As Byte()) As Byte()

           Try
               Dim _MemoryStream As New System.IO.MemoryStream
               Dim OutStream As IO.Stream = New ICSharpCode.SharpZipLib.Zip.Compression.Streams.DeflaterOutputStream(_MemoryStream)
               OutStream.Write(Input, 0, Input.Length)
               OutStream.Close()
               Return _MemoryStream.ToArray
           Catch ex As Exception
               crmDBA.DataAccess.MsgBox("Error in Compress " & ex.ToString, MsgBoxStyle.Information, "The Key")
               Return Nothing

           End Try

       End Function

       Shared Function ConvertStringToByteArray(ByVal stringToConvert As String) As Byte()
           Return (New System.Text.UnicodeEncoding).GetBytes(stringToConvert)
       End Function


       Shared Function ConvertByteArrayToString(ByVal data() As Byte) As String
           Return (New System.Text.UnicodeEncoding).GetString(data)
       End Function



       Public Function DeCompress(ByVal Input As Byte()) As Byte()
           Dim i As Integer
           Dim total As Integer
           Dim OutBytes() As Byte = Nothing
           Dim InStream As IO.Stream = New ICSharpCode.SharpZipLib.Zip.Compression.Streams.InflaterInputStream(New IO.MemoryStream(Input))

           Try
               Dim r(4096) As Byte
               While True
                   Dim cnt As Long = InStream.Read(r, 0, r.Length)
                   If cnt = 0 Then
                       ReDim Preserve OutBytes(0 To total - 1)
                       InStream.Close()
                       Return OutBytes
                   End If
                   ReDim Preserve OutBytes(0 To total + cnt)
                   For i = 0 To cnt - 1
                       OutBytes(total + i) = r(i)
                   Next
                   total = total + cnt
               End While
           Catch ex As Exception
               crmDBA.DataAccess.MsgBox("Error in DeCompress " & ex.ToString, MsgBoxStyle.Information, "The Key")
               Return Nothing
           End Try

       End Function

   End Class
