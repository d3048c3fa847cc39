Imports System.ComponentModel
Imports crmDBA.Communication.Events
Imports crmDBA.Communication.Diary
Namespace Mailshot

''' <summary>
''' Perform the mailShot
''' </summary>
Public NotInheritable Class MailShotCore

  Private _data As DataTable
  Private _rows() As DataRow
  Private WithEvents backgroundworker As BackgroundWorker
  Private WithEvents _progress As ProgressBarWithCancel
  Private ClosedByUser As Boolean
  Private RunFailed As Boolean
  Private Delegate Sub CreateCommunicationItemCallback(ByVal row As DataRow, ByVal isLetter As Boolean)
  Private templateFilepath As String
  Private templateDescription As String
  ''' <summary>
  ''' The logger is Shared, so each new instance replaces it for all instances and for the Shared
  ''' helpers.
  ''' </summary>
  Private Shared _logger As crmDBA.IsoloatedStorageTextFileLogger


  ''' <summary>
  ''' Constructor
  ''' </summary>
  ''' <param name="data">Record set of new mailshot table containing client sms</param>
  ''' <param name="logger">logger used to record what username creates the mailShot</param>
  Public Sub New(ByVal data As DataTable, ByVal logger As crmDBA.IsoloatedStorageTextFileLogger)
    _data = data
    _logger = logger
  End Sub

  ''' <summary>
  ''' Create the mailShot
  ''' </summary>
  ''' <param name="MailShotInfo">hold all the information entered by user </param>
  Public Sub Run(ByVal MailShotInfo As MailShotInfo)

    Try
      _logger.WriteObjectAsXMLString("Running Mailshot Report", MailShotInfo)

      _progress = New ProgressBarWithCancel("Running Mailshot.")
      _progress.Show()

      backgroundworker = New BackgroundWorker
      backgroundworker.WorkerReportsProgress = True
      backgroundworker.WorkerSupportsCancellation = True

      ' RunWorkerAsync returns straight away, so Run finishes before any rows are processed. This
      ' Try only covers setup. The outcome is reported in RunWorkerCompleted.
      RunFailed = False
      backgroundworker.RunWorkerAsync(MailShotInfo)

    Catch ex As Exception
      Throw New crmDBA.Mailshot.MailShotException(ex.ToString)
    End Try

  End Sub

  ''' <summary>
  ''' Build a sample Letter or Email and show
  ''' </summary>
  ''' <param name="MailShotInfo">containing all the MailShot Infomation</param>
  Public Sub DisplaySampleComunication(ByVal MailShotInfo As MailShotInfo)

    'validate selection
    If IsSelectionValid(MailShotInfo) = False Then
      Return
    End If

    'assume we can just use the fist record
    If LoadClient(_rows(0)("ClientRef")) = False Then Return

    Dim email As String = String.Empty
    Dim ID As String = String.Empty
    ' The ID column may be absent; reading it throws, and ID stays empty.
    Try
      ID = _rows(0)("ID")
    Catch ex As Exception
      'Do Nothing Occurs when Client only has one Person
    End Try

    If MailShotInfo.CommunicationMethod = CommunicationMethod.Email Then
      email = _rows(0)("Email")
      ' An email preview is built and passed to SendEmail(False) in a minimized window rather than
      ' shown as a dialog.
      Dim ew As WordView = InitializeWordViewer(ID, email, _rows(0))
      DisplayEmailForPreview(ew)

    ElseIf MailShotInfo.CommunicationMethod = CommunicationMethod.Letter Then

      Dim lw As WordView = InitializeWordViewer(ID, String.Empty, _rows(0))
      SetWordViewerForPreview(lw)
    End If

    _logger.WriteObjectAsXMLString("Sample " & MailShotInfo.CommunicationMethod.ToString & "Displayed", MailShotInfo)
  End Sub

