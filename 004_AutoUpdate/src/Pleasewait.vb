''' <summary>
''' Modal progress dialog that runs the update check and install on a BackgroundWorker as soon as it
''' loads. The worker calls CheckAndUpdate, which relies on Main's shared CurrentVersion and
''' NetworkVersion, so Main must set both before showing the dialog. Download progress events are
''' forwarded through ReportProgress so the bar and title change on the UI thread. When the worker
''' ends, any exception is reported and the dialog closes, returning control to Main.
''' </summary>
Public Class Pleasewait

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Constants"
    ReadOnly URL1 As String = My.Settings.UpdateURL1
    ReadOnly URL2 As String = My.Settings.UpdateURL2
#End Region

#Region "Class Level Variables"
    Private WithEvents oDownload As New Download
    Private WithEvents backgroundWorker1 As New System.ComponentModel.BackgroundWorker

#End Region

#Region "Worker Threads"
    Private Sub Pleasewait_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must be set before RunWorkerAsync, since ReportProgress throws when progress reporting
        ' is disabled.
        Me.backgroundWorker1.WorkerReportsProgress = True
        Me.backgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub CheckAndUpdate()


        Dim au As AutoUpdate = New AutoUpdate()
        If au.UpdateRequired(Main.CurrentVersion, Main.NetworkVersion) Then
            'at this point we know that there is a valid update available

            Dim data As ReleaseData = New ReleaseData
            ' Reads version.xml again, from DataAccess.getTempFolder, for the Version that names
            ' the zip.
            DataAccess.LoadClass(DataAccess.getTempFolder & "version.xml", data)
            ' With NetworkVersion 123 and Version "124" the path is "123\124.zip" after URL1.
            If oDownload.DownloadFile(URL1 & Main.NetworkVersion & "\" & data.Version & ".zip", DataAccess.getTempFolder & "update.zip", URL2 & Main.NetworkVersion & "\" & data.Version & ".zip") Then
                Dim z As New Zip
                Dim ZipFile As String = DataAccess.getTempFolder & "update.zip"

                If Not Zip.UnZip(ZipFile, Application.StartupPath) Then
                    MsgBox("Error extracting new files")
                    Exit Sub
                End If
                z = Nothing

                AutoUpdate.MoveInstalledFileToMyDocs()
            Else
                MsgBox("Error downloading update")
                Exit Sub
            End If

            MsgBox("Update Complete", MsgBoxStyle.OkOnly, "The Key Upgrade")

        Else
            MsgBox("System is up to date")
        End If
    End Sub

    Private Sub oDownload_UpdateProgress(ByVal Percent As Integer) Handles oDownload.UpdateProgress
        backgroundWorker1.ReportProgress(Percent)
    End Sub

    Private Sub backgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles backgroundWorker1.DoWork
        CheckAndUpdate()
    End Sub

    Private Sub backgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles backgroundWorker1.ProgressChanged
        'updates the progress
        ProgressBar1.Value = e.ProgressPercentage
        ' A report of 45 shows "Download 45%".
        Me.Text = "Download " + e.ProgressPercentage.ToString + "%"
    End Sub

    Private Sub backgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles backgroundWorker1.RunWorkerCompleted
        ' Exceptions thrown inside CheckAndUpdate arrive here rather than being lost on the worker
        ' thread.
        If e.Error IsNot Nothing Then
            MsgBox("Error updating: " & e.Error.Message)
        End If
        Me.Close()
    End Sub

#End Region

End Class
