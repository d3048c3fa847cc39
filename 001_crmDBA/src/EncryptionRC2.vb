Imports System.IO
Imports System.Text
Imports system
Imports System.Security.Cryptography
Imports System.Collections
Imports System.Collections.Generic

Public Class EncryptionRC2

    Friend Const ext As String = ".enc"
    ''' <summary>
    ''' The key and IV are the UTF-16 (Encoding.Unicode) bytes of fixed strings, and every call
    ''' shares them, so Encrypt and Decrypt only round-trip with each other. StringEncrypt and
    ''' StringDecrypt reuse the same key with their own IV.
    ''' </summary>
    Private Shared mKey() As Byte = Encoding.Unicode.GetBytes("SECRET")
    Private Shared mIV() As Byte = Encoding.Unicode.GetBytes("DCAA773F-1092-4c14-AA7A-652A31104EFD")

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' 	decrypt the buffer
    ''' </summary>
    ''' <param name="bufferToDecrypt">the buffer to be decrypted by rc2 algoritm and default padding</param>
    ''' -----------------------------------------------------------------------------
    Public Shared Function Decrypt(ByVal bufferToDecrypt As Byte()) As Byte()
        If (Not isValid()) Then Return Nothing

        Dim buffer As Byte()
        Dim prov As New RC2CryptoServiceProvider
        Dim fs As New MemoryStream(bufferToDecrypt)


        Dim sr As New CryptoStream(fs, prov.CreateDecryptor(mKey, mIV), CryptoStreamMode.Read)
        ' Padding means plaintext is never longer than ciphertext, so a buffer one byte longer
        ' than the input is large enough.
        ReDim buffer(bufferToDecrypt.Length)
        Dim count As Integer = sr.Read(buffer, 0, buffer.Length)
        ' The buffer is trimmed to the bytes actually returned by Read. For example, a count of 5
        ' keeps indices 0 to 4, and a count of 0 leaves an empty array.
        ReDim Preserve buffer(count - 1)

        Return buffer
    End Function


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' 	encrypt the buffer, return the encrypted bytes
    ''' </summary>
    ''' <param name="bufferToEncrypt">Encrypt by rc2 algoritm and default padding</param>
    ''' -----------------------------------------------------------------------------
    Public Shared Function Encrypt(ByVal bufferToEncrypt As Byte()) As Byte()
        If (Not isValid()) Then Return Nothing

        Dim prov As New RC2CryptoServiceProvider
        Dim fs As New MemoryStream

        Dim sr As New CryptoStream(fs, prov.CreateEncryptor(mKey, mIV), CryptoStreamMode.Write)
        sr.Write(bufferToEncrypt, 0, bufferToEncrypt.Length)
        ' FlushFinalBlock writes the last padded block, so the memory stream only holds the
        ' complete ciphertext after this call.
        sr.FlushFinalBlock()
        Return fs.ToArray
    End Function

    Private Shared Function isValid() As Boolean
        ' isValid either throws or returns True. When the key or IV is empty, Encrypt and Decrypt
        ' therefore raise this exception rather than returning Nothing.
        If (mKey.Length = 0 OrElse mIV.Length = 0) Then Throw New Exception("both key and IV are required")
        Return True
    End Function

    Public Shared Function [GetHash](ByVal [text] As String) As String
        Try
            ' The MD5 digest of the UTF-8 bytes is 16 bytes. BitConverter renders it as "0A-1B-…",
            ' and removing the dashes leaves 32 uppercase hex characters. Any exception, such as
            ' one from a Nothing argument, yields an empty string.
            Return Replace(BitConverter.ToString(New Security.Cryptography.MD5CryptoServiceProvider().ComputeHash(Encoding.UTF8.GetBytes([text]))), "-", "")
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Shared Function StringEncrypt(ByVal [text] As String) As String
        Dim crypt As New RijndaelManaged()
        Dim msEncrypt As New MemoryStream
        ' These 16 bytes match the default 128-bit Rijndael block size. StringDecrypt declares the
        ' same array, and both copies must stay identical.
        Dim init_vector() As Byte = New Byte() {7, 199, 10, 159, 132, 55, 227, 179, 53, 239, 241, 89, 17, 137, 37, 233}

        Dim bytevalue() As Byte
        Dim cryptedvalue As String

        ' Null characters are stripped before encrypting. StringDecrypt removes nulls from its
        ' output, so any null in the input would not survive the round trip anyway.
        bytevalue = Encoding.UTF8.GetBytes([text].Replace(vbNullChar, ""))
        Dim enctransform As ICryptoTransform = crypt.CreateEncryptor(mKey, init_vector)
        Dim CryptStream As New CryptoStream(msEncrypt, enctransform, CryptoStreamMode.Write)
        CryptStream.Write(bytevalue, 0, bytevalue.Length)
        CryptStream.FlushFinalBlock()
        ' The ciphertext is returned as Base64 text, which is the form StringDecrypt expects.
        cryptedvalue = Convert.ToBase64String(msEncrypt.ToArray)
        msEncrypt.Close()
        CryptStream.Close()
        Return cryptedvalue

    End Function

    Public Shared Function StringDecrypt(ByVal [encrypted] As String) As String
        Dim init_vector() As Byte = New Byte() {7, 199, 10, 159, 132, 55, 227, 179, 53, 239, 241, 89, 17, 137, 37, 233}

        Dim bytevalue() As Byte
        Dim crypt As New RijndaelManaged()
        Dim msDecrypt As New MemoryStream(Convert.FromBase64String([encrypted]))
        ' The buffer is sized to the ciphertext length, which is at least the plaintext length.
        ' The unused tail stays zero and decodes to null characters.
        ReDim bytevalue(Convert.FromBase64String([encrypted]).Length - 1)
        Dim dectransform As ICryptoTransform = crypt.CreateDecryptor(mKey, init_vector)
        Dim CryptStream As New CryptoStream(msDecrypt, dectransform, CryptoStreamMode.Read)
        CryptStream.Read(bytevalue, 0, bytevalue.Length)
        msDecrypt.Close()
        CryptStream.Close()
        Dim s As String = Encoding.UTF8.GetString(bytevalue)

        ' Removing nulls drops the zero-filled tail left by the oversized buffer.
        Return s.Replace(vbNullChar, "")
    End Function

    ''' <summary>
    ''' For example, min 1 and max 10 gives 2, 3, 5 and 7: 2 crosses out 4, 6, 8 and 10, 3 crosses
    ''' out 6 and 9, and 5 crosses out 10. If max is below 2, the result is an empty list.
    ''' </summary>
    Public Overloads Shared Function The_Sieve_Of_Eratosthenes(ByVal minNumber As Integer, ByVal maxNumber As Integer) As List(Of Integer)
        ' declare
        Dim i As Integer
        Dim x As Integer

        ' initialize
        i = 1

        ' Indices 0 and 1 are never crossed out, so clamping the minimum to 2 keeps them out of
        ' the result.
        If (minNumber < 2) Then minNumber = 2

        ' Create the array. Defaults to "true."
        Dim [array] As New BitArray(maxNumber + 1, True)
        Dim prim As New List(Of Integer)

        ' Only get new elements.
        While (i < maxNumber)

            ' Because i is incremented before it is used, the candidates run from 2 up to
            ' maxNumber. Crossing out starts at 2i and steps by i, which leaves i itself marked.
            i += 1

            ' If the element is not yet crossed out,
            ' then it must be prime.
            If ([array].[Get](i)) Then
                ' Retrieve the non-crossed element.
                x = i * 2

                ' Now go through the array crossing out the
                ' remaining elements.
                For c As Integer = x To maxNumber Step i
                    ' Set each element that is a multiple of i
                    ' to "false."
                    [array].[Set](c, False)
                Next c
            End If
        End While

        ' Only the requested range is collected, although the sieve itself always starts from 2.
        For c As Integer = minNumber To maxNumber
            If ([array].[Get](c)) Then prim.Add(c)
        Next
        Return prim
    End Function

End Class