#Region " Create Letters Helpers "

  ''' <summary>
  ''' Create mailshot letter
  ''' </summary>
  ''' <param name="row">record in which we find all the dynamic data for this communication</param>
  ''' <param name="isLetter">Boolean flag indicating if we are dealing with a Letter?</param>
  Private Sub CreateCommunicationItem(ByVal row As DataRow, ByVal isLetter As Boolean)

    If LoadClient(row("ClientRef")) = False Then Return

    Try

      Dim ID As String = String.Empty
      ' The ID column is optional, so an empty ID is passed when it is missing.
      If _data.Columns.Contains("ID") Then
        ID = row("ID").ToString
      End If

      Dim email As String = String.Empty
      If isLetter = False Then
        email = row("Email")
      End If

      Dim wv As WordView = InitializeWordViewer(ID, email, row)
      Try
        SetWordViewer(wv, isLetter)
      Finally
        ' One viewer is made and closed per row, so nothing is held between rows.
        wv.Close()
      End Try
      wv = Nothing

    Catch ex As Exception
      LogError("Error opening Word View " & ex.ToString, False, True)
    End Try

  End Sub

  Public Function IsSelectionValid(ByVal MailShotInfo As MailShotInfo) As Boolean

    ' This must run first, because UserConfirmsTheyWantToProceed reads _rows.Length.
    If SetRows() = False Then Return False

    ' The email confirmation and the printer choice are only asked for on a real run that creates
    ' communications.
    If MailShotInfo.IsPreview = False AndAlso MailShotInfo.CreateCommunication = True Then

      Select Case MailShotInfo.CommunicationMethod

        Case CommunicationMethod.Email
          If UserConfirmsTheyWantToProceed() = False Then Return False

        Case CommunicationMethod.Letter
          If GetValidPrinter() = False Then Return False

      End Select

    End If

    ' A template is needed only when communications are created. A task-only run skips it.
    If MailShotInfo.CreateCommunication AndAlso GetTemplate(MailShotInfo.Tempate) = False Then
      Return False
    End If

    Return True
  End Function

  Private Shared Function GetValidPrinter() As Boolean

    Dim Pdig As New PrintDialog()

    If Pdig.ShowDialog = DialogResult.OK Then

      ' The printer is set on the WordView type, so every viewer created afterwards prints to it.
      WordView.Printer = Pdig.PrinterSettings
      _logger.Write("Printer selected.", Pdig.PrinterSettings.PrinterName)
      Return True

    Else
      _logger.Write("No Printer selected.", "exit")
      ' Leaving here means RunWorkerCompleted never runs, so the log is flushed at this point.
      CopyAndDeleteLogFile()
      Return False

    End If

  End Function

  Private Function SetRows() As Boolean

    ' Rows are taken from the IsSelected column, so the table must have one. The result is a
    ' snapshot that DoWork later walks in order. An empty selection shows a message and returns
    ' False.
    _rows = _data.Select("IsSelected = True")

    If _rows.Length = 0 Then
      _logger.Write("No data selected.", "exit")
      MsgBox("Please select some data.", MsgBoxStyle.Information, "The Key", False)
      Return False
    End If

    _logger.Write("Selected data record count ", _rows.Length.ToString)
    Return True

  End Function

  Private Sub SetWordViewerForPreview(ByVal viewer As WordView)
    viewer.SaveOnClose = False
    viewer.PreviewMode = True
    viewer.ShowDialog()
  End Sub

  'only display while we send the email this makes the window stop flashing
  Private Sub DisplayEmailForPreview(ByVal viewer As WordView)
    viewer.ShowInTaskbar = False
    viewer.WindowState = FormWindowState.Minimized
    viewer.SaveOnClose = False
    viewer.PreviewMode = True
    viewer.Show()

    viewer.SendEmail(False)
    viewer.Close()
  End Sub

  'hide everything behind the scenes
  Private Sub SetWordViewer(ByVal viewer As WordView, ByVal isLetter As Boolean)

    viewer.PreviewMode = False

    viewer.Visible = False
    viewer.WindowState = FormWindowState.Minimized
    'let the user decide if they want to keep the email
    If (isLetter) Then viewer.SaveOnClose = True Else viewer.SaveOnClose = False

    viewer.ShowInTaskbar = False
    ' Show followed by Hide loads the form without leaving it visible.
    viewer.Show()
    viewer.Hide()

    If isLetter Then
      viewer.PrintDoc(False)
    Else

      viewer.SendEmail(True)
    End If
  End Sub

  Private Function UserConfirmsTheyWantToProceed() As Boolean
    If MessageBox.Show(_rows.Length.ToString & " emails will be sent, OK to proceed?", "Email Marketing Mail Shot", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button2, CType(0, MessageBoxOptions)) = Windows.Forms.DialogResult.Cancel Then
      Return False
    End If
    Return True
  End Function

  Private Function GetTemplate(ByVal template As String) As Boolean
    Dim dr As crmDBA.UserData.DocTemplatesRow = GlobalApp.User.FindDocByDescription(template)
    If GlobalApp.User.getDoc(dr) = False Then
      LogError("Error loading template " & dr.DocRef, False, True)
      _logger.Write("Error loading template " & dr.DocRef, "exit")
      Return False
    End If

    ' The path is joined by plain concatenation, so TempFilePath must already end with a
    ' separator.
    templateFilepath = GlobalApp.DBsettings.TempFilePath & dr.DocRef & "." & dr.Ext
    templateDescription = dr.Description

    _logger.Write("Template loaded Ok.", templateFilepath & Environment.NewLine & templateDescription)

    Return True

  End Function


  Private Function LoadClient(ByVal ClientRef As String) As Boolean
    If GlobalApp.LoadClient(ClientRef) = False Then
      LogError("Error loading Client " & ClientRef, False, True)
      Return False
    End If
    Return True

  End Function
#End Region
#Region " Create Letters Helpers: Initiate Word viewer"

  ''' <summary>
  ''' Typically we will build the template based only on Client.getDataSetForPrint and manual
  ''' underwriting data. this means one generic document can be created. in reality
  ''' the entire dataset for print contains many tables that although not used in the printing of this
  ''' letter are needed to populate the wordtemplate (even if they are blank) because of the way 
  ''' we insert text based upon the column names of these tables. for example HisCur consists of
  ''' hisCurApp[Accepted], [DateApp] hisCurRec[DateCrStart], [DateCrStart] etc. if these tables are not 
  ''' populated then the empty dataset ensures that any reference to one of these fields essentilly amends 
  ''' just clears away this insert tag leaveing a neat looking letter where unwanted code is amended
  ''' this way we get blank linkes and spaces.
  ''' </summary>
  Private Function InitializeWordViewer(ByVal ID As String, ByVal email As String, ByVal row As DataRow) As WordView

    Dim ds As DataSet = GlobalApp.ClientData.getDataSetForPrint(ID, GlobalApp.User)

    'add our MailShot data to the bottom of our dataSet so that it can be used to build the word doc.
    ds.Tables.Add(_data.Clone)
    ' Clone copies only the schema and keeps the table name, so this lookup relies on _data being
    ' named "Mailshot". The cloned table holds just this one imported row.
    ds.Tables("Mailshot").ImportRow(row)

    Return New WordView(ds _
                        , WordView.RunMode.Normal _
                        , templateFilepath _
                        , templateDescription _
                        , ID _
                        , "" _
                        , email _
                        , False _
                        , False)
  End Function
