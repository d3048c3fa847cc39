' Shows a mail shot form where the user picks rows from a supplied data table and chooses what to
' produce: a communication from a template (a letter, or an email when Outlook linking is
' enabled), a diary task, or both. The constructor builds a MailShotDetailController that holds
' the data, its filtered view and the logger. The grid binds to the filtered view, and the
' selection buttons, cell clicks and filter changes refresh the status-bar counter from the
' controller. Control changes go through MakeControlsVisisble, which decides what is enabled. The
' OK, sample and edit buttons each rebuild a MailShotInfo from the controls before acting.
Imports crmDBA
Namespace Mailshot
  Public Class MailShotDetail
    'brings up the Mail Shot form

    Private isloading As Boolean = True
    Private controller As MailShotDetailController

    Public Sub New(ByVal data As DataTable, ByVal report As crmDBA.Mailshot.IMailShotReportInfo, ByVal logger As crmDBA.IsoloatedStorageTextFileLogger)

      ' This call is required by the Windows Form Designer.
      InitializeComponent()

      ' When the report has no product id, the Provider column is removed before any binding, so
      ' the grid never shows it.
      If Not report.HasProductId Then
        'remove provider column
        ClientGrid.Columns.Remove(Me.Provider)
      End If

      controller = New MailShotDetailController(data, report, logger)
      ' Cleared only after the controller is assigned, because UpdateToolStripRowCounter reads
      ' from the controller.
      isloading = False

    End Sub

    Private Sub MailShotList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

      ' Set again for the whole of Load, because the SelectedIndex assignments below fire handlers
      ' that would otherwise update the counter before setup is complete.
      isloading = True
      GlobalApp.SaveClient(False)
      GlobalApp.User.FillTemplateCombo(Template, "")
      GlobalApp.User.FillCombo(Who, False, "", False, False, False, False, False)
      GridStyles.SetGridStyle(ClientGrid, False, False)
      ' The grid binds to the controller's filtered view rather than the full table, so a
      ' communication-type filter changes both what is shown and what a run processes.
      ClientGrid.DataSource = New BindingSource(controller.FilteredData, Nothing)
      ClientGrid.MultiSelect = True
      CommunicationType.SelectedIndex = 0
      Who.SelectedIndex = 0
      ' The default diary date is four days ahead; for example, opening the form on a Monday gives
      ' Friday.
      DiaryDate.Value = Now.AddDays(4)

      ' Email is offered only when Outlook linking is enabled; otherwise the combo keeps only its
      ' designer items.
      If GlobalApp.Links.OUTLOOK_enabled Then CommunicationType.Items.Add("Email")
      MakeControlsVisisble()
      isloading = False
      ' The counter is refreshed once here, because updates made during Load were suppressed.
      UpdateToolStripRowCounter()
      ButtonEdit.Visible = GlobalApp.CurrentUser.has_Template_Control = "True"

    End Sub

    Private Sub ButtonDeSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeSelectAll.Click

      controller.SetSelectedValues(False)
      UpdateToolStripRowCounter()

    End Sub

    Private Sub ButtonSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelectAll.Click

      controller.SetSelectedValues(True)
      UpdateToolStripRowCounter()

    End Sub

    Private Sub CommunicationType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommunicationType.SelectedIndexChanged

      ' Filters the controller's data by the chosen communication type and shows the controller's
      ' description of that filter.
      LabelHasBeenFiltered.Text = controller.PeformFilterAndGetDescription(CommunicationType.Text)
      UpdateToolStripRowCounter()
      MakeControlsVisisble()

    End Sub

    Private Sub ClientGrid_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ClientGrid.CellClick

      UpdateToolStripRowCounter()

    End Sub

    Private Sub UpdateToolStripRowCounter()

      If Not isloading Then
        ToolStripStatusLabelGridRowCounter.Text = controller.IsSelectedRowCountMessage
      End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

      Dim mailShotInfo As MailShotInfo = GetMailShotInfo()

      If mailShotInfo.IsValid Then
        ' MailShotCore works on the filtered data, and it runs only when both the form input and
        ' the row selection pass validation.
        Dim core As New MailShotCore(controller.FilteredData, controller.Logger)
        If core.IsSelectionValid(mailShotInfo) Then
          ' The form is closed before Run starts, so the mail shot proceeds without this form
          ' open.
          Close()
          core.Run(mailShotInfo)
        End If
      End If
    End Sub

    Private Sub ButtonViewSample_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonViewSample.Click

      Dim core As New MailShotCore(controller.FilteredData, controller.Logger)
      Dim mailShotInfo As MailShotInfo = GetMailShotInfo()

      If mailShotInfo.IsValid Then
        ' This is the only place where the preview flag is set to True, because GetMailShotInfo
        ' always resets it to False.
        mailShotInfo.IsPreview = True
        core.DisplaySampleComunication(mailShotInfo)
      End If

    End Sub

    Private Function GetMailShotInfo() As MailShotInfo
      'link controler clases and form

      Dim Info As New MailShotInfo()
      With Info
        .CreateTask = CreateTask.Checked
        .CreateCommunication = CreateComm.Checked
        .Action = Action.Text
        .Advisor = Who.Text
        ' Any text other than "Letter", including "Email", maps to the Email method.
        If CommunicationType.Text = "Letter" Then
          .CommunicationMethod = CommunicationMethod.Letter
        Else
          .CommunicationMethod = CommunicationMethod.Email
        End If
        .DiaryDate = DiaryDate.Value
        .Tempate = Template.Text
        .IsPreview = False
      End With
      Return Info

    End Function

    Private Sub ButtonEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click

      Dim mailShotInfo As MailShotInfo = GetMailShotInfo()

      If mailShotInfo.IsValid Then
        Dim theTemplate As UserData.DocTemplatesRow = GlobalApp.User.FindDocByDescription(mailShotInfo.Tempate)
        'Check if it template is network controled
        If Not theTemplate.IsNetwork_ControlNull() AndAlso theTemplate.Network_Control = True AndAlso Not GlobalApp.CurrentUser.canEditNetworkControlTemplates Then
          GlobalFunctions.MsgBox("You are not able to edit this template", MsgBoxStyle.Information, "The Key", False)
          Exit Sub
        End If
        Dim dataSet As New DataSet
        ' The controller's full data, not the filtered view, is merged into a new DataSet that is
        ' passed to the template editor.
        dataSet.Merge(controller.Data)
        If GlobalApp.User.getDoc(theTemplate) Then
          GlobalFunctions.EditTemplate(theTemplate, dataSet, False)
          GlobalApp.SaveSystemData()
        Else
          GlobalFunctions.LogError("Error loading template " & theTemplate.DocRef, False, True)
        End If
      End If

    End Sub

    Private Sub FormEventsToValidate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommunicationType.SelectedIndexChanged, CreateComm.CheckedChanged, CreateTask.CheckedChanged, Template.SelectedIndexChanged, Action.SelectedIndexChanged, Action.TextChanged

      MakeControlsVisisble()

    End Sub

    Private Sub MakeControlsVisisble()

      ButtonEdit.Enabled = False
      ButtonViewSample.Enabled = False
      btnOK.Enabled = False

      ' With an empty grid, all three action buttons stay disabled and the other controls keep
      ' their previous state.
      If ClientGrid.RowCount = 0 Then Exit Sub

      If CreateComm.Checked Then
        Template.Enabled = True
        CommunicationType.Enabled = True
        ' Edit and sample need Create Communication to be ticked and a template whose text is not
        ' blank after trimming.
        If Not String.IsNullOrEmpty(Template.Text.Trim) Then
          ButtonEdit.Enabled = True
          ButtonViewSample.Enabled = True
        End If
      End If

      Who.Enabled = CreateTask.Checked
      Action.Enabled = CreateTask.Checked
      DiaryDate.Enabled = CreateTask.Checked
      Template.Enabled = CreateComm.Checked
      CommunicationType.Enabled = CreateComm.Checked

      ' Select Case True takes the first case that is true. If both boxes are ticked, both checks
      ' must pass: a chosen template with a blank Action leaves OK disabled. If neither box is
      ' ticked, OK stays disabled.
      Select Case True
        Case CreateComm.Checked And CreateTask.Checked
          If isCommunicationValid() And isTaskValid() Then
            btnOK.Enabled = True
          End If
        Case CreateComm.Checked
          If isCommunicationValid() Then
            btnOK.Enabled = True
          End If
        Case CreateTask.Checked
          If isTaskValid() Then
            btnOK.Enabled = True
          End If
      End Select
    End Sub

    Private Function isCommunicationValid() As Boolean
      If CreateComm.Checked And Not String.IsNullOrEmpty(Template.Text.Trim) Then
        Return True
      End If
      Return False
    End Function

    Private Function isTaskValid() As Boolean
      If CreateTask.Checked And Not String.IsNullOrEmpty(Action.Text.Trim) Then
        Return True
      End If
      Return False
    End Function

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
      ' Cancel records in the log that the report never ran, then passes the logger to
      ' CopyAndDeleteLogFile.
      controller.Logger.Write("Mailshot detail form closed by user report never run.", "exit")
      MailShotCore.CopyAndDeleteLogFile(Me.controller.Logger)
    End Sub

  End Class
End Namespace
