Imports System.IO
Imports crmDBA
Imports GalnoRix.Intergration
Imports GalnoRix.IntergrationSDK

''' <summary>
''' The program-wide helpers of the main program: message boxes that can stay on top, the error
''' log, the licence and proxy windows, the handlers of GlobalApp's events and the state shared by
''' the screens (the g_ globals).
''' </summary>
Public Module GlobalFunctions

#Region "Globals"

    ''' <summary>
    ''' Index in GlobalApp.Connections.DBSetting of the database chosen at login.
    ''' </summary>
    Public g_DBConnectionIndex As Integer

    ''' <summary>
    ''' Compliance data of the logged-in user's branch, created after login.
    ''' </summary>
    Public g_Compliance As crmDBA.Compliance.BranchInformation

    ''' <summary>
    ''' The screens' mandatory-question rules from Config\mandatory.xml. Like the XML array it is
    ''' loaded from, it holds one empty slot after the last rule.
    ''' </summary>
    Public g_MandatoryQ() As MandatoryFields

    ''' <summary>
    ''' The integrations configured in InsuranceConfig.xml beside the program.
    ''' </summary>
    Public g_Integrations As GalnoRix.IntergrationSDK.Integrations

    ''' <summary>
    ''' The last client search results, shown again when the client list reopens.
    ''' </summary>
    Public g_LastClientList As DataSet

    ''' <summary>
    ''' Folder of the saved data import specifications (one XML file each, named by its
    ''' description); it is created on first use.
    ''' </summary>
    Public ReadOnly Property DataImportSpecificationFilePath() As String
        Get
            Dim path As String = FileLocations.ConfigFilePath & "DataImport\"
            If Not Directory.Exists(path) Then Directory.CreateDirectory(path)
            Return path
        End Get
    End Property

#End Region

#Region "Messages and errors"

    ''' <summary>
    ''' Shows a message with the buttons the style asks for. With ontop the box is shown as a
    ''' service notification, so it is not hidden behind the splash and login windows.
    ''' </summary>
    Public Function MsgBox(ByVal prompt As String, Optional ByVal buttons As MsgBoxStyle = MsgBoxStyle.Information, Optional ByVal title As String = "The Key", Optional ByVal ontop As Boolean = False) As MsgBoxResult

        Dim MSGBUTS As MessageBoxButtons
        Dim MSGICON As MessageBoxIcon = MessageBoxIcon.Information

        If (buttons And MsgBoxStyle.OkCancel) <> 0 Then
            MSGBUTS = MessageBoxButtons.OKCancel
            MSGICON = MessageBoxIcon.Question
        End If

        If (buttons And MsgBoxStyle.YesNo) <> 0 Then
            MSGBUTS = MessageBoxButtons.YesNo
            MSGICON = MessageBoxIcon.Question
        End If

        ' Later checks override earlier ones, so the Information bit wins: YesNo Or Information
        ' (68) still shows one OK button. A style matching no check gets OK, the zero value.
        If (buttons And MsgBoxStyle.Information) <> 0 Then
            MSGBUTS = MessageBoxButtons.OK
            MSGICON = MessageBoxIcon.Information
        End If

        'make sure msgboxes aren't cocealed by the splash screen
        If ontop = False Then
            Return MessageBox.Show(prompt, title, MSGBUTS, MSGICON)
        Else
            Return MessageBox.Show(prompt, title, MSGBUTS, MSGICON, MessageBoxDefaultButton.Button1, MessageBoxOptions.ServiceNotification)
        End If
    End Function

    ''' <summary>
    ''' Writes the text to the error log and, with showMessage, tells the user. Callers that show
    ''' their own message pass False for showMessage.
    ''' </summary>
    Public Sub LogError(ByVal text As String, Optional ByVal ontop As Boolean = False, Optional ByVal showMessage As Boolean = True)
        WriteErrorLog(text, "")
        GlobalApp.LogAction("Error: " & text)
        If showMessage Then MsgBox(text, MsgBoxStyle.Information, "The Key", ontop)
    End Sub

    ''' <summary>
    ''' Logs an unexpected exception and shows the error window with the details, from which the
    ''' user can copy, print or mail them to support.
    ''' </summary>
    Public Sub ShowError(ByVal ex As Exception, ByVal info As String)
        WriteErrorLog(ex.ToString, info)
        Try
            GlobalApp.AddMIerror(info & " " & ex.ToString)
        Catch miEx As Exception
            ' Before the licence is loaded there is nothing to send the MI entry with.
        End Try
        Using frm As New frmError
            frm.txtError.Text = If(info = "", ex.ToString, info & vbCrLf & ex.ToString)
            frm.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Appends one entry to error.txt in the temp folder, in the layout the error viewer reads:
    ''' a dashed line with the time, the text, then the extra information.
    ''' </summary>
    Private Sub WriteErrorLog(ByVal text As String, ByVal info As String)
        Try
            If Not Directory.Exists(FileLocations.TempFilePath) Then Directory.CreateDirectory(FileLocations.TempFilePath)
            Using sw As New StreamWriter(FileLocations.TempFilePath & "error.txt", True)
                sw.WriteLine("--------------------------------" & Now)
                sw.Write(text)
                sw.WriteLine()
                sw.Write(info)
                sw.WriteLine()
            End Using
        Catch ioEx As Exception
            ' A log that cannot be written must not stop the program.
        End Try
    End Sub

    ''' <summary>
    ''' Tells the user, records a client note and shows the text in a note window titled title.
    ''' </summary>
    Public Sub AddNoteBoxWithAuditing(ByVal str As String, ByVal title As String)
        If Not GlobalApp.ClientData Is Nothing AndAlso GlobalApp.ClientData.DB.Client.Count > 0 Then
            GlobalApp.ClientData.AddNote(title & ": " & str)
        End If
        Using frm As New ShowNoteText
            frm.Text = title
            frm.Notes = str
            frm.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' True for the ways a Boolean is stored as text: "True", "1", "Yes" or "-1" (any case).
    ''' </summary>
    Public Function ComparisonStringAsBoolean(ByVal value As String) As Boolean
        If value Is Nothing Then Return False
        Select Case value.Trim.ToLower
            Case "true", "1", "-1", "yes", "y"
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' The green tick shown beside a completed step.
    ''' </summary>
    Public Function GetTickIcon() As Image
        Return DrawMark(Color.Green, True)
    End Function

    ''' <summary>
    ''' The red cross shown beside a step still to do.
    ''' </summary>
    Public Function GetCrossIcon() As Image
        Return DrawMark(Color.Red, False)
    End Function

    Private Function DrawMark(ByVal colour As Color, ByVal tick As Boolean) As Image
        Dim bmp As New Bitmap(16, 16)
        Using g As Graphics = Graphics.FromImage(bmp), pen As New Pen(colour, 3)
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            If tick Then
                g.DrawLines(pen, New Point() {New Point(2, 8), New Point(6, 13), New Point(14, 3)})
            Else
                g.DrawLine(pen, 3, 3, 13, 13)
                g.DrawLine(pen, 13, 3, 3, 13)
            End If
        End Using
        Return bmp
    End Function

#End Region

#Region "Start and close"

    ''' <summary>
    ''' Shows the licence screen in the set-up window. True when a licence was set up there: a
    ''' trial started (License.xml written) or a key validated and downloaded.
    ''' </summary>
    Public Function ShowLicenseInput() As Boolean
        Dim s As New Setup
        Dim noLicense As New NoLicenseKey
        noLicense.Dock = DockStyle.Fill
        ' The designer keeps the evaluation choice hidden behind the picture; here, with no
        ' licence yet, it is offered (its Load disables it once a trial was started).
        noLicense.PictureBox1.Visible = False
        noLicense.RadioButton1.Visible = True
        noLicense.Label4.Visible = True
        noLicense.CompanyNameInput.Visible = True
        s.Panel.Controls.Add(noLicense)
        s.Header1.Title = "Please enter a License key or start your evaluation"
        s.Text = "License"
        s.ShowDialog()
        If Dir(FileLocations.DataFilePath & "License.xml", vbNormal) = "" Then Return False
        Return Not GlobalApp.License Is Nothing AndAlso GlobalApp.License.isValid
    End Function

    ''' <summary>
    ''' Opens the proxy settings used for the licence and update downloads.
    ''' </summary>
    Public Sub OpenProxyConfigWindow()
        Using pForm As New SetupProxy
            pForm.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Compares the PC's date with the MI server's. False, after telling the user, when they are
    ''' more than a day apart; True when they agree or the server cannot be reached.
    ''' </summary>
    Public Function CheckServerDate() As Boolean
        If Not My.Computer.Network.IsAvailable Then Return True
        Dim serverDate As Date
        Try
            Dim ws As New sollaVik.MI
            crmDBA.Proxy.SetWebService(ws)
            serverDate = ws.GetServerDate()
        Catch ex As Exception
            GlobalApp.LogAction("Server date not checked: " & ex.Message)
            Return True
        End Try
        If Math.Abs(DateDiff(DateInterval.Day, serverDate.Date, Now.Date)) > 1 Then
            MsgBox("Your system date (" & Now.ToShortDateString & ") does not match the server date (" & serverDate.ToShortDateString & "), please correct it via the Control Panel - Date and Time.", MsgBoxStyle.Information, "The Key", True)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Sends the MI entries logged locally to the MI service. They are kept in mi.mdb, which
    ''' cMI writes only where the file is (its own or the program's copy): without it there is
    ''' nothing to send.
    ''' </summary>
    Public Sub SyncMI()
        If Dir(GlobalApp.GetTempPath() & "mi.mdb") = "" AndAlso Dir(Application.StartupPath & "\mi.mdb") = "" Then Exit Sub
        Dim mi As New cMI
        mi.Sync()
    End Sub

#End Region

#Region "GlobalApp event handlers"

    ''' <summary>
    ''' Handler of GlobalApp.OpenProductWindowEvent: opens the case of the loaded client, then
    ''' redraws the screen behind it with the case's changes.
    ''' </summary>
    Public Sub OpenProductWindow(ByVal id As String)
        Using frm As New ProductDetail(id)
            frm.ShowDialog()
        End Using
        RefreshScreen()
    End Sub

    Private Sub RefreshScreen()
        If Main.CurrentScreen IsNot Nothing Then Main.CurrentScreen.Refresh()
    End Sub

    ''' <summary>
    ''' Handler of GlobalApp.ExecuteIntegrationEvent: lets the user pick a provider of the type,
    ''' then opens its web link or runs the integration, reports its error and redraws the screen
    ''' with the quotes it brought back.
    ''' </summary>
    Public Sub ExecuteIntegration(ByRef Client As crmDBA.Client, ByRef ClientInfo As ClientInformation, ByVal Type As eIntegrationType)
        Dim picker As New IntegrationPicker(Type)
        Dim provider As String = picker.GetProvider()
        If provider = "" Then Exit Sub

        Dim integration As IntegrationDetail = crmLinks.Integrations.GetIntegration(provider, picker.Type)
        If integration Is Nothing Then
            MsgBox("Integration " & provider & " is not configured in InsuranceConfig.xml", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If
        If integration.IntegrationMethod = eIntegrationMethod.Weblink Then
            crmLinks.Integrations.StartWebLink(provider, picker.Type)
            Exit Sub
        End If

        ' The integration reads the settings, product lists and site reference through these.
        crmLinks.Integrations.SetSystemData(GlobalApp.User)
        crmLinks.Integrations.SetGlobalVar(GlobalApp.GlobalVars)
        crmLinks.Integrations.SetSiteRef(GlobalApp.License.SiteRef)

        Dim advisor As UserData.UsersRow = Nothing
        If Client.DB.Client.Count > 0 AndAlso Not Client.DB.Client(0).IsAdvisorNull Then
            advisor = GlobalApp.User.db.Users.FindByUserRef(Client.DB.Client(0).Advisor)
        End If
        If advisor Is Nothing Then advisor = GlobalApp.CurrentUser

        Dim lastError As String = ""
        Cursor.Current = Cursors.WaitCursor
        Try
            If Not crmLinks.Integrations.Execute(Client, ClientInfo, lastError, integration, advisor) AndAlso lastError <> "" Then
                LogError(provider & ": " & lastError, False, True)
            End If
        Finally
            Cursor.Current = Cursors.Default
        End Try
        RefreshScreen()
    End Sub

#End Region

#Region "Clients"

    ''' <summary>
    ''' Builds the salutation from the two applicants: "Mr Smith", "Mr &amp; Mrs Smith" for a
    ''' shared surname, else "Mr Smith &amp; Ms Jones". A name without a title uses the first name.
    ''' </summary>
    Public Sub GenSaluation(ByVal client1 As ClientDetails, ByVal client2 As ClientDetails, ByVal target As TextBox)
        Dim name1 As String = SalutationName(client1)
        Dim name2 As String = SalutationName(client2)
        Dim surname1 As String = client1.Surname.Text.Trim
        Dim surname2 As String = client2.Surname.Text.Trim

        If surname2 = "" Then
            target.Text = name1 & " " & surname1
        ElseIf surname1 = "" Then
            target.Text = name2 & " " & surname2
        ElseIf String.Compare(surname1, surname2, True) = 0 Then
            target.Text = name1 & " & " & name2 & " " & surname1
        Else
            target.Text = name1 & " " & surname1 & " & " & name2 & " " & surname2
        End If
        target.Text = target.Text.Trim
    End Sub

    Private Function SalutationName(ByVal client As ClientDetails) As String
        If client.Title.Text.Trim <> "" Then Return client.Title.Text.Trim
        Return client.Firstname.Text.Trim
    End Function

    ''' <summary>
    ''' Lets the user pick an IDD template, creates the document for the loaded client and records
    ''' that the client's IDD was produced.
    ''' </summary>
    Public Sub CreateIDD()
        Using frm As New IDDSelect
            If frm.ShowDialog() <> DialogResult.OK OrElse frm.IDDlist.SelectedItem Is Nothing Then Exit Sub
            If GlobalApp.CreateDoc(CStr(frm.IDDlist.SelectedItem)) Then
                GlobalApp.ClientData.IDDProduced = Now
                GlobalApp.AddMI(cMI.MiEventTypes.IDD_Produced, CStr(frm.IDDlist.SelectedItem))
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Opens the diary page of the diary screen, where the loaded client's appointment is booked.
    ''' </summary>
    Public Sub MakeAppointment()
        Main.MoveToScreen("AdminDiary", "diary")
    End Sub

    ''' <summary>
    ''' Takes a fact-find snapshot of the loaded client as sourcing starts.
    ''' </summary>
    Public Sub TakeFFsnapOnLaunchMortgageSourcing()
        If GlobalApp.ClientData Is Nothing OrElse GlobalApp.ClientData.DB.Client.Count = 0 Then Exit Sub
        GlobalApp.ClientData.SaveFactFindSnaphot("Mortgage sourcing launched")
    End Sub

    ''' <summary>
    ''' Imports a case from the Trigold sourcing system as a new client.
    ''' </summary>
    Public Sub TrigoldImport()
        Dim links As New crmLinks.MortgageLinks(GlobalApp.DBsettings)
        Dim client As New crmDBA.Client(GlobalApp.DBsettings, GlobalApp.CurrentUser.UserRef, "")
        client.UserDataDS = GlobalApp.User.db
        If links.Trigold_Import(GlobalApp.Links, client, GlobalApp.CurrentUser.UserRef, crmLinks.MortgageLinks.ImportOptions.WriteDataUsingCRMdba) Then
            GlobalApp.AddMI(cMI.MiEventTypes.Link_Trigold, "Import")
            MsgBox("Import Complete", MsgBoxStyle.Information, "The Key", False)
        ElseIf links.LastError <> "" Then
            LogError(links.LastError, False, True)
        End If
    End Sub

    ''' <summary>
    ''' Imports the clients of the MBL client database.
    ''' </summary>
    Public Sub MBLImport()
        Dim mte As New crmLinks.MBLapplication.MTE
        Dim client As New crmDBA.Client(GlobalApp.DBsettings, GlobalApp.CurrentUser.UserRef, "")
        client.UserDataDS = GlobalApp.User.db
        mte.ImportClientsFromMBCDB(GlobalApp.Links, client)
        GlobalApp.AddMI(cMI.MiEventTypes.Link_MBL, "Import")
    End Sub

    ''' <summary>
    ''' Opens the window that moves work of the given kind from one user to another.
    ''' </summary>
    Public Sub ShowReassignWorkWindow(ByVal itemType As crmDBA.Clients.ReassignWork.ItemsToTransfer)
        Using frm As New ReassignWork
            frm.LoadData(GlobalApp.ClientData, GlobalApp.User, itemType)
            frm.ShowDialog()
        End Using
    End Sub

#End Region

#Region "Appointments"

    ' The actions run here are the status actions set up for the three appointment occurrences
    ' (StatusActions.ActionOccurance): tasks due a number of days from the appointment (negative
    ' before it), and e-mails to the client or the advisor.

    ''' <summary>
    ''' Creates the tasks set up for a booked appointment, tied to it by its UID.
    ''' </summary>
    Public Sub CreateAppointmentBookedTasks(ByVal productID As String, ByVal userRef As String, ByVal startDateTime As Date, ByVal appointmentUID As String)
        CreateAppointmentTasks(GlobalApp.User.GetStatusActionsForAppointmentBooked("Task"), productID, userRef, startDateTime, appointmentUID, Nothing)
    End Sub

    ''' <summary>
    ''' Creates the tasks set up for a cancelled appointment, due from now.
    ''' </summary>
    Public Sub CreateAppointmentCancelledTasks(ByVal productID As String, ByVal userRef As String)
        CreateAppointmentTasks(GlobalApp.User.GetStatusActionsForAppointmentCancelled("Task"), productID, userRef, Now, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Replaces the open tasks of a moved appointment by the tasks set up for a re-scheduled one.
    ''' </summary>
    Public Sub CreateAppointmentReScheduledTasks(ByVal productID As String, ByVal userRef As String, ByVal startDateTime As Date, ByVal appointmentUID As String, ByVal location As String)
        GlobalApp.ClientData.DeleteTasksByAppointmentUID(appointmentUID)
        CreateAppointmentTasks(GlobalApp.User.GetStatusActionsForAppointmentReScheduled("Task"), productID, userRef, startDateTime, appointmentUID, location)
    End Sub

    Private Sub CreateAppointmentTasks(ByVal actions() As UserData.StatusActionsRow, ByVal productID As String, ByVal userRef As String, ByVal startDateTime As Date, ByVal appointmentUID As String, ByVal location As String)
        For Each action As UserData.StatusActionsRow In actions
            Dim assignTo As String = Nothing
            Select Case DataAccess.dbnonull(action("ActionFor")).ToLower
                Case "advisor"
                    assignTo = userRef
                Case "admin"
                    assignTo = DataAccess.dbnonull(GlobalApp.ClientData.DB.Client(0)("Admin1Ref"))
                Case "secondary admin"
                    assignTo = DataAccess.dbnonull(GlobalApp.ClientData.DB.Client(0)("Admin2Ref"))
            End Select
            If String.IsNullOrEmpty(assignTo) Then
                LogError("Appointment task " & DataAccess.dbnonull(action("Description")) & " not created, no " & DataAccess.dbnonull(action("ActionFor")) & " assigned", False, True)
                Continue For
            End If
            Dim dueDays As Integer = 0
            If Not action.IsNull("DueDays") Then dueDays = action.DueDays
            Dim taskStatus As String = DataAccess.dbnonull(action("TaskStatus"))
            If taskStatus = "" Then taskStatus = "Outstanding"
            GlobalApp.ClientData.CreateTask(productID, "", DataAccess.dbnonull(action("Description")), "", 0, startDateTime.AddDays(dueDays).ToString, assignTo, "", "Normal", taskStatus, appointmentUID, location)
        Next
    End Sub

    Public Sub SendAppointmentConfirmationEmails(ByVal advisor As UserData.UsersRow, ByVal client As ClientDataSet.ClientRow, ByVal location As UserData.ListsRow, ByVal startDateTime As Date, ByVal subject As String)
        SendAppointmentEmails(GlobalApp.User.GetStatusActionsForAppointmentBooked("Email"), advisor, client, location, startDateTime, subject)
    End Sub

    Public Sub SendAppointmentCancellationEmails(ByVal advisor As UserData.UsersRow, ByVal client As ClientDataSet.ClientRow, ByVal location As UserData.ListsRow, ByVal startDateTime As Date, ByVal subject As String)
        SendAppointmentEmails(GlobalApp.User.GetStatusActionsForAppointmentCancelled("Email"), advisor, client, location, startDateTime, subject)
    End Sub

    Public Sub SendAppointmentReScheduleConfirmationEmails(ByVal advisor As UserData.UsersRow, ByVal client As ClientDataSet.ClientRow, ByVal location As UserData.ListsRow, ByVal startDateTime As Date, ByVal subject As String)
        SendAppointmentEmails(GlobalApp.User.GetStatusActionsForAppointmentReScheduled("Email"), advisor, client, location, startDateTime, subject)
    End Sub

    ''' <summary>
    ''' Sends each e-mail action's text, followed by the appointment's time, advisor and place, to
    ''' the client or the advisor through the mail service.
    ''' </summary>
    Private Sub SendAppointmentEmails(ByVal actions() As UserData.StatusActionsRow, ByVal advisor As UserData.UsersRow, ByVal client As ClientDataSet.ClientRow, ByVal location As UserData.ListsRow, ByVal startDateTime As Date, ByVal subject As String)
        Dim details As New System.Text.StringBuilder
        details.Append(vbCrLf & vbCrLf & "Date: ").Append(startDateTime.ToString("dddd d MMMM yyyy HH:mm"))
        If Not advisor Is Nothing Then details.Append(vbCrLf & "Advisor: ").Append((DataAccess.dbnonull(advisor("Firstname")) & " " & DataAccess.dbnonull(advisor("Surname"))).Trim)
        If Not location Is Nothing Then details.Append(vbCrLf & "Location: ").Append(location.ItemValue)

        For Each action As UserData.StatusActionsRow In actions
            Dim emailTo As String = ""
            Select Case DataAccess.dbnonull(action("ActionFor")).ToLower
                Case "client"
                    emailTo = DataAccess.dbnonull(client("Email_1"))
                Case "advisor"
                    If Not advisor Is Nothing Then emailTo = DataAccess.dbnonull(advisor("Email"))
            End Select
            If emailTo <> "" Then GlobalApp.SendEmailWS(emailTo, subject, DataAccess.dbnonull(action("EmailText")) & details.ToString)
        Next
    End Sub

#End Region

#Region "Documents"

    ''' <summary>
    ''' Shows the data set in the spreadsheet program, one sheet named sheetName.
    ''' </summary>
    Public Sub OpenExcel(ByVal data As DataSet, ByVal sheetName As String)
        Dim excel As New crmReports.ExcelReport
        excel.SysData = GlobalApp.User
        If Not excel.OpenExcel(data, sheetName) Then LogError("Export to Excel failed " & excel.LastError, False, True)
    End Sub

    ''' <summary>
    ''' Edits a template (already fetched into the temp folder) in the document window with data's
    ''' merge fields offered; a saved edit marks the template changed, so the next system save
    ''' stores it.
    ''' </summary>
    Public Sub EditTemplate(ByVal template As UserData.DocTemplatesRow, ByVal data As DataSet, ByVal [readOnly] As Boolean)
        Dim fileName As String = GlobalApp.DBsettings.TempFilePath & template.DocRef & "." & template.Ext
        Using frmView As New WordView(data, WordView.RunMode.TemplateEdit, fileName, template.Description, "", "", "", False, [readOnly])
            frmView.ShowDialog()
            If frmView.SaveOnClose Then
                template.Last_Modified_Date = Now
                template.Last_Modified_By = GlobalApp.CurrentUser.UserRef
            End If
        End Using
    End Sub

    ''' <summary>
    ''' The merge fields for templates: the data of the last document made for a case
    ''' (Config\WordFields.xml), else an empty set.
    ''' </summary>
    Public Function GetWordMergeFields() As DataSet
        Dim ds As New DataSet
        Dim fileName As String = FileLocations.ConfigFilePath & "WordFields.xml"
        If File.Exists(fileName) Then
            If Not DataAccess.LoadClass(fileName, ds) OrElse ds Is Nothing Then ds = New DataSet
        End If
        Return ds
    End Function

#End Region

End Module
