Imports System.IO
Imports Ionic.Zip

Namespace Exchange
''' <summary>
''' Wraps a separate DotNetZip archive held in _zipFile. Set ZipFile before calling ZipAdd or UNZip,
''' otherwise _zipFile is Nothing.
''' </summary>
Public Class ZipFunctions
	 Inherits Ionic.Zip.ZipFile


#Region " Private "
	 Private m_zipfile As String
	 Private m_UseFolderNames As Boolean
	 Private _zipFile As Ionic.Zip.ZipFile
#End Region

#Region " Public "
    Public Property UseFolderNames() As Boolean
    	Get
    	    Return m_UseFolderNames
    	End Get
    	Set(ByVal value As Boolean)
    	    m_UseFolderNames = value
    	End Set
    End Property

    Public Property ZipFile() As String
    	Get
    	    Return m_zipfile
    	End Get
    	Set(ByVal value As String)
    	    ' Each assignment opens a new archive object for this path and disposes the one held
    	    ' before.
    	    If _zipFile IsNot Nothing Then
    	        _zipFile.Dispose()
    	    End If
    	    _zipFile = New Ionic.Zip.ZipFile(value)

    	    m_zipfile = value
    	End Set
    End Property

#End Region

#Region " New"
  Public Sub New()

    MyBase.New()

  End Sub

  Protected Overrides Sub Dispose(ByVal disposeManagedResources As Boolean)
    If disposeManagedResources AndAlso _zipFile IsNot Nothing Then
      _zipFile.Dispose()
      _zipFile = Nothing
    End If
    MyBase.Dispose(disposeManagedResources)
  End Sub
#End Region

#Region " Functions "
  ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
  ' <SUMMARY>
  ' Adds the files to the zip archive.
  ' </SUMMARY>
  ' <PARAM name="fileNames">The file names that are added to the zip file.</PARAM>
  ' <RETURNS>Whether or not the files got zipped</RETURNS>
  Public Function ZipAdd(ByVal ParamArray fileNames() As String) As Boolean
	Dim fileName As String
	Dim fName As String
    'If file name(s) are not empty then start zipping

    For Each fileName In fileNames
      ' Every name is checked before any file is added, so one missing file returns False after a
      ' message box and leaves the archive unchanged.
      If File.Exists(fileName) = False Then
        MsgBox("The file was not found. " & fileName, MsgBoxStyle.OkOnly, "Zip Function")
        Return False
      ElseIf String.IsNullOrEmpty(fileName) Then
        MsgBox("A File Name is required.", MsgBoxStyle.OkOnly, "Zip Function")
        Return False
      End If
    Next

    For Each fName In fileNames
        If m_UseFolderNames.Equals(True) Then
            _zipFile.AddFile(fName)
        Else
            ' An empty archive directory puts the file at the root and drops its folder path.
            _zipFile.AddFile(fName, "")
        End If
    Next

    _zipFile.Save()
    Return True
  End Function


  ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

  ' <SUMMARY>Appends all the files in the archive to the specified destination</SUMMARY>
  ' <PARAM name="destinationPath">The Path Name that we will save the unzipped files in</PARAM>
  ' <RETURNS>Whether or not the files are now unzipped.</RETURNS>
  Public Function UNZip(ByVal destinationPath As String) As Boolean

	Dim ex As Exception

	If Not Directory.Exists(destinationPath) Then
	  Try
    		Directory.CreateDirectory(destinationPath)
	  Catch ex
		MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "Zip Function")
        Return False
	  End Try
	End If

	If String.IsNullOrEmpty(destinationPath) Then
	  MsgBox("A Destination Path is required.", MsgBoxStyle.OkOnly, "Zip Function")
	  Return False
	End If

    ' Files that already exist at the destination are overwritten.
    _zipFile.ExtractAll(destinationPath, ExtractExistingFileAction.OverwriteSilently)
    Return True
  End Function

#End Region

End Class
End Namespace
