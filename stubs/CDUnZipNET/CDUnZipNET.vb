' Stand-in for the CDUnZipNET unzip component (not served by any registry), with only the members
' 011_My calls: the options are set as properties and assigning ActionDZ runs the action, here
' through DotNetZip.
Imports System.Text.RegularExpressions
Imports Ionic.Zip

Public Class CDUnZipNET

    Public Enum DUZACTION
        UNZIP_EXTRACT = 8
    End Enum

    Public Property ZIPFile As String
    ''' <summary>
    ''' True keeps the folders stored in the zip; False puts every file straight into Destination.
    ''' </summary>
    Public Property RecurseFlag As Boolean
    ''' <summary>
    ''' Wildcards * and ? on the file name, e.g. "*.pdf".
    ''' </summary>
    Public Property Filespec As String = "*.*"
    Public Property Destination As String
    Public Property OverwriteFlag As Boolean

    Private mAction As DUZACTION

    ''' <summary>
    ''' Assigning an action carries it out.
    ''' </summary>
    Public Property ActionDZ As DUZACTION
        Get
            Return mAction
        End Get
        Set(ByVal value As DUZACTION)
            mAction = value
            If value = DUZACTION.UNZIP_EXTRACT Then Extract()
        End Set
    End Property

    Private Sub Extract()
        Dim Pattern As New Regex("^" & Regex.Escape(Filespec).Replace("\*", ".*").Replace("\?", ".") & "$", RegexOptions.IgnoreCase)
        Dim Existing As ExtractExistingFileAction = If(OverwriteFlag, ExtractExistingFileAction.OverwriteSilently, ExtractExistingFileAction.DoNotOverwrite)
        IO.Directory.CreateDirectory(Destination)
        Using Zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(ZIPFile)
            For Each Entry As ZipEntry In Zip
                If Entry.IsDirectory OrElse Not Pattern.IsMatch(IO.Path.GetFileName(Entry.FileName)) Then Continue For
                If RecurseFlag Then
                    Entry.Extract(Destination, Existing)
                Else
                    Dim Target As String = IO.Path.Combine(Destination, IO.Path.GetFileName(Entry.FileName))
                    If OverwriteFlag OrElse Not IO.File.Exists(Target) Then
                        Using Output As New IO.FileStream(Target, IO.FileMode.Create)
                            Entry.Extract(Output)
                        End Using
                    End If
                End If
            Next
        End Using
    End Sub

End Class
