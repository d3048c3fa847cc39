Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports System.Text
Imports System.Security.Cryptography
Imports System.IO

''' <summary>
''' Shared helpers for RC2 and Rijndael encryption, MD5 hashing and a prime sieve; both ciphers use
''' the shared key mkey.
''' </summary>
Friend Class EncryptionRC2
    Friend Const ext As String = ".enc"

    ''' <summary>
    ''' mkey is used by both the RC2 and Rijndael methods, while mIV is used only by the RC2
    ''' methods.
    ''' </summary>
    Shared mkey As Byte() = Encoding.Unicode.GetBytes("YOUR_KEY")
    Shared mIV As Byte() = Encoding.Unicode.GetBytes("DCAA773F-1092-4c14-AA7A-652A31104EFD")

    Public Shared Function Decrypt(ByVal bufferToDecrypt As Byte()) As Byte()
        If Not isValid() Then Return Nothing
        Dim RC2 As New RC2CryptoServiceProvider()
        Dim ms As New MemoryStream(bufferToDecrypt)
        Dim stream As New CryptoStream(ms, RC2.CreateDecryptor(mkey, mIV), CryptoStreamMode.Read)
        ' The buffer holds input length plus one bytes, since a padded block cipher's plaintext is
        ' never longer than its ciphertext, and one Read fills it before it is trimmed to count
        ' bytes; a count of 0 gives an empty array.
        Dim destStream As Byte() = New [Byte](bufferToDecrypt.Length) {}
        Dim count As Integer = stream.Read(destStream, 0, destStream.Length)
        ReDim Preserve destStream(count - 1)
        Return destStream
    End Function

    Public Shared Function Encrypt(ByVal bufferToEncrypt As Byte()) As Byte()
        If Not isValid() Then Return Nothing
        Dim RC2 As New RC2CryptoServiceProvider()
        Dim ms As New MemoryStream()
        Dim cs As New CryptoStream(ms, RC2.CreateEncryptor(mkey, mIV), CryptoStreamMode.Write)
        cs.Write(bufferToEncrypt, 0, bufferToEncrypt.Length)
        ' FlushFinalBlock writes the final padded block, so ms holds the whole ciphertext before
        ' ToArray.
        cs.FlushFinalBlock()
        Return ms.ToArray()
    End Function

    ''' <summary>
    ''' Either throws or returns True, so an empty key or IV surfaces as an exception rather than a
    ''' Nothing result.
    ''' </summary>
    Private Shared Function isValid() As Boolean
        If mkey.Length = 0 OrElse mIV.Length = 0 Then Throw New Exception("both key and IV are required")
        Return True
    End Function


    ''' <summary>
    ''' Gives the MD5 of the UTF-8 bytes as 32 uppercase hex characters: BitConverter yields
    ''' dash-separated pairs, and the dashes are removed. Any exception, such as from Nothing text,
    ''' returns an empty string.
    ''' </summary>
    Public Shared Function GetHash(ByVal text As String) As String
        Try
            Dim _Hash As Byte()
            Dim _md5 As New MD5CryptoServiceProvider
            Dim _byteValue As Byte() = Encoding.UTF8.GetBytes(text)
            _Hash = _md5.ComputeHash(_byteValue)
            Return Replace(BitConverter.ToString(_Hash), "-", "")
        Catch ex As Exception
            Return ""
        End Try
    End Function


    Public Shared Function StringEncrypt(text As String) As String
        ' Null characters are removed before encrypting because StringDecrypt strips them from its
        ' output, so they could not survive a round trip anyway.
        Dim byteText As Byte() = Encoding.UTF8.GetBytes(text.Replace(vbNullChar, ""))
        ' This IV must be identical to the table in StringDecrypt, or decryption will not
        ' reproduce the text.
        Dim byteIV As Byte() = {&H7, &HC7, &HA, &H9F, &H84,
                                &H37, &HE3, &HB3, &H35, &HEF,
                                &HF1, &H59, &H11, &H89, &H25,
                                &HE9}
        Dim rManaged As New RijndaelManaged()
        Dim memStream As New MemoryStream()

        Dim encryptor As ICryptoTransform = rManaged.CreateEncryptor(mkey, byteIV)
        Dim cStream As New CryptoStream(memStream, encryptor, CryptoStreamMode.Write)

        cStream.Write(byteText, 0, byteText.Length)
        cStream.FlushFinalBlock()

        ' The ciphertext is Base64-encoded so it can be stored and passed around as a string.
        Dim encrypted As String = Convert.ToBase64String(memStream.ToArray())
        memStream.Close()
        cStream.Close()

        Return encrypted
    End Function

    Public Shared Function StringDecrypt(encrypted As String) As String
        Dim byteText As Byte() = Convert.FromBase64String(encrypted)
        Dim byteIV As Byte() = {&H7, &HC7, &HA, &H9F, &H84,
                                &H37, &HE3, &HB3, &H35, &HEF,
                                &HF1, &H59, &H11, &H89, &H25,
                                &HE9}
        ' The buffer is as long as the ciphertext, which is longer than the padded-off plaintext,
        ' so its unused tail stays zero and comes out as the null characters stripped below.
        Dim byteTemp(byteText.Length - 1) As Byte
        Dim rManaged As New RijndaelManaged()
        Dim memStream As New MemoryStream(byteText)
        Dim cStream As CryptoStream, _
            decryptor As ICryptoTransform = rManaged.CreateDecryptor(mkey, byteIV)

        cStream = New CryptoStream(memStream, decryptor, CryptoStreamMode.Read)
        cStream.Read(byteTemp, 0, byteTemp.Length)
        memStream.Close()
        cStream.Close()
        Dim str As String = System.Text.Encoding.UTF8.GetString(byteTemp)
        Return str.Replace(vbNullChar, "")
    End Function


    ''' <summary>
    ''' For min 1 and max 10, min is raised to 2; multiples of 2 clear 4, 6, 8 and 10, multiples of
    ''' 3 clear 6 and 9, and the result is 2, 3, 5, 7. Indexes 0 and 1 are never cleared but are
    ''' skipped because min is at least 2.
    ''' </summary>
    Public Shared Function The_Sieve_Of_Eratosthenes(minNumber As Integer, maxNumber As Integer) As List(Of Integer)
        Dim inc As Integer = 1
        If minNumber < 2 Then minNumber = 2
        Dim boolPosition As BitArray = New BitArray((maxNumber + 1), True)

        Dim factors As New List(Of Integer)

        ' inc takes each value from 2 to maxNumber, and multiples are cleared only for numbers
        ' still marked prime, starting at twice the number.
        While (inc < maxNumber)
            inc += 1
            If (boolPosition(inc) = True) Then
                For mulitples As Integer = (inc * 2) To maxNumber Step inc
                    boolPosition(mulitples) = False
                Next
            End If
        End While

        For primes As Integer = minNumber To maxNumber
            If boolPosition(primes) = True Then
                factors.Add(primes)
            End If
        Next

        Return factors
    End Function

End Class
