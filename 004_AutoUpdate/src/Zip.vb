Imports System.IO
Imports GalnoRix.Common
Imports AutoUpdate.My.Resources


Public Class Zip
    ''' <summary>
    ''' Extracts sourcezipfile into DestinationPath, creating the folder first; returns True only
    ''' when MBZipX reports Success, and shows a message box on each failure before returning False.
    ''' </summary>
    Public Shared Function UnZip(ByVal sourcezipfile As String, ByVal DestinationPath As String) As Boolean
        If Not Directory.Exists(DestinationPath) Then
            Try
                Directory.CreateDirectory(DestinationPath)
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "Zip Function")
                Return False
            End Try
        End If

        If String.IsNullOrEmpty(DestinationPath) Then
            MsgBox("A Destination Path is required.", MsgBoxStyle.OkOnly, "Zip Function")
            Return False
        End If

        Dim mb As New MBZipX
        Dim errStat As mbStatus
        ' The two True flags and empty array are passed to the library unchanged.
        errStat = mb.UnZipDiskToDisk(sourcezipfile, DestinationPath, True, True, New String() {})

        If errStat.StatusCode = mbStatusCode.Success Then
            Return True
        Else
            MsgBox(errStat.MBError.ErrorDescription)
            Return False
        End If
    End Function
End Class