#End Region
#Region " Backgroundworker "

  ''' <summary>
  ''' do all the heavy lifting in background thread while displaying prograss bar
  ''' in the main thread
  ''' </summary>
  Private Sub Backgroundworker_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles backgroundworker.DoWork

    ' The argument is the MailShotInfo passed to RunWorkerAsync in Run.
    Dim MailShotInfo As MailShotInfo = e.Argument

    Dim i As Integer = 1
    For Each row As DataRow In _rows

      'Create the letters or emails
      If MailShotInfo.CreateCommunication Then
        ' Word viewer forms are created on the UI thread.
        _progress.Invoke(New CreateCommunicationItemCallback(AddressOf CreateCommunicationItem), row, MailShotInfo.CommunicationMethod = CommunicationMethod.Letter)
      End If

      'create any folow up tasks
      If MailShotInfo.CreateTask Then

        ' Without a communication, CreateCommunicationItem never ran, so the client has to be
        ' loaded here before the task is attached to it.
        If MailShotInfo.CreateCommunication = False Then
          If LoadClient(row("ClientRef")) = False Then
            _logger.Write("Error ", "Client not save")
            ' A failed load ends the loop, and the remaining rows are skipped.
            RunFailed = True
            Exit For
          End If
        End If

        Dim advisor As String
        ' "(Advisor)" means the task goes to the loaded client's own advisor rather than a named
        ' user.
        If MailShotInfo.Advisor = "(Advisor)" Then
          advisor = GlobalApp.ClientData.DB.Client(0).Advisor
        Else
          advisor = GlobalApp.User.FindUserByName(MailShotInfo.Advisor)
        End If

        Dim ID As String = String.Empty
        If _data.Columns.Contains("ID") Then
          ID = row("ID").ToString
        End If

        GlobalApp.ClientData.CreateTask( _
                                          ID _
                                          , "" _
                                          , MailShotInfo.Action _
                                          , "" _
                                          , 0 _
                                          , MailShotInfo.DiaryDate.ToString _
                                          , advisor _
                                          , "" _
                                          , "Normal" _
                                          , "Outstanding" _
                                          , Nothing _
                                          , Nothing _
                                          , Nothing _
                                          , Nothing)
      End If

      'ensure that client data is saved with updated person data
      If GlobalApp.SaveClient(True) = False Then
        MsgBox("not saved", MsgBoxStyle.Information, "The Key", False)
        _logger.Write("Error ", "Client not save")
        ' A failed save also stops the whole run at this row.
        RunFailed = True
        Exit For
      End If

      'one last thing report progress 
      'Note: this event is thrown on the main thread allowing the main thread to update the GUI
      backgroundworker.ReportProgress(100 * i / _rows.Length)
      i += 1

      'already cancelled
      If backgroundworker.CancellationPending Then
        ClosedByUser = True
        Exit For
      End If

    Next

  End Sub

  ''' <summary>
  ''' Update our progress bar with current completion percentage
  ''' </summary>
  Private Sub Backgroundworker_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) Handles backgroundworker.ProgressChanged
    'called within main thread so OK to update gui
    _progress.ProgressBar1.Value = e.ProgressPercentage
  End Sub
#End Region

  'cancel our worker thread if the user clicks cancel
  Private Sub progress_CancelledByUserEventHandler() Handles _progress.CancelledByUser

    backgroundworker.CancelAsync()

  End Sub

  'Allow main thtread to continue after the Backgrounword has completed
  Private Sub Backgroundworker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles backgroundworker.RunWorkerCompleted

    'finished
    _progress.Close()
    ' A run that ended early through an error or a failed load or save reports that it did not
    ' complete.
    Dim msg As String = "Complete."

    If e.Error IsNot Nothing OrElse RunFailed Then
      msg = "Mailshot did not complete."
      If e.Error IsNot Nothing Then _logger.Write("Error ", e.Error.ToString)
      _logger.Write("Mailshot did not complete", "exit")
    ElseIf ClosedByUser Then
      'Cancelled by user
      msg = "Cancelled by user."
      _logger.Write("Mailshot cancelled by user", "exit")
    Else
      ' The MI entry is recorded only when the run was not cancelled and did not fail.
      _logger.Write("Mailshot Complete ", _rows.Length.ToString)
      ' Log the MI
      GlobalApp.AddMI(cMI.MiEventTypes.MailShot, _logger.ToString)
    End If

    CopyAndDeleteLogFile()

    MsgBox(msg, MsgBoxStyle.Information, "The Key", False)

    Return

  End Sub


  Private Shared Sub CopyAndDeleteLogFile()
    CopyAndDeleteLogFile(_logger)
  End Sub
  Public Shared Sub CopyAndDeleteLogFile(ByVal logger As crmDBA.IsoloatedStorageTextFileLogger)
    Dim filename As String = FileLocations.DataFilePath & "mailshot.txt"
    ' The log is copied only if mailshot.txt already exists, and it overwrites that file. The
    ' isolated log is deleted either way.
    If System.IO.File.Exists(filename) Then
      My.Computer.FileSystem.WriteAllText(filename, logger.ReadToEnd, False)
    End If
    logger.Delete()
  End Sub
End Class
End Namespace
