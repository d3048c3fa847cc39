Imports System.IO
Imports System.Text
Imports System.Security.Cryptography
Imports System.Data.SqlTypes
''' <summary>
''' Each path property reads an install-time override from the VB per-user settings under REGKEY.
''' When the override is absent, it falls back to a folder under the common application data
''' directory. The result always ends in a backslash, so callers can append a file name directly.
''' </summary>
Module FileLocations
    Const REGKEY As String = "thekey"
    Public ReadOnly Property ConfigFilePath() As String
        Get
            Dim path As String
            path = GetSetting(REGKEY, "Install", "ConfigFilePath")
            ' GetSetting with no default returns an empty string when the value is absent, so a
            ' zero length selects the built-in folder.
            If path.Length = 0 Then
                Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\GalnoRix\The Key\Config\"
            Else
                ' For example, "D:\Cfg" has its last backslash at index 2 instead of 5, so it
                ' becomes "D:\Cfg\"; "D:\Cfg\" is returned unchanged.
                If path.LastIndexOf("\") <> path.Length - 1 Then
                    path = path & "\"
                End If
                Return path
            End If
        End Get
    End Property

    ''' <summary>
    ''' Uses the same lookup, fallback and trailing-backslash rule as ConfigFilePath, keyed on
    ''' TempFilePath.
    ''' </summary>
    Public ReadOnly Property TempFilePath() As String
        Get
            Dim path As String
            path = GetSetting(REGKEY, "Install", "TempFilePath")
            If path.Length = 0 Then
                Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\GalnoRix\The Key\Temp\"
            Else
                If path.LastIndexOf("\") <> path.Length - 1 Then
                    path = path & "\"
                End If
                Return path
            End If
        End Get
    End Property

    ''' <summary>
    ''' Uses the same lookup, fallback and trailing-backslash rule as ConfigFilePath, keyed on
    ''' DataFilePath.
    ''' </summary>
    Public ReadOnly Property DataFilePath() As String
        Get
            Dim path As String
            path = GetSetting(REGKEY, "Install", "DataFilePath")
            If path.Length = 0 Then
                Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\GalnoRix\The Key\Data\"
            Else
                If path.LastIndexOf("\") <> path.Length - 1 Then
                    path = path & "\"
                End If
                Return path
            End If
        End Get
    End Property

    ''' <summary>
    ''' Moves a tree depth-first. It creates the destination if needed, moves every file at this
    ''' level into it, then recurses into each subdirectory with a same-named child destination. The
    ''' source folders themselves are left behind, now empty. FileInfo.MoveTo throws if a file of
    ''' the same name already exists at the destination, and that exception stops the remaining
    ''' moves.
    ''' </summary>
    Public Sub MoveDirectory(ByVal SourcePath As DirectoryInfo, ByVal DestinationPath As DirectoryInfo)
        If Not (DestinationPath.Exists) Then
            DestinationPath.Create()
        End If
        Dim file As FileInfo
        Dim dir As DirectoryInfo
        Dim files() As FileInfo = SourcePath.GetFiles
        Dim newFile As String
        For Each file In files
            ' Adds a separator only when the destination lacks a trailing backslash, so "C:\Out"
            ' and "a.txt" give "C:\Out\a.txt".
            If DestinationPath.FullName.LastIndexOf("\") < DestinationPath.FullName.Length - 1 Then
                newFile = DestinationPath.FullName & "\" & file.Name
            Else
                newFile = DestinationPath.FullName & file.Name
            End If
            file.MoveTo(newFile)
        Next
        Dim dirInfo() As DirectoryInfo = SourcePath.GetDirectories
        For Each dir In dirInfo
            ' Path.Combine supplies the separator here. The child DirectoryInfo need not exist
            ' yet, because the recursive call creates it.
            MoveDirectory(dir, New IO.DirectoryInfo(System.IO.Path.Combine(DestinationPath.FullName, dir.Name)))
        Next
    End Sub
End Module
Module WinAppMiscFunctions
    ''' <summary>
    ''' Returns the whole text of a manifest resource in the executing assembly. A resource name
    ''' that is not found gives an empty string rather than Nothing. Disposing the reader also
    ''' closes the resource stream.
    ''' </summary>
    Public Function GetEmbeddedString(ByVal strName As String) As String
        Dim mystream As Stream
        mystream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(strName)
        If Not (mystream Is Nothing) Then
            Using mystreamreader As StreamReader = New StreamReader(mystream)
                Return mystreamreader.ReadToEnd
            End Using
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Returns True only when the service reply is exactly "Success". Any other reply is shown to
    ''' the user together with the address. An exception shows a shorter message and leaves the
    ''' function result at its default of False.
    ''' </summary>
    Public Function SendEmailWSnoProxy(ByVal address As String, ByVal subject As String, ByVal body As String) As Boolean
        Dim rslt As String
        Dim mailService As New sollaVik.MI
        Try
            rslt = mailService.SendEmail("YOUR_MAIL_SERVICE_KEY", address, subject, body)
            SendEmailWSnoProxy = (rslt = "Success")
            If rslt <> "Success" Then
                crmDBA.DataAccess.MsgBox("Error sending notification to " & address & _
                  ", " & rslt, MsgBoxStyle.Information, "The Key")
            End If
        Catch ex As Exception
            crmDBA.DataAccess.MsgBox("Error sending notification to " & address, _
              MsgBoxStyle.Information, "The Key")
        End Try
    End Function
End Module
''' <summary>
''' Shared symmetric helpers that all use the key mkey. Encrypt and Decrypt pass byte arrays through
''' RC2 with the IV mIV. StringEncrypt and StringDecrypt use Rijndael with their own inline IV and
''' carry the ciphertext as Base64 text. GetHash is unkeyed.
''' </summary>
Friend Class EncryptionRC2
    Friend Const ext As String = ".enc"
    ''' <summary>
    ''' Both arrays are UTF-16 encodings of their strings, so each character contributes two bytes.
    ''' </summary>
    Private Shared mkey As Byte() = System.Text.Encoding.Unicode.GetBytes("SECRET")
    Private Shared mIV As Byte() = System.Text.Encoding.Unicode.GetBytes("DCAA773F-1092-4c14-AA7A-652A31104EFD")
    ''' <summary>
    ''' Decrypts in a single Read from a CryptoStream layered over the ciphertext. Padded ciphertext
    ''' is never shorter than its plaintext, so a buffer sized from the input is large enough.
    ''' </summary>
    Public Shared Function Decrypt(ByVal bufferToDecrypt As Byte()) As Byte()
        If Not isValid() Then
            Return Nothing
        Else
            Dim rc2 As New System.Security.Cryptography.RC2CryptoServiceProvider
            Dim DecryptMemStream As New System.IO.MemoryStream(bufferToDecrypt)
            Dim DecryptCryptoStream As New System.Security.Cryptography.CryptoStream _
              (DecryptMemStream, rc2.CreateDecryptor(mkey, mIV), System.Security.Cryptography.CryptoStreamMode.Read)
            ' VB array declarations give the upper index, so this buffer holds Length + 1 bytes.
            Dim ReturnBuffer(bufferToDecrypt.Length) As Byte
            Dim count As Integer = DecryptCryptoStream.Read(ReturnBuffer, 0, ReturnBuffer.Length)
            ' Trims the buffer to exactly the bytes read; for example, a count of 13 keeps indices
            ' 0 to 12.
            ReDim Preserve ReturnBuffer(count - 1)
            Return ReturnBuffer
        End If
    End Function 'Decrypt
    ''' <summary>
    ''' Output length is the input rounded up to the next multiple of RC2's 8-byte block, with
    ''' padding always added, so 10 bytes encrypt to 16 and 16 bytes to 24.
    ''' </summary>
    Public Shared Function Encrypt(ByVal bufferToEncrypt As Byte()) As Byte()
        If Not isValid() Then
            Return Nothing
        Else
            Dim rc2 As New System.Security.Cryptography.RC2CryptoServiceProvider
            Dim EncryptMemStream As New System.IO.MemoryStream
            Dim EncryptCryptoStream As New System.Security.Cryptography.CryptoStream _
              (EncryptMemStream, rc2.CreateEncryptor(mkey, mIV), System.Security.Cryptography.CryptoStreamMode.Write)
            EncryptCryptoStream.Write(bufferToEncrypt, 0, bufferToEncrypt.Length)
            ' FlushFinalBlock writes the padded last block. Without it, the array would lack that
            ' block and Decrypt could not restore the data.
            EncryptCryptoStream.FlushFinalBlock()
            Return EncryptMemStream.ToArray
        End If
    End Function 'Encrypt
    ''' <summary>
    ''' Returns True when both key and IV are non-empty and otherwise throws. A missing key or IV
    ''' therefore surfaces as an exception from Encrypt or Decrypt, not as a Nothing result.
    ''' </summary>
    Private Shared Function isValid() As Boolean
        If (mkey.Length = 0) OrElse (mIV.Length = 0) Then
            Throw New Exception("both key and IV are required")
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Computes MD5 over the UTF-8 bytes. BitConverter formats the digest as dash-separated pairs,
    ''' and removing the dashes leaves 32 uppercase hex characters. Any failure, such as a Nothing
    ''' argument, returns an empty string.
    ''' </summary>
    Public Shared Function GetHash(ByVal text As String) As String
        Try
            Dim hashedDataBytes As Byte()
            Dim alg As New System.Security.Cryptography.MD5CryptoServiceProvider
            Dim inputBytes() As Byte = System.Text.Encoding.UTF8.GetBytes(text)
            hashedDataBytes = alg.ComputeHash(inputBytes)
            Return Replace(BitConverter.ToString(hashedDataBytes), "-", "")
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Public Shared Function StringEncrypt(ByVal text As String) As String
        ' Null characters are removed before encoding because StringDecrypt strips every null from
        ' its result. Removing them here makes the round trip return the same text.
        Dim inputTextBytes() As Byte = System.Text.Encoding.UTF8.GetBytes(text.Replace(vbNullChar, ""))
        ' This 16-byte literal must match the one in StringDecrypt; changing either alone makes
        ' existing ciphertext unreadable.
        Dim arrEncryptionIV() As Byte = New Byte() {7, 199, 10, 159, 132, 55, 227, 179, 53, 239, 241, 89, 17, 137, 37, 233}
        Dim rij As New System.Security.Cryptography.RijndaelManaged
        Dim memstream As New System.IO.MemoryStream
        Dim encryptor As System.Security.Cryptography.ICryptoTransform = rij.CreateEncryptor(mkey, arrEncryptionIV)
        Dim encstream As New System.Security.Cryptography.CryptoStream(memstream, encryptor, System.Security.Cryptography.CryptoStreamMode.Write)
        encstream.Write(inputTextBytes, 0, inputTextBytes.Length)
        encstream.FlushFinalBlock()
        ' Base64 turns the ciphertext into text that can be stored or sent as a string.
        Dim encryptedText As String = System.Convert.ToBase64String(memstream.ToArray)
        memstream.Close()
        encstream.Close()
        Return encryptedText
    End Function
    Public Shared Function StringDecrypt(ByVal encrypted As String) As String
        Dim encryptedTextBytes() As Byte = System.Convert.FromBase64String(encrypted)
        Dim arrEncryptionIV() As Byte = New Byte() {7, 199, 10, 159, 132, 55, 227, 179, 53, 239, 241, 89, 17, 137, 37, 233}
        ' The buffer is sized to the ciphertext, which is at least as long as the plaintext. The
        ' unused tail stays zero and decodes to null characters, which the final Replace removes.
        Dim decryptedBytes(encryptedTextBytes.Length - 1) As Byte

        Dim rij As New System.Security.Cryptography.RijndaelManaged
        Dim memstream As New System.IO.MemoryStream(encryptedTextBytes)
        Dim encstream As New System.Security.Cryptography.CryptoStream(memstream, rij.CreateDecryptor(mkey, arrEncryptionIV), System.Security.Cryptography.CryptoStreamMode.Read)
        encstream.Read(decryptedBytes, 0, decryptedBytes.Length)

        memstream.Close()
        encstream.Close()
        Dim decryptedText As String = System.Text.Encoding.UTF8.GetString(decryptedBytes)

        Return decryptedText.Replace(vbNullChar, "")

    End Function

    '(It Uses The Sieve Of Eratosthenes)
    Public Shared Function The_Sieve_Of_Eratosthenes(ByVal minNumber As Integer, ByVal maxNumber As Integer) As System.Collections.Generic.List(Of Integer)
        ' Returns the primes from minNumber to maxNumber in ascending order. A maxNumber below 2,
        ' or a minNumber above maxNumber, gives an empty list.
        Dim init As Integer = 1

        ' Bits 0 and 1 are never cleared by the sieve, so clamping the lower bound is what keeps 0
        ' and 1 out of the result.
        If minNumber < 2 Then
            minNumber = 2
        End If
        Dim primes As New System.Collections.Generic.List(Of Integer)
        ''Note Bitarray is initializes with boolean value False so Inversing our requirement by 
        'making this value as ''true''.(i.e) A Non Prime will be represented with '''Prime Bit as False'''
        ' Note'''That BitArray collection value when '''initialized as It Initializes all the Prime bit as true
        Dim sieve As BitArray = New BitArray(maxNumber + 1, True)
        ' Trace for maxNumber = 10: init 2 clears 4, 6, 8, 10; init 3 clears 6, 9; 4 is skipped; 5
        ' clears 10; 6 and 8 to 10 are skipped, and 7's first multiple exceeds 10. This leaves 2,
        ' 3, 5, 7.
        While init < maxNumber
            init += 1
            If Not sieve.[Get](init) Then
                Continue While
            End If
            ' Starts at twice init so that init itself stays marked; multiples cleared by an
            ' earlier prime are simply cleared again.
            For index As Integer = init * 2 To maxNumber Step init
                sieve(index) = False
            Next
        End While
        ' Collects the bits still set within the requested range, so ascending order follows from
        ' the index order.
        For index As Integer = minNumber To maxNumber
            If Not sieve.[Get](index) Then
                Continue For
            End If
            primes.Add(index)
        Next
        Return primes
    End Function
End Class
Namespace BrokerMortgageIntegration
''' <summary>
''' Builds a full and a summary HTML listing from schemes.xml using stylesheets in the config
''' directory. It attaches each produced file to the quote as a Document, then deletes schemes.xml
''' and merge.xml.
''' </summary>
Public Class Common
    Private Const MESSAGE As String = " Neither the schemes.htm or schemes_summary.htm have been created."
    ''' <summary>
    ''' sourcedirectory and configfilepath are joined to file names without a separator, so both
    ''' must end in a backslash, as the FileLocations paths do.
    ''' </summary>
    Public Shared Sub CreateSchemesHtmlDocument(ByRef quote As MortgageQuote, ByVal sourcedirectory As String, ByVal configfilepath As String)
        Try
            Dim xmlpath As String = sourcedirectory & "schemes.xml"
            Dim mergepath As String = configfilepath & "merge.xml"
            If Not IO.File.Exists(xmlpath) Then
                crmDBA.DataAccess.MsgBox("The file Schemes.xml was not found." & MESSAGE, MsgBoxStyle.Information, "The Key")
                Exit Sub
            End If
            ' merge.xml must exist for the listings to be built, yet it is not passed to
            ' Transform; it is only deleted afterwards.
            If Not IO.File.Exists(mergepath) Then
                crmDBA.DataAccess.MsgBox("The file Merge.xml was not found." & MESSAGE, MsgBoxStyle.Information, "The Key")
                Exit Sub
            End If
            'we will now create the short & long lists of schemes
            
            Transform(sourcedirectory & "schemes.htm", configfilepath & "schemes.xsl", xmlpath, "TALLATOR Source Results", quote)
            Transform(sourcedirectory & "schemes_summary.htm", configfilepath & "schemes_summary.xsl", xmlpath, "TALLATOR Source Results Summary", quote)

            'Delete the Merge.xml file and the schemes.xml file as we dont need them for any reason
            RemoveFile(configfilepath & "merge.xml")
            ' Both inputs are removed whether or not either Transform produced output, so a
            ' missing stylesheet still consumes them.
            RemoveFile(xmlpath)

        Catch ex As Exception
            ' Reports any exception together with its inner message. A failure before the
            ' deletions leaves both input files on disk.
            Dim sErrormsg As New Text.StringBuilder
            sErrormsg.Append("Error converting schemes list to HTML").AppendLine()
            sErrormsg.Append(ex.Message).AppendLine()
            sErrormsg.Append("Inner Exception  ").AppendLine()
            If ex.InnerException IsNot Nothing Then
                sErrormsg.Append(ex.InnerException.Message)
            End If
            crmDBA.DataAccess.MsgBox(sErrormsg.ToString, MsgBoxStyle.Information, "The Key")
        End Try
    End Sub
    ''' <summary>
    ''' A missing stylesheet is reported without throwing, and the other listing still proceeds.
    ''' Otherwise the output is attached only when TransformXML returns True.
    ''' </summary>
    Private Shared Sub Transform(ByVal Outputfile As String, ByVal xslfile As String, ByVal inputfile As String, ByVal description As String, ByVal quote As MortgageQuote)
        If Not IO.File.Exists(xslfile) Then
            Dim sErrormsg As New Text.StringBuilder
            sErrormsg.Append("The file ").AppendLine()
            sErrormsg.Append(xslfile).AppendLine()
            sErrormsg.Append("Was not found.").AppendLine()
            sErrormsg.Append("This means that").AppendLine()
            sErrormsg.Append(Outputfile).AppendLine()
            sErrormsg.Append("Could not be created.").AppendLine().AppendLine()
            crmDBA.DataAccess.MsgBox(sErrormsg.ToString, MsgBoxStyle.Information, "The Key")
        Else
            If crmDBA.DataAccess.TransformXML(xslfile, inputfile, Outputfile) Then
                AddDocument(quote, Outputfile, description)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Appends to the quote's Documents collection. The two False flags are passed to Document as
    ''' given.
    ''' </summary>
    Public Shared Sub AddDocument(ByRef quote As MortgageQuote, ByVal filename As String, ByVal description As String)
        quote.Documents.Add(New Document(filename, description, False, False))
    End Sub
    ''' <summary>
    ''' Does nothing when the file is absent. A failed delete is shown with the full exception text
    ''' and not rethrown, so the caller continues.
    ''' </summary>
    Private Shared Sub RemoveFile(ByVal path As String)
        If IO.File.Exists(path) Then
            Try
                IO.File.Delete(path)
            Catch ex As Exception
                crmDBA.DataAccess.MsgBox(ex.ToString, MsgBoxStyle.Information, "The Key")
            End Try
        End If
    End Sub
End Class
End Namespace
