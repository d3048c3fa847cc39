' Keeps one shared copy of the entries in error.txt and keeps it current by watching the file.
' Start must be called first: it stores the folder, loads the file and starts the watcher. Until
' then Errors is Nothing and LastError returns Nothing. Each last-write change reloads the whole
' file and raises the shared NewError event with the newest entry. Every instance member works
' through the shared instance.
Namespace ErrorFileObserver
Public Class ErrorFileData
    Private Shared _ErrorFileData As New ErrorFileData
    Private _errors As Stack(Of ErrorItem)
    Private _tempfilepath As String
    Private WithEvents watcher As IO.FileSystemWatcher

    Public Shared Event NewError(ByVal value As ErrorItem)

    Public Shared Function GetInstance() As ErrorFileData
        Return _ErrorFileData
    End Function

    Public ReadOnly Property Errors() As Stack(Of ErrorItem)
        Get
            Return _ErrorFileData._errors
        End Get
    End Property

    Public Function LastError() As ErrorItem
        Dim CurrentErrors As Stack(Of ErrorItem) = _ErrorFileData._errors
        If CurrentErrors Is Nothing OrElse CurrentErrors.Count = 0 Then Return Nothing
        Return CurrentErrors.Peek()
    End Function

    Public ReadOnly Property ErrorFile() As String
        Get
            ' The folder and file name are joined with no separator, so the path given to Start
            ' must end with one; a folder of "C:\Temp\" gives "C:\Temp\error.txt".
            Return _ErrorFileData._tempfilepath + "error.txt"
        End Get
    End Property

    Public Sub Start(ByVal tempfilepath As String)
        _ErrorFileData._tempfilepath = tempfilepath
        _ErrorFileData.FillFromErrorTextFile()
        _ErrorFileData.AddFileWatcherToErrorTextFile()
    End Sub

    Private Sub New()
    End Sub

    Private Sub Refresh()
        FillFromErrorTextFile()
    End Sub

    Private Sub FillFromErrorTextFile()
        ' Built in a new stack and published after reading, so a failed read leaves an empty stack,
        ' not stale entries, and a reader never sees a stack half filled.
        Dim NewErrors As New Stack(Of ErrorItem)()
        ' A missing or locked file raises an IOException, which is ignored, so the stack stays
        ' empty.
        Try
            ' Entries are pushed in file order, so Peek returns the last one in the file.
            Dim FileContents As String = My.Computer.FileSystem.ReadAllText(_ErrorFileData.ErrorFile)
            If Not String.IsNullOrEmpty(FileContents) Then
                ' The dashed line separates entries. Text before the first separator is itself an
                ' entry, and the empty piece left when the file begins or ends with a separator is
                ' skipped.
                Dim Entries As String() = Split(FileContents, "--------------------------------")
                For Each Entry As String In Entries
                    If String.IsNullOrEmpty(Entry) Then Continue For
                    Dim ErrorEntry As ErrorItem = New ErrorItem()
                    ErrorEntry.LoadFromErrorTextFillEntry(Entry)
                    NewErrors.Push(ErrorEntry)
                Next Entry
            End If
        Catch ex As IO.IOException
            'lets just silently eat it...
        Catch ex As Exception
            ' Any other failure, such as an entry whose first line DateTime.Parse cannot read, is
            ' shown in a message box.
            crmDBA.DataAccess.MsgBox(ex.ToString, MsgBoxStyle.Information, "The Key")
        End Try
        _ErrorFileData._errors = NewErrors
    End Sub

    Private Sub AddFileWatcherToErrorTextFile()
        ' Watches only error.txt directly inside the folder, and only for last-write changes. One
        ' save can raise Changed more than once, and each raise reads the file again.
        watcher = New IO.FileSystemWatcher(_tempfilepath, "error.txt")
        With watcher
            .IncludeSubdirectories = False
            .NotifyFilter = IO.NotifyFilters.LastWrite
            .EnableRaisingEvents = True
        End With
    End Sub

    Private Sub watcher_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles watcher.Changed
        Refresh()
        ' Raised after the reload, so a handler that calls LastError sees the new data.
        RaiseEvent NewError(_ErrorFileData.LastError())
    End Sub
End Class
End Namespace
