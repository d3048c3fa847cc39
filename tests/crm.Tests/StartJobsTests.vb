Imports System.IO
Imports crmDBA

''' <summary>
''' The program as a new user starts it: the trial licence, the log-in, the main menu,
''' the home page and the company news.
''' </summary>
<Collection("program")>
Public Class StartJobsTests

    Private ReadOnly m_Program As ProgramFixture

    Public Sub New(ByVal program As ProgramFixture)
        m_Program = program
    End Sub

    ''' <summary>
    ''' Started again with the trial, the program passes its licence and boot checks and
    ''' asks the update site of its settings for its network's release, then waits for the log-in.
    ''' </summary>
    <Fact>
    Public Sub StartedWithTheTrialTheProgramPassesItsChecksAndAsksTheUpdateSite()
        Dim site As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        site.Start()
        Dim address As String = "http://127.0.0.1:" & CType(site.LocalEndpoint, Net.IPEndPoint).Port & "/"
        site.Stop()
        Dim asked As New Concurrent.BlockingCollection(Of String)
        Using listener As New Net.HttpListener
            listener.Prefixes.Add(address)
            listener.Start()
            Dim serve As New Threading.Thread(Sub()
                                                  While listener.IsListening
                                                      Try
                                                          Dim context As Net.HttpListenerContext = listener.GetContext()
                                                          asked.Add(context.Request.Url.AbsolutePath)
                                                          context.Response.StatusCode = 404
                                                          context.Response.Close()
                                                      Catch ex As Net.HttpListenerException
                                                      Catch ex As ObjectDisposedException
                                                      End Try
                                                  End While
                                              End Sub)
            serve.IsBackground = True
            serve.Start()
            Dim folder As String = StartTests.NewFolder()
            ' The registry (HOME) of this program: the data folders and the trial.
            Using program As Process = StartTests.StartProgram(StartTests.CopyProgram(folder, address), "")
                Dim path As String = Nothing
                Assert.True(asked.TryTake(path, 60000), "The update site was not asked")
                Assert.Equal("/updates/version100.xml", path)
                Threading.Thread.Sleep(3000)
                Assert.False(program.HasExited, "The program ended after its update check")
                program.Kill()
            End Using
            Directory.Delete(folder, True)
        End Using
    End Sub

    ''' <summary>
    ''' The trial a new user starts on the licence screen is a licence the program accepts,
    ''' for 30 days, in the company name entered.
    ''' </summary>
    <Fact>
    Public Sub TheTrialStartedOnTheLicenceScreenIsAcceptedForThirtyDays()
        Assert.True(crm.Main.LoadLicenseFile())
        Assert.True(crm.GlobalApp.License.isTrial)
        Assert.True(crm.GlobalApp.License.isInDate)
        Assert.InRange(crm.GlobalApp.License.DaysLeft, 30, 31)
        Assert.Equal(ProgramFixture.CompanyName, GetSetting("thekey", "Login", "CompanyName"))
    End Sub

    ''' <summary>
    ''' A licence file whose expiry date was moved on fails the program's check.
    ''' </summary>
    <Fact>
    Public Sub ALicenceWithItsExpiryMovedOnIsRefused()
        Dim file As String = crm.FileLocations.DataFilePath & "License.xml"
        Dim original As String = IO.File.ReadAllText(file)
        Try
            Dim moved As New crm.License
            DataAccess.LoadClass(file, moved)
            moved.ExpireDate = moved.ExpireDate.AddDays(365)
            DataAccess.SaveClass(file, moved)
            Dim accepted As Boolean = True
            ProgramFixture.Answering(Sub(f) f.Close(), Sub() accepted = crm.Main.LoadLicenseFile())
            Assert.False(accepted)
        Finally
            IO.File.WriteAllText(file, original)
            crm.Main.LoadLicenseFile()
        End Try
    End Sub

    ''' <summary>
    ''' Once a trial was started, the licence window (as the start shows it when the trial
    ''' has run out) offers no second trial; a key the licence server refuses leaves Next
    ''' disabled, so the window can only be cancelled, which ends the program.
    ''' </summary>
    <Fact>
    Public Sub AfterTheTrialTheLicenceWindowRefusesKeysAndCanOnlyBeCancelled()
        Dim trialOffered As Boolean = True, nextEnabled As Boolean = True
        Dim result As DialogResult
        Using s As New crm.Setup
            Dim noLicense As New crm.NoLicenseKey
            s.Panel.Controls.Add(noLicense)
            ProgramFixture.Answering(Sub(f)
                                         If f Is s Then
                                             trialOffered = noLicense.RadioButton1.Enabled
                                             noLicense.txtLicKey.Text = "ABCD1234"
                                             noLicense.btnValidate.PerformClick()
                                             nextEnabled = noLicense.NextPage.Enabled
                                             s.Close()
                                         Else
                                             f.Close()
                                         End If
                                     End Sub, Sub() result = s.ShowDialog())
        End Using
        Assert.False(trialOffered)
        Assert.False(nextEnabled)
        Assert.Equal(DialogResult.Cancel, result)
        Assert.True(crm.GlobalApp.License.isTrial)
    End Sub

    ''' <summary>
    ''' The Login window refuses a wrong password with the program's message and logs the
    ''' user in with the right one.
    ''' </summary>
    <Fact>
    Public Sub LogInRefusesAWrongPasswordAndAcceptsTheRightOne()
        Assert.NotEqual("", m_Program.LogIn(CrmWSServer.UserName, "Wrong" & CrmWSServer.Password))
        Assert.Equal("", m_Program.LogIn(CrmWSServer.UserName, CrmWSServer.Password))
        Assert.Equal(CrmWSServer.UserName, crm.GlobalApp.CurrentUser.User_Name)
        Assert.Equal(crm.GlobalApp.CurrentUser.UserRef, GetSetting("thekey", "Login " & crm.GlobalApp.DBsettings.Name, "LastUser"))
    End Sub

    ''' <summary>
    ''' Login clicked with the password left empty leaves the Login window open (its message
    ''' answered), where the password is then typed and Login clicked again.
    ''' </summary>
    <Fact>
    Public Sub LogInWithAnEmptyPasswordStaysOpenForIt()
        Dim passwords As New Queue(Of String)({"", CrmWSServer.Password})
        Using logon As New crm.Login
            ProgramFixture.Answering(Sub(f)
                                         If f IsNot logon Then
                                             f.Close()
                                         ElseIf passwords.Count > 0 Then
                                             logon.UserName.Text = CrmWSServer.UserName
                                             logon.Password.Text = passwords.Dequeue()
                                             logon.LoginButton.PerformClick()
                                         End If
                                     End Sub, Sub() Assert.Equal(DialogResult.OK, logon.ShowDialog()))
            Assert.Equal(CrmWSServer.Password, logon.Password.Text)
        End Using
    End Sub

    ''' <summary>
    ''' The home page counts the user's open new business and the tasks due today, lists those
    ''' tasks, and its buttons open the screens they name.
    ''' </summary>
    <Fact>
    Public Sub TheHomePageCountsNewBusinessAndTasksDueAndItsButtonsOpenTheirScreens()
        Dim before As crm.Start = OpenHomePage()
        Dim newBusiness As String = before.LinkNewBus.Text
        Dim tasks As String = before.LinkTasks.Text

        Dim userRef As String = crm.GlobalApp.CurrentUser.UserRef
        Dim client As New Client(crm.GlobalApp.DBsettings, userRef, "")
        client.UserDataDS = crm.GlobalApp.User.db
        client.CreateClient("Mr", "Home", "Page", "", "", "", advisor:=userRef)
        Dim product As String = client.CreateProduct("Mortgage", False, True, "Enquiry")
        client.CreateTask(product, "", "Call about the home page", "", 0, "", userRef)
        Assert.True(client.Save(False, "", False))

        Dim home As crm.Start = OpenHomePage()
        Assert.Equal(Count(newBusiness) + 1, Count(home.LinkNewBus.Text))
        Assert.Equal(Count(tasks) + 1, Count(home.LinkTasks.Text))
        Assert.Contains(home.workpanel.Controls.Cast(Of Control), Function(c) c.Visible AndAlso c.Text.EndsWith(", Call about the home page"))

        For Each button As KeyValuePair(Of String, String) In New Dictionary(Of String, String) From {
                {"RibbonMenuButton2", "ClientList"}, {"LinkNewBus", "AdminNewBusiness"}, {"LinkTasks", "AdminDiary"}, {"RibbonMenuButton7", "AdminDiary"}}
            home = OpenHomePage()
            ProgramFixture.Answering(Sub(f) f.Close(), Sub() DirectCast(home.Controls.Find(button.Key, True)(0), Button).PerformClick())
            Assert.Equal(button.Value, crm.Main.CurrentScreen.Name)
        Next
    End Sub

    ''' <summary>
    ''' News written from the set-up screen's news window is saved for everyone; the home page
    ''' shows the two latest, and each of its links opens its own item.
    ''' </summary>
    <Fact>
    Public Sub NewsWrittenInSetupIsSavedAndEachHomePageLinkOpensItsItem()
        Dim notice As String = String.Join(" ", Enumerable.Repeat("Rates change on Monday for every lender on the panel.", 4))
        WriteNews("Rate change", notice)
        Threading.Thread.Sleep(1100)
        WriteNews("Office closed", "The office is closed on Friday.")
        Threading.Thread.Sleep(1100)
        WriteNews("New lender", "A new lender joins the panel.")
        Dim saved As New SystemData(crm.GlobalApp.DBsettings)
        Assert.Equal(1, saved.db.News.Select("NewsTitle = 'New lender'").Length)

        Dim home As crm.Start = OpenHomePage()
        Assert.EndsWith("New lender", home.News1.Text)
        Assert.EndsWith("Office closed", home.News2.Text)
        Dim rows As Integer = crm.GlobalApp.User.db.News.Count
        Assert.Equal("A new lender joins the panel.", ReadNews(home, home.News1))
        Assert.Equal("The office is closed on Friday.", ReadNews(home, home.News2))
        Assert.Equal(rows, crm.GlobalApp.User.db.News.Count)

        ' The news window wraps a long bulletin to its list's one column, so no line runs past it.
        Dim widths As New List(Of Single)
        Using news As New crm.News
            ProgramFixture.Answering(Sub(f)
                                         If f Is news Then
                                             Dim list As ListView = ProgramFixture.Find(Of ListView)(news, "newsList")
                                             Using g As Graphics = list.CreateGraphics
                                                 For Each item As ListViewItem In list.Items
                                                     If item.Text <> "" AndAlso notice.Contains(item.Text) Then widths.Add(g.MeasureString(item.Text, list.Font).Width)
                                                 Next
                                             End Using
                                         End If
                                         f.Close()
                                     End Sub, Sub() news.ShowDialog())
            Assert.True(widths.Count > 1)
            Assert.All(widths, Sub(w) Assert.True(w <= news.ColumnHeader1.Width, w & " > " & news.ColumnHeader1.Width))
        End Using
    End Sub

    ''' <summary>
    ''' The menu tree: each node opens its screen in the main menu (a client's screens the client
    ''' list while no client is open); a node that makes no screen (a refused one, or Logins, which
    ''' only shows the user's details) leaves the screen that was open. A report screen's Open In
    ''' Excel, scrolled down to, and the My Logins tab's New and Open are seen whole.
    ''' </summary>
    <Fact>
    Public Sub EveryMenuNodeOpensItsScreen()
        Dim clientTags As String() = {"ClientContact", "OurServices", "ClientOverview", "ClientFactfind", "ClientPersonal", "ClientProducts", "ClientDocs", "ClientNotes", "ClientContactHistory", "ClientAdmin", "MBUSubmission"}
        Dim noScreen As String() = {"Logins", "ReportDataQ"}
        ' A user who may see compliance and reports and edit letter templates, with no client open.
        crm.GlobalApp.CurrentUser.View_Complance = True
        crm.GlobalApp.CurrentUser.CanViewReports = True
        crm.GlobalApp.CurrentUser.CanViewAdHocReports = True
        crm.GlobalApp.CurrentUser.has_Template_Control = True
        crm.GlobalApp.ClientData = New Client(crm.GlobalApp.DBsettings, crm.GlobalApp.CurrentUser.UserRef, "")
        crm.GlobalApp.ClientData.UserDataDS = crm.GlobalApp.User.db
        Dim nodes As New List(Of TreeNode)
        For Each branch As TreeNode In crm.Main.MenuForm.TreeView1.Nodes
            nodes.Add(branch)
            nodes.AddRange(branch.Nodes.Cast(Of TreeNode))
        Next
        Assert.Contains(nodes, Function(n) CStr(n.Tag) = "Logins")
        For Each node As TreeNode In nodes
            Dim tag As String = CStr(node.Tag)
            Dim left As String = crm.Main.CurrentScreen.Name
            ProgramFixture.Answering(Sub(f) f.Close(), Sub() crm.Main.MoveToScreen(tag))
            Dim screen As crm.BaseScreen = crm.Main.CurrentScreen
            Assert.False(screen.IsDisposed, tag)
            Assert.Same(crm.Main.MenuForm.Panel1, screen.Parent)
            If clientTags.Contains(tag) Then
                Assert.Equal("ClientList", screen.Name)
            ElseIf noScreen.Contains(tag) Then
                Assert.Equal(left, screen.Name)
            Else
                Assert.Equal(tag, screen.Name)
            End If
            If TypeOf screen Is crm.ReportsSection Then
                Dim excel As Button = DirectCast(screen, crm.ReportsSection).btnExcel
                screen.AutoScrollPosition = New Point(0, screen.DisplayRectangle.Height)
                Assert.True(ProgramFixture.SeenWhole(excel), tag)
            ElseIf TypeOf screen Is crm.SetupUsers Then
                Dim users As crm.SetupUsers = DirectCast(screen, crm.SetupUsers)
                users.TabControl1.SelectedTab = users.TabLogins
                Application.DoEvents()
                Assert.True(ProgramFixture.SeenWhole(users.SetupUserLogin1.UserLogin1.NewLogin), tag)
                Assert.True(ProgramFixture.SeenWhole(users.SetupUserLogin1.UserLogin1.OpenLogin), tag)
            End If
        Next
    End Sub

    Private Shared Function OpenHomePage() As crm.Start
        ProgramFixture.Answering(Sub(f) f.Close(), Sub() crm.Main.MoveToScreen("Start"))
        Dim home As crm.Start = DirectCast(crm.Main.CurrentScreen, crm.Start)
        ' The counts come from a background query (crmDBA.Admin), then fill the page.
        Dim wait As Date = Now.AddSeconds(20)
        While home.CRMadmin IsNot Nothing AndAlso Now < wait
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While
        Application.DoEvents()
        Return home
    End Function

    Private Shared Function Count(ByVal text As String) As Integer
        Return CInt(text.Substring(1, text.IndexOf(")") - 1))
    End Function

    Private Shared Sub WriteNews(ByVal title As String, ByVal text As String)
        Using news As New crm.News
            ProgramFixture.Answering(Sub(f)
                                         If f Is news Then
                                             news.cmdNew.PerformClick()
                                             news.cmdClose.PerformClick()
                                         ElseIf TypeOf f Is crm.NewsDetail Then
                                             Dim detail As crm.NewsDetail = DirectCast(f, crm.NewsDetail)
                                             detail.txtTitle.Text = title
                                             detail.txtNews.Text = text
                                             detail.cmdClose.PerformClick()
                                         Else
                                             f.Close()
                                         End If
                                     End Sub, Sub() news.ShowDialog())
        End Using
    End Sub

    Private Shared Function ReadNews(ByVal home As crm.Start, ByVal link As LinkLabel) As String
        Dim text As String = ""
        ProgramFixture.Answering(Sub(f)
                                     If TypeOf f Is crm.NewsDetail Then text = DirectCast(f, crm.NewsDetail).txtNews.Text
                                     f.Close()
                                 End Sub, Sub() home.ShowNews(CStr(link.Tag)))
        Return text
    End Function

End Class
