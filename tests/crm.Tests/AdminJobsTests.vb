Imports System.IO
Imports crmDBA

''' <summary>
''' The administration, reports, commission and marketing jobs run from the program's menu after
''' the start: tasks and diary, the new-business pipeline, reviews, complaints,
''' contacts, compliance, reports, commission, promotions and mail shots.
''' </summary>
<Collection("program")>
Public Class AdminJobsTests

    Private ReadOnly m_Program As ProgramFixture

    Public Sub New(ByVal program As ProgramFixture)
        m_Program = program
        GrantRights()
    End Sub

    ''' <summary>
    ''' Gives the logged-in user, on the user details window the Logins menu opens, the rights the
    ''' admin, report and commission screens ask for.
    ''' </summary>
    Private Shared Sub GrantRights()
        If crm.GlobalApp.CurrentUser.View_Commissions AndAlso crm.GlobalApp.CurrentUser.View_Complance Then Exit Sub
        Answer(Sub() crm.Main.MoveToScreen("Logins", ""), Function(f)
                                                               Dim details As crm.UserDetails = TryCast(f, crm.UserDetails)
                                                               If details Is Nothing Then Return False
                                                               ' The diary lists its owners by their full names.
                                                               details.Firstname.Text = "Alex"
                                                               details.Surname.Text = "Admin"
                                                               details.Firstname.DataBindings(0).WriteValue()
                                                               details.Surname.DataBindings(0).WriteValue()
                                                               details.EditCommissions.Checked = True
                                                               details.EditCompliance.Checked = True
                                                               details.CanDelete.Checked = True
                                                               details.CanViewReports.Checked = True
                                                               details.CanViewAdHocReports.Checked = True
                                                               details.OK.PerformClick()
                                                               Return True
                                                           End Function)
    End Sub

    ''' <summary>
    ''' The texts of the message boxes the last Answer call closed.
    ''' </summary>
    Private Shared ReadOnly Messages As New List(Of String)

    ''' <summary>
    ''' Runs body, handing each window it opens to handle; a window handle leaves alone (False) is a
    ''' message box, whose text is kept in Messages, answered with reply.
    ''' </summary>
    Private Shared Sub Answer(ByVal body As Action, Optional ByVal handle As Func(Of Form, Boolean) = Nothing, Optional ByVal reply As DialogResult = DialogResult.OK)
        Messages.Clear()
        ProgramFixture.Answering(Sub(f)
                                     ' The wait window of a save or load closes itself.
                                     If TypeOf f Is SaveLoad OrElse TypeOf f Is crmReports.DialogWait Then Exit Sub
                                     Try
                                         If handle IsNot Nothing AndAlso handle(f) Then Exit Sub
                                     Catch ex As Exception
                                         ' A failed answer must not leave the window waiting.
                                         Messages.Add(ex.ToString)
                                         f.Close()
                                         Exit Sub
                                     End Try
                                     Dim text As Reflection.FieldInfo = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                     Messages.Add(If(text Is Nothing, f.GetType.Name & " " & f.Text, CStr(text.GetValue(f))))
                                     f.DialogResult = reply
                                 End Sub, body)
    End Sub

    ''' <summary>
    ''' Opens the screen of the menu's tag, as a click in the menu tree does.
    ''' </summary>
    Private Shared Function MoveTo(Of T As crm.BaseScreen)(ByVal tag As String, Optional ByVal options As String = "") As T
        Answer(Sub() crm.Main.MoveToScreen(tag, options))
        Application.DoEvents()
        Assert.Empty(Messages)
        Return Assert.IsAssignableFrom(Of T)(crm.Main.CurrentScreen)
    End Function

    ''' <summary>
    ''' A client saved with a mortgage case and, when due is given, a task on it for the logged-in
    ''' user, as the client screens make them.
    ''' </summary>
    Private Shared Function NewClient(ByVal surname As String, Optional ByVal due As Nullable(Of Date) = Nothing) As Client
        Dim c As New Client(crm.GlobalApp.DBsettings, crm.GlobalApp.CurrentUser.UserRef)
        c.SystemData = crm.GlobalApp.User
        c.UserDataDS = crm.GlobalApp.User.db
        c.CreateClient("Mr", "John", surname, "", "", "")
        c.DB.Client(0).Advisor = crm.GlobalApp.CurrentUser.UserRef
        Dim productId As String = c.CreateProduct("Mortgage")
        If due.HasValue Then c.CreateTask(productId, "", "Call " & surname, "", 0, due.Value.ToString, crm.GlobalApp.CurrentUser.UserRef, "", "Normal", "Outstanding", Nothing, Nothing, Nothing, Nothing)
        Assert.True(c.Save(False, "", False), c.m_lastError)
        Return c
    End Function

    Private Shared Function GridIn(ByVal parent As Control) As DataGridView
        Return ProgramFixture.Find(Of DataGridView)(parent)
    End Function

    ''' <summary>
    ''' The values of a grid's column, found by its name or the data it shows.
    ''' </summary>
    Private Shared Function Column(ByVal grid As DataGridView, ByVal name As String) As List(Of String)
        Dim col As DataGridViewColumn = grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Name = name OrElse c.DataPropertyName = name)
        Dim values As New List(Of String)
        For Each row As DataGridViewRow In grid.Rows
            values.Add(DataAccess.dbnonull(row.Cells(col.Index).Value))
        Next
        Return values
    End Function

    ''' <summary>
    ''' A task due today is listed under "Today" and a task due in ten days only from "Next 14
    ''' days" on, for the user they are assigned to; a task deleted there leaves the list.
    ''' </summary>
    <Fact>
    Public Sub TaskIsListedByTheFiltersThatShouldFindIt()
        NewClient("Diarytoday", Today.AddHours(9))
        NewClient("Diarylater", Today.AddDays(10))

        Dim screen As crm.AdminDiary = MoveTo(Of crm.AdminDiary)("AdminDiary", "tasks")
        screen.Branch.Text = "All"
        screen.AssignedTo.Text = crm.GlobalApp.CurrentUser.User_Name
        Answer(Sub() screen.DateSelect.SelectedIndex = 4)
        Answer(Sub() screen.DateSelect.Text = "Today")
        Dim grid As DataGridView = GridIn(screen.DiaryTasksPanel)
        Assert.Contains("Diarytoday", Column(grid, "Surname_1"))
        Assert.DoesNotContain("Diarylater", Column(grid, "Surname_1"))

        screen.DateSelect.Text = "Next 14 days"
        grid = GridIn(screen.DiaryTasksPanel)
        Assert.Contains("Diarytoday", Column(grid, "Surname_1"))
        Assert.Contains("Diarylater", Column(grid, "Surname_1"))

        grid.Rows(Column(grid, "Surname_1").IndexOf("Diarylater")).Selected = True
        Answer(Sub() screen.DelTask.PerformClick())
        Assert.Equal({"Are you sure you want to delete this task?"}, Messages)
        Assert.DoesNotContain("Diarylater", Column(GridIn(screen.DiaryTasksPanel), "Surname_1"))
    End Sub

    ''' <summary>
    ''' Clicks the toolbar button whose text starts with caption, as the user does.
    ''' </summary>
    Private Shared Sub ClickTool(ByVal parent As Control, ByVal caption As String)
        For Each strip As ToolStrip In AllOf(Of ToolStrip)(parent)
            If ClickItem(strip.Items, caption) Then Exit Sub
        Next
        Throw New InvalidOperationException("No tool " & caption)
    End Sub

    Private Shared Function ClickItem(ByVal items As ToolStripItemCollection, ByVal caption As String) As Boolean
        For Each item As ToolStripItem In items
            If item.Text.Replace("&&", Chr(0)).Replace("&", "").Replace(Chr(0), "&").StartsWith(caption) Then
                Assert.True(item.Enabled, caption & " is disabled")
                item.PerformClick()
                Return True
            End If
            If TypeOf item Is ToolStripDropDownItem AndAlso ClickItem(DirectCast(item, ToolStripDropDownItem).DropDownItems, caption) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' The control of that name on a screen (a part's controls are not the tests' to reach).
    ''' </summary>
    Private Shared Function Named(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return AllOf(Of T)(parent).Single(Function(c) c.Name = name)
    End Function

    Private Shared Function AllOf(Of T As Control)(ByVal parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each child As Control In parent.Controls
            If TypeOf child Is T Then found.Add(DirectCast(child, T))
            found.AddRange(AllOf(Of T)(child))
        Next
        Return found
    End Function

    ''' <summary>
    ''' The diary reopened from the menu, with the logged-in user's diary picked and loaded.
    ''' </summary>
    Private Shared Function OpenDiary() As crm.DiaryScheduler
        Dim diary As crm.DiaryScheduler = MoveTo(Of crm.AdminDiary)("AdminDiary", "diary").DiaryScheduler1
        diary.DiaryOwner.SelectedItem = "Alex Admin"
        Answer(Sub() diary.Go.PerformClick())
        Assert.Empty(Messages)
        Return diary
    End Function

    ''' <summary>
    ''' Answers the client appointment window with an hour from start.
    ''' </summary>
    Private Shared Function Book(ByVal start As Date) As Func(Of Form, Boolean)
        Return Function(f)
                   Dim dialog As crm.ClientAppointment = TryCast(f, crm.ClientAppointment)
                   If dialog Is Nothing Then Return False
                   dialog.StartDateTime = start
                   dialog.FinishDateTime = start.AddHours(1)
                   dialog.btnOK.PerformClick()
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' The diary's appointments for the test's client.
    ''' </summary>
    Private Shared Function Booked(ByVal diary As crm.DiaryScheduler) As List(Of Infragistics.Win.UltraWinSchedule.Appointment)
        Return diary.ultraCalendarInfo1.Appointments.Cast(Of Infragistics.Win.UltraWinSchedule.Appointment).Where(Function(a) a.Description.Contains("Client Name: Mr J Diaryappt")).ToList
    End Function

    Private Shared Function Tasks() As List(Of String)
        Return crm.GlobalApp.ClientData.DB.ClientTasks.Rows.Cast(Of ClientDataSet.ClientTasksRow).Where(Function(t) t.RowState <> DataRowState.Deleted).Select(Function(t) t.Description).ToList
    End Function

    ''' <summary>
    ''' An appointment made in the diary for the loaded client gets the task (due its days
    ''' before the start) and the client's e-mail set up for a booked appointment, and is kept in
    ''' the adviser's Exchange calendar when the screen is left; moved in the reopened diary, its
    ''' task gives way to the re-scheduled one and the client is e-mailed the new time; cancelled,
    ''' it gets the cancelled task and is gone once saved.
    ''' </summary>
    <Fact>
    Public Sub AppointmentIsMadeKeptAndCancelledWithItsTasks()
        Dim c As Client = NewClient("Diaryappt")
        c.DB.Client(0).Email_1 = "diaryappt@example.com"
        Assert.True(c.Save(False, "", False), c.m_lastError)
        Assert.True(crm.GlobalApp.LoadClient(c.ClientRef))
        Dim booked As UserData.StatusActionsRow = crm.GlobalApp.User.CreateStatusAction("Task", "Advisor", "Appointment Booked For Client")
        booked.Description = "Confirm the appointment"
        booked.DueDays = -1
        Dim moved As UserData.StatusActionsRow = crm.GlobalApp.User.CreateStatusAction("Task", "Advisor", "Appointment Re-Scheduled For Client")
        moved.Description = "Confirm the new time"
        Dim cancelled As UserData.StatusActionsRow = crm.GlobalApp.User.CreateStatusAction("Task", "Advisor", "Appointment Cancelled For Client")
        cancelled.Description = "Rebook the appointment"
        Dim confirmation As UserData.StatusActionsRow = crm.GlobalApp.User.CreateStatusAction("Email", "Client", "Appointment Booked For Client")
        confirmation.EmailText = "We look forward to seeing you."
        Dim movedMail As UserData.StatusActionsRow = crm.GlobalApp.User.CreateStatusAction("Email", "Client", "Appointment Re-Scheduled For Client")
        movedMail.EmailText = "Your appointment has moved."
        ' The diary is kept in the Exchange calendar of the user, an adviser whose e-mail names
        ' the mailbox (for this test only).
        Dim adviser As UserData.UsersRow = crm.GlobalApp.User.db.Users.FindByUserRef(crm.GlobalApp.CurrentUser.UserRef)
        Dim wasAdvisor As Boolean = adviser.Advisor, email As Object = adviser("Email")
        Using exchange As New ExchangeCalendar("alex")
            crm.GlobalApp.User.SetValue("UseExchangeServer", "True")
            crm.GlobalApp.User.SetValue("ExchangeServerAddress", exchange.Address)
            adviser.Advisor = True
            adviser.Email = "alex@brokers.example"
            Try
                BookAndCancel()
            Finally
                crm.GlobalApp.User.SetValue("UseExchangeServer", "False")
                ' Leaving a screen that saves the set-up (the diary opened from the reports) reloads
                ' the user data, so the rows are found again in it.
                Dim db As UserData = crm.GlobalApp.User.db
                adviser = db.Users.FindByUserRef(crm.GlobalApp.CurrentUser.UserRef)
                adviser.Advisor = wasAdvisor
                adviser("Email") = email
                ' The appointment actions are the set-up of this test only.
                For Each action As UserData.StatusActionsRow In {booked, moved, cancelled, confirmation, movedMail}
                    db.StatusActions.FindByUID(action.UID).Delete()
                Next
                crm.GlobalApp.SaveSystemData()
            End Try
        End Using
    End Sub

    Private Shared Sub BookAndCancel()
        Dim start As Date = Today.AddDays(3).AddHours(10)
        Dim diary As crm.DiaryScheduler = OpenDiary()
        Using services As New ServicesServer
            Dim mi As Object = crm.My.MySettings.Default("crmCommon_sollaVik_MI")
            services.PointSetting(GetType(crm.GlobalFunctions).Assembly, "crm.My.MySettings", "crmCommon_sollaVik_MI")
            Try
                Answer(Sub() ClickTool(diary, "Add Appointment for"), Book(start))
                Assert.Empty(Messages)
                Dim mail As String = File.ReadAllText(Directory.GetFiles(Path.Combine(services.Folder, "mail")).Single)
                Assert.Contains("To: diaryappt@example.com", mail)
                Assert.Contains("We look forward to seeing you.", mail)
                Dim task As ClientDataSet.ClientTasksRow = crm.GlobalApp.ClientData.DB.ClientTasks.Rows.Cast(Of ClientDataSet.ClientTasksRow).Single(Function(t) t.Description = "Confirm the appointment")
                Assert.Equal(start.AddDays(-1), task.DateDue)
                Assert.Equal(CStr(CType(Booked(diary).Single.BindingListObject, DataRowView)("UID")), task.AppointmentUID)

                ' Opened in the reopened diary (as a double-click on it does) and moved a day on.
                diary = OpenDiary()
                Dim appointment As Infragistics.Win.UltraWinSchedule.Appointment = Booked(diary).Single
                appointment.IsSelected = True
                Answer(Sub() GetType(Infragistics.Win.UltraWinSchedule.UltraCalendarInfo).GetMethod("DisplayAppointmentDialog", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(diary.ultraCalendarInfo1, {appointment, Nothing}), Book(start.AddDays(1)))
                Assert.Empty(Messages)
                Assert.Equal(start.AddDays(1), appointment.StartDateTime)
                Assert.DoesNotContain("Confirm the appointment", Tasks)
                Assert.Contains("Confirm the new time", Tasks)
                mail = String.Join("", Directory.GetFiles(Path.Combine(services.Folder, "mail")).Select(AddressOf File.ReadAllText))
                Assert.Contains("Your appointment has moved.", mail)
            Finally
                crm.My.MySettings.Default("crmCommon_sollaVik_MI") = mi
            End Try
        End Using

        diary = OpenDiary()
        Dim kept As Infragistics.Win.UltraWinSchedule.Appointment = Booked(diary).Single
        Assert.Equal(start.AddDays(1), kept.StartDateTime)
        kept.IsSelected = True
        Answer(Sub() ClickTool(diary, "Cancel Appointment"), reply:=DialogResult.Yes)
        Assert.Contains("Rebook the appointment", Tasks)
        MoveTo(Of crm.Start)("Start")
        Assert.Empty(Booked(OpenDiary()))
    End Sub

    ''' <summary>
    ''' In his own diary (the owner box names him in full, not by his log-in name) the user may
    ''' work on appointments; one booked and cancelled before the diary is saved is gone, with the
    ''' question the only message.
    ''' </summary>
    <Fact>
    Public Sub NewAppointmentInOwnDiaryIsCancelledBeforeItIsSaved()
        Assert.True(crm.GlobalApp.LoadClient(NewClient("Diarynew").ClientRef))
        Dim diary As crm.DiaryScheduler = OpenDiary()
        Assert.NotEqual("Alex Admin", crm.GlobalApp.CurrentUser.User_Name)
        Assert.True(diary.ultraCalendarInfo1.AppointmentActionsEnabled)
        Answer(Sub() ClickTool(diary, "Add Appointment for"), Book(Today.AddDays(2).AddHours(9)))
        Assert.Empty(Messages)
        Dim isNew As Func(Of Infragistics.Win.UltraWinSchedule.Appointment, Boolean) = Function(a) a.Subject.Contains("Mr J Diarynew")
        diary.ultraCalendarInfo1.Appointments.Cast(Of Infragistics.Win.UltraWinSchedule.Appointment).Single(isNew).IsSelected = True
        Answer(Sub() ClickTool(diary, "Cancel Appointment"), reply:=DialogResult.Yes)
        Assert.Equal({"Are you sure you wish to cancel the selected appointment(s)?"}, Messages)
        Assert.Empty(diary.ultraCalendarInfo1.Appointments.Cast(Of Infragistics.Win.UltraWinSchedule.Appointment).Where(isNew))
        MoveTo(Of crm.Start)("Start")
        Assert.Empty(OpenDiary().ultraCalendarInfo1.Appointments.Cast(Of Infragistics.Win.UltraWinSchedule.Appointment).Where(isNew))
    End Sub

    ''' <summary>
    ''' A complaint added on the client's admin screen is listed there with its dates and saved
    ''' with the client; the complaints list of all clients shows it, opening it there shows what
    ''' was entered, and closed there it leaves the list of open complaints.
    ''' </summary>
    <Fact>
    Public Sub ComplaintIsSavedAndReopened()
        Assert.True(crm.GlobalApp.LoadClient(NewClient("Complainer").ClientRef))
        Dim admin As crm.ClientAdmin = MoveTo(Of crm.ClientAdmin)("ClientAdmin")
        Answer(Sub() admin.Complaint1.NewItem.PerformClick(), Function(f)
                                                                  Dim detail As crm.ComplaintDetail = TryCast(f, crm.ComplaintDetail)
                                                                  If detail Is Nothing Then Return False
                                                                  detail.Detail.Text = "The advice was not explained"
                                                                  ' Typed text reaches the complaint when the box is left.
                                                                  detail.Detail.DataBindings(0).WriteValue()
                                                                  detail.Status.SelectedItem = "Open"
                                                                  detail.cboCompType.SelectedItem = "Misleading advice"
                                                                  detail.CloseWin.PerformClick()
                                                                  Return True
                                                              End Function)
        Assert.Empty(Messages)
        ' Every cell of the new complaint is read, as the grid paints it.
        Dim cells As List(Of Object) = admin.Complaint1.ComGrid1.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value).ToList
        Assert.Equal(Today, CDate(cells(admin.Complaint1.ComGrid1.Columns("Created_Date").Index)).Date)

        Dim list As crm.AdminComplaints = MoveTo(Of crm.AdminComplaints)("AdminComplaints")
        Dim grid As DataGridView = list.Complaint1.ComGrid1
        Dim row As Integer = Column(grid, "Salutation").IndexOf("Mr J Complainer")
        Assert.True(row >= 0, String.Join(",", Column(grid, "Salutation")))
        grid.CurrentCell = grid.Rows(row).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        Dim shown As String = Nothing, type As String = Nothing
        Answer(Sub() list.Complaint1.OpenItem.PerformClick(), Function(f)
                                                                   Dim detail As crm.ComplaintDetail = TryCast(f, crm.ComplaintDetail)
                                                                   If detail Is Nothing Then Return False
                                                                   shown = detail.Detail.Text
                                                                   type = detail.cboCompType.Text
                                                                   detail.Status.SelectedItem = "Closed"
                                                                   detail.CloseWin.PerformClick()
                                                                   Return True
                                                               End Function)
        Assert.Empty(Messages)
        Assert.Equal("The advice was not explained", shown)
        Assert.Equal("Misleading advice", type)
        Assert.DoesNotContain("Mr J Complainer", Column(grid, "Salutation"))
    End Sub

    ''' <summary>
    ''' An ad-hoc report picked from the client record views, with the fields chosen, runs
    ''' its query and writes the rows entered (a case with its provider) to its results file.
    ''' </summary>
    <Fact>
    Public Sub ReportQueryReturnsTheRowsEntered()
        Dim c As Client = NewClient("Reportsmith")
        c.DB.ClientProducts(0).Provider = "Halifax"
        c.DB.ClientProducts(0).NewBusiness = True
        c.DB.ClientProducts(0).Application_Date = Today
        Assert.True(c.Save(False, "", False), c.m_lastError)

        Dim adhoc As crm.ReportsAdhock = MoveTo(Of crm.ReportsAdhock)("ReportsAdhock")
        Dim tree As TreeView = Named(Of TreeView)(adhoc, "TreeViewReportLists")
        tree.SelectedNode = tree.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "By Client Record").Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Products")
        Dim control As crmReports.ReportControl = Named(Of crmReports.ReportControl)(adhoc, "ReportControl1")
        Dim report As crmReports.KeyReporting.Report = control.SelectedReport
        Dim fields As ListBox = Named(Of ListBox)(control, "AvaliableFieldsListBox")
        For Each name As String In New String() {"Salutation", "Provider"}
            fields.ClearSelected()
            fields.SelectedItem = fields.Items.Cast(Of crmReports.KeyReporting.Field).First(Function(f) f.Name = name)
            Named(Of Button)(control, "Button4").PerformClick()
        Next
        Dim results As String = Path.Combine(Path.GetTempPath, report.Name & ".csv")
        If File.Exists(results) Then File.Delete(results)
        Answer(Sub() Named(Of Button)(control, "ButtonRun").PerformClick())
        Dim lines As String() = File.ReadAllLines(results)
        Assert.Contains(lines, Function(l) l.Contains("Mr J Reportsmith") AndAlso l.Contains("Halifax"))
    End Sub

    ''' <summary>
    ''' A fixed report of a Reports section, with no Crystal file, runs to Excel, whose window
    ''' shows a row for each client's new-business case.
    ''' </summary>
    <Fact>
    Public Sub FixedReportShowsEachClientsCaseInExcel()
        For Each surname As String In New String() {"Sheetley", "Sheetman"}
            Dim c As Client = NewClient(surname)
            c.DB.ClientProducts(0).Provider = "Halifax"
            c.DB.ClientProducts(0).NewBusiness = True
            c.DB.ClientProducts(0).Application_Date = Today
            Assert.True(c.Save(False, "", False), c.m_lastError)
        Next

        Dim section As crm.ReportsSection = MoveTo(Of crm.ReportsSection)("ReportsSection2")
        section.rList.SelectedItem = section.rList.Items.Cast(Of crmReports.crmReports.Report).First(Function(r) r.Description = "New business written")
        Answer(Sub() section.btnExcel.PerformClick(), Function(f) f.Text.EndsWith(" - Excel"))
        Assert.Empty(Messages)
        Dim excel As Form = Application.OpenForms.Cast(Of Form).Single(Function(f) f.Text.EndsWith(" - Excel"))
        Dim surnames As List(Of String) = Column(GridIn(excel), "B")
        excel.Close()
        Assert.Equal("Surname", surnames(0))
        Assert.Contains("Sheetley", surnames)
        Assert.Contains("Sheetman", surnames)
    End Sub

    ''' <summary>
    ''' A receipt entered for a provider lists the commission due from it; allocated in full
    ''' to that commission (full payment received, as ticked) and reconciled, it leaves the receipts to reconcile
    ''' and is listed with the month's reconciled receipts, and the commission is no longer due.
    ''' </summary>
    <Fact>
    Public Sub CommissionReceiptIsAllocatedAndReconciled()
        Dim c As Client = NewClient("Paysmith")
        c.DB.ClientProducts(0).Provider = "Nationwide"
        c.CreateCommission(c.DB.ClientProducts(0).ID, 320, "Proc Fee")
        Assert.True(c.Save(False, "", False), c.m_lastError)

        Dim screen As crm.CommissionReceipts = MoveTo(Of crm.CommissionReceipts)("CommissionReceipts")
        screen.NewReceipt.PerformClick()
        Dim receipt As DataRowView = DirectCast(screen.ReceiptsGrid.CurrentRow.DataBoundItem, DataRowView)
        receipt("Provider") = "Nationwide"
        receipt("Amount_Recieved") = 320
        receipt("Reference") = "BACS 77"
        receipt.EndEdit()
        screen.ReceiptsGrid.CurrentCell = screen.ReceiptsGrid.CurrentRow.Cells(screen.colProvider.Index)
        Dim dueRow As DataGridViewRow = screen.DueGrid.Rows.Cast(Of DataGridViewRow).Single(Function(r) DataAccess.dbnonull(r.Cells(screen.colDueSurname.Index).Value) = "Paysmith")
        screen.DueGrid.CurrentCell = dueRow.Cells(screen.colDueSurname.Index)
        Answer(Sub() screen.Allocate.PerformClick(), Function(f)
                                                         Dim allocation As crm.AllocationDetail = TryCast(f, crm.AllocationDetail)
                                                         If allocation Is Nothing Then Return False
                                                         allocation.SaveData.PerformClick()
                                                         Return True
                                                     End Function)
        Assert.Empty(Messages)
        Dim allocated As DataRowView = DirectCast(screen.AllocationsGrid.Rows(0).DataBoundItem, DataRowView)
        Assert.Equal("Mr J Paysmith", allocated("Client"))
        Assert.Equal(320D, CDec(allocated("Amount")))

        ' Allocated in full: reconciled without a question.
        Answer(Sub() screen.ReconcileReceipt.PerformClick())
        Assert.Empty(Messages)
        Assert.Equal(0, screen.ReceiptsGrid.Rows.Count)
        Assert.DoesNotContain(screen.DueGrid.Rows.Cast(Of DataGridViewRow), Function(r) DataAccess.dbnonull(r.Cells(screen.colDueSurname.Index).Value) = "Paysmith")

        Dim reconciled As crm.CommissionReconciled = MoveTo(Of crm.CommissionReconciled)("CommissionReconciled")
        reconciled.btnShow.PerformClick()
        Assert.Equal("BACS 77", CType(reconciled.ReceiptsGrid.DataSource, DataTable).Rows.Cast(Of DataRow).Single()("Reference"))
        Assert.Equal(320.0.ToString("c"), reconciled.txtTotal.Text)
    End Sub

    ''' <summary>
    ''' A client's open sale is in the new-business pipeline; opened there, its client is
    ''' loaded and the program moves on to the client's fact find or products.
    ''' </summary>
    <Fact>
    Public Sub PipelineListsTheOpenSaleAndOpensItsClient()
        Dim c As Client = NewClient("Pipesmith")
        Dim screen As crm.AdminNewBusiness2 = MoveTo(Of crm.AdminNewBusiness2)("AdminNewBusiness")
        Dim list As crm.ViewSalesPipelineList = screen.ViewSalesPipelineAdmin1.ViewSalesPipelineList1
        Dim sale As DataRow = list.Data.Rows.Cast(Of DataRow).Single(Function(r) CStr(r("ClientRef")) = c.ClientRef)
        list.SelectedRow = sale
        Assert.True(screen.ViewSalesPipelineAdmin1.btnOpenSale.Enabled)
        Answer(Sub() screen.ViewSalesPipelineAdmin1.btnOpenSale.PerformClick())
        Assert.Equal(c.ClientRef, crm.GlobalApp.ClientData.ClientRef)
        Assert.Equal(CStr(sale("UID")), crm.GlobalApp.ClientData.CurrentSalesInfoUID)
        Assert.IsNotType(Of crm.AdminNewBusiness2)(crm.Main.CurrentScreen)
    End Sub

    ''' <summary>
    ''' A case whose review falls in the period is found for its advisor; a case reviewed
    ''' later is not.
    ''' </summary>
    <Fact>
    Public Sub ReviewSearchFindsTheCasesDueInThePeriod()
        For Each due As KeyValuePair(Of String, Integer) In {New KeyValuePair(Of String, Integer)("Reviewsoon", 3), New KeyValuePair(Of String, Integer)("Reviewlater", 60)}
            Dim c As Client = NewClient(due.Key)
            c.DB.ClientProducts(0).Advisor = crm.GlobalApp.CurrentUser.UserRef
            c.DB.ClientProducts(0).Holder = due.Key
            c.DB.ClientProducts(0).Next_Review_Date = Today.AddDays(due.Value)
            Assert.True(c.Save(False, "", False), c.m_lastError)
        Next
        Dim screen As crm.AdminReview = MoveTo(Of crm.AdminReview)("AdminReviews")
        screen.cboAdvisor.Text = crm.GlobalApp.CurrentUser.User_Name
        screen.btnSearch.PerformClick()
        Dim holders As List(Of String) = Column(screen.ReviewGrid, "Holder")
        Assert.Contains("Reviewsoon", holders)
        Assert.DoesNotContain("Reviewlater", holders)
        Assert.True(screen.btnOpen.Enabled)
    End Sub

    ''' <summary>
    ''' An introducer added in the contacts directory is found by its name; the work it has
    ''' introduced that is still in progress is listed for it.
    ''' </summary>
    <Fact>
    Public Sub IntroducerIsAddedFoundAndListsItsWork()
        Dim screen As crm.AdminContacts = MoveTo(Of crm.AdminContacts)("AdminContacts")
        Dim directory As crm.ContactSelection = screen.ContactSelection1
        Answer(Sub() directory.NewContact.PerformClick(), Function(f)
                                                               Dim detail As crm.ContactDetail = TryCast(f, crm.ContactDetail)
                                                               If detail Is Nothing Then Return False
                                                               detail.TypeList.SelectedItem = "Introducer"
                                                               detail.CompName.Text = "Acme Introductions"
                                                               detail.Contact_Name.Text = "Ann Intro"
                                                               detail.OKButton.PerformClick()
                                                               Return True
                                                           End Function)
        Assert.Empty(Messages)
        Dim contactRef As String = crm.GlobalApp.Contacts.ContactRef
        Dim c As Client = NewClient("Introsmith")
        c.DB.ClientProducts(0).Introducer = contactRef
        c.DB.ClientProducts(0).NewBusiness = True
        Assert.True(c.Save(False, "", False), c.m_lastError)

        directory.CompanyNameSearch.Text = "Acme Intro"
        directory.Search.PerformClick()
        Dim grid As DataGridView = GridIn(directory.ContactsResultsPanel)
        Dim row As Integer = Column(grid, "ContactRef").IndexOf(contactRef)
        Assert.True(row >= 0)
        grid.Rows(row).Selected = True
        Dim work As DataView = Nothing
        Answer(Sub() directory.ViewProducts.PerformClick(), Function(f)
                                                                 Dim introduced As crm.ContactsWork = TryCast(f, crm.ContactsWork)
                                                                 If introduced Is Nothing Then Return False
                                                                 work = TryCast(introduced.WorkGrid.DataSource, DataView)
                                                                 introduced.Close()
                                                                 Return True
                                                             End Function)
        Assert.Equal({c.ClientRef}, work.Cast(Of DataRowView).Select(Function(r) CStr(r("ClientRef"))))
    End Sub

    ''' <summary>
    ''' Copy in the contacts directory copies the contact chosen in the results, also when
    ''' that is the last of two contacts added in a row.
    ''' </summary>
    <Fact>
    Public Sub ContactChosenInTheDirectoryIsTheOneCopied()
        Dim screen As crm.AdminContacts = MoveTo(Of crm.AdminContacts)("AdminContacts")
        Dim directory As crm.ContactSelection = screen.ContactSelection1
        For Each name As String In {"Copyco Alpha", "Copyco Beta"}
            Answer(Sub() directory.NewContact.PerformClick(), Function(f)
                                                                   Dim detail As crm.ContactDetail = TryCast(f, crm.ContactDetail)
                                                                   If detail Is Nothing Then Return False
                                                                   detail.TypeList.SelectedItem = "Solicitor"
                                                                   detail.CompName.Text = name
                                                                   detail.Contact_Name.Text = "Sol " & name
                                                                   detail.OKButton.PerformClick()
                                                                   Return True
                                                               End Function)
        Next
        directory.CompanyNameSearch.Text = "Copyco"
        directory.Search.PerformClick()
        Dim grid As DataGridView = GridIn(directory.ContactsResultsPanel)
        grid.Rows(Column(grid, "Company_Name").IndexOf("Copyco Beta")).Selected = True
        Answer(Sub() directory.CopyContact.PerformClick(), reply:=DialogResult.Yes)
        directory.Search.PerformClick()
        Dim companies As List(Of String) = Column(GridIn(directory.ContactsResultsPanel), "Company_Name")
        companies.Sort()
        Assert.Equal({"Copyco Alpha", "Copyco Beta", "Copyco Beta"}, companies)
    End Sub

    ''' <summary>
    ''' A firm added on the compliance screen is kept with its branch; an advisor audit
    ''' raised on it is listed among the open audits.
    ''' </summary>
    <Fact>
    Public Sub FirmIsAddedAndItsAuditListedAsOpen()
        Dim screen As crm.AdminCompliance = MoveTo(Of crm.AdminCompliance)("AdminCompliance")
        Answer(Sub() screen.NewFirm.PerformClick(), Function(f)
                                                         If Not TypeOf f Is crm.FirmDetail Then Return False
                                                         Named(Of TextBox)(f, "txtBranch").Text = "Northfirm"
                                                         Named(Of TextBox)(f, "txtCompanyName").Text = "North Brokers"
                                                         f.DialogResult = DialogResult.OK
                                                         Return True
                                                     End Function)
        Assert.Empty(Messages)
        Dim row As Integer = Column(screen.FirmsGrid, "Branch").IndexOf("Northfirm")
        Assert.True(row >= 0)
        screen.FirmsGrid.CurrentCell = screen.FirmsGrid.Rows(row).Cells(screen.colBranch.Index)
        Answer(Sub() screen.OpenFirm.PerformClick(), Function(f)
                                                          If Not TypeOf f Is crm.FirmDetail Then
                                                              If TypeOf f Is crm.AdvisorAuditDetail Then f.DialogResult = DialogResult.OK : Return True
                                                              Return False
                                                          End If
                                                          Assert.Equal("North Brokers", Named(Of TextBox)(f, "txtCompanyName").Text)
                                                          Dim firm As crm.FirmDetail = CType(f, crm.FirmDetail)
                                                          firm.TabControl1.SelectedTab = firm.TabAudits
                                                          firm.AdvisorAudits.NewAudit.PerformClick()
                                                          f.DialogResult = DialogResult.OK
                                                          Return True
                                                      End Function)
        Assert.Empty(Messages)
        Assert.Contains("Northfirm", Column(screen.OpenAudits.AuditGrid, "Branch"))
    End Sub

    ''' <summary>
    ''' An advert file added to the system is listed on the promotions screen and renamed in
    ''' its settings; the advert file is fetched from the advert site, and the advert window shows
    ''' its adverts in turn.
    ''' </summary>
    <Fact>
    Public Sub AdvertIsListedRenamedAndShownInTurn()
        Dim images As New List(Of Byte())
        For Each width As Integer In New Integer() {120, 80}
            Using picture As New Bitmap(width, 40), stream As New MemoryStream
                picture.Save(stream, Imaging.ImageFormat.Png)
                images.Add(stream.ToArray)
            End Using
        Next
        Dim file As String = Path.Combine(Path.GetTempPath, "springoffer.png")
        IO.File.WriteAllBytes(file, images(0))
        ' What the new button does once the file is picked and described.
        Assert.True(crm.GlobalApp.User.ImportDoc(file, "Spring offer", True))
        crm.GlobalApp.SaveSystemData()

        Dim screen As crm.MarketingPromotions = MoveTo(Of crm.MarketingPromotions)("MarketingPromotions")
        Dim grid As DataGridView = screen.Templates1.TemplateGrid
        Dim row As Integer = Column(grid, "Description").IndexOf("Spring offer")
        Assert.True(row >= 0)
        grid.CurrentCell = grid.Rows(row).Cells(0)
        Answer(Sub() screen.Templates1.btnProperties.PerformClick(), Function(f)
                                                                          Dim detail As crm.AdvertDetal = TryCast(f, crm.AdvertDetal)
                                                                          If detail Is Nothing Then Return False
                                                                          detail.Description.Text = "Spring offer 2"
                                                                          detail.Close()
                                                                          Return True
                                                                      End Function)
        Assert.Contains("Spring offer 2", Column(screen.Templates1.TemplateGrid, "Description"))

        ' With no advert file the program fetches its CD version's file from the advert site.
        Using services As New ServicesServer
            Dim site As Object = crm.My.MySettings.Default("AdvertsURL")
            services.PointSetting(GetType(crm.GlobalFunctions).Assembly, "crm.My.MySettings", "AdvertsURL")
            Dim feed As New crm.Adverts
            feed.AddAdvert("Spring offer", "http:\\", "springoffer.png", images(0))
            feed.AddAdvert("Summer offer", "http:\\", "summeroffer.png", images(1))
            Directory.CreateDirectory(Path.Combine(services.Folder, "site", "adverts"))
            feed.SaveToFile(Path.Combine(services.Folder, "site", "adverts", CInt(crm.GlobalApp.User.UserSettings.GetCDversion) & ".xml"))
            IO.File.Delete(crm.FileLocations.ConfigFilePath & "adverts.xml")
            Try
                Using download As New crm.FrmAdvert
                    download.DownLoadNewFile()
                End Using
            Finally
                crm.My.MySettings.Default("AdvertsURL") = site
            End Try
        End Using
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("TheKey").SetValue("Counter", 0)
        Dim shown As New List(Of Integer)
        For i As Integer = 1 To 3
            Using advert As New crm.FrmAdvert
                Answer(Sub() advert.ShowDialog(), Function(f)
                                                      shown.Add(advert.PictureAdvert.Image.Width)
                                                      f.Close()
                                                      Return True
                                                  End Function)
            End Using
        Next
        Assert.Equal({120, 80, 120}, shown)
    End Sub

    ''' <summary>
    ''' A letter mail shot over the two clients whose reviews fall in the period makes a
    ''' letter from the template for each, filed with its client, and a follow-up task for each.
    ''' </summary>
    <Fact>
    Public Sub MailShotOverTwoClientsMakesTwoDocumentsAndTwoTasks()
        Dim refs As New List(Of String)
        For Each surname As String In New String() {"Mailone", "Mailtwo"}
            Dim c As Client = NewClient(surname)
            c.DB.Client(0).Allow_Contact_Via_Mail_1 = "Yes"
            c.DB.ClientProducts(0).Next_Review_Date = Today.AddDays(2)
            c.DB.ClientProducts(0).Advisor = crm.GlobalApp.CurrentUser.UserRef
            Assert.True(c.Save(False, "", False), c.m_lastError)
            refs.Add(c.ClientRef)
        Next
        Dim template As String = Path.Combine(Path.GetTempPath, "reviewletter.doc")
        File.WriteAllText(template, "Dear client," & vbLf & "Your review is due.")
        Assert.True(crm.GlobalApp.User.ImportDoc(template, "Review letter", False))
        crm.GlobalApp.SaveSystemData()

        Dim screen As crm.Mailshot.MarketingMailShotReportSelector = MoveTo(Of crm.Mailshot.MarketingMailShotReportSelector)("MarketingMailShot")
        screen.RbReview.Checked = True
        screen.EndDate.Value = Today.AddDays(7)
        Dim listed As Integer
        Answer(Sub()
                   screen.ButtonRun.PerformClick()
                   ' The letters and tasks are made in the background; the end is told in a message.
                   Dim wait As Stopwatch = Stopwatch.StartNew
                   While Not Messages.Contains("Complete.") AndAlso wait.ElapsedMilliseconds < 60000
                       Application.DoEvents()
                       Threading.Thread.Sleep(50)
                   End While
               End Sub, Function(f)
                            If TypeOf f Is crm.ProgressBarWithCancel Then Return True
                            Dim detail As crm.Mailshot.MailShotDetail = TryCast(f, crm.Mailshot.MailShotDetail)
                            If detail Is Nothing Then Return False
                            listed = detail.ClientGrid.Rows.Count
                            detail.Template.Text = "Review letter"
                            detail.CreateComm.Checked = True
                            detail.CreateTask.Checked = True
                            detail.Action.Text = "Follow up the review letter"
                            detail.btnOK.PerformClick()
                            Return True
                        End Function)
        Assert.Equal(2, listed)
        Assert.Contains("Complete.", Messages)
        For Each ref As String In refs
            Dim c As New Client(crm.GlobalApp.DBsettings, crm.GlobalApp.CurrentUser.UserRef)
            c.SystemData = crm.GlobalApp.User
            c.UserDataDS = crm.GlobalApp.User.db
            Assert.True(c.Load(ref, ""))
            Assert.Equal("Review letter", DataAccess.dbnonull(c.DB.Documents.Rows.Cast(Of DataRow).Single()("Description")))
            Assert.Equal("Follow up the review letter", c.DB.ClientTasks.Rows.Cast(Of ClientDataSet.ClientTasksRow).Single().Description)
        Next
    End Sub

    ''' <summary>
    ''' A complaint closed on an earlier day, with the PII notified, keeps its closed date, its
    ''' PII tick and the PII date when it is opened again and closed.
    ''' </summary>
    <Fact>
    Public Sub ClosedComplaintOpenedAgainKeepsItsClosedDateAndPiiNotification()
        Assert.True(crm.GlobalApp.LoadClient(NewClient("Complainedbefore").ClientRef))
        Dim admin As crm.ClientAdmin = MoveTo(Of crm.ClientAdmin)("ClientAdmin")
        Dim closed As Date = Today.AddDays(-3)
        Answer(Sub() admin.Complaint1.NewItem.PerformClick(), Function(f)
                                                                  Dim detail As crm.ComplaintDetail = TryCast(f, crm.ComplaintDetail)
                                                                  If detail Is Nothing Then Return False
                                                                  detail.Status.SelectedItem = "Closed"
                                                                  detail.dteClosed.DateValue = closed
                                                                  detail.PIINotified.Checked = True
                                                                  detail.DatePIINotified.DateValue = closed
                                                                  detail.CloseWin.PerformClick()
                                                                  Return True
                                                              End Function)
        Assert.Empty(Messages)
        admin.Complaint1.FilterComplaint.SelectedItem = "All"
        Dim grid As DataGridView = admin.Complaint1.ComGrid1
        grid.CurrentCell = grid.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        Answer(Sub() admin.Complaint1.OpenItem.PerformClick(), Function(f)
                                                                   Dim detail As crm.ComplaintDetail = TryCast(f, crm.ComplaintDetail)
                                                                   If detail Is Nothing Then Return False
                                                                   detail.CloseWin.PerformClick()
                                                                   Return True
                                                               End Function)
        Assert.Empty(Messages)
        Dim complaint As ClientDataSet.ComplaintRow = crm.GlobalApp.ClientData.DB.Complaint(0)
        Assert.Equal(closed, complaint.Closed_Date.Date)
        Assert.True(complaint.PIINotified)
        Assert.Equal(closed, complaint.PIINotifiedDate.Date)
    End Sub

    ''' <summary>
    ''' An advert file fetched more than a week ago is due to be fetched again.
    ''' </summary>
    <Fact>
    Public Sub AdvertFileOlderThanAWeekIsFetchedAgain()
        Dim file As String = crm.FileLocations.ConfigFilePath & "adverts.xml"
        If Not IO.File.Exists(file) Then Call New crm.Adverts().SaveToFile(file)
        ' Mono reads a file's creation time from its last write.
        IO.File.SetCreationTime(file, Now.AddDays(-8))
        IO.File.SetLastWriteTime(file, Now.AddDays(-8))
        Try
            Assert.Equal(crm.returnState.New_File_Required, crm.FrmAdvert.CheckLocalFile)
        Finally
            IO.File.SetCreationTime(file, Now)
            IO.File.SetLastWriteTime(file, Now)
        End Try
    End Sub

End Class
