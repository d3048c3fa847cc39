' Deflate-compresses byte arrays in memory and inflates them back, with UTF-16 string conversions
' for packing text. Both directions show errors in a message box and return Nothing rather than
' throwing.
Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip.Compression.Streams

Public Class Compress

    Public Function Compress(ByVal Input() As Byte) As Byte()
        Try
            Dim OutputStream As New MemoryStream
            Dim co As Stream = New DeflaterOutputStream(OutputStream)
            co.Write(Input, 0, Input.Length)
            ' Closing finishes the deflater so its last block reaches OutputStream before ToArray
            ' reads it.
            co.Close()
            Compress = OutputStream.ToArray()
        Catch ex As System.Exception
            DataAccess.MsgBox("Error in Compress " & ex.ToString, MsgBoxStyle.Information, "The Key")
            Compress = Nothing
        End Try
    End Function

    Public Shared Function ConvertStringToByteArray(ByVal stringToConvert As String) As Byte()
        ' UTF-16 little-endian, two bytes per character; read it back with
        ' ConvertByteArrayToString.
        Return (New System.Text.UnicodeEncoding).GetBytes(stringToConvert)
    End Function

    Public Shared Function ConvertByteArrayToString(ByVal data() As Byte) As String
        Return (New System.Text.UnicodeEncoding).GetString(data)
    End Function

    Public Function DeCompress(ByVal Input() As Byte) As Byte()
        Dim DCcounter As Integer
        Dim DCdata() As Byte = Nothing

        Dim DCZipInput As IO.Stream = New InflaterInputStream(New MemoryStream(Input))
        Try
            Dim DCbuffer(4096) As Byte
            Dim DCsize As New Long
            Dim DCi As Integer

            Do
                DCsize = DCZipInput.Read(DCbuffer, 0, DCbuffer.Length)
                If DCsize = 0 Then
                    ' Every grow leaves one spare slot, so this trims to exactly DCcounter bytes;
                    ' when nothing was inflated it yields an empty array.
                    ReDim Preserve DCdata(DCcounter - 1)
                    DCZipInput.Close()
                    Return DCdata
                End If
                ' Growing to DCcounter + DCsize leaves a spare slot: 10 bytes read into an empty
                ' array gives indices 0 to 10.
                ReDim Preserve DCdata(DCcounter + DCsize)
                For DCi = 0 To DCsize - 1
                    DCdata(DCcounter + DCi) = DCbuffer(DCi)
                Next

                DCcounter = DCcounter + DCsize
            Loop
        Catch ex As System.Exception
            DataAccess.MsgBox("Error in DeCompress " & ex.ToString, MsgBoxStyle.Information, "The Key")
            Return Nothing
        End Try
    End Function

End Class
