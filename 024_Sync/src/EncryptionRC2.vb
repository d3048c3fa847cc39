Imports System.IO, System.Security.Cryptography
Imports System.Text
Friend Class EncryptionRC2

    '' Define other methods and classes here
    Friend Const ext As String = ".enc"
#Region "SecretStuff"
    '' Name: Encrypt / private methods
    '' Notes: 
    '' Change byte key & IV to your own set of values to keep your Crypto value
    Private Shared mkey() As Byte = ASCIIEncoding.Unicode.GetBytes("000000")
    Private Shared mIV() As Byte = ASCIIEncoding.Unicode.GetBytes("00000000-0000-0000-0000-000000000000")

    '   this is the same as encryption except we take a crypto stream and convert it 
    '   into a string returned as a variable
    Public Shared Function Decrypt(ByVal bufferToDecrypt() As Byte) As Byte()

        Dim stream As CryptoStream

        If Not isValid() Then Return Nothing
        Dim cryptoProvider As New RC2CryptoServiceProvider()
        Dim memStream As New MemoryStream(bufferToDecrypt)

        '  We will never know how many bytes the decrypted stream is going to contain
        '  so we will allocate one more byte than the input array.  The extra byte will
        '  be truncated later
        '
        stream = New CryptoStream(memStream, cryptoProvider.CreateDecryptor(mkey, mIV), CryptoStreamMode.Read)

        Dim buf As Byte() = New Byte(bufferToDecrypt.Length) {}
        Dim count As Integer = stream.Read(buf, 0, buf.Length)
        ReDim Preserve buf(count - 1)
        Return buf

    End Function

    ' encryption in this class is performed on a byte array. Encrypting strings can be
    ' problematic because the encrypted set of bytes are likely to contain NULLs or
    ' incompatible values within a standard string.
    Public Shared Function Encrypt(ByVal bufferToEncrypt() As Byte) As Byte()
        ' to encrypt a stream of bytes, we use the CryptoStreams built into .NET. Streams
        ' perform encoding and decoding on the fly, largely invisibly to this class.
        '
        Dim stream As CryptoStream

        If Not isValid() Then Return Nothing
        Dim cryptoProvider As New RC2CryptoServiceProvider()

        ' The memory stream is where we are going to capture the output
        '
        Dim memStream As New MemoryStream

        ' We need a cryptostream, this is the .NET method for handling, encrypting and
        ' decrypting streams. By using a CryptoStream and setting the mode to Write,
        ' then handing it an output stream (our memory stream) we set up the encryption
        '
        stream = New CryptoStream(memStream, cryptoProvider.CreateEncryptor(mkey, mIV), CryptoStreamMode.Write)


        ' Write the entire contents of the input array into the encrypt stream
        stream.Write(bufferToEncrypt, 0, bufferToEncrypt.Length)

        ' You need to flush the stream to complete the encryption
        '
        stream.FlushFinalBlock()


        Return memStream.ToArray

    End Function
    Private Shared Function isValid() As Boolean
        ' to use this class, you need initialized values in both key and IV. If you 
        ' don't like it, put your defaults up top.
        If mkey.Length = 0 Or mIV.Length = 0 Then
            Throw New Exception("both key and IV are required")
        End If

        Return True
    End Function


    Public Shared Function GetHash(ByVal text As String) As String
        ' string hash functions are commonly used to detect modifications to
        ' passwords, etc. Given a string as an input, it outputs a unique,
        ' pseudo-random string that is always the same given the same input.
        '
        ' if you needed to validate a password for example, you could encrypt
        ' the password and then compare subsequent versions with the same hash.
        ' that way you *never have to decrypt* the password. Also, you don't ever
        ' need to store the password, just the hash.
        '
        ' the easiest one is MD5, but there are others available too. 
        Try
            Dim hashSvc As New MD5CryptoServiceProvider
            Dim buffer As Byte() = ASCIIEncoding.UTF8.GetBytes(text)
            Dim hashSet() As Byte
            hashSet = hashSvc.ComputeHash(buffer)
            Return Replace(BitConverter.ToString(hashSet), "-", "")
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ' string encrypting classes
    ' This class satisfies a very common need: Converting an arbitrary string to
    ' and then *back* from a secret, encoded variant. The differences between the
    ' base class and this shared function are:
    ' 1) we take an input string and convert to byte arrays first
    ' 2) The encrypted output is returned as an ASCII string via base64 encoding.
    '
    Public Shared Function StringEncrypt(ByVal text As String) As String
        ' convert string to byte array
        Dim encryptBytes() As Byte = ASCIIEncoding.UTF8.GetBytes(text.Replace(vbNullChar, ""))

        '' please change this value to your own secret Key for the encryption of string
        Dim mIV() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
        Dim stream As CryptoStream
        '
        ' This is almost exactly like the encrypt-to-byte-array function, except
        ' we do the Base64 conversion to ASCII here.

        Dim cryptoProvider As New RijndaelManaged()

        Dim objStream As New MemoryStream
        Dim transform As ICryptoTransform = cryptoProvider.CreateEncryptor(mkey, mIV)
        stream = New CryptoStream(objStream, transform, CryptoStreamMode.Write)
        ' Copy the passed buffer into the CryptoStream object to accomplish the encryption
        stream.Write(encryptBytes, 0, encryptBytes.Length)

        stream.FlushFinalBlock()
        Dim encrypt = Convert.ToBase64String(objStream.ToArray)
        ' Close both the MemoryStream and the CryptoStream
        objStream.Close()
        stream.Close()

        Return encrypt

    End Function

    Public Shared Function StringDecrypt(ByVal encrypted As String) As String
        ' instead of taking a byte array, returns a string. Assumes that input has been
        ' base64 encoded.
        Dim encryptBytes() As Byte = Convert.FromBase64String(encrypted)
        Dim stream As CryptoStream
        '' please change this value to your own secret Key for the decryption of string
        Dim mIV() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}

        Dim Buf() As Byte 'create a byte array to store the encrypted data
        ReDim Buf(encryptBytes.Length() - 1)

        Dim cryptoProvider As New RijndaelManaged()

        ' In order to read the encrypted data, we use a MemoryStream to hold the encrypted
        ' information, set the mode to read, and let the CryptoStream do the decoding on
        ' the fly.
        '
        Dim objStream As New MemoryStream(encryptBytes)

        Dim transform As ICryptoTransform = cryptoProvider.CreateDecryptor(mkey, mIV)
        stream = New CryptoStream(objStream, transform, CryptoStreamMode.Read)

        ' we just read it all, with no need on block reads as the string arrays
        ' are pretty small.
        '
        stream.Read(Buf, 0, Buf.Length)

        ' Close both the MemoryStream and the CryptoStream
        objStream.Close()
        stream.Close()
        Dim s As String = ASCIIEncoding.UTF8.GetString(Buf)
        Return s.Replace(vbNullChar, "")
    End Function
#End Region

    Public Shared Function The_Sieve_Of_Eratosthenes(ByVal minNumber As Integer, ByVal maxNumber As Integer) As List(Of Integer)
        Dim i As Integer = 1
        If minNumber < 2 Then minNumber = 2
        Dim sieve As New BitArray(maxNumber + 1, True)
        Dim result As New List(Of Integer)

        'STEP 1: Identify the primes (write e,g 0 in the index of the bitarray list
        'All non prime remains 1
        While (i < maxNumber)
            i += 1
            If sieve(i) = True Then
                'STEP 2: Multiply the prime by 2 (mark every second item as 0 or non prime) until we reach the end
                For j As Integer = (i * 2) To maxNumber Step i
                    sieve(j) = False   'end of list 0 or not prime

                Next
            End If
        End While

        'STEP 3: write down all prime numbers
        For i = minNumber To maxNumber
            If sieve(i) Then
                result.Add(i)
            End If
        Next
        Return result
    End Function

End Class
