' Holds an archive path and forwards each zip operation to Compression.Exceed with it. ZipFile
' must be set before any method is called, since each one passes the stored path; each returns the
' helper's Boolean result.
Imports System
Public Class ZipFunctions

    Private m_zipfile As String
    Public Property ZipFile() As String
        Get
            Return Me.m_zipfile
        End Get
        Set(ByVal value As String)
            Me.m_zipfile = value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' ParamArray lets callers pass file names one by one or as an array.
    ''' </summary>
    Public Function ZipAdd(ByVal ParamArray fileNames As String()) As Boolean
        Return Compression.Exceed.ZipFiles(Me.m_zipfile, fileNames)
    End Function

    Public Function ZipAddDirectory(ByVal directory As String) As Boolean
        ' Same as the two-argument overload with preservePaths set to False.
        Return Compression.Exceed.ZipDirectory(Me.m_zipfile, directory, False)

    End Function

    Public Function ZipAddDirectory(ByVal directory As String, ByVal preservePaths As Boolean) As Boolean
        Return Compression.Exceed.ZipDirectory(Me.m_zipfile, directory, preservePaths)

    End Function

    Public Function UnZip(ByVal destinationPath As String) As Boolean
        Return Compression.Exceed.UnZipDirectory(Me.m_zipfile, destinationPath)
    End Function

End Class
