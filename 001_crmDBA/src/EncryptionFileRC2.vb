Imports system
Imports System.IO

Public Class EncryptionFileRC2

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' 	decrypt the file removing the .enc extension
    ''' </summary>
    ''' <param name="FilePath">the file to be decrypted by rc2 algoritm and default padding. Save result without the ".enc" extension</param>
    ''' <param name="DeleteFile">Kill the original file</param>
    ''' <returns> the location where the source file has been created, or the unchanged path if nothing happens and HasBeenDecrypted set to false</returns>
    ''' -----------------------------------------------------------------------------
    Public Shared Function DecryptFile(ByVal FilePath As String, Optional ByVal DeleteFile As Boolean = True, Optional ByRef HasBeenDecrypted As Boolean = True) As String
        Dim buffer As Byte()
        Dim success As Boolean
        Dim NewFilePath As String

        If (FilePath.EndsWith(EncryptionRC2.ext)) Then
            buffer = EncryptionRC2.Decrypt(DataAccess.ReadFile(FilePath))
            NewFilePath = FilePath.Substring(0, FilePath.Length - EncryptionRC2.ext.Length)
            success = DataAccess.SaveFile(NewFilePath, buffer)
            If (success) Then
                If (DeleteFile) Then
                    Kill(FilePath)
                End If
            End If
            HasBeenDecrypted = success
            Return If(success, NewFilePath, FilePath)
        Else
            HasBeenDecrypted = False
            Return FilePath
        End If

    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' 	encrypt the file adding .enc extension, return the encrypted file path
    ''' </summary>
    ''' <param name="FilePath">Encrypt by rc2 algoritm and default padding. Save result with ".enc" extension</param>
    ''' -----------------------------------------------------------------------------
    Public Shared Function EncryptFile(ByVal FilePath As String, Optional ByVal DeleteFile As Boolean = True, Optional ByRef HasBeenEncrypted As Boolean = True) As String
        Dim buffer As Byte()
        Dim success As Boolean

        If (Not FilePath.EndsWith(EncryptionRC2.ext)) Then
            buffer = EncryptionRC2.Encrypt(DataAccess.ReadFile(FilePath))
            success = DataAccess.SaveFile(FilePath + EncryptionRC2.ext, buffer)
            If (success) Then
                If (DeleteFile) Then
                    File.SetAttributes(FilePath, FileAttributes.Normal)
                    Kill(FilePath)
                End If
            End If
            HasBeenEncrypted = success
            Return If(success, FilePath + EncryptionRC2.ext, FilePath)
        Else
            HasBeenEncrypted = False
            Return FilePath
        End If

    End Function

End Class
