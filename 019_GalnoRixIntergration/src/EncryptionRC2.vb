Imports System.IO
Imports System.Text
Imports System.Security.Cryptography
''' <summary>
''' Shared helpers for RC2 byte encryption, Rijndael string encryption returned as Base64, an MD5
''' hex digest and a prime sieve; the encryption methods all use the shared mkey field.
''' </summary>
Friend Class EncryptionRC2
    Friend Const ext As String = ".enc"

    ''' <summary>
    ''' Encoding.Unicode gives two bytes per character, so this six-character string becomes a
    ''' 12-byte key, used by both the RC2 and the Rijndael methods.
    ''' </summary>
    Private Shared mkey() As Byte = Encoding.Unicode.GetBytes("yekeht")
    ''' <summary>
    ''' UTF-16 bytes of a 36-character string, giving a 72-byte IV that only the RC2 methods use.
    ''' </summary>
    Private Shared mIV() As Byte = Encoding.Unicode.GetBytes("DCAA773F-1092-4c14-AA7A-652A31104EFD")

    ''' <summary>
    ''' Decrypts with one Read into an array one element longer than the input, since VB bounds are
    ''' inclusive, then trims it to the count read; a 16-byte input gives 17 elements, trimmed to
    ''' the bytes actually returned.
    ''' </summary>
    Public Shared Function Decrypt(ByVal bufferToDecrypt() As Byte) As Byte()
        If Not isValid() Then Return Nothing
        Dim dec As RC2CryptoServiceProvider = New RC2CryptoServiceProvider
        Dim mstream As MemoryStream = New MemoryStream(bufferToDecrypt)
        Dim cstream As CryptoStream = New CryptoStream(mstream, dec.CreateDecryptor(mkey, mIV), CryptoStreamMode.Read)
        Dim tmp(bufferToDecrypt.Length) As Byte
        Dim count As Integer = cstream.Read(tmp, 0, tmp.Length)
        ReDim Preserve tmp(count - 1)
        Return tmp
    End Function
    ''' <summary>
    ''' FlushFinalBlock pads and emits the last block; without it the tail of the data would be
    ''' missing from the returned array.
    ''' </summary>
    Public Shared Function Encrypt(ByVal bufferToEncrypt() As Byte) As Byte()
        If Not isValid() Then Return Nothing
        Dim enc As RC2CryptoServiceProvider = New RC2CryptoServiceProvider
        Dim mstream As MemoryStream = New MemoryStream
        Dim cstream As CryptoStream = New CryptoStream(mstream, enc.CreateEncryptor(mkey, mIV), CryptoStreamMode.Write)
        cstream.Write(bufferToEncrypt, 0, bufferToEncrypt.Length)
        cstream.FlushFinalBlock()
        Return mstream.ToArray
    End Function


    Private Shared Function isValid() As Boolean
        If mkey.Length = 0 Or mIV.Length = 0 Then
            Throw New System.Exception("both key and IV are required")
        End If
        Return True
    End Function


    ''' <summary>
    ''' Hashes the UTF-8 bytes with MD5; BitConverter gives uppercase pairs joined by dashes, and
    ''' removing them leaves 32 hex characters. Any exception, such as Nothing input, yields an
    ''' empty string.
    ''' </summary>
    Public Shared Function GetHash(ByVal text As String) As String
        Try
            Dim MD As MD5CryptoServiceProvider = New MD5CryptoServiceProvider
            Dim bv() As Byte = System.Text.Encoding.UTF8.GetBytes(text)
            Dim bh() As Byte = MD.ComputeHash(bv)
            GetHash = Replace(BitConverter.ToString(bh), "-", "")
        Catch ex As Exception
            GetHash = ""
        End Try

    End Function


    ''' <summary>
    ''' Null characters are stripped first because StringDecrypt removes every null character from
    ''' its output; stripping here keeps round trips consistent.
    ''' </summary>
    Public Shared Function StringEncrypt(ByVal text As String) As String
        Dim input() As Byte = System.Text.Encoding.UTF8.GetBytes(text.Replace(vbNullChar, ""))
        Dim iv = New Byte() {7, 199, 10, 159, 132, 55, 227, 179, 53, 239, 241, 89, 17, 137, 37, 233}
        ' create the rijndael provider
        Dim myProvider As System.Security.Cryptography.RijndaelManaged = New System.Security.Cryptography.RijndaelManaged()
        
        ' we will output to a memory stream
        Dim memoryStream As System.IO.MemoryStream = New System.IO.MemoryStream()

        ' create the transform and cryptostream to serve as our
        ' data pipe between input and output.
        ' Note that we are using the KEY and THE IV as-is..
        Dim rijndaelTransform As System.Security.Cryptography.ICryptoTransform = myProvider.CreateEncryptor(mkey, iv)
        Dim cryptoStream As System.Security.Cryptography.CryptoStream = New System.Security.Cryptography.CryptoStream(memoryStream, rijndaelTransform, System.Security.Cryptography.CryptoStreamMode.Write)

        'Write the text bytes to the cryptostream
        cryptoStream.Write(input, 0, input.Length)
        ' FlushFinalBlock pads to a 16-byte block, so 5 input bytes give 16 cipher bytes, which is
        ' 24 Base64 characters.
        cryptoStream.FlushFinalBlock()

        ' convert to the result to base64 for easy transport..
        StringEncrypt = System.Convert.ToBase64String(memoryStream.ToArray())

        ' cleanup
        memoryStream.Close()
        cryptoStream.Close()

    End Function
    Public Shared Function StringDecrypt(ByVal encrypted As String) As String
        Dim input() As Byte = System.Convert.FromBase64String(encrypted)
        Dim iv = New Byte() {7, 199, 10, 159, 132, 55, 227, 179, 53, 239, 241, 89, 17, 137, 37, 233}
        ' this will serve as buffer
        Dim tmp(input.Length - 1) As Byte

        ' create the rijndael provider
        Dim myProvider As System.Security.Cryptography.RijndaelManaged = New System.Security.Cryptography.RijndaelManaged()

        ' we will output to a memory stream
        Dim memoryStream As System.IO.MemoryStream = New System.IO.MemoryStream(input)

        ' create the transform and cryptostream to serve as our
        Dim rijndaelTransform As System.Security.Cryptography.ICryptoTransform = myProvider.CreateDecryptor(mkey, iv)
        Dim cryptoStream As System.Security.Cryptography.CryptoStream = New System.Security.Cryptography.CryptoStream(memoryStream, rijndaelTransform, System.Security.Cryptography.CryptoStreamMode.Read)
        ' A single Read into a buffer sized to the ciphertext; plaintext is never longer, so
        ' leftover bytes stay zero, e.g. 16 cipher bytes holding 5 text bytes leave 11 zeros.
        cryptoStream.Read(tmp, 0, tmp.Length)

        ' cleanup
        memoryStream.Close()
        cryptoStream.Close()

        Dim Ret As String = System.Text.Encoding.UTF8.GetString(tmp)
        Return Ret.Replace(vbNullChar, "")
    End Function

    ''' <summary>
    ''' Returns the primes in [minNumber, maxNumber] by sieving from 2; a minNumber below 2 is
    ''' raised to 2, so (1, 10) returns 2, 3, 5, 7.
    ''' </summary>
    Public Shared Function The_Sieve_Of_Eratosthenes(ByVal minNumber As Integer, ByVal maxNumber As Integer) As List(Of Integer)
        Dim i As Integer = 1
        Dim j As Integer

        If minNumber < 2 Then
            minNumber = 2
        End If

        Dim sieve As BitArray = New BitArray(maxNumber + 1, True)
        Dim primes As List(Of Integer) = New List(Of Integer)()

        While (i < maxNumber)
            i += 1

            If sieve(i) Then
                ' Crosses out multiples starting at 2i; i itself stays set, so it is collected as
                ' a prime.
                For j = (i * 2) To maxNumber Step i
                    sieve(j) = False
                Next
            End If
        End While

        ' A maxNumber of 0 or 1 skips both loops and returns an empty list.
        For j = minNumber To maxNumber
            If sieve(j) Then
                primes.Add(j)
            End If
        Next
        Return primes
    End Function
End Class
