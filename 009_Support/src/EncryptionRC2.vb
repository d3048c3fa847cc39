Imports System
Imports System.IO
Imports System.Text
Imports System.Security
Imports System.Security.Cryptography

''' <summary>
''' Shared helpers with no instance state: RC2 for byte arrays, Rijndael for strings sent as Base64,
''' an MD5 hex digest and a prime sieve; both ciphers use mkey.
''' </summary>
Class EncryptionRC2
    Friend Const ext As String = ".enc"

    ' These should be filled with your ascii string or bytes.    
    Private Shared mkey() As Byte = UnicodeEncoding.Unicode.GetBytes("SECRET")
    ''' <summary>
    ''' Key and IV are the UTF-16 bytes of text, two bytes per character, and their lengths must
    ''' suit the algorithm that uses them.
    ''' </summary>
    Private Shared mIV() As Byte = UnicodeEncoding.Unicode.GetBytes("DCAA773F-1092-4c14-AA7A-652A31104EFD")

    ''' <summary>
    ''' Reverses Encrypt by pulling the whole ciphertext through a decrypting CryptoStream in one
    ''' Read; removing padding leaves the plaintext no longer than the ciphertext.
    ''' </summary>
    Public Shared Function Decrypt(ByVal bufferToDecrypt() As Byte) As Byte()
        If Not isValid() Then
            Return Nothing
        End If
        Dim decryptor As New RC2CryptoServiceProvider
        Dim dataMemoryStream As New MemoryStream(bufferToDecrypt)
        Dim dataDecryptStream As New CryptoStream(dataMemoryStream, decryptor.CreateDecryptor(mkey, mIV), CryptoStreamMode.Read)
        ' VB bounds give Length + 1 slots; e.g. 16 ciphertext bytes give 17 slots, and 11 bytes
        ' read shrink the array to 0..10.
        Dim tmp(bufferToDecrypt.Length) As Byte
        Dim count As Integer = dataDecryptStream.Read(tmp, 0, tmp.Length)
        ReDim Preserve tmp(count - 1)
        Return tmp
    End Function
    ''' <summary>
    ''' RC2 pads to 8-byte blocks, so 5 input bytes give 8 output bytes and 8 give 16;
    ''' FlushFinalBlock writes that padded last block before ToArray.
    ''' </summary>
    Public Shared Function Encrypt(ByVal bufferToEncrypt() As Byte) As Byte()
        If Not isValid() Then
            Return Nothing
        End If
        Dim encryptor As New RC2CryptoServiceProvider
        Dim dataMemoryStream As New MemoryStream
        Dim dataEncryptStream As New CryptoStream(dataMemoryStream, encryptor.CreateEncryptor(mkey, mIV), CryptoStreamMode.Write)
        dataEncryptStream.Write(bufferToEncrypt, 0, bufferToEncrypt.Length)
        dataEncryptStream.FlushFinalBlock()
        Return dataMemoryStream.ToArray
    End Function
    ''' <summary>
    ''' Throws rather than returning False when either array is empty, so callers only ever see
    ''' True.
    ''' </summary>
    Private Shared Function isValid() As Boolean
        If (mkey.Length = 0) OrElse (mIV.Length = 0) Then
            Throw New Exception("both key and IV are required")
        End If
        Return True
    End Function
    ''' <summary>
    ''' BitConverter yields dash-separated hex pairs; dropping the dashes leaves 32 uppercase hex
    ''' digits, and any failure gives an empty string.
    ''' </summary>
    Public Shared Function GetHash(ByVal text As String) As String
        Try
            Dim MD5 As New MD5CryptoServiceProvider
            Dim bt() As Byte = UTF8Encoding.UTF8.GetBytes(text)
            Dim hash() As Byte = MD5.ComputeHash(bt)
            Return Replace(BitConverter.ToString(hash), "-", "")
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Null characters are stripped, the UTF-8 bytes are Rijndael-encrypted with mkey and a fixed
    ''' IV, then Base64 encoded; equal input always gives equal output.
    ''' </summary>
    Public Shared Function StringEncrypt(ByVal text As String) As String
        Dim utf8encoder As UTF8Encoding = New UTF8Encoding
        Dim encodedbyte() As Byte = utf8encoder.GetBytes(text.Replace(vbNullChar, ""))
        ' Must match StringDecrypt's IV byte for byte; 16 bytes is Rijndael's default block size.
        Dim iv() As Byte = New Byte() {7, 199, 10, 159, 132, 55, 227, 179, 53, 239, 241, 89, 17, 137, 37, 233}


        Dim provider As RijndaelManaged = New RijndaelManaged
        Dim ms As MemoryStream = New MemoryStream
        Dim encryptor As ICryptoTransform = provider.CreateEncryptor(mkey, iv)
        Dim cs As CryptoStream = New CryptoStream(ms, encryptor, CryptoStreamMode.Write)

        cs.Write(encodedbyte, 0, encodedbyte.Length)
        cs.FlushFinalBlock()

        StringEncrypt = Convert.ToBase64String(ms.ToArray())
        ms.Close()
        cs.Close()

    End Function

    ''' <summary>
    ''' Reads once into a buffer as long as the ciphertext; the unused zero tail becomes null
    ''' characters, stripped at the end, e.g. 'abc' gives 16 cipher bytes, 3 plain bytes and 13
    ''' nulls.
    ''' </summary>
    Public Shared Function StringDecrypt(ByVal encrypted As String) As String
        Dim decodedbyte() As Byte = Convert.FromBase64String(encrypted)
        Dim iv() As Byte = New Byte() {7, 199, 10, 159, 132, 55, 227, 179, 53, 239, 241, 89, 17, 137, 37, 233}
        Dim decryptedbyte() As Byte = New Byte(decodedbyte.Length - 1) {}


        Dim provider As RijndaelManaged = New RijndaelManaged
        Dim ms As MemoryStream = New MemoryStream(decodedbyte)
        Dim decryptor As ICryptoTransform = provider.CreateDecryptor(mkey, iv)
        Dim cs As CryptoStream = New CryptoStream(ms, decryptor, CryptoStreamMode.Read)


        cs.Read(decryptedbyte, 0, decryptedbyte.Length)
        ms.Close()
        cs.Close()

        Dim utf8encoder As UTF8Encoding = New UTF8Encoding
        StringDecrypt = utf8encoder.GetString(decryptedbyte)

        StringDecrypt = StringDecrypt.Replace(vbNullChar, "")

    End Function

    ''' <summary>
    ''' Clears multiples of each still-marked Counter from 2*Counter upward, then returns the
    ''' survivors from minNumber, raised to 2 so the never-cleared 0 and 1 stay out, e.g. 1 to 10
    ''' gives 2, 3, 5, 7.
    ''' </summary>
    Public Shared Function The_Sieve_Of_Eratosthenes(ByVal minNumber As Integer, ByVal maxNumber As Integer) As List(Of Integer)
        Dim Counter As Integer = 1
        Dim Temp As Integer
        Dim ListOfPrimeNumbers As New List(Of Integer)

        If minNumber < 2 Then
            minNumber = 2
        End If

        Dim LastNumberIsPrime As New BitArray(maxNumber + 1, True)

        While Counter < maxNumber ' Determine if all numbers from 1 to N are prime
            Counter += 1
            If LastNumberIsPrime(Counter) Then
                For Temp = 2 * Counter To maxNumber Step Counter ' Weed all multiples which are not primes
                    LastNumberIsPrime(Temp) = False
                Next
            End If
        End While

        For Temp = minNumber To maxNumber ' Go to list all primes from MinimumOfRange to MaximumOfRange
            If LastNumberIsPrime(Temp) Then
                ListOfPrimeNumbers.Add(Temp)
            End If
        Next

        Return ListOfPrimeNumbers

    End Function


End Class
