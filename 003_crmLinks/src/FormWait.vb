Imports System.IO

Partial Public Class FormWait

    Private _watcher As FileSystemWatcher
    Private _fileDone As Boolean

    Public Sub New(ByVal Text As String, ByRef process As System.Diagnostics.Process)
        MyBase.New()
        Description = Text
        _Process = process
        If IsNothing(process) Then

        Else
            ' Exited is raised only while EnableRaisingEvents is True. It arrives on a worker
            ' thread, so ProcessExit closes the form through CloseForm.
            _Process.EnableRaisingEvents = True
            AddHandler _Process.Exited, New EventHandler(AddressOf ProcessExit)
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Lbl.Text = Description
    End Sub
    ''' <summary>
    ''' When the process exits, the dialog returns OK. The Cancel button returns Cancel, so the
    ''' caller can tell the two apart.
    ''' </summary>
    Public Sub ProcessExit(ByVal Sender As Object, ByVal e As EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        CloseForm()
    End Sub


    Public Sub New(ByVal Text As String, ByRef filepath As String, Optional ByVal FileWaitMode As WaitMode = WaitMode.FileCreated)
        MyBase.New()

        ' The watcher covers the file's folder but filters on the bare file name, so only that one
        ' file raises events.
        _watcher = New FileSystemWatcher(New FileInfo(filepath).Directory.FullName, New FileInfo(filepath).Name)


        _watcher.NotifyFilter = (IO.NotifyFilters.DirectoryName Or NotifyFilters.FileName Or NotifyFilters.LastWrite Or IO.NotifyFilters.LastAccess)
        ' Created fires only for a file that appears after watching starts. A file that already
        ' exists never triggers it.
        If FileWaitMode = WaitMode.FileCreated Then
            AddHandler _watcher.Created, AddressOf filedone
        Else
            AddHandler _watcher.Changed, AddressOf filedone
        End If
        _watcher.EnableRaisingEvents = True

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Description = Text
        'Add any initialization after the InitializeComponent() call
        Lbl.Text = Description

    End Sub
    Public Sub New(ByVal Text As String, ByRef watcher As FileSystemWatcher, Optional ByVal FileWaitMode As WaitMode = WaitMode.FileCreated)
        MyBase.New()

        ' This watcher belongs to the caller. The handler is added to it and raising is switched
        ' on.
        _watcher = watcher


        If FileWaitMode = WaitMode.FileCreated Then
            AddHandler _watcher.Created, AddressOf filedone
        Else
            AddHandler _watcher.Changed, AddressOf filedone
        End If
        _watcher.EnableRaisingEvents = True

        InitializeComponent()

        Description = Text
        'Add any initialization after the InitializeComponent() call
        Lbl.Text = Description

    End Sub

#Region " File Done "
    ''' <summary>
    ''' Removing the handlers stops later events on this watcher from reaching the form. This
    ''' matters when the caller's watcher outlives the dialog.
    ''' </summary>
    Private Sub filedone(ByVal source As Object, ByVal e As System.IO.FileSystemEventArgs)
        If Not (_watcher Is Nothing) Then
            RemoveHandler _watcher.Created, AddressOf filedone
            RemoveHandler _watcher.Changed, AddressOf filedone
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        _fileDone = True
        CloseForm()
    End Sub

    Friend WithEvents _Process As System.Diagnostics.Process
    Private _Description As String

    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal Value As String)
            _Description = Value
        End Set
    End Property

    Public Property Process() As System.Diagnostics.Process
        Get
            Return _Process
        End Get
        Set(ByVal Value As System.Diagnostics.Process)
            _Process = Value
        End Set
    End Property
#End Region

    Private Sub BClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bclose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Delegate Sub MergeThreadsClose()
    Private Delegate Sub MergeThreadsFileDone(ByVal Sender As Object, ByVal e As FileSystemEventArgs)

    ''' <summary>
    ''' Closing can be requested from a process or watcher thread. BeginInvoke re-enters this method
    ''' on the UI thread without blocking the caller. A dialog already closed (Cancel) has no
    ''' window left to close; one not shown yet closes as it loads.
    ''' </summary>
    Public Sub CloseForm()
        If Not Me.IsHandleCreated Then Return
        If Me.InvokeRequired = True Then
            Dim D As MergeThreadsClose = New MergeThreadsClose(AddressOf Me.CloseForm)
            Me.BeginInvoke(D)
        Else
            Me.Close()
        End If
    End Sub

    Private Sub FormWait_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A program that ended, or a file that came, before the window was shown raised its event
        ' too early to close it.
        If (_Process IsNot Nothing AndAlso _Process.HasExited) OrElse _fileDone Then ProcessExit(Me, EventArgs.Empty)
    End Sub

    Private Sub Lbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl.Click

    End Sub
End Class
