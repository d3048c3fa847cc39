Imports crmDBA

''' <summary>
''' The data layer's jobs on the WS path, through crmDBA's own classes as the program joins them,
''' against the crmWS stand-in.
''' </summary>
<Collection("crmWS")>
Public Class WSJobsTests

    Private ReadOnly m_Server As CrmWSServer

    Public Sub New(ByVal server As CrmWSServer)
        m_Server = server
    End Sub

    ''' <summary>
    ''' The program's start: a token for the user, the user data, the password checked on the
    ''' client.
    ''' </summary>
    Private Function LogIn() As SystemData
        Dim sd As New SystemData(m_Server.Setting, CrmWSServer.UserName, CrmWSServer.Password)
        Assert.True(sd.db IsNot Nothing, sd.m_lastError)
        Dim user As UserData.UsersRow = Nothing
        Dim check As New LoginUser(sd, CrmWSServer.UserName, CrmWSServer.Password, user)
        Assert.Equal(LoginStatus.OK, check.Status)
        Return sd
    End Function

    ''' <summary>
    ''' A client saved with a mortgage, a commission due on it and a task, as the screens make them.
    ''' </summary>
    Private Function NewClient(ByVal sd As SystemData, ByVal surname As String) As Client
        Dim c As New Client(m_Server.Setting, sd.CurrentUserRef)
        c.SystemData = sd
        c.UserDataDS = sd.db
        c.CreateClient("Mr", "John", surname, "", "", "")
        Dim productId As String = c.CreateProduct("Mortgage")
        c.CreateCommission(productId, 250, "Proc Fee")
        c.CreateTask(productId, "", "Chase valuation", "", 0, Today.ToString, sd.CurrentUserRef, "", "Normal", "Outstanding", Nothing, Nothing, Nothing, Nothing)
        Assert.True(c.Save(False, "", False), c.m_lastError)
        Return c
    End Function

    <Fact>
    Public Sub LogInGivesATokenKeptForTheDay()
        Dim token As New cLoginToken With {.m_DBvalue = m_Server.Setting}
        Assert.False(token.Login(m_Server.Setting, CrmWSServer.UserName, "wrong"))
        Assert.NotEmpty(token.LastError)
        Assert.True(token.Login(m_Server.Setting, CrmWSServer.UserName, CrmWSServer.Password))
        Dim issued As String = token.GetToken()
        Assert.NotEmpty(issued)
        ' A later start on the same day reuses the token without logging in again.
        Dim later As New cLoginToken With {.m_DBvalue = m_Server.Setting}
        Assert.Equal(issued, later.GetToken())
    End Sub

    <Fact>
    Public Sub UserDataLoadsAndANewUserIsSaved()
        Dim sd As SystemData = LogIn()
        Assert.Equal(CrmWSServer.UserName, sd.GetUser(sd.CurrentUserRef).User_Name)
        Dim user As UserData.UsersRow = sd.CreateUser()
        user.User_Name = "adviser" & user.UserRef
        user.EYP_Password = PassWord.GetHash("Other123")
        Assert.True(sd.Save())
        Dim again As SystemData = LogIn()
        Assert.Equal("adviser" & user.UserRef, again.GetUser(user.UserRef).User_Name)
    End Sub

    ''' <summary>
    ''' A saved client loads back whole; while its user has it open today, another user gets it
    ''' read-only with the name of the user who holds it.
    ''' </summary>
    <Fact>
    Public Sub ClientSavesLoadsBackAndIsReadOnlyForOthersWhileOpen()
        Dim sd As SystemData = LogIn()
        Dim ref As String = NewClient(sd, "Smith").ClientRef

        Dim other As New Client(m_Server.Setting, "another user")
        other.SystemData = sd
        Dim message As String = ""
        Assert.True(other.Load(ref, message), message)
        Assert.Equal("Smith", other.DB.Client(0).Surname_1)
        Assert.Equal(1, other.DB.ClientProducts.Rows.Count)
        Assert.Equal(1, other.DB.Commissions.Rows.Count)
        Assert.True(other.ClientReadOnly)

        Dim owner As New Client(m_Server.Setting, sd.CurrentUserRef)
        owner.SystemData = sd
        Assert.True(owner.Load(ref, message), message)
        Assert.False(owner.ClientReadOnly)
    End Sub

    ''' <summary>
    ''' A client's document: its file goes up with the client's save and comes back when the
    ''' document is opened in another session.
    ''' </summary>
    <Fact>
    Public Sub ClientDocumentGoesUpWithTheSaveAndComesBack()
        Dim sd As SystemData = LogIn()
        Dim c As Client = NewClient(sd, "Documented")
        Dim content As Byte() = Text.Encoding.UTF8.GetBytes("Notes for Mr Documented")
        Assert.True(c.ImportDoc(content, "txt", "Notes"))
        Dim file As String = m_Server.Setting.TempFilePath & c.DB.Documents(0).DocRef & "." & c.DB.Documents(0).ext
        Assert.True(c.Save(False, "", False), c.m_lastError)
        Assert.False(IO.File.Exists(file))

        Dim other As New Client(m_Server.Setting, sd.CurrentUserRef)
        other.SystemData = sd
        Dim message As String = ""
        Assert.True(other.Load(c.ClientRef, message), message)
        Assert.True(other.LoadDoc(other.DB.Documents(0), False))
        Assert.Equal(content, IO.File.ReadAllBytes(file))
    End Sub

    ''' <summary>
    ''' Deleting a client's only sale leaves a new current sale in its place.
    ''' </summary>
    <Fact>
    Public Sub DeletingTheOnlySaleStartsANewOne()
        Dim c As Client = NewClient(LogIn(), "Resold")
        Dim deleted As String = c.CurrentSalesInfoUID
        c.DeleteCurrentSale()
        Assert.NotEqual(deleted, c.CurrentSalesInfoRow().UID)
    End Sub

    ''' <summary>
    ''' The name check: clients found by first name and surname of either applicant.
    ''' </summary>
    <Fact>
    Public Sub SearchFindsAClientByName()
        Dim sd As SystemData = LogIn()
        Dim ref As String = NewClient(sd, "Searchable").ClientRef
        Dim found As DataSet = New Clients.Search(m_Server.Setting).GetClientList("John", "Searchable", sd, sd.GetUser(sd.CurrentUserRef))
        Assert.Equal(ref, found.Tables("Client").Rows(0)("ClientRef"))
    End Sub

    ''' <summary>
    ''' The task list (crmDBA's DiaryTasks query): the user's outstanding tasks due in the coming
    ''' week, with their client and product.
    ''' </summary>
    <Fact>
    Public Sub TaskListShowsTheOutstandingTasksOfAUser()
        Dim sd As SystemData = LogIn()
        Dim c As Client = NewClient(sd, "Tasked")
        Dim tasks As DataTable = New TasksList(m_Server.Setting, CrmWSServer.UserName, "Next 7 days", "All").Data.Tables(0)
        Dim rows() As DataRow = tasks.Select("ClientRef = '" & c.ClientRef & "'")
        Assert.Single(rows)
        Assert.Equal(c.DB.ClientProducts(0).ID, rows(0)("ProductID"))
        Assert.Equal("Chase valuation", rows(0)("Description"))
    End Sub

    ''' <summary>
    ''' The sales pipeline (crmDBA's PipelineSales query): the open sales of an advisor's clients.
    ''' </summary>
    <Fact>
    Public Sub PipelineListsTheOpenSalesOfAnAdvisor()
        Dim sd As SystemData = LogIn()
        Dim c As Client = NewClient(sd, "Pipelined")
        Dim sales As DataTable = New Clients.Search(m_Server.Setting).GetPipelineSales(CrmWSServer.UserName, "All", True, "").Tables("Pipeline")
        Dim rows() As DataRow = sales.Select("ClientRef = '" & c.ClientRef & "'")
        Assert.Single(rows)
        Assert.Equal(c.CurrentSalesInfoUID, rows(0)("UID"))
    End Sub

    ''' <summary>
    ''' Commission: a receipt is saved and loaded back, and the commission due on a client's
    ''' product is listed (crmDBA's CommissionsDue query) until it is paid.
    ''' </summary>
    <Fact>
    Public Sub CommissionReceiptsSaveAndCommissionDueIsListed()
        Dim sd As SystemData = LogIn()
        Dim c As Client = NewClient(sd, "Commissioned")
        Dim commission As New CommissionAccess(m_Server.Setting, sd.CurrentUserRef)
        Assert.True(commission.Load())
        Dim receiptId As String = commission.CreateReceipt()
        Assert.True(commission.Save())
        Assert.True(commission.Load())
        Assert.NotNull(commission.db.Receipts.FindByID(receiptId))

        Dim due As DataTable = commission.GetCommisionDue("All", "All", "", "", sd.CurrentUserRef).Tables("Commissions")
        Dim rows() As DataRow = due.Select("ClientRef = '" & c.ClientRef & "'")
        Assert.Single(rows)
        Assert.Equal(250.0, CDbl(rows(0)("Due_Amount")))
    End Sub

    ''' <summary>
    ''' A grid's layout: a user gets a copy of the default layout, changes it, and finds the change
    ''' on the next load.
    ''' </summary>
    <Fact>
    Public Sub GridLayoutChangedByAUserLoadsBack()
        Dim sd As SystemData = LogIn()
        Dim grids As New GridConfig(m_Server.Setting, sd.CurrentUserRef)
        grids.GridConfigDataSet._GridConfig.AddGridConfigRow(7001, "Test results", "<GridColumns />", DataAccess.uniqueKey(), sd.CurrentUserRef, Now, sd.CurrentUserRef, Now)
        Assert.True(grids.SaveGridConfig(sd.CurrentUserRef))
        grids.AddUserGridConfigRows(sd.CurrentUserRef)
        Assert.True(grids.LoadGridConfig(sd.CurrentUserRef))
        grids.UpdateUserGridConfig(7001, sd.CurrentUserRef, "<GridColumns><ConfigurableColumns /></GridColumns>")
        Assert.True(grids.SaveGridConfig(sd.CurrentUserRef))

        Dim again As New GridConfig(m_Server.Setting, sd.CurrentUserRef)
        Assert.Equal("<GridColumns><ConfigurableColumns /></GridColumns>", again.GetUserConfigXML(7001, sd.CurrentUserRef))
        Assert.Equal("<GridColumns />", again.GetSystemConfigXML(7001))
    End Sub

    <Fact>
    Public Sub ContactIsSavedLoadedBackAndFound()
        Dim sd As SystemData = LogIn()
        Dim contacts As New Contacts(m_Server.Setting, sd.CurrentUserRef)
        Dim contact As ContactData.ContactsRow = contacts.CreateContact("Solicitor")
        contact.Contact_Name = "Ann Law"
        contact.Company_Name = "Law & Co"
        contact.Status = "Active"
        Assert.True(contacts.Save())

        Dim again As New Contacts(m_Server.Setting, sd.CurrentUserRef)
        Assert.True(again.LoadContact(contact.ContactRef))
        Assert.Equal("Ann Law", again.GetContactRow().Contact_Name)
        Dim found As DataSet = again.SearchForContacts("Solicitor", "Law & Co")
        Assert.Equal(contact.ContactRef, found.Tables(0).Rows(0)("ContactRef"))
    End Sub

    ''' <summary>
    ''' The diary (crmResources' appointment SQL): an appointment added, moved and cancelled.
    ''' </summary>
    <Fact>
    Public Sub DiaryAppointmentIsAddedMovedAndCancelled()
        Dim sd As SystemData = LogIn()
        Dim diary As New Diary(m_Server.Setting)
        diary.FillDiaryDataSetByUserRef(sd.CurrentUserRef)
        Dim appointment As DiaryDataSet.AppointmentsRow = diary.DiaryDataSet.Appointments.NewAppointmentsRow
        appointment.Subject = "Review with Mr O'Neill"
        appointment.StartDateTime = Today.AddHours(10)
        appointment.EndDateTime = Today.AddHours(11)
        appointment.AllDayEvent = False
        appointment.ReminderEnabled = False
        appointment.ReminderInterval = 0
        appointment.ReminderUnits = 0
        appointment.UserRef = sd.CurrentUserRef
        appointment.EntryId = DataAccess.uniqueKey()
        diary.DiaryDataSet.Appointments.AddAppointmentsRow(appointment)
        diary.UpdateDiaryDataSet()

        Dim saved As DiaryDataSet.AppointmentsRow = diary.DiaryDataSet.Appointments.Select("Subject = 'Review with Mr O''Neill'")(0)
        saved.StartDateTime = Today.AddHours(14)
        saved.EndDateTime = Today.AddHours(15)
        diary.UpdateDiaryDataSet()
        diary.FillDiaryDataSetByUserRef(sd.CurrentUserRef)
        Assert.Equal(Today.AddHours(14), diary.DiaryDataSet.Appointments.Select("Subject = 'Review with Mr O''Neill'")(0)("StartDateTime"))

        diary.DiaryDataSet.Appointments.Select("Subject = 'Review with Mr O''Neill'")(0).Delete()
        diary.UpdateDiaryDataSet()
        diary.FillDiaryDataSetByUserRef(sd.CurrentUserRef)
        Assert.Empty(diary.DiaryDataSet.Appointments.Select("Subject = 'Review with Mr O''Neill'"))
    End Sub

    ''' <summary>
    ''' An appointment saved while the server can't be reached stays pending, and the next save
    ''' stores it.
    ''' </summary>
    <Fact>
    Public Sub DiaryAppointmentSavedWhileTheServerIsDownIsStoredByTheNextSave()
        Dim sd As SystemData = LogIn()
        Dim setting As New DataAccess.DBSetting(m_Server.Setting.ConnectString, m_Server.Setting.TempFilePath) With {.Name = m_Server.Setting.Name, .Method = "WS"}
        Dim diary As New Diary(setting)
        diary.FillDiaryDataSetByUserRef(sd.CurrentUserRef)
        Dim appointment As DiaryDataSet.AppointmentsRow = diary.DiaryDataSet.Appointments.NewAppointmentsRow
        appointment.Subject = "Offline review"
        appointment.StartDateTime = Today.AddHours(9)
        appointment.EndDateTime = Today.AddHours(10)
        appointment.AllDayEvent = False
        appointment.ReminderEnabled = False
        appointment.ReminderInterval = 0
        appointment.ReminderUnits = 0
        appointment.UserRef = sd.CurrentUserRef
        appointment.EntryId = DataAccess.uniqueKey()
        diary.DiaryDataSet.Appointments.AddAppointmentsRow(appointment)
        setting.ConnectString = "http://127.0.0.1:1/"
        diary.UpdateDiaryDataSet()

        setting.ConnectString = m_Server.Setting.ConnectString
        diary.UpdateDiaryDataSet()
        diary.FillDiaryDataSetByUserRef(sd.CurrentUserRef)
        Assert.Single(diary.DiaryDataSet.Appointments.Select("Subject = 'Offline review'"))
    End Sub

    ''' <summary>
    ''' The data import wizard's run: an XML lead mapped onto the Clients table by its column names
    ''' becomes a client of the chosen advisor that loads like any other.
    ''' </summary>
    <Fact>
    Public Sub ImportedLeadBecomesAClientOfTheAdvisor()
        Dim sd As SystemData = LogIn()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), DataAccess.uniqueKey() & ".xml")
        IO.File.WriteAllText(file, "<Lead><Title_1>Mrs</Title_1><FirstName_1>Ann</FirstName_1><Surname_1>Imported</Surname_1>" &
                                   "<Home_Tel_No_1>01234 567890</Home_Tel_No_1><Lead_Received>2024-03-01</Lead_Received><Referrer>web</Referrer></Lead>")
        Try
            Dim import As New DataImport(m_Server.Setting)
            import.XMLSettings.FileName = file
            import.GetDestinationTables()
            Dim tableMapping As DataImportDataSet.TableMappingsRow = import.GetTableMappings()(0)
            tableMapping.DestinationVirtualTableName = "Clients"
            For Each column As DataImportDataSet.ColumnMappingsRow In import.GetColumnMappingsBySourceTableName(tableMapping.SourceTableName)
                Dim destination As DataImportDataSet.DestinationColumnsRow = import.GetDestinationColumnByVirtualTableNameVirtualColumnName("Clients", column.SourceColumnName)
                If destination IsNot Nothing Then column.DestinationVirtualColumnName = destination.VirtualColumnName
            Next
            Assert.Equal(5, import.GetColumnMappingsBySourceTableName(tableMapping.SourceTableName, True).Length)

            Assert.Equal(1, import.ImportDataFromDataSource(sd.CurrentUserRef, sd.CurrentUserRef))
            Dim found As DataSet = New Clients.Search(m_Server.Setting).GetClientList("Ann", "Imported", sd, sd.GetUser(sd.CurrentUserRef))
            Dim c As New Client(m_Server.Setting, sd.CurrentUserRef)
            c.SystemData = sd
            Dim message As String = ""
            Assert.True(c.Load(CStr(found.Tables("Client").Rows(0)("ClientRef")), message), message)
            Assert.Equal("01234 567890", c.DB.Client(0).Home_Tel_No_1)
            Assert.Equal(New Date(2024, 3, 1), c.DB.Client(0).Lead_Received)
            Assert.Equal(sd.CurrentUserRef, c.DB.Client(0).Advisor)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    ''' <summary>
    ''' A mailshot over a report type with no condition of its own lists only the products of the
    ''' clients who may be contacted.
    ''' </summary>
    <Fact>
    Public Sub MailShotWithoutAConditionListsOnlyClientsWhoMayBeContacted()
        Dim sd As SystemData = LogIn()
        Dim willing As Client = NewClient(sd, "Willing")
        willing.DB.Client(0).Allow_Contact_Via_Mail_1 = "Yes"
        Assert.True(willing.Save(False, "", False), willing.m_lastError)
        Dim unwilling As Client = NewClient(sd, "Unwilling")
        Dim report As New Mailshot.MailShotReportInfo(Mailshot.MailShotReportType.CustomReport, "")
        Dim rows As DataTable = Mailshot.MailShotData.GetDataTableForMailShot(report, New IsoloatedStorageTextFileLogger, "")
        Assert.Single(rows.Select("ClientRef = '" & willing.ClientRef & "'"))
        Assert.Empty(rows.Select("ClientRef = '" & unwilling.ClientRef & "'"))
    End Sub

    ''' <summary>
    ''' A user limited to both their branch's work and their own is offered only the users of their
    ''' branch who share their work with them.
    ''' </summary>
    <Fact>
    Public Sub AUserLimitedToBranchAndOwnWorkIsOfferedNoUserOfAnotherBranch()
        Dim sd As SystemData = LogIn()
        Dim current As UserData.UsersRow = sd.GetUser(sd.CurrentUserRef)
        current.Branch = "North"
        current.View_BranchWorkOnly = True
        current.View_OwnWorkOnly = True
        Dim colleague As UserData.UsersRow = sd.CreateUser()
        colleague.Branch = "North"
        colleague.Viewable_by_list = sd.CurrentUserRef
        Dim elsewhere As UserData.UsersRow = sd.CreateUser()
        elsewhere.Branch = "South"
        elsewhere.Viewable_by_list = sd.CurrentUserRef
        Dim offered As List(Of String) = sd.GetUsers(False, False, False).Select(Function(u) u.UserRef).ToList()
        Assert.Contains(colleague.UserRef, offered)
        Assert.DoesNotContain(elsewhere.UserRef, offered)
    End Sub

    ''' <summary>
    ''' A call with a token the server no longer knows fails with the text that makes the data
    ''' layer log in again and retry.
    ''' </summary>
    <Fact>
    Public Sub AnExpiredTokenIsAnsweredAsATokenError()
        Dim ws As crmWS = DataAccess.GetWS(m_Server.Setting)
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Function() ws.ExecSQL2("expired", "UPDATE Users SET Notes = '' WHERE 1 = 0"))
        Assert.True(DataAccess.isTokenError(ex.Message), ex.Message)
    End Sub

End Class
