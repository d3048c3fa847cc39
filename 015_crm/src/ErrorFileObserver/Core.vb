' Puts an information icon in the notification area, with a context menu that opens the error
' viewer or shows the latest logged error. The constructor starts the shared ErrorFileData
' instance on the given folder before it builds the menu, so errors are already loaded and the
' file watch is running. Each later change to the error file raises NewError, which shows a
' balloon tip for the newest entry. The menu item shows the same tip on demand.
Namespace ErrorFileObserver
Public Class Core

    Private _tempfilepath As String

#Region "Components"

    Private WithEvents NotifyIcon As New NotifyIcon

#Region "ContextMenuStrip"


    Private WithEvents efoContextMenuStrip As New ContextMenuStrip
    Private WithEvents efoToolStripMenuItemShowErrorLogger As New ToolStripMenuItem
    Private WithEvents efoToolStripMenuItemShowLastError As New ToolStripMenuItem

    Private Sub CreateMenu()

        Me.efoContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.efoToolStripMenuItemShowErrorLogger, Me.efoToolStripMenuItemShowLastError})
        Me.efoContextMenuStrip.ShowImageMargin = False
        '
        'ToolStripMenuItemShowErrorLogger
        '
        Me.efoToolStripMenuItemShowErrorLogger.Name = "ToolStripMenuItemShowErrorLogger"
        Me.efoToolStripMenuItemShowErrorLogger.Size = New System.Drawing.Size(138, 22)
        Me.efoToolStripMenuItemShowErrorLogger.Text = "Show Error Logger"


        '
        'ToolStripMenuItemShowLastError
        '
        Me.efoToolStripMenuItemShowLastError.Name = "ToolStripMenuItemShowLastError"
        Me.efoToolStripMenuItemShowLastError.Size = New System.Drawing.Size(138, 22)
        Me.efoToolStripMenuItemShowLastError.Text = "Show Last Error"


    End Sub

#End Region

#End Region

    Private WithEvents efo As ErrorFileData
    Private viewer As Viewer

    Public Sub New(ByVal tempfilepath As String)
        _tempfilepath = tempfilepath
        efo = ErrorFileData.GetInstance()
        efo.Start(tempfilepath)
        CreateMenu()
        NotifyIcon.Icon = SystemIcons.Information
        NotifyIcon.Visible = True
        NotifyIcon.ContextMenuStrip = efoContextMenuStrip
    End Sub

    Private Sub ShowLastError()
        ' With no error loaded, LastError returns Nothing, which for the ErrorItem structure is
        ' its default value. LoggedDate is then DateTime.MinValue and ErrorMessage is Nothing, so
        ' the text is empty and no balloon appears.
        NotifyIcon.BalloonTipTitle = ErrorFileData.GetInstance() _
                                            .LastError().LoggedDate.ToString()
        NotifyIcon.BalloonTipText = ErrorFileData.GetInstance() _
                                    .LastError().ErrorMessage
        If Not String.IsNullOrEmpty(NotifyIcon.BalloonTipText) Then
            NotifyIcon.ShowBalloonTip(100)
        End If
    End Sub

    Private Sub efoToolStripMenuItemShowErrorLogger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles efoToolStripMenuItemShowErrorLogger.Click
        ' A Viewer is created on demand and dropped once its modal ShowDialog returns, so each
        ' opening gets a new window filled with the current data.
        If viewer Is Nothing Then
            viewer = New Viewer()
        End If
        ' If the viewer is already showing, it is brought to the front and restored rather than
        ' opened a second time.
        If viewer.Visible Then
            viewer.Focus()
            If viewer.WindowState = FormWindowState.Minimized Then _
            viewer.WindowState = FormWindowState.Normal
            Return
        End If
        viewer.SetErrorData(ErrorFileData.GetInstance())
        viewer.ShowDialog()
        viewer = Nothing
    End Sub

    Private Sub efoToolStripMenuItemShowLastError_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles efoToolStripMenuItemShowLastError.Click
        ShowLastError()
    End Sub

    ''' <summary>
    ''' The item that is passed in is not used; ShowLastError reads the newest entry again from the
    ''' shared instance.
    ''' </summary>
    Private Sub efo_NewError(ByVal value As ErrorItem) Handles efo.NewError
        ShowLastError()
    End Sub
End Class
End Namespace
