Imports System.IO
Imports crmDBA
Imports crm.Tests.ProgramFixture

''' <summary>
''' The client jobs run from the program's menu after the start: search clients and cases, add a
''' client, its contact and personal details, notes, overview and admin, export and import,
''' moving and reassigning, the data import wizard and the name check.
''' </summary>
<Collection("program")>
Public Class ClientJobsTests

    Private ReadOnly m_Program As ProgramFixture

    Public Sub New(ByVal program As ProgramFixture)
        m_Program = program
    End Sub

    ''' <summary>
    ''' Runs body, answering each window the program opens on its way (its message boxes and
    ''' dialogs) with answer; returns the titles of the windows it answered.
    ''' </summary>
    Private Shared Function Answered(ByVal answer As Action(Of Form), ByVal body As Action) As List(Of String)
        Dim titles As New List(Of String)
        ProgramFixture.Answering(Sub(f)
                                     ' The program's own "please wait" windows close by themselves.
                                     If TypeOf f Is crmDBA.SaveLoad Then Exit Sub
                                     Dim text As Reflection.FieldInfo = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                                     titles.Add(f.Text & If(text Is Nothing, "", ": " & CStr(text.GetValue(f))))
                                     answer(f)
                                 End Sub, body)
        Return titles
    End Function

    ''' <summary>
    ''' Closes each message box with OK (or a dialog as OK).
    ''' </summary>
    Private Shared Sub Ok(ByVal f As Form)
        f.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Opens the client list for a user given one more right on the user's details (being an
    ''' advisor, deleting, reassigning work); the right is taken back once the list is open.
    ''' </summary>
    Private Shared Function ClientListWithRight(ByVal right As String) As crm.ClientList2
        ' The logged-in user's row, and the same user in the users the screens list.
        Dim rows As DataRow() = {crm.GlobalApp.CurrentUser, crm.GlobalApp.User.db.Users.FindByUserRef(crm.GlobalApp.CurrentUser.UserRef)}
        Dim before As Object() = {rows(0)(right), rows(1)(right)}
        rows(0)(right) = True
        rows(1)(right) = True
        Try
            Return MoveTo(Of crm.ClientList2)("ClientList")
        Finally
            rows(0)(right) = before(0)
            rows(1)(right) = before(1)
        End Try
    End Function

    ''' <summary>
    ''' Runs a search on the client list, failing on any message it shows (a failed query).
    ''' </summary>
    Private Shared Function SearchClients(ByVal list As crm.ClientList2) As DataTable
        crm.GlobalFunctions.g_LastClientList = Nothing
        Assert.Empty(Answered(AddressOf Ok, Sub() list.Search.PerformClick()))
        Return crm.GlobalFunctions.g_LastClientList.Tables(0)
    End Function

    ''' <summary>
    ''' Adds a client on the new-client screen and returns its reference; the program moves on to
    ''' the client's contact screen.
    ''' </summary>
    Private Shared Function AddClient(ByVal title As String, ByVal firstName As String, ByVal surname As String) As String
        Dim screen As crm.NewClient = MoveTo(Of crm.NewClient)("NewClient")
        screen.Title1.Text = title
        screen.FirstName1.Text = firstName
        screen.Surname1.Text = surname
        Answered(AddressOf Ok, Sub() screen.btnCreate.PerformClick())
        Assert.IsAssignableFrom(Of crm.ClientContactAH)(crm.Main.CurrentScreen)
        Return crm.GlobalApp.ClientData.ClientRef
    End Function

    ''' <summary>
    ''' A client added on the new-client screen is saved with the names typed, and the
    ''' client search finds it by surname; the results are kept for the list's next opening.
    ''' </summary>
    <Fact>
    Public Sub NewClientIsSavedAndFoundByTheClientSearch()
        Dim clientRef As String = AddClient("Mr", "John", "Searchsmith")
        Assert.Equal("Searchsmith", crm.GlobalApp.ClientData.DB.Client(0).Surname_1)

        Dim list As crm.ClientList2 = MoveTo(Of crm.ClientList2)("ClientList")
        list.SearchSurname.Text = "Searchsm"
        list.Search.PerformClick()
        Dim found As DataTable = crm.GlobalFunctions.g_LastClientList.Tables(0)
        Assert.Equal(1, found.Rows.Count)
        Assert.Equal(clientRef, found.Rows(0)("ClientRef"))
        Assert.Equal("John", found.Rows(0)("FirstName_1"))

        ' Opened again, the list shows the last results once its timer has ticked.
        MoveTo(Of crm.ClientNotes)("ClientNotes")
        list = MoveTo(Of crm.ClientList2)("ClientList")
        Dim until As Date = Now.AddSeconds(5)
        While list.ClientSearchResultsPanel.Controls.OfType(Of DataGridView).Count = 0 AndAlso Now < until
            Application.DoEvents()
        End While
        Dim grid As DataGridView = list.ClientSearchResultsPanel.Controls.OfType(Of DataGridView).Single
        Assert.Equal(1, grid.Rows.Count)
        Assert.Equal(clientRef, CStr(grid.Rows(0).Cells("ClientRef").Value))
    End Sub

    ''' <summary>
    ''' A user with read-only access to client data is told so and gets no new-client screen.
    ''' </summary>
    <Fact>
    Public Sub ReadOnlyUserCannotAddAClient()
        MoveTo(Of crm.ClientList2)("ClientList")
        Dim before As Object = crm.GlobalApp.CurrentUser("ReadOnly_Access_To_Client_Data")
        crm.GlobalApp.CurrentUser.ReadOnly_Access_To_Client_Data = True
        Try
            Dim titles As List(Of String) = Answered(AddressOf Ok, Sub() crm.Main.MoveToScreen("NewClient", ""))
            Assert.Equal(New String() {"The Key: Sorry you do not have access to this part of the system"}, titles.ToArray)
            Assert.IsNotType(Of crm.NewClient)(crm.Main.CurrentScreen)
        Finally
            crm.GlobalApp.CurrentUser("ReadOnly_Access_To_Client_Data") = before
        End Try
    End Sub

    ''' <summary>
    ''' A client open read-only keeps its stored values: an edit is thrown away at the save, not
    ''' left on screen as if it were kept.
    ''' </summary>
    <Fact>
    Public Sub ReadOnlyClientsEditIsRejectedAtTheSave()
        AddClient("Mrs", "Rita", "Readsmith")
        Assert.True(crm.GlobalApp.SaveClient(False))
        crm.GlobalApp.ClientData.ClientReadOnly = True
        Try
            crm.GlobalApp.ClientData.DB.Client(0).Surname_1 = "Changed"
            Assert.True(crm.GlobalApp.SaveClient(False))
            Assert.Equal("Readsmith", crm.GlobalApp.ClientData.DB.Client(0).Surname_1)
        Finally
            crm.GlobalApp.ClientData.ClientReadOnly = False
        End Try
    End Sub

    ''' <summary>
    ''' The appointment button saves the contact screen and opens the diary page of the diary.
    ''' </summary>
    <Fact>
    Public Sub AppointmentOpensTheDiary()
        AddClient("Mr", "Abe", "Diarysmith")
        Dim screen As crm.ClientContactAH = DirectCast(crm.Main.CurrentScreen, crm.ClientContactAH)
        screen.ClientDetails1.HomeTel.Text = "01999 888777"
        Answered(AddressOf Ok, Sub() InvokeHandler(screen, "MakeAppointment_Click"))
        Dim diary As crm.AdminDiary = Assert.IsType(Of crm.AdminDiary)(crm.Main.CurrentScreen)
        Assert.Equal(1, diary.TabControl1.SelectedIndex)
        Assert.Equal("01999 888777", crm.GlobalApp.ClientData.DB.Client(0).Home_Tel_No_1)
    End Sub

    ''' <summary>
    ''' A text file is read with the delimiter its specification gives (written to Schema.ini
    ''' beside the file, where the text driver reads it), quoted fields kept whole.
    ''' </summary>
    <Fact>
    Public Sub TextSourceIsReadWithItsDelimiter()
        Dim folder As String = Path.Combine(m_Program.Folder, "Tab files " & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, "tabbed.txt")
        IO.File.WriteAllText(file, "Surname_1" & vbTab & "Notes" & vbCrLf & "Tabsmith" & vbTab & """a, b" & vbTab & "c""" & vbCrLf)
        Dim data As New DataImport.DataImportWizardData
        data.DataSource = DataImportWizardDataSource.CSV
        data.TextSettings.FullFileName = file
        data.TextSettings.Delimiter = "(TAB)"
        Dim table As DataTable = data.DataImport.GetDataFromDataSource("tabbed#txt", Nothing).Tables(0)
        Assert.Equal(New String() {"Surname_1", "Notes"}, table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray)
        Assert.Equal(1, table.Rows.Count)
        Assert.Equal("a, b" & vbTab & "c", table.Rows(0)("Notes"))
        Assert.True(IO.File.Exists(Path.Combine(folder, "Schema.ini")))
    End Sub

    ''' <summary>
    ''' Every filter of the client search at once finds the client; each column the custom
    ''' search offers runs as a query the database takes.
    ''' </summary>
    <Fact>
    Public Sub ClientSearchTakesEveryFilter()
        Dim clientRef As String = AddClient("Mrs", "Ann", "Filtersmith")
        Dim contact As crm.ClientContactAH = DirectCast(crm.Main.CurrentScreen, crm.ClientContactAH)
        contact.ClientDetails1.Address.PostCode = "FT1 2AB"
        contact.ClientDetails1.DOB.Text = "17/05/1970"
        ' The customer reference comes with imported clients; no screen edits it.
        crm.GlobalApp.ClientData.DB.Client(0).CustRef = "CR-77"
        crm.GlobalApp.ClientData.DB.Client(0).Advisor = crm.GlobalApp.CurrentUser.UserRef
        Dim list As crm.ClientList2 = ClientListWithRight("Advisor")
        list.SearchSurname.Text = "Filtersm"
        list.SearchPostcode.Text = "FT1"
        list.Advisor.Text = crm.GlobalApp.CurrentUser.User_Name
        Assert.Equal(crm.GlobalApp.CurrentUser.User_Name, list.Advisor.Text)
        list.Branch.Text = DataAccess.dbnonull(crm.GlobalApp.CurrentUser("Branch"))
        list.txtCustomerRef.Text = "CR-77"
        list.cboSalesStatus.Text = "Open"
        list.ClientProspectType.SelectedIndex = 0
        list.DOB.DateValue = New Date(1970, 5, 17)
        list.SearchCol.Text = "Surname_1"
        list.SearchCustomValue.Text = "Filter"
        Dim found As DataTable = SearchClients(list)
        Assert.Equal(1, found.Rows.Count)
        Assert.Equal(clientRef, found.Rows(0)("ClientRef"))

        list.DOB.DateString = ""
        list.SearchSurname.Text = ""
        Assert.NotEmpty(list.SearchCol.Items)
        For Each column As String In list.SearchCol.Items
            If column = "" Then Continue For
            list.SearchCol.Text = column
            list.SearchCustomValue.Text = If(column.Contains("Date") OrElse column.StartsWith("dob") OrElse column = "Lead_Received", "17/05/1970", "F")
            SearchClients(list)
        Next
        list.SearchCol.Text = ""
        list.ClientProspectType.SelectedIndex = 1
        Assert.Equal(0, SearchClients(list).Rows.Count)
    End Sub

    ''' <summary>
    ''' The event handler of a screen or window by its name (also one of a screen it builds on).
    ''' </summary>
    Private Shared Function HandlerOf(ByVal owner As Control, ByVal name As String) As Reflection.MethodInfo
        Dim type As Type = owner.GetType
        While type.GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) Is Nothing
            type = type.BaseType
        End While
        Return type.GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
    End Function

    ''' <summary>
    ''' Selects the first row of the results grid in the panel, as a click on it does.
    ''' </summary>
    Private Shared Function SelectFirstRow(ByVal results As Panel) As DataGridView
        Dim grid As DataGridView = results.Controls.OfType(Of DataGridView).Single
        grid.Rows(0).Selected = True
        Return grid
    End Function

    ''' <summary>
    ''' Clicks a row of the results grid in the panel: the left mouse button pressed and released
    ''' on its first cell shown, as the grid's window gets them from the display.
    ''' </summary>
    Private Shared Function ClickRow(ByVal results As Panel, ByVal row As Integer) As DataGridView
        Dim grid As DataGridView = results.Controls.OfType(Of DataGridView).Single
        Dim first As DataGridViewColumn = grid.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).First
        Dim cell As Rectangle = grid.GetCellDisplayRectangle(first.Index, row, True)
        Dim at As New IntPtr((cell.Y + cell.Height \ 2) << 16 Or (cell.X + cell.Width \ 2))
        Dim wndProc As Reflection.MethodInfo = GetType(DataGridView).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        ' WM_LBUTTONDOWN (button held), then WM_LBUTTONUP.
        wndProc.Invoke(grid, New Object() {Message.Create(grid.Handle, &H201, New IntPtr(1), at)})
        wndProc.Invoke(grid, New Object() {Message.Create(grid.Handle, &H202, IntPtr.Zero, at)})
        Application.DoEvents()
        Return grid
    End Function

    ''' <summary>
    ''' Invokes a link label's handler on the screen, as a click on the link does.
    ''' </summary>
    Private Shared Sub ClickLink(ByVal screen As Control, ByVal handler As String)
        HandlerOf(screen, handler).Invoke(screen, New Object() {Nothing, Nothing})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' A client found is opened on its contact screen and a case found in its case window;
    ''' the loaded client is unloaded from the list, and a client another party holds opens
    ''' read-only until the lock link takes it once it is free.
    ''' </summary>
    <Fact>
    Public Sub ClientsAndCasesOpenFromTheListsAndUnloadOrLock()
        Dim clientRef As String = AddClient("Mr", "Oscar", "Opensmith")
        Dim id As String = crm.GlobalApp.ClientData.CreateProduct("Mortgage")
        crm.GlobalApp.ClientData.DB.ClientProducts.FindByClientRefID(clientRef, id).CaseReference = "OPEN-1"
        Dim list As crm.ClientList2 = MoveTo(Of crm.ClientList2)("ClientList")
        Assert.True(list.btnUnloadClient.Visible)
        ClickLink(list, "btnUnloadClient_LinkClicked")
        Assert.Equal("None", list.LabelLoadedClient.Text)

        list.SearchSurname.Text = "Opensm"
        SearchClients(list)
        SelectFirstRow(list.ClientSearchResultsPanel)
        Assert.Empty(Answered(AddressOf Ok, Sub() list.Open.PerformClick()))
        Dim contact As crm.ClientContactAH = Assert.IsAssignableFrom(Of crm.ClientContactAH)(crm.Main.CurrentScreen)
        Assert.Equal(clientRef, crm.GlobalApp.ClientData.ClientRef)
        Assert.Equal("Opensmith", contact.ClientDetails1.Surname.Text)

        ' The case window of the case found (GlobalApp's event, joined at the start).
        list = MoveTo(Of crm.ClientList2)("ClientList")
        list.TabControl1.SelectedTab = list.TabCase
        list.txtCaseRef.Text = "OPEN-1"
        Assert.Empty(Answered(AddressOf Ok, Sub() list.btnSearchProduct.PerformClick()))
        SelectFirstRow(list.CaseSearchResultsPanel)
        Dim opened As crm.ProductDetail = Nothing
        ' GlobalApp's event is joined to its handler as the start joins it (unless already joined).
        Dim joinHere As Boolean = GetType(crm.GlobalApp).GetField("OpenProductWindowEventEvent", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing) Is Nothing
        If joinHere Then AddHandler crm.GlobalApp.OpenProductWindowEvent, AddressOf crm.GlobalFunctions.OpenProductWindow
        Try
            Answered(Sub(f)
                         If TypeOf f Is crm.ProductDetail Then
                             opened = DirectCast(f, crm.ProductDetail)
                             ' A case is closed with its sub type chosen.
                             opened.SubType.SelectedIndex = 0
                             opened.CloseWindow.PerformClick()
                         Else
                             f.Close()
                         End If
                     End Sub, Sub() list.btnOpenProduct.PerformClick())
        Finally
            If joinHere Then RemoveHandler crm.GlobalApp.OpenProductWindowEvent, AddressOf crm.GlobalFunctions.OpenProductWindow
        End Try
        Assert.NotNull(opened)
        Assert.Equal(clientRef, crm.GlobalApp.ClientData.ClientRef)

        ' Held by the online questionnaire (a lock of today by no user of the firm).
        list = MoveTo(Of crm.ClientList2)("ClientList")
        ClickLink(list, "btnUnloadClient_LinkClicked")
        Assert.True(DataAccess.RunSQL("UPDATE Client SET LockedBy = 'web', LockDateTime = GETDATE() WHERE ClientRef = " & DataAccess.dbS(clientRef), crm.GlobalApp.DBsettings))
        list.SearchSurname.Text = "Opensm"
        SearchClients(list)
        SelectFirstRow(list.ClientSearchResultsPanel)
        Answered(AddressOf Ok, Sub() list.Open.PerformClick())
        Assert.True(crm.GlobalApp.ClientData.ClientReadOnly)
        list = MoveTo(Of crm.ClientList2)("ClientList")
        Assert.True(list.btnLockClient.Visible)
        Assert.True(DataAccess.RunSQL("UPDATE Client SET LockedBy = NULL, LockDateTime = NULL WHERE ClientRef = " & DataAccess.dbS(clientRef), crm.GlobalApp.DBsettings))
        Assert.Empty(Answered(AddressOf Ok, Sub() ClickLink(list, "btnLockClient_LinkClicked")))
        Assert.IsAssignableFrom(Of crm.ClientContactAH)(crm.Main.CurrentScreen)
        Assert.False(crm.GlobalApp.ClientData.ClientReadOnly)
    End Sub

    ''' <summary>
    ''' Of two clients found, the one clicked in the results is the one Open Client opens.
    ''' </summary>
    <Fact>
    Public Sub ClientClickedInTheResultsIsTheOneOpened()
        Dim clients As String() = {AddClient("Mr", "Carl", "Clicksmith"), AddClient("Ms", "Cora", "Clicksmith")}
        Dim list As crm.ClientList2 = MoveTo(Of crm.ClientList2)("ClientList")
        list.SearchSurname.Text = "Clicksm"
        Assert.Equal(2, SearchClients(list).Rows.Count)
        Dim clicked As String = CStr(ClickRow(list.ClientSearchResultsPanel, 1).Rows(1).Cells("ClientRef").Value)
        Assert.Contains(clicked, clients)
        Assert.Empty(Answered(AddressOf Ok, Sub() list.Open.PerformClick()))
        Assert.IsAssignableFrom(Of crm.ClientContactAH)(crm.Main.CurrentScreen)
        Assert.Equal(clicked, crm.GlobalApp.ClientData.ClientRef)
    End Sub

    ''' <summary>
    ''' A user with the right to delete deletes the client found, after confirming.
    ''' </summary>
    <Fact>
    Public Sub ClientIsDeletedFromTheList()
        Dim clientRef As String = AddClient("Ms", "Dora", "Deletesmith")
        Dim list As crm.ClientList2 = ClientListWithRight("Delete_Data")
        list.SearchSurname.Text = "Deletesm"
        Assert.Equal(1, SearchClients(list).Rows.Count)
        SelectFirstRow(list.ClientSearchResultsPanel)
        Dim titles As List(Of String) = Answered(AddressOf Ok, Sub() list.cmdDelete.PerformClick())
        Assert.Single(titles)
        Assert.Equal(0, crm.GlobalFunctions.g_LastClientList.Tables(0).Rows.Count)
        Assert.Equal(0, CInt(DataAccess.GetDataSet("SELECT COUNT(*) AS n FROM Client WHERE ClientRef = " & DataAccess.dbS(clientRef), crm.GlobalApp.DBsettings, "").Tables(0).Rows(0)(0)))
    End Sub

    ''' <summary>
    ''' Loads the client again from the database as the client list's open does.
    ''' </summary>
    Private Shared Function Reload(ByVal clientRef As String) As Client
        MoveTo(Of crm.ClientList2)("ClientList")
        Assert.Empty(Answered(AddressOf Ok, Sub() Assert.True(crm.GlobalApp.SaveClient(True))))
        Assert.Empty(Answered(AddressOf Ok, Sub() Assert.True(crm.GlobalApp.LoadClient(clientRef))))
        Return crm.GlobalApp.ClientData
    End Function

    ''' <summary>
    ''' The contact details entered are saved with the salutation made from both
    ''' applicants, the address copied to the second, the data protection choice, the ID check
    ''' and the marketing consent; a name on the sanctions list is noted on the client.
    ''' </summary>
    <Fact>
    Public Sub ContactDetailsAreSavedWithTheirChecks()
        Dim sanctions As String = crm.FileLocations.ConfigFilePath & "sanctionsconlist.csv"
        IO.File.WriteAllText(sanctions, "Name 6,Name 1,Title" & vbCrLf & "CONTACTSMITH,JOHN,Mr" & vbCrLf)
        Try
            Dim clientRef As String = AddClient("Mr", "John", "Contactsmith")
            Dim screen As crm.ClientContact = Assert.IsType(Of crm.ClientContact)(crm.Main.CurrentScreen)
            With screen.ClientDetails1
                .Address.Line1.Text = "1 High Street"
                .Address.Line2.Text = "Bigtown"
                .Address.PostCode = "BT1 1AA"
                .HomeTel.Text = "01234 567890"
                .Email.Text = "john@example.com"
                .DOB.Text = "01/02/1960"
            End With
            screen.ClientDetails2.Title.Text = "Mrs"
            screen.ClientDetails2.Firstname.Text = "Jane"
            screen.ClientDetails2.Surname.Text = "Contactsmith"
            screen.CopyBtn.PerformClick()
            Assert.Equal("1 High Street", screen.ClientDetails2.Address.Line1.Text)
            Assert.Equal("01234 567890", screen.ClientDetails2.HomeTel.Text)
            screen.GenSal.PerformClick()
            Assert.Equal("Mr & Mrs Contactsmith", screen.Saluation.Text)
            screen.DPA.SelectedIndex = 2

            ' The first applicant's ID check.
            Dim titles As List(Of String) = Answered(Sub(f)
                                                         Dim check As crm.IDverification = TryCast(f, crm.IDverification)
                                                         If check IsNot Nothing Then
                                                             check.IDdate.DateValue = Today
                                                             check.AddrDate.DateValue = Today
                                                             check.txtEvidID.Text = "Passport seen"
                                                             check.TextPassPortNumber.Text = "123456789"
                                                         End If
                                                         f.Close()
                                                     End Sub, Sub() screen.IDbutton1.PerformClick())
            Assert.Single(titles)
            screen.MarketingConsent1.OptionYesNoByMailApp1.SetValue(True)

            ' Saved as the screen is left through Exit, and with the client.
            screen.cmdExit.PerformClick()
            Assert.IsType(Of crm.ClientList2)(crm.Main.CurrentScreen)
            Dim client As Client = Reload(clientRef)
            With client.DB.Client(0)
                Assert.Equal("Mr & Mrs Contactsmith", .Salutation)
                Assert.Equal("BT1 1AA", .PresentAddress_PostCode_1)
                Assert.Equal("BT1 1AA", .PresentAddress_PostCode_2)
                Assert.Equal("Jane", .FirstName_2)
                Assert.Equal(New Date(1960, 2, 1), .DOB_1)
                Assert.Equal("No", .DPA_optout)
                Assert.Equal("123456789", .Passport_Number_1)
                Assert.Equal(screen.MarketingConsent1.OptionYesNoByMailApp1.GetYesString, .Allow_Contact_Via_Mail_1)
            End With
            With client.DB.Client2(0)
                Assert.Equal(Today, .ID_Verified_Date)
                Assert.StartsWith("Passport seen", .ID_Verified_Notes)
                Assert.Contains("Terrorist list check completed", .ID_Verified_Notes)
                Assert.Contains("Match found", .ID_Verified_Notes)
                Assert.Contains("Terrorist list check completed", .ID_Verified_Notes_2)
                Assert.DoesNotContain("Match found", .ID_Verified_Notes_2)
            End With
        Finally
            IO.File.Delete(sanctions)
        End Try
    End Sub

    ''' <summary>
    ''' With the firm's data protection questions on and due before the fact find, the contact
    ''' screen asks them as it opens; once they are answered, the fact find opens.
    ''' </summary>
    <Fact>
    Public Sub DataProtectionQuestionsAreAnsweredOnTheContactScreen()
        Dim user As SystemData = crm.GlobalApp.User
        Dim settings As String() = {"DPAEnabled", "DPAQuestionMustBeCompleted", "IDDmustComplete"}
        Dim before As String() = settings.Select(Function(s) user.GetValue(s)).ToArray
        user.SetValue("DPAEnabled", "True")
        user.SetValue("DPAQuestionMustBeCompleted", "True")
        user.SetValue("IDDmustComplete", "False")
        Try
            Dim screen As crm.NewClient = MoveTo(Of crm.NewClient)("NewClient")
            screen.Surname1.Text = "Dpasmith"
            Dim titles As List(Of String) = Answered(Sub(f)
                                                         Dim dpa As crm.DataProtectionAct = TryCast(f, crm.DataProtectionAct)
                                                         If dpa Is Nothing Then
                                                             Ok(f)
                                                             Return
                                                         End If
                                                         For Each answer As crm.OptionYesNo In {dpa.OptionYesNoEmail, dpa.OptionYesNoMail, dpa.OptionYesNoTelephone, dpa.OptionYesNoSms, dpa.OptionYesNoOCEmail, dpa.OptionYesNoOcMail, dpa.OptionYesNoOCTelephone, dpa.OptionYesNoOCSms}
                                                             answer.SetValue(True)
                                                         Next
                                                         dpa.ButtonOk.PerformClick()
                                                     End Sub, Sub() screen.btnCreate.PerformClick())
            Assert.Contains("Data Protection Act", titles)
            Assert.IsAssignableFrom(Of crm.ClientContactAH)(crm.Main.CurrentScreen)
            Answered(Sub(f) f.Close(), Sub() crm.Main.MoveToScreen("ClientFactfind"))
            Assert.IsType(Of crm.ClientFactFindSelector)(crm.Main.CurrentScreen)
        Finally
            For i As Integer = 0 To settings.Length - 1
                user.SetValue(settings(i), before(i))
            Next
        End Try
    End Sub

    ''' <summary>
    ''' The client's initial position and property status chosen on the services screen are
    ''' kept; a purchase needs the property status before Next is offered.
    ''' </summary>
    <Fact>
    Public Sub OurServicesKeepsTheInitialPosition()
        Dim clientRef As String = AddClient("Mr", "Sam", "Servicesmith")
        DirectCast(crm.Main.CurrentScreen, crm.ClientContactAH).ClientDetails1.Address.PostCode = "SV1 1AA"
        Dim screen As crm.OurServices = MoveTo(Of crm.OurServices)("OurServices")
        screen.cboClientPosition.Text = "First Time Buyer"
        Assert.True(screen.gbxPurchase.Enabled)
        Assert.False(screen.cmdNext.Enabled)
        screen.rbPropertyFound.Checked = True
        Assert.True(screen.cmdNext.Enabled)
        With Reload(clientRef).DB.Client2(0)
            Assert.Equal("First Time Buyer", .InitialClientPosition)
            Assert.Equal("found", .InitialPropertyStatus)
        End With
        screen = MoveTo(Of crm.OurServices)("OurServices")
        Assert.True(screen.rbPropertyFound.Checked)
        screen.cboClientPosition.Text = "Remortgage"
        Assert.False(screen.gbxPurchase.Enabled)
        Assert.True(screen.cmdNext.Enabled)
        Assert.True(crm.GlobalApp.ClientData.DB.Client2(0).IsInitialPropertyStatusNull)
    End Sub

    ''' <summary>
    ''' The personal details of both tabs (health, employment, marital status, contact
    ''' preferences) are saved with the client; the doctor's address is copied to the second
    ''' applicant.
    ''' </summary>
    <Fact>
    Public Sub PersonalDetailsAreSaved()
        Dim clientRef As String = AddClient("Mr", "Paul", "Personalsmith")
        Dim contact As crm.ClientContactAH = DirectCast(crm.Main.CurrentScreen, crm.ClientContactAH)
        contact.ClientDetails1.Address.PostCode = "PS1 1AA"
        contact.ClientDetails2.Title.Text = "Mrs"
        contact.ClientDetails2.Firstname.Text = "Pat"
        contact.ClientDetails2.Surname.Text = "Personalsmith"
        Dim screen As crm.ClientPersonal = MoveTo(Of crm.ClientPersonal)("ClientPersonal")
        ShowTab(screen.HealthTab)
        With screen.HealthDetails1
            Typed(.NI, "AB123456C")
            .Smoker.SelectedIndex = 1
            .Address.Line1.Text = "The Surgery"
            .Address.PostCode = "DR1 1AA"
            .Tel.Text = "01111 222333"
        End With
        screen.CopyDocAddress.PerformClick()
        Assert.Equal("The Surgery", screen.HealthDetails2.Address.Line1.Text)
        ShowTab(screen.EmploymentTab)
        With screen.EmploymentDetails1
            Typed(.Occupation, "Engineer")
            Typed(.EmpName, "Acme Ltd")
            .CurrentYear.Text = "3"
            .CurrentMonth.Text = "4"
            .Address.Line1.Text = "Acme Works"
        End With
        ShowTab(screen.PersonalTab)
        screen.PersonalContDetails1.Marital.SelectedIndex = 0
        screen.PersonalContDetails1.PreviousName.Text = "Oldname"
        screen.cmbPrefMethod1.SelectedIndex = 0
        screen.txtPrefTime1.Text = "Evenings"
        Dim smoker As String = screen.HealthDetails1.Smoker.Text
        Dim marital As String = screen.PersonalContDetails1.Marital.Text
        Dim method As String = screen.cmbPrefMethod1.Text

        Dim client As Client = Reload(clientRef)
        With client.DB.Client(0)
            Assert.Equal("AB123456C", .National_InsuranceNo_1)
            Assert.Equal(smoker, .Smoker_1)
            Assert.Equal("DR1 1AA", .DoctorAddress_PostCode_1)
            Assert.Equal("DR1 1AA", .DoctorAddress_PostCode_2)
            Assert.Equal("01111 222333", .DoctorTel1)
            Assert.Equal("Engineer", .Occupation_1)
            Assert.Equal("Acme Ltd", .EmployerName_1)
            Assert.Equal(3, .EmployedTime_Years_1)
            Assert.Equal(4, .EmployedTime_Months_1)
            Assert.Equal("Acme Works", .EmployerAddress_Line1_1)
            Assert.Equal(marital, .MaritalStatus_1)
            Assert.Equal("Oldname", .PreviousSurname_1)
            Assert.Equal("Evenings", .Best_Time_To_Contact_1)
        End With
        Assert.Equal(method, client.GetDataValue("Preferred_Method_Of_Contact_1"))
        screen = MoveTo(Of crm.ClientPersonal)("ClientPersonal")
        Assert.Equal("Engineer", screen.EmploymentDetails1.Occupation.Text)
        Assert.Equal(marital, screen.PersonalContDetails1.Marital.Text)
    End Sub

    ''' <summary>
    ''' Brings a tab page of a screen to the front, as a click on its tab does.
    ''' </summary>
    Private Shared Sub ShowTab(ByVal page As TabPage)
        DirectCast(page.Parent, TabControl).SelectedTab = page
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Types into a field and leaves it: a field bound to the client's row writes its value then.
    ''' </summary>
    Private Shared Sub Typed(ByVal field As Control, ByVal text As String)
        field.Text = text
        For Each binding As Binding In field.DataBindings
            binding.WriteValue()
        Next
    End Sub

    ''' <summary>
    ''' A note added on the notes screen is kept with the client and listed when the client is
    ''' opened again.
    ''' </summary>
    <Fact>
    Public Sub NotesAreAddedToTheClient()
        Dim clientRef As String = AddClient("Ms", "Nora", "Notesmith")
        Dim screen As crm.ClientNotes = MoveTo(Of crm.ClientNotes)("ClientNotes")
        screen.Notes1.AddToComboBox.Text = "Client"
        screen.Notes1.NewNote.Text = "Called about the remortgage"
        Assert.Empty(Answered(AddressOf Ok, Sub() screen.Notes1.AddNote.PerformClick()))
        Assert.Contains("Called about the remortgage", screen.Notes1.ProductNotes.Text)
        Reload(clientRef)
        screen = MoveTo(Of crm.ClientNotes)("ClientNotes")
        Assert.Contains("Called about the remortgage", screen.Notes1.ProductNotes.Text)
    End Sub

    ''' <summary>
    ''' The client's Contact History, opened from the client's menu: New opens the detail, and the
    ''' contact typed there, a meeting signed up, is listed and kept with the client.
    ''' </summary>
    <Fact>
    Public Sub ContactHistoryIsAddedThroughNew()
        Dim clientRef As String = AddClient("Mr", "Carl", "Historysmith")
        Dim node As TreeNode = crm.Main.MenuForm.TreeView1.Nodes("Clients").Nodes("Contact History")
        Dim admin As crm.ViewContactHistoryAdmin = Find(Of crm.ViewContactHistoryAdmin)(MoveTo(Of crm.BaseScreen)(CStr(node.Tag)))
        Answered(Sub(f)
                     Find(Of crm.ViewContactHistoryType)(f, "ContactType").Value = "Meeting - Branch"
                     Find(Of crm.ViewContactHistoryMeetingOutcome)(f, "MeetingOutcome").Value = "Sign up"
                     Find(Of TextBox)(f, "txtPurpose").Text = "Signed the application"
                     Find(Of Button)(f, "btnSave").PerformClick()
                 End Sub, Sub() admin.ViewEditStrip1.btnNew.PerformClick())
        Assert.Contains("Signed the application", ControlTexts(admin.ViewContactHistoryList1))
        Assert.True(admin.ViewEditStrip1.btnEdit.Enabled)
        Dim saved As ClientDataSet.ContactHistoryDataTable = Reload(clientRef).DB.ContactHistory
        Assert.Equal(1, saved.Count)
        With saved(0)
            Assert.Equal("Meeting - Branch", .ContactType)
            Assert.Equal("Sign up", .MeetingOutcome)
        End With
    End Sub

    ''' <summary>
    ''' A contact history of a further meeting, edited to a meeting signed up, keeps no next meeting.
    ''' </summary>
    <Fact>
    Public Sub ContactHistoryNoLongerAFurtherMeetingKeepsNoNextMeeting()
        AddClient("Mr", "Neil", "Nextsmith")
        Dim contact As ClientDataSet.ContactHistoryRow = crm.GlobalApp.ClientData.DB.ContactHistory.NewContactHistoryRow
        contact.ClientRef = crm.GlobalApp.ClientData.ClientRef
        contact.UID = DataAccess.uniqueKey
        contact.ContactDateTime = Today
        contact.ContactType = "Meeting - Branch"
        contact.MeetingOutcome = "Further meeting"
        contact.NextMeetingDateTime = Today.AddDays(7)
        crm.GlobalApp.ClientData.DB.ContactHistory.AddContactHistoryRow(contact)
        Using dialog As New crm.frmContactHistoryDetail
            Answered(Sub(f)
                         Find(Of crm.ViewContactHistoryMeetingOutcome)(f, "MeetingOutcome").Value = "Sign up"
                         Find(Of Button)(f, "btnSave").PerformClick()
                     End Sub, Sub() DirectCast(dialog, crm.IFormContactHistoryDetail).Display(contact))
        End Using
        Assert.Equal("Sign up", contact.MeetingOutcome)
        Assert.True(contact.IsNextMeetingDateTimeNull)
    End Sub

    ''' <summary>
    ''' The overview lists the client's products; the admin screen saves the advisor, the
    ''' dates and the business source, and changes the client's status through its rules.
    ''' </summary>
    <Fact>
    Public Sub OverviewAndAdminShowAndSaveTheClient()
        Dim clientRef As String = AddClient("Mr", "Adam", "Adminsmith")
        crm.GlobalApp.ClientData.CreateProduct("Insurance")
        Dim overview As crm.ClientOverview = MoveTo(Of crm.ClientOverview)("ClientOverview")
        Assert.Contains("Insurance", String.Join(",", ControlTexts(overview.ProductList1)))

        Dim admin As crm.ClientAdmin = MoveTo(Of crm.ClientAdmin)("ClientAdmin")
        admin.dteLeadReceived.DateValue = New Date(2024, 1, 5)
        admin.dteInitialContact.DateValue = New Date(2024, 1, 8)
        admin.cboStatus.Text = "Abandoned"
        Dim titles As List(Of String) = Answered(AddressOf Ok, Sub() InvokeHandler(admin, "cboStatus_SelectionChangeCommitted"))
        With Reload(clientRef).DB.Client(0)
            Assert.Equal(New Date(2024, 1, 5), .Lead_Received)
            Assert.Equal(New Date(2024, 1, 8), .Initial_Contact_Made)
            ' The open case keeps the client's status.
            Assert.Equal("Open", .Status)
        End With
        Assert.NotEmpty(titles)
    End Sub

    ''' <summary>
    ''' The texts shown in a control and its children (grid cells included).
    ''' </summary>
    Private Shared Function ControlTexts(ByVal parent As Control) As List(Of String)
        Dim texts As New List(Of String)
        texts.Add(parent.Text)
        Dim grid As DataGridView = TryCast(parent, DataGridView)
        If grid IsNot Nothing Then
            For Each row As DataGridViewRow In grid.Rows
                For Each cell As DataGridViewCell In row.Cells
                    texts.Add(CStr(If(cell.FormattedValue, "")))
                Next
            Next
        End If
        Dim list As ListView = TryCast(parent, ListView)
        If list IsNot Nothing Then
            For Each item As ListViewItem In list.Items
                texts.Add(item.Text)
                For Each subItem As ListViewItem.ListViewSubItem In item.SubItems
                    texts.Add(subItem.Text)
                Next
            Next
        End If
        For Each child As Control In parent.Controls
            texts.AddRange(ControlTexts(child))
        Next
        Return texts
    End Function

    ''' <summary>
    ''' Invokes an event handler of a screen, as the event does.
    ''' </summary>
    Private Shared Sub InvokeHandler(ByVal screen As Control, ByVal handler As String)
        HandlerOf(screen, handler).Invoke(screen, New Object() {screen, Nothing})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Answers a file window by typing the file's name and choosing Save or Open (other windows OK).
    ''' </summary>
    Private Shared Function FileChosen(ByVal fileName As String) As Action(Of Form)
        Return Sub(f)
                   Dim name As ComboBox = f.Controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                   Dim accept As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "Save" OrElse b.Text = "Open")
                   If name Is Nothing OrElse accept Is Nothing Then
                       f.DialogResult = DialogResult.OK
                   Else
                       name.Text = fileName
                       accept.PerformClick()
                   End If
               End Sub
    End Function

    ''' <summary>
    ''' A client exported to a file (in a folder whose name has spaces) and changed since
    ''' comes back as exported when the file is imported; its documents export as one zip.
    ''' </summary>
    <Fact>
    Public Sub ExportedClientImportsBackWithTheSameData()
        Dim folder As String = Path.Combine(m_Program.Folder, "Client files " & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, "Export smith.crmdb")
        Dim clientRef As String = AddClient("Mr", "Eric", "Exportsmith")
        DirectCast(crm.Main.CurrentScreen, crm.ClientContactAH).ClientDetails1.Address.PostCode = "EX1 1AA"
        Dim letter As String = Path.Combine(folder, "letter.txt")
        IO.File.WriteAllText(letter, "Dear Mr Exportsmith")
        Assert.True(crm.GlobalApp.ClientData.ImportDoc(letter, "Welcome letter"))
        Dim list As crm.ClientList2 = MoveTo(Of crm.ClientList2)("ClientList")
        list.SearchSurname.Text = "Exportsm"
        SearchClients(list)
        SelectFirstRow(list.ClientSearchResultsPanel)
        Answered(FileChosen(file), Sub() list.SaveFile.PerformClick())
        Assert.True(IO.File.Exists(file))

        ' Changed after the export.
        With crm.GlobalApp.ClientData.DB.Client(0)
            .PresentAddress_PostCode_1 = "CH4 4NG"
            .Surname_1 = "Changedsmith"
        End With
        Assert.True(crm.GlobalApp.SaveClient(True))
        Assert.Contains("The Key: Import Complete", Answered(FileChosen(file), Sub() list.ImportData.PerformClick()))
        Dim client As Client = Reload(clientRef)
        Assert.Equal("Exportsmith", client.DB.Client(0).Surname_1)
        Assert.Equal("EX1 1AA", client.DB.Client(0).PresentAddress_PostCode_1)
        Assert.Equal(1, client.DB.Documents.Count)
        Assert.Equal("Welcome letter", client.DB.Documents(0).Description)

        ' The documents of every client, one zip each (a support user's menu).
        Dim zip As String = crm.GlobalApp.DBsettings.TempFilePath & "ExportedDocuments\Mr Eric Exportsmith.zip"
        Answered(AddressOf Ok, Sub() list.SaveDocs.PerformClick())
        Assert.True(IO.File.Exists(zip))
        Using archive As New ICSharpCode.SharpZipLib.Zip.ZipFile(zip)
            Assert.Equal("Welcome letter.TXT", archive(0).Name)
        End Using
    End Sub

    ''' <summary>
    ''' The control of a window found by its name.
    ''' </summary>
    Private Shared Function Named(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return DirectCast(parent.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' Invokes a grid's cell click handler of a screen or window, as a click on the cell does.
    ''' </summary>
    Private Shared Sub ClickCell(ByVal owner As Control, ByVal handler As String, ByVal column As Integer, ByVal row As Integer)
        HandlerOf(owner, handler).Invoke(owner, New Object() {Nothing, New DataGridViewCellEventArgs(column, row)})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The data import wizard takes a CSV file (in a folder whose name has spaces) through
    ''' every page: its columns map to the client fields of the same name, one is mapped by hand,
    ''' the preview shows the rows, the clients are imported for the advisor chosen and the
    ''' specification saved; the saved specification reloads the source and the mappings.
    ''' </summary>
    <Fact>
    Public Sub CsvImportMapsColumnsToClientFieldsAndItsSpecificationReloads()
        Dim folder As String = Path.Combine(m_Program.Folder, "Import files " & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Dim csv As String = Path.Combine(folder, "leads.csv")
        IO.File.WriteAllText(csv, "Title_1,FirstName_1,Surname_1,Phone,PresentAddress_PostCode_1" & vbCrLf &
                                  "Mr,Ian,Importsmith,01555 123456,IM1 1AA" & vbCrLf &
                                  "Mrs,Ida,""Importsmith, Jr"",,IM2 2BB" & vbCrLf)
        Dim specification As String = "Leads " & Guid.NewGuid.ToString("N")
        Dim previewRows As Integer = -1
        Dim reloaded As DataImport.DataImportWizardData = Nothing
        Dim pages As New List(Of String)
        Dim failure As Exception = Nothing
        Dim reloading As Boolean = False
        Dim answer As Action(Of Form) =
            Sub(f)
                If TypeOf f Is DataImport.DataImportWizard Then
                    Dim wizard As DataImport.DataImportWizard = DirectCast(f, DataImport.DataImportWizard)
                    Try
                        Dim nextPage As Action = Sub()
                                                     Assert.True(wizard.DataImportWizardButtonStrip1.NextStep.Enabled, "Next is not offered on " & wizard.HeaderLabel.Text)
                                                     wizard.DataImportWizardButtonStrip1.NextStep.PerformClick()
                                                     Application.DoEvents()
                                                     pages.Add(wizard.HeaderLabel.Text)
                                                 End Sub
                        If Not reloading Then
                            ' A new specification from the CSV file.
                            wizard.DataImportWizard_ImportSpecification1.CreateNewImport.Checked = True
                            nextPage()
                            Dim source As DataImport.DataImportWizard_DataSourceConfiguration = wizard.DataImportWizard_DataSourceConfiguration1
                            source.cboSource.SelectedItem = DataImportWizardDataSource.CSV
                            Dim settings As DataImport.TextSettings = DirectCast(source.SettingsGrid.SelectedObject, DataImport.TextSettings)
                            settings.FullFileName = csv
                            settings.Delimiter = "(COMMA)"
                            InvokeHandler(source, "SettingsGrid_PropertyValueChanged")
                            nextPage()
                            Dim tables As DataImport.DataImportWizard_TableMappings = wizard.DataImportWizard_SourceTableConfiguration1
                            ClickCell(tables, "TableMappingsView_CellClick", 0, 0)
                            ClickCell(tables, "TableMappingsView_CellClick", 3, 0)
                            tables.TableMappingsView.Rows(0).Selected = True
                            tables.TableMappingsView.CurrentCell = tables.TableMappingsView.Rows(0).Cells(1)
                            tables.Preview.PerformClick()
                            nextPage()
                            wizard.DataImportWizard_Advisor1.Advisor.Text = "Ada Advisor"
                            nextPage()
                            nextPage()
                            wizard.DataImportWizard_SaveImportSpecification1.Description.Text = specification
                            wizard.DataImportWizardButtonStrip1.Finish.PerformClick()
                        Else
                            ' The saved specification.
                            Dim choice As DataImport.DataImportWizard_ImportSpecification = wizard.DataImportWizard_ImportSpecification1
                            choice.FileNames.SelectedItem = specification
                            nextPage()
                            reloaded = DirectCast(wizard.DataImportWizard_DataSourceConfiguration1.Data, DataImport.DataImportWizardData)
                            wizard.DataImportWizardButtonStrip1.Cancel.PerformClick()
                        End If
                    Catch ex As Exception
                        failure = ex
                    Finally
                        If wizard.Visible Then wizard.Close()
                    End Try
                ElseIf TypeOf f Is DataImport.DataImportWizard_ColumnMappings Then
                    ' The phone number by hand.
                    Dim grid As DataGridView = Named(Of DataGridView)(f, "ColumnMappingsView")
                    For row As Integer = 0 To grid.Rows.Count - 1
                        If CStr(grid.Rows(row).Cells(0).Value) = "Phone" Then
                            grid.CurrentCell = grid.Rows(row).Cells(1)
                            ClickCell(f, "ColumnMappingsView_CellClick", 1, row)
                            Named(Of ComboBox)(f, "DestinationColumnNames").SelectedItem = "Home_Tel_No_1"
                        End If
                    Next
                    Named(Of Button)(f, "Ok").PerformClick()
                ElseIf TypeOf f Is crm.DataImportWizard_PreviewData Then
                    Application.DoEvents()
                    previewRows = DirectCast(f, crm.DataImportWizard_PreviewData).PreviewDataView.Rows.Count
                    f.Close()
                Else
                    Ok(f)
                End If
            End Sub

        ' The user is an advisor, named on the user's details.
        Dim user As UserData.UsersRow = crm.GlobalApp.User.db.Users.FindByUserRef(crm.GlobalApp.CurrentUser.UserRef)
        Dim before As Object() = {user("Advisor"), user("Firstname"), user("Surname")}
        user.Advisor = True
        user.Firstname = "Ada"
        user.Surname = "Advisor"
        Try
            Dim list As crm.ClientList2 = MoveTo(Of crm.ClientList2)("ClientList")
            Answered(answer, Sub() list.ImportCSV.PerformClick())
            If failure IsNot Nothing Then Throw New Exception("The wizard failed after " & String.Join(", ", pages), failure)
            Assert.Equal(New String() {"Data Source", "Table Mappings", "Select an Advisor", "Run Import", "Save Import Specification"}, pages.ToArray)
            Assert.Equal(2, previewRows)
            Assert.True(IO.File.Exists(crm.GlobalFunctions.DataImportSpecificationFilePath & specification & ".xml"))

            list.SearchSurname.Text = "Importsmith"
            Dim found As DataTable = SearchClients(list)
            Assert.Equal(2, found.Rows.Count)
            Dim ian As DataRow = found.Select("FirstName_1 = 'Ian'")(0)
            Assert.Equal("Mr", ian("Title_1"))
            Assert.Equal("IM1 1AA", ian("PresentAddress_PostCode_1"))
            Assert.Equal("01555 123456", ian("Home_Tel_No_1"))
            Assert.Equal(crm.GlobalApp.CurrentUser.User_Name, ian("AdvisorUserName"))
            Assert.Equal("Importsmith, Jr", found.Select("FirstName_1 = 'Ida'")(0)("Surname_1"))
            ' An imported client opens like any other.
            SelectFirstRow(list.ClientSearchResultsPanel)
            Assert.Empty(Answered(AddressOf Ok, Sub() list.Open.PerformClick()))
            Assert.IsAssignableFrom(Of crm.ClientContactAH)(crm.Main.CurrentScreen)

            list = MoveTo(Of crm.ClientList2)("ClientList")
            reloading = True
            Answered(answer, Sub() list.ImportCSV.PerformClick())
            If failure IsNot Nothing Then Throw New Exception("The wizard failed after " & String.Join(", ", pages), failure)
            Assert.Equal(DataImportWizardDataSource.CSV, reloaded.DataSource)
            Assert.Equal(csv, reloaded.TextSettings.FullFileName)
            Dim phone As DataImportDataSet.ColumnMappingsRow = reloaded.DataImport.GetColumnMappingsBySourceTableName("leads#csv", True).Single(Function(m) m.SourceColumnName = "Phone")
            Assert.Equal("Home_Tel_No_1", phone.DestinationVirtualColumnName)
            Assert.Equal(5, reloaded.DataImport.GetColumnMappingsBySourceTableName("leads#csv", True).Length)
            Assert.Equal("Ada Advisor", reloaded.AdvisorName)
        Finally
            user("Advisor") = before(0)
            user("Firstname") = before(1)
            user("Surname") = before(2)
        End Try
    End Sub

    ''' <summary>
    ''' A saved specification whose source file has a name beyond ASCII (Café.csv) reloads with
    ''' its table mapping.
    ''' </summary>
    <Fact>
    Public Sub SpecificationOfASourceNamedBeyondAsciiReloadsItsMapping()
        Dim folder As String = Path.Combine(m_Program.Folder, "Café files " & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Dim csv As String = Path.Combine(folder, "Café.csv")
        IO.File.WriteAllText(csv, "Surname_1" & vbCrLf & "Cafésmith" & vbCrLf)
        Dim data As New DataImport.DataImportWizardData
        data.DataSource = DataImportWizardDataSource.CSV
        data.TextSettings.FullFileName = csv
        data.TextSettings.Delimiter = "(COMMA)"
        data.DataImport.GetTableMappings()(0).DestinationVirtualTableName = "Clients"
        data.Save(Path.Combine(folder, "spec.xml"))
        Dim reloaded As New DataImport.DataImportWizardData
        reloaded.Load(Path.Combine(folder, "spec.xml"))
        Dim mapping As DataImportDataSet.TableMappingsRow = Assert.Single(reloaded.DataImport.GetTableMappings())
        Assert.Equal("Café#csv", mapping.SourceTableName)
        Assert.False(mapping.IsDestinationVirtualTableNameNull)
    End Sub

    ''' <summary>
    ''' A client chosen on the reassign window moves, with its case, from the user to
    ''' another user of the same kind; the user's other clients stay.
    ''' </summary>
    <Fact>
    Public Sub WorkIsReassignedToAnotherUser()
        Dim kept As String = AddClient("Mr", "Karl", "Keepsmith")
        Dim clientRef As String = AddClient("Mr", "Rex", "Reassignsmith")
        Dim id As String = crm.GlobalApp.ClientData.CreateProduct("Mortgage")
        crm.GlobalApp.ClientData.DB.ClientProducts.FindByClientRefID(clientRef, id).Advisor = crm.GlobalApp.CurrentUser.UserRef
        ' A second user, as the users screen makes one.
        Dim other As UserData.UsersRow = crm.GlobalApp.User.CreateUser()
        other.User_Name = "reassignee"
        other.Advisor = crm.GlobalApp.CurrentUser.Advisor
        other.UID = DataAccess.uniqueKey()
        Assert.True(crm.GlobalApp.User.Save(), crm.GlobalApp.User.m_lastError)
        Dim list As crm.ClientList2 = ClientListWithRight("CanReassignWork")
        Dim offered As New List(Of String)
        Dim titles As List(Of String) = Answered(Sub(f)
                                                     Dim window As crm.ReassignWork = TryCast(f, crm.ReassignWork)
                                                     If window Is Nothing Then
                                                         Ok(f)
                                                         Exit Sub
                                                     End If
                                                     For Each item As DataRowView In window.ItemsToReassign.Items
                                                         offered.Add(CStr(item("ClientRef")))
                                                     Next
                                                     window.ItemsToReassign.SelectedValue = clientRef
                                                     window.cboToUser.Text = "reassignee"
                                                     window.btnOK.PerformClick()
                                                     If window.Visible Then window.Close()
                                                 End Sub, Sub() list.btnReassign.PerformClick())
        Assert.Contains(clientRef, offered)
        Assert.Contains(kept, offered)
        Assert.Contains("The Key: Reassign work completed", titles)
        Dim client As Client = Reload(clientRef)
        Assert.Equal(other.UserRef, client.DB.Client(0).Advisor)
        Assert.Equal(other.UserRef, client.DB.ClientProducts.FindByClientRefID(clientRef, id).Advisor)
        Assert.Equal(crm.GlobalApp.CurrentUser.UserRef, Reload(kept).DB.Client(0).Advisor)
    End Sub

    ''' <summary>
    ''' The name check over every client finds a client whose name is on the sanctions list.
    ''' </summary>
    <Fact>
    Public Sub SanctionsCheckOfAllClientsFindsAListedName()
        AddClient("Mr", "Osama", "Listedsmith")
        Dim sanctions As String = crm.FileLocations.ConfigFilePath & "sanctionsconlist.csv"
        IO.File.WriteAllText(sanctions, "Name 6,Name 1,Title" & vbCrLf & "LISTEDSMITH,OSAMA,Mr" & vbCrLf)
        Try
            Dim list As crm.ClientList2 = MoveTo(Of crm.ClientList2)("ClientList")
            Dim titles As List(Of String) = Answered(AddressOf Ok, Sub() InvokeHandler(list, "Button1_Click"))
            Assert.Equal(New String() {"The Key: Name match found Osama Listedsmith" & vbNewLine}, titles.ToArray)
        Finally
            IO.File.Delete(sanctions)
        End Try
    End Sub

    ''' <summary>
    ''' Starts the program (as the logged-in user of this machine) with the switches, waits until
    ''' the check holds (polled), then ends it; the check's last answer.
    ''' </summary>
    Private Shared Function StartedWith(ByVal switches As String, ByVal check As Func(Of Boolean)) As Boolean
        Dim start As New ProcessStartInfo("mono", """" & GetType(crm.GlobalFunctions).Assembly.Location & """ " & switches)
        start.UseShellExecute = False
        ' The program's boot checks need day-first dates (README: LANG=en_GB.UTF-8).
        start.EnvironmentVariables("LANG") = "en_GB.UTF-8"
        Dim result As Boolean = False
        Using p As Process = Process.Start(start)
            Try
                Dim until As Date = Now.AddSeconds(90)
                While Not result AndAlso Now < until AndAlso Not p.HasExited
                    Threading.Thread.Sleep(500)
                    result = check()
                End While
            Finally
                If Not p.HasExited Then p.Kill()
                p.WaitForExit()
            End Try
        End Using
        Return result
    End Function

    ''' <summary>
    ''' The client's lock: who holds it and since when.
    ''' </summary>
    Private Shared Function LockOf(ByVal clientRef As String) As DataRow
        Return DataAccess.GetDataSet("SELECT LockedBy, LockDateTime FROM Client WHERE ClientRef = " & DataAccess.dbS(clientRef), crm.GlobalApp.DBsettings, "").Tables(0).Rows(0)
    End Function

    ''' <summary>
    ''' Started by the telephone system with a caller's number (-telsearch), the program
    ''' opens, without a log-in, the client with that home number for the user last logged in.
    ''' </summary>
    <Fact>
    Public Sub TelephoneSearchAtTheStartOpensTheCallersClient()
        Dim clientRef As String = AddClient("Mr", "Tom", "Telsmith")
        Dim number As String = "0161" & New Random().Next(1000000, 9999999).ToString
        DirectCast(crm.Main.CurrentScreen, crm.ClientContactAH).ClientDetails1.HomeTel.Text = number
        MoveTo(Of crm.ClientList2)("ClientList")
        Assert.True(crm.GlobalApp.SaveClient(True))
        Assert.Equal("", DataAccess.dbnonull(LockOf(clientRef)("LockedBy")))
        Assert.True(StartedWith("-telsearch " & number, Function() DataAccess.dbnonull(LockOf(clientRef)("LockedBy")) = crm.GlobalApp.CurrentUser.UserRef))
    End Sub

    ''' <summary>
    ''' The case search finds a client's case by reference, type and status, advisor, branch,
    ''' each kind of date and the property's address.
    ''' </summary>
    <Fact>
    Public Sub CaseSearchTakesEveryFilter()
        AddClient("Mr", "Carl", "Casesmith")
        Dim client As Client = crm.GlobalApp.ClientData
        Dim id As String = client.CreateProduct("Mortgage")
        Dim product As ClientDataSet.ClientProductsRow = client.DB.ClientProducts.FindByClientRefID(client.ClientRef, id)
        product.CaseReference = "CASE-4711"
        product.Application_Date = New Date(2024, 3, 10)
        Dim list As crm.ClientList2 = MoveTo(Of crm.ClientList2)("ClientList")
        list.TabControl1.SelectedTab = list.TabCase
        list.txtCaseRef.Text = "4711"
        list.AdvisorP.Text = ""
        list.BranchP.Text = DataAccess.dbnonull(crm.GlobalApp.CurrentUser("Branch"))
        list.pType.Text = "Mortgage"
        list.StatusList.Text = DataAccess.dbnonull(product("Status"))
        list.cboDateType.Text = "Application Date"
        list.checkStart.Value = New Date(2024, 3, 1)
        list.checkEnd.Value = New Date(2024, 3, 10)
        Dim titles As List(Of String) = Answered(AddressOf Ok, Sub() list.btnSearchProduct.PerformClick())
        Assert.Empty(titles)
        ' The case grid shows what was found; the client list's last results are not touched.
        Dim grid As DataGridView = Assert.IsType(Of DataGridView)(list.CaseSearchResultsPanel.Controls.OfType(Of DataGridView).Single)
        Assert.Equal(1, grid.Rows.Count)
        Assert.Equal(id, CStr(grid.Rows(0).Cells("ID").Value))

        For Each dateType As String In New String() {"Offered Date", "Exchange Date", "Completion/Effective Date"}
            list.cboDateType.Text = dateType
            Assert.Empty(Answered(AddressOf Ok, Sub() list.btnSearchProduct.PerformClick()))
            Assert.Equal(0, grid.Rows.Count)
        Next
        list.cboDateType.Text = ""
        list.txtMortgageAddr.Text = "O'Neill"
        Assert.Empty(Answered(AddressOf Ok, Sub() list.btnSearchProduct.PerformClick()))
    End Sub

    ''' <summary>
    ''' The documents export (a support user's menu) writes a zip of its own for each of two
    ''' clients of the same name, so neither client's documents are lost.
    ''' </summary>
    <Fact>
    Public Sub DocumentsOfClientsOfTheSameNameAreExportedEachToItsOwnZip()
        Dim letter As String = Path.Combine(m_Program.Folder, "namesake " & Guid.NewGuid.ToString("N") & ".txt")
        IO.File.WriteAllText(letter, "Dear Mr Namesakesmith")
        For Each client As Integer In {1, 2}
            AddClient("Mr", "Nat", "Namesakesmith")
            Assert.True(crm.GlobalApp.ClientData.ImportDoc(letter, "Letter"))
        Next
        Dim list As crm.ClientList2 = MoveTo(Of crm.ClientList2)("ClientList")
        Answered(AddressOf Ok, Sub() list.SaveDocs.PerformClick())
        Assert.Equal(2, Directory.GetFiles(crm.GlobalApp.DBsettings.TempFilePath & "ExportedDocuments", "Mr Nat Namesakesmith*.zip").Length)
    End Sub

End Class
