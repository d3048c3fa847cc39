Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports crmDBA
Imports crm.Tests.ProgramFixture

''' <summary>
''' The document jobs and the Outlook and Exchange ones: letters merged from templates
''' into the client's documents, e-mails through Outlook, appointments in the Exchange calendar.
''' </summary>
<Collection("program")>
Public Class DocumentJobsTests
    Implements IDisposable

    Private ReadOnly m_Program As ProgramFixture

    ''' <summary>
    ''' xUnit passes in the fixture that the "program" collection shares; its Folder is where
    ''' AddTemplate and the merge test write their template files.
    ''' </summary>
    Public Sub New(ByVal program As ProgramFixture)
        m_Program = program
    End Sub

    ''' <summary>
    ''' The other jobs' tests run with Outlook off, as a new install has it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit makes a new instance of this class for each test and disposes it afterwards, so
        ' the Outlook flag that StartOutlook sets is turned back off after every test here, and
        ' tests run later in the shared program see it off.
        crm.GlobalApp.Links.OUTLOOK_enabled = False
    End Sub

    ''' <summary>
    ''' Creates the client through the NewClient screen, as a user would. It returns the program's
    ''' current client reference, read after Create is pressed, and the tests use that as the new
    ''' client's reference.
    ''' </summary>
    Private Shared Function AddClient(ByVal title As String, ByVal firstName As String, ByVal surname As String) As String
        Dim screen As crm.NewClient = MoveTo(Of crm.NewClient)("NewClient")
        screen.Title1.Text = title
        screen.FirstName1.Text = firstName
        screen.Surname1.Text = surname
        screen.btnCreate.PerformClick()
        Return crm.GlobalApp.ClientData.ClientRef
    End Function

    ''' <summary>
    ''' A Word XML letter template of these paragraphs, added as the letter-template set-up adds one.
    ''' </summary>
    Private Sub AddTemplate(ByVal description As String, ByVal ParamArray paragraphs As String())
        ' The file name is the description with its spaces removed, in the fixture's folder:
        ' "Letterby welcome letter" gives "Letterbywelcomeletter.doc".
        Dim file As String = Path.Combine(m_Program.Folder, description.Replace(" ", "") & ".doc")
        Dim body As New Text.StringBuilder
        For Each p As String In paragraphs
            ' Each paragraph becomes one w:p. Escape turns "<<CLIENT.TITLE_1>>" into
            ' "&lt;&lt;CLIENT.TITLE_1&gt;&gt;", so the merge fields are kept as plain text in the
            ' XML rather than read as elements.
            body.Append("<w:p><w:r><w:t>" & System.Security.SecurityElement.Escape(p) & "</w:t></w:r></w:p>")
        Next
        IO.File.WriteAllText(file, "<?xml version=""1.0""?><w:wordDocument xmlns:w=""http://schemas.microsoft.com/office/word/2003/wordml""><w:body>" & body.ToString & "</w:body></w:wordDocument>")
        ' The import must report success before the system data holding the new template is saved.
        Assert.True(crm.GlobalApp.User.ImportDoc(file, description, False))
        crm.GlobalApp.SaveSystemData()
    End Sub

    ''' <summary>
    ''' Outlook as the program starts it once the links set-up has found it.
    ''' </summary>
    Private Shared Sub StartOutlook()
        ' The flag is set before the monitor starts, and the flag is turned off again by Dispose
        ' after each test.
        crm.GlobalApp.Links.OUTLOOK_enabled = True
        ' The program's Outlook object is shared across tests, so the monitor is started only the
        ' first time. The user and database settings below are applied on every call, including
        ' when the monitor is already running.
        If crm.GlobalApp.Outlook Is Nothing Then crm.Main.StartOutlookMonitor()
        crm.GlobalApp.Outlook.SetUserRef(crm.GlobalApp.CurrentUser.UserRef)
        crm.GlobalApp.Outlook.SetDBsetting(crm.GlobalApp.DBsettings)
    End Sub

    Private Shared Function SentMail() As List(Of Outlook.MailItem)
        Dim sent As New List(Of Outlook.MailItem)
        ' Lists every item in the default Sent Mail folder, including mail sent by earlier tests,
        ' so callers pick their mail by address or subject.
        For Each item As Outlook.MailItem In New Outlook.Application().GetNamespace("MAPI").GetDefaultFolder(Outlook.OlDefaultFolders.olFolderSentMail).Items
            sent.Add(item)
        Next
        Return sent
    End Function

    ''' <summary>
    ''' Presses Send in Outlook's window for the mail shown, after the caller's handler returns.
    ''' </summary>
    Private Shared Function SendShownMail(ByVal f As Form) As Boolean
        ' Find searches nested controls too, so a Send button inside a panel or toolbar is found.
        Dim send As Control() = f.Controls.Find("Send", True)
        ' Any form that isn't a message window, or that has no Send control, is left alone and
        ' reported as False. Callers can therefore use this as the test in an ElseIf chain.
        If Not f.Text.StartsWith("Message") OrElse send.Length = 0 Then Return False
        ' BeginInvoke queues the click on the form's message loop, so Send runs only after the
        ' handler that called this has returned, and the handler can still read the window's
        ' fields first.
        f.BeginInvoke(New Action(AddressOf CType(send(0), Button).PerformClick))
        Return True
    End Function

    ''' <summary>
    ''' A letter made on the client's documents screen from a template is merged with the
    ''' client's details, saved to the client when its window is closed, and listed there; Open
    ''' on it shows its merged text in Word.
    ''' </summary>
    <Fact>
    Public Sub LetterFromATemplateHoldsTheClientsNameAndOpensFromTheClientsDocuments()
        ' Two paragraphs, so the Open check below can see them joined. The first holds the title
        ' and surname fields that the merge fills in.
        AddTemplate("Letterby welcome letter", "Dear <<CLIENT.TITLE_1>> <<CLIENT.SURNAME_1>>", "Thank you.")
        AddClient("Mrs", "Ann", "Letterby")
        ' The documents screen opens for the current client, the one just added.
        Dim screen As crm.ClientDocs = MoveTo(Of crm.ClientDocs)("ClientDocs")
        Dim box As crm.CreateDocBox = ProgramFixture.Find(Of crm.CreateDocBox)(screen)
        box.TemplateList.SelectedItem = "Letterby welcome letter"

        Dim merged As String = Nothing
        ' The first lambda handles the forms that open while the second runs. Here the letter's
        ' Word view is read, saved, and closed, in that order, so the close finds the letter
        ' already saved.
        ProgramFixture.Answering(Sub(f)
                                     Dim view As crm.WordView = TryCast(f, crm.WordView)
                                     If view IsNot Nothing Then
                                         merged = view.TXTextControl1.Text
                                         view.SaveDoc.PerformClick()
                                         view.CloseBtn.PerformClick()
                                     End If
                                 End Sub, Sub() box.CreateDoc.PerformClick())

        ' Title "Mrs" and surname "Letterby" merged into "Dear <<CLIENT.TITLE_1>>
        ' <<CLIENT.SURNAME_1>>" give "Dear Mrs Letterby".
        Assert.Contains("Dear Mrs Letterby", merged)
        ' The grid's DataSource is the DataTable of the client's documents; after one letter it
        ' holds exactly one row, carrying the template's description.
        Dim listed As DataTable = CType(screen.DocView.DocGrid.DataSource, DataTable)
        Assert.Equal(1, listed.Rows.Count)
        Assert.Equal("Letterby welcome letter", listed.Rows(0)("Description"))
        ' The saved letter is looked for as TempFilePath, the row's DocRef, then ".DOC". A DocRef
        ' of "D1" would give TempFilePath & "D1.DOC".
        Dim stored As String = crm.GlobalApp.DBsettings.TempFilePath & CStr(listed.Rows(0)("DocRef")) & ".DOC"
        Assert.Contains("Dear Mrs Letterby", IO.File.ReadAllText(stored))

        Dim shown As String = Nothing
        ProgramFixture.Answering(Sub(f)
                                     ' Only the window whose title ends in " - Word" gives the
                                     ' shown text, taken from its first TextBox. Every form that
                                     ' opens is closed, so the Open click can return.
                                     If f.Text.EndsWith(" - Word") Then shown = ProgramFixture.Find(Of TextBox)(f).Text
                                     f.Close()
                                 End Sub, Sub() screen.DocView.btnOpen.PerformClick())
        ' Both paragraphs are shown, with CRLF between them, so the template's paragraph breaks
        ' survive the merge and the save.
        Assert.Contains("Dear Mrs Letterby" & vbCrLf & "Thank you.", shown)
    End Sub

    ''' <summary>
    ''' The merge of a letter: a date value is written out in words, fields of tables with no row
    ''' and unknown fields are taken out, and an "[Insert ...]" left to fill stops the letter
    ''' being printed until it is filled in.
    ''' </summary>
    <Fact>
    Public Sub MergeWritesDatesOutDropsUnknownFieldsAndHoldsTheLetterUntilItsInsertsAreFilled()
        Dim file As String = Path.Combine(m_Program.Folder, "rules.doc")
        ' The fields are already escaped, as AddTemplate would write them. Three fields sit side
        ' by side with no separator, so any field left unmerged would show in the asserted text.
        IO.File.WriteAllText(file, "<?xml version=""1.0""?><w:wordDocument xmlns:w=""http://schemas.microsoft.com/office/word/2003/wordml""><w:body>" & _
            "<w:p><w:r><w:t>Born &lt;&lt;CLIENT.DOB_1&gt;&gt;&lt;&lt;PRODUCT.PROVIDER&gt;&gt;&lt;&lt;CLIENT.NOSUCH&gt;&gt;, [Insert amount] due.</w:t></w:r></w:p></w:body></w:wordDocument>")
        Dim data As New DataSet
        ' Only the tables and columns the fields name are built. Client has one row holding a
        ' day-first date string, and Product has its Provider column but no row.
        Dim client As DataTable = data.Tables.Add("Client")
        client.Columns.Add("DOB_1")
        client.Rows.Add("01/02/1980")
        data.Tables.Add("Product").Columns.Add("Provider")

        Dim merged As String = Nothing
        Dim messages As New List(Of String)
        ' The Word view is built straight from this DataSet in NewDocument mode, with no client
        ' loaded.
        Using view As New crm.WordView(data, crm.WordView.RunMode.NewDocument, file, "Rules", "", "")
            ProgramFixture.Answering(Sub(f)
                                         ' The view itself is filled and then printed. Every other
                                         ' form that opens here is a message, whose text is
                                         ' collected before it is closed.
                                         If f Is view Then
                                             merged = view.TXTextControl1.Text
                                             ' Print is pressed while "[Insert amount]" is still
                                             ' in the text, which raises the message recorded
                                             ' below.
                                             view.Print.PerformClick()
                                             view.CloseBtn.PerformClick()
                                         Else
                                             ' The message text is read by reflection from the
                                             ' message form's non-public instance field
                                             ' msgbox_text.
                                             messages.Add(CStr(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                                             f.Close()
                                         End If
                                     End Sub, Sub() view.ShowDialog())
        End Using

        ' "01/02/1980" becomes "1st February 1980". <<PRODUCT.PROVIDER>> (no row) and
        ' <<CLIENT.NOSUCH>> (no column) become nothing, leaving "Born 1st February 1980, [Insert
        ' amount] due.".
        Assert.Equal("Born 1st February 1980, [Insert amount] due.", merged)
        Assert.Equal("Please ensure all manual entry fields have been completed before proceeding", messages(0))
    End Sub

    ''' <summary>
    ''' The reason-why letter for a product puts the paragraphs of its product type, merged
    ''' for the client, into the RWL template's &lt;&lt;RWL&gt;&gt; place.
    ''' </summary>
    <Fact>
    Public Sub ReasonWhyLetterForAProductHoldsItsParagraphsMergedForTheClient()
        ' <<RWL>> is a paragraph of its own, between the greeting and the sign-off, marking where
        ' the chosen paragraphs go.
        AddTemplate("Why reason letter", "Dear <<CLIENT.SURNAME_1>>", "<<RWL>>", "Yours sincerely")
        Dim user As crmDBA.SystemData = crm.GlobalApp.User
        ' The RWLTemplate setting holds the DocRef of the template, found again by its
        ' description.
        user.SetValue("RWLTemplate", user.FindDocByDescription("Why reason letter").DocRef)
        ' One paragraph of type "print only" in one group, for product type "Remortgage". Its
        ' output text holds a client merge field, which must be merged like the template's own
        ' fields.
        Dim paragraph As DataRow = user.db.Tables("rwl").NewRow
        paragraph("UID") = DataAccess.uniqueKey
        paragraph("Seq") = 1
        paragraph("ProductType") = "Remortgage"
        paragraph("GroupName") = "Why this lender"
        paragraph("GroupSelectionRequired") = False
        paragraph("TreeText") = "Rate"
        paragraph("TreeType") = "print only"
        paragraph("OutputText") = "The rate suits <<CLIENT.FIRSTNAME_1>>'s budget."
        user.db.Tables("rwl").Rows.Add(paragraph)
        Assert.True(crm.GlobalApp.SaveSystemData())
        AddClient("Mr", "Reece", "Why")
        ' The product is a mortgage, while "Remortgage" is picked as the product type in the
        ' paragraph window below.
        Dim productID As String = crm.GlobalApp.ClientData.CreateProduct("Mortgage")

        Dim letter As String = Nothing
        ProgramFixture.Answering(Sub(f)
                                     Dim rwl As crm.RWL.CreateRWLForProduct = TryCast(f, crm.RWL.CreateRWLForProduct)
                                     Dim view As crm.WordView = TryCast(f, crm.WordView)
                                     If rwl IsNot Nothing Then
                                         ' The type is picked first, so the tree holds that type's
                                         ' paragraphs before the preview.
                                         rwl.cboPType.SelectedItem = "Remortgage"
                                         ' Preview and Close are queued until this handler
                                         ' returns. The Word view that the preview opens then
                                         ' reaches this same handler in its own call.
                                         f.BeginInvoke(New Action(Sub()
                                                                      rwl.btnPreview.PerformClick()
                                                                      rwl.Close()
                                                                  End Sub))
                                     ElseIf view IsNot Nothing Then
                                         letter = view.TXTextControl1.Text
                                         view.SaveDoc.PerformClick()
                                         view.CloseBtn.PerformClick()
                                     ElseIf TypeOf f Is crm.ShowNoteText Then
                                         f.Close()
                                     End If
                                 End Sub, Sub() crm.RWL.Processing.CreateRWLForProduct(productID))

        Assert.Contains("Dear Why", letter)
        ' First name "Reece" merged into "<<CLIENT.FIRSTNAME_1>>'s budget" gives "Reece's budget",
        ' so the paragraph was merged before it replaced <<RWL>>.
        Assert.Contains("The rate suits Reece's budget.", letter)
        Assert.DoesNotContain("<<RWL>>", letter)
        ' The letter is filed in the client's documents with the chosen type in brackets after
        ' "Reason Why Letter".
        Assert.Contains(crm.GlobalApp.ClientData.DB.Documents.Cast(Of ClientDataSet.DocumentsRow), Function(d) d.Description = "Reason Why Letter (Remortgage)")
    End Sub

    ''' <summary>
    ''' The IDD document (as the IDD set-up window generates it) is built in Word from the
    ''' firm's details and business types and saved, each option's box ticked or not.
    ''' </summary>
    <Fact>
    Public Sub IddIsBuiltInWordFromTheFirmsDetails()
        Dim file As String = Path.Combine(m_Program.Folder, "idd.doc")
        ' The firm's details plus one business type: mortgages from the whole market, with advice
        ' given.
        Dim data As New crm.IDDdata
        data.CompanyName = "Fixture Brokers"
        data.CompanyAddress = "1 High Street"
        data.FSAnumber = "123456"
        data.ComplaintAddress = "1 High Street"
        data.ComplaintPhone = "01000 000000"
        data.PermittedCaption = "mortgage advice"
        Dim mortgages As New crm.BusinessType
        mortgages.Category = crm.BusinessCategory.Mortgage
        mortgages.WholeMarket = True
        mortgages.AdviceGiven = True
        data.BusinessTypes.Add(mortgages)

        ' IDDdoc reads the key facts logo from the folder of the program, here the test runner's.
        Dim logo As String = Path.Combine(Application.StartupPath, "keyfacts.gif")
        ' The logo is copied only when it is missing, and placed records that, so the Finally
        ' deletes only a logo this test put there.
        Dim placed As Boolean = Not IO.File.Exists(logo)
        If placed Then IO.File.Copy(Path.Combine(Path.GetDirectoryName(GetType(crm.IDDdoc).Assembly.Location), "keyfacts.gif"), logo)
        Dim sections As New List(Of String)
        Try
            Dim idd As New crm.IDDdoc(data, file)
            ' Each section's name passed to SectionStarted is collected in order.
            AddHandler idd.SectionStarted, AddressOf sections.Add
            idd.GenerateIDD()
            ' The document is disposed before its file is read below.
            idd.Dispose()
        Finally
            If placed Then IO.File.Delete(logo)
        End Try

        ' The complaints section is the last section but one to start.
        Assert.Equal("complaints section", sections(sections.Count - 2))
        Dim text As String = IO.File.ReadAllText(file)
        Assert.Contains("About our mortgages", text)
        Assert.Contains("Fixture Brokers", text)
        Assert.Contains("1. The Financial Services Authority (FSA)", text)
        ' The offered option ticked, the others not, as Wingdings boxes that the document window
        ' makes into check boxes.
        Assert.Contains(Chr(254) & "</w:t></w:r><w:r><w:tab /></w:r><w:r><w:rPr /><w:t xml:space=""preserve"">We offer mortgages from the whole market.", text)
        Assert.Contains(Chr(168) & "</w:t></w:r><w:r><w:tab /></w:r><w:r><w:rPr /><w:t xml:space=""preserve"">We can only offer mortgages from a limited number of lenders.", text)
    End Sub

    ''' <summary>
    ''' The e-mail button of a contact's window opens an Outlook mail to the contact's address;
    ''' sent, it is in Outlook's sent items.
    ''' </summary>
    <Fact>
    Public Sub EmailForAContactReachesOutlookWithItsAddress()
        StartOutlook()
        ' The contact is saved before its window is opened by its reference.
        Dim contact As ContactData.ContactsRow = crm.GlobalApp.Contacts.CreateContact("Solicitor")
        contact.Company_Name = "Mail & Co"
        contact.Contact_Name = "Pat Post"
        contact.Email = "pat.post@mail.example"
        Assert.True(crm.GlobalApp.Contacts.Save())

        Dim shownTo As String = Nothing
        ProgramFixture.Answering(Sub(f)
                                     Dim detail As crm.ContactDetail = TryCast(f, crm.ContactDetail)
                                     If detail IsNot Nothing Then
                                         ' The e-mail button is on the Online Access tab.
                                         detail.TabControl1.SelectedTab = detail.TabPage2
                                         ' Queued, so the click runs after this handler returns
                                         ' and the Outlook window it opens comes to the handler in
                                         ' its own call.
                                         f.BeginInvoke(New Action(AddressOf detail.EmailLink.PerformClick))
                                     ElseIf SendShownMail(f) Then
                                         ' The To field is read now, while the queued Send has not
                                         ' yet run.
                                         shownTo = f.Controls.Find("To", True)(0).Text
                                         ' The list is copied first, because the closes change the
                                         ' open forms collection. The contact windows are closed
                                         ' through BeginInvoke, so OpenContact can return once the
                                         ' mail is sent.
                                         For Each open As Form In Application.OpenForms.Cast(Of Form).ToList
                                             If TypeOf open Is crm.ContactDetail Then open.BeginInvoke(New Action(AddressOf open.Close))
                                         Next
                                     End If
                                 End Sub, Sub() crm.GlobalApp.OpenContact(contact.ContactRef, "Solicitor", True))

        Assert.Equal("pat.post@mail.example", shownTo)
        ' The sent mail is found by its address among all sent items.
        Dim mail As Outlook.MailItem = SentMail.Find(Function(m) m.To = "pat.post@mail.example")
        Assert.NotNull(mail)
        ' The subject and the contact's name in the body come from the e-mail button, not from the
        ' test.
        Assert.Equal("Logon Details", mail.Subject)
        Assert.Contains("Pat Post", mail.HTMLBody)
    End Sub

    ''' <summary>
    ''' A letter e-mailed from its window for a client's product goes out with the
    ''' product's tracker; Outlook's send event files the mail in that client's documents.
    ''' </summary>
    <Fact>
    Public Sub LetterEmailedForAProductIsFiledInTheClientsDocuments()
        StartOutlook()
        AddTemplate("Mailer product letter", "Dear <<CLIENT.SURNAME_1>>, about your mortgage.")
        Dim clientRef As String = AddClient("Mr", "Tom", "Mailer")
        Dim productID As String = crm.GlobalApp.ClientData.CreateProduct("Mortgage")
        ' The client and product are saved, so the fresh load of the client below reads them from
        ' the database.
        Assert.True(crm.GlobalApp.SaveClient(False))

        ProgramFixture.Answering(Sub(f)
                                     Dim view As crm.WordView = TryCast(f, crm.WordView)
                                     If view IsNot Nothing Then
                                         ' An e-mailed letter counts as saved, so its window then
                                         ' closes without asking.
                                         f.BeginInvoke(New Action(Sub()
                                                                      ' E-mail first, then Close. Both are queued
                                                                      ' together, so the view closes only after the mail
                                                                      ' has been handed to Outlook.
                                                                      view.EmailText.PerformClick()
                                                                      view.CloseBtn.PerformClick()
                                                                  End Sub))
                                     Else
                                         ' Every other form gets Send pressed if it is a message
                                         ' window; the result is not needed here.
                                         SendShownMail(f)
                                     End If
                                 End Sub, Sub() crm.GlobalApp.CreateDoc("Mailer product letter", productID))

        ' The subject is the letter's description, then " [trackerID ", the product ID and a
        ' space. For product "P1" it starts "Mailer product letter [trackerID P1 ".
        Dim mail As Outlook.MailItem = SentMail.Find(Function(m) m.Subject.StartsWith("Mailer product letter [trackerID " & productID & " "))
        Assert.NotNull(mail)
        Assert.Contains("Dear Mailer, about your mortgage.", mail.HTMLBody)
        ' A separate Client object loaded from the database, so only what the send event stored is
        ' seen, not the program's copy in memory.
        Dim client As New Client(crm.GlobalApp.DBsettings, crm.GlobalApp.CurrentUser.UserRef, "")
        Assert.True(client.Load(clientRef, ""))
        ' dbS quotes the product ID for the DataTable.Select filter.
        Dim filed As DataRow() = client.DB.Documents.Select("ProductID = " & DataAccess.dbS(productID))
        Assert.Contains(filed, Function(d) CStr(d("Description")).StartsWith("Mailer product letter"))
    End Sub

    ''' <summary>
    ''' A mail sent with a client's tracker (the client summary's e-mail link) is filed in that
    ''' client's documents under its subject.
    ''' </summary>
    <Fact>
    Public Sub MailTrackedToAClientIsFiledInThatClientsDocuments()
        StartOutlook()
        Dim clientRef As String = AddClient("Dr", "Cee", "Tracked")
        Assert.True(crm.GlobalApp.SaveClient(False))

        ' The tracker is "C/" followed by the client reference; sending it is what files the mail.
        crm.GlobalApp.Outlook.CreateEmail("cee@tracked.example", "Your review", "See you soon", "", "C/" & clientRef, "", True)

        Dim client As New Client(crm.GlobalApp.DBsettings, crm.GlobalApp.CurrentUser.UserRef, "")
        Assert.True(client.Load(clientRef, ""))
        ' Exactly one document must be filed, since a freshly created client has none of its own.
        Dim filed As ClientDataSet.DocumentsRow = Assert.Single(client.DB.Documents.Cast(Of ClientDataSet.DocumentsRow))
        ' The description is the subject followed by one space: "Your review " for "Your review".
        Assert.Equal("Your review ", filed.Description)
    End Sub

    ''' <summary>
    ''' A task saved with "Outlook" ticked opens an hour's Outlook appointment at its due
    ''' time; saved there, it is in Outlook's calendar.
    ''' </summary>
    <Fact>
    Public Sub TaskWithOutlookTickedBooksAnAppointmentInTheOutlookCalendar()
        StartOutlook()
        AddClient("Mr", "Otto", "Calendar")
        Dim productID As String = crm.GlobalApp.ClientData.CreateProduct("Mortgage")
        ' Due five days ahead at 14:00, so the appointment runs 14:00 to 15:00.
        Dim due As Date = Today.AddDays(5).AddHours(14)
        ' A new GUID makes the description unique, so a calendar item from an earlier run can't
        ' match it.
        Dim taskID As String = crm.GlobalApp.ClientData.CreateTask(productID, "", "Call Mr Calendar " & Guid.NewGuid.ToString("N"), "", 0, "", crm.GlobalApp.CurrentUser.UserRef)

        Using task As New crm.TaskDetail(productID, taskID)
            ProgramFixture.Answering(Sub(f)
                                         If f Is task Then
                                             ' Date and Outlook tick are set before Close, so the
                                             ' save on close opens the appointment.
                                             task.DiaryDate.Value = due
                                             task.Outlook.Checked = True
                                             task.CloseButton.PerformClick()
                                         ElseIf f.Text.StartsWith("Appointment") Then
                                             ' The Outlook appointment window is saved by its Save
                                             ' button; other forms are left alone.
                                             CType(f.Controls.Find("Save", True)(0), Button).PerformClick()
                                         End If
                                     End Sub, Sub() task.ShowDialog())
        End Using

        ' The description is read back from the stored task row, because the appointment's subject
        ' is compared with it.
        Dim description As String = crm.GlobalApp.ClientData.DB.ClientTasks.FindByClientRefProductIDTaskID(crm.GlobalApp.ClientData.ClientRef, productID, taskID).Description
        Dim booked As Outlook.AppointmentItem = Nothing
        For Each item As Outlook.AppointmentItem In New Outlook.Application().GetNamespace("MAPI").GetDefaultFolder(Outlook.OlDefaultFolders.olFolderCalendar).Items
            ' When several items match, the last one wins.
            If item.Subject = description Then booked = item
        Next
        Assert.NotNull(booked)
        Assert.Equal(due, booked.Start)
        Assert.Equal(due.AddHours(1), booked.End)
    End Sub

    ''' <summary>
    ''' An appointment booked for a client in the appointment window goes to the adviser's
    ''' Exchange calendar, and a diary synchronised from that calendar gets it back.
    ''' </summary>
    <Fact>
    Public Sub AppointmentSyncsToTheExchangeCalendarAndBack()
        ' A calendar server with one mailbox, "adviser", which is stopped and removed when the
        ' Using ends.
        Using exchange As New ExchangeCalendar("adviser")
            Dim user As crmDBA.SystemData = crm.GlobalApp.User
            ' The program is pointed at that server with the mailbox's credentials, which the sync
            ' below uses too.
            user.SetValue("UseExchangeServer", "True")
            user.SetValue("ExchangeServerAddress", exchange.Address)
            user.SetValue("NetworkCredentialUsername", "adviser")
            user.SetValue("NetworkCredentialPassword", "secret")
            ' The user is an adviser, whose e-mail names the mailbox (for this test only).
            Dim adviser As UserData.UsersRow = user.db.Users.FindByUserRef(crm.GlobalApp.CurrentUser.UserRef)
            With adviser
                .Advisor = True
                .Firstname = "Ada"
                .Surname = "Adviser"
                .Email = "adviser@brokers.example"
            End With
            ' The client is added before the appointment window opens, so the booking is for this
            ' client.
            Dim clientRef As String = AddClient("Ms", "Cal", "Endar")
            ' Three days ahead at 10:00, booked for one hour.
            Dim start As Date = Today.AddDays(3).AddHours(10)
            Try
                Using dialog As New crm.ClientAppointment
                    ProgramFixture.Answering(Sub(f)
                                                 If f Is dialog Then
                                                     ' The adviser list shows first name and surname, as
                                                     ' set on the user row above.
                                                     dialog.Advisor.SelectedItem = "Ada Adviser"
                                                     dialog.StartDateTime = start
                                                     dialog.FinishDateTime = start.AddHours(1)
                                                     dialog.Description.Text = "Mortgage review"
                                                     dialog.btnOK.PerformClick()
                                                 End If
                                             End Sub, Sub() dialog.ShowDialog())
                    ' OK means the appointment was accepted and booked.
                    Assert.Equal(DialogResult.OK, dialog.DialogResult)
                End Using
            Finally
                ' Restored even when the dialog fails, so later tests run without Exchange and
                ' with the user row as it was.
                user.SetValue("UseExchangeServer", "False")
                adviser.RejectChanges()
            End Try

            Dim calendar As New crmLinks.ExchangeServer(False)
            ' The mailbox is the server's root address followed by the mailbox name.
            calendar.Mailbox = exchange.Address & "adviser"
            calendar.NetworkCredential = New NetworkCredential("adviser", "secret")
            Dim diary As New DiaryDataSet
            ' The sync fills a new, empty diary from the calendar, so every row in it came from
            ' the server.
            calendar.SyncronizeCalendar(diary, New Infragistics.Win.UltraWinSchedule.AppointmentsCollection)

            ' Exactly one appointment comes back for this client, found through the quoted
            ' ClientRef.
            Dim booked As DiaryDataSet.AppointmentsRow = Assert.Single(diary.Appointments.Select("ClientRef = " & DataAccess.dbS(clientRef)).Cast(Of DiaryDataSet.AppointmentsRow))
            Assert.Equal(start, booked.StartDateTime)
            Assert.Equal(start.AddHours(1), booked.EndDateTime)
            Assert.Contains("Mortgage review", booked.Description)
            ' The description holds the text typed in the dialog and a "Client Name: " line, and
            ' the appointment comes back marked as key.
            Assert.Contains("Client Name: ", booked.Description)
            Assert.True(booked.KeyAppointment)
        End Using
    End Sub

    ''' <summary>
    ''' The reason-why letter's paragraphs are shown for a product type and a group whose names
    ''' hold an apostrophe, as prose headings do.
    ''' </summary>
    <Fact>
    Public Sub ReasonWhyLetterShowsAGroupNamedWithAnApostrophe()
        AddTemplate("Apostrophe reason letter", "<<RWL>>")
        Dim user As crmDBA.SystemData = crm.GlobalApp.User
        user.SetValue("RWLTemplate", user.FindDocByDescription("Apostrophe reason letter").DocRef)
        Dim paragraph As DataRow = user.db.Tables("rwl").NewRow
        paragraph("UID") = DataAccess.uniqueKey
        paragraph("Seq") = 1
        ' Both the product type and the group name hold an apostrophe.
        paragraph("ProductType") = "Landlord's cover"
        paragraph("GroupName") = "The client's needs"
        paragraph("GroupSelectionRequired") = False
        paragraph("TreeText") = "Rental income"
        paragraph("TreeType") = "print only"
        paragraph("OutputText") = "The cover protects the rent."
        user.db.Tables("rwl").Rows.Add(paragraph)
        AddClient("Mrs", "Ada", "Landlord")
        Dim productID As String = crm.GlobalApp.ClientData.CreateProduct("Mortgage")

        Dim groups As New List(Of String)
        Dim failure As String = Nothing
        ProgramFixture.Answering(Sub(f)
                                     Dim rwl As crm.RWL.CreateRWLForProduct = TryCast(f, crm.RWL.CreateRWLForProduct)
                                     ' Every form other than the paragraph window is closed at
                                     ' once.
                                     If rwl Is Nothing Then
                                         f.Close()
                                         Return
                                     End If
                                     ' An exception here is kept as a message, rather than thrown
                                     ' from inside the handler, and is checked once the window has
                                     ' closed.
                                     Try
                                         rwl.cboPType.SelectedItem = "Landlord's cover"
                                         ' Each top-level node of the tree Tree1 is a group; its
                                         ' child count is the number of paragraphs it holds.
                                         For Each group As TreeNode In ProgramFixture.Find(Of TreeView)(rwl, "Tree1").Nodes
                                             groups.Add(group.Text & ": " & group.Nodes.Count)
                                         Next
                                     Catch ex As Exception
                                         failure = ex.Message
                                     End Try
                                     rwl.Close()
                                 End Sub, Sub() crm.RWL.Processing.CreateRWLForProduct(productID))

        Assert.Null(failure)
        ' The one group is listed with its one paragraph, "The client's needs: 1", so the
        ' apostrophes neither break the listing nor drop the group.
        Assert.Equal({"The client's needs: 1"}, groups)
    End Sub

End Class

''' <summary>
''' The Exchange calendar stand-in (stubs/ExchangeWebDAV, started by its start.sh) on a free port
''' with the given mailboxes; stopped when disposed.
''' </summary>
Public Class ExchangeCalendar
    Implements IDisposable

    ''' <summary>
    ''' The server's mailbox root, ending with "/", to which a mailbox name is appended.
    ''' </summary>
    Public ReadOnly Address As String
    ''' <summary>
    ''' A temporary folder for this server alone. The script writes server.pid into it, and Dispose
    ''' kills that process and deletes the folder.
    ''' </summary>
    Private ReadOnly m_Folder As String

    Public Sub New(ByVal ParamArray mailboxes As String())
        ' Walks up from the test assembly's folder, one parent at a time, to the first folder that
        ' holds stubs/ExchangeWebDAV/start.sh.
        Dim root As String = Path.GetDirectoryName(GetType(ExchangeCalendar).Assembly.Location)
        While Not File.Exists(Path.Combine(root, "stubs", "ExchangeWebDAV", "start.sh"))
            root = Path.GetDirectoryName(root)
        End While
        ' Port 0 asks the system for a free loopback port. The listener is stopped once the port
        ' is known, so the server the script starts can bind it.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        ' A new GUID gives each instance its own folder.
        m_Folder = Path.Combine(Path.GetTempPath(), "ExchangeWebDAV." & Guid.NewGuid.ToString("N"))
        ' The arguments are the quoted script path, the port, the quoted folder, then the mailbox
        ' names joined by spaces. One mailbox "adviser" gives: "<script>" <port> "<folder>"
        ' adviser.
        Dim start As New ProcessStartInfo("bash", String.Format("""{0}"" {1} ""{2}"" {3}", Path.Combine(root, "stubs", "ExchangeWebDAV", "start.sh"), port, m_Folder, String.Join(" ", mailboxes)))
        start.UseShellExecute = False
        start.RedirectStandardOutput = True
        start.RedirectStandardError = True
        Using p As Process = Process.Start(start)
            ' The script's output is read to the end and its exit awaited. The server it starts
            ' keeps running afterwards, since Dispose later stops it through server.pid.
            Dim output As String = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
            p.WaitForExit()
            ' A non-zero exit code stops the test here, and the script's output is put in the
            ' exception message.
            If p.ExitCode <> 0 Then Throw New Exception("The Exchange calendar stand-in did not start: " & output)
        End Using
        ' The mailbox root the tests append a mailbox name to, on the same loopback port.
        Address = "http://127.0.0.1:" & port & "/exchange/"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            ' GetProcessById throws ArgumentException when no process has that ID, for instance
            ' once the server has already ended. That case is caught, so the folder is still
            ' deleted.
            Using server As Process = Process.GetProcessById(CInt(File.ReadAllText(Path.Combine(m_Folder, "server.pid")).Trim))
                server.Kill()
                server.WaitForExit()
            End Using
        Catch ex As ArgumentException
        End Try
        ' Deletes the folder with everything in it, the PID file included.
        Directory.Delete(m_Folder, True)
    End Sub

End Class
