' Serves as the application's start screen. On load it saves the current client, then fills in the
' greeting, the two newest news items, licence and contact text, and the sync and support
' controls. It then rebuilds up to five recent-client links from per-user stored settings. A
' crmDBA.Admin object is created during load, and its Complete event later fills in the pipeline
' and task counts and up to five work links. The handler re-posts itself to the UI thread when
' needed, and then drops the Admin reference. Most link and button handlers either switch screens
' through Main.MoveToScreen, open a modal dialog, or start an external process.
Imports GalnoRix.Intergration
Imports System
Imports crmDBA

Public Class Start

    Private m_Help As Help

    Public WithEvents CRMadmin As crmDBA.Admin

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The getter always reports False and the setter discards its value, so the screen can never
    ''' be put into a read-only state through this property.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
        Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            'do nothing
        End Set
    End Property

    ''' <summary>
    ''' Despite its name, this runs synchronously on the load path. The greeting boundaries are
    ''' exclusive: 12:59 gives morning, 13:00 to 17:59 gives afternoon, and 18:00 onward gives
    ''' evening.
    ''' </summary>
    Private Sub loadThread()
        If Now.Hour < 13 Then
            lblWelcome.Text = " Good morning "
        ElseIf Now.Hour < 18 Then
            lblWelcome.Text = " Good afternoon "
        Else
            lblWelcome.Text = " Good evening "
        End If
        lblWelcome.Text &= GlobalApp.CurrentUser.Firstname

        ' An empty filter returns every news row, sorted newest first, so news(0) is the latest.
        ' The DirectCast succeeds only if the returned array's runtime type is NewsRow();
        ' otherwise it throws InvalidCastException.
        Dim news() As crmDBA.UserData.NewsRow = DirectCast(GlobalApp.User.db.News.Select("", "Created_Date DESC"), crmDBA.UserData.NewsRow())
        If news.Length > 0 Then
            Dim nr As crmDBA.UserData.NewsRow = news(0)
            News1.Text = nr.Created_Date.ToShortDateString & " - " & nr.NewsTitle
            Newsitem1.Text = nr.NewsText
            ' The row UID is stored in Tag so that News1_LinkClicked can pass it to ShowNews.
            News1.Tag = nr.UID
        Else
            News1.Visible = False
        End If

        If news.Length > 1 Then
            Dim nr As crmDBA.UserData.NewsRow = news(1)
            News2.Text = nr.Created_Date.ToShortDateString & " - " & nr.NewsTitle
            Newsitem2.Text = nr.NewsText
            News2.Tag = nr.UID
        Else
            News2.Visible = False
        End If

        ' Only a third item changes the text to "More.."; with two or fewer items, lnkNewsMore
        ' keeps whatever text it already had.
        If news.Length > 2 Then
            lnkNewsMore.Text = "More.."
        End If

        Status.Text = "     (C) [GalnoRix]" & " 2010, " & "Product Licensed to : " & GlobalApp.License.CompanyName
        ' The site reference label is set only when a reference exists; otherwise it keeps its
        ' existing text.
        If GlobalApp.License.SiteRef <> "" Then
            lblSiteRef.Text = "Site Reference " & GlobalApp.License.SiteRef
        End If
        ' Titles and contact text come from the user's stored values. Each falls back to the
        ' default given here when the key is missing.
        URLLink1.Text = GlobalApp.User.GetValue("MainMenuLinkTitle1", "")
        URLLink2.Text = GlobalApp.User.GetValue("MainMenuLinkTitle2", "")
        lblContactDetails.Text = GlobalApp.User.GetValue("MainMenuContactDetails", "")
        lblTechContact.Text = GlobalApp.User.GetValue("MainMenuTechContact", "tel: 0100 000 0000")

        ' When sync is available with a method other than "WS", btnSync keeps its existing
        ' visibility. It is explicitly hidden only when sync is not available.
        If GlobalApp.SyncAvailable Then
            If GlobalApp.DBsettings.Method = "WS" Then
                btnSync.Visible = True
            End If
        Else
            btnSync.Visible = False
        End If

        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' The first image has no existence check. If it is missing, FromFile throws, the empty Catch
    ''' swallows the exception, and the two optional images below are never attempted.
    ''' </summary>
    Private Sub LoadImage()
        Try
            Dim strImagePath As String = Application.StartupPath & "\images\frontScreen.bmp"

            PictureBox4.Image = System.Drawing.Image.FromFile(strImagePath)
            PictureBox4.SizeMode = PictureBoxSizeMode.AutoSize

            strImagePath = Application.StartupPath & "\images\frontScreenBR.bmp"
            ' Dir returns an empty string when the file is absent, so this image is loaded only if
            ' it exists.
            If Dir(strImagePath) <> "" Then
                PictureBox2.Image = System.Drawing.Image.FromFile(strImagePath)
            End If

            Dim MainMenuHeader As String = Application.StartupPath & "\Images\MainMenuHeader.bmp"
            If IO.File.Exists(MainMenuHeader) Then
                PictureBox3.Image = System.Drawing.Image.FromFile(MainMenuHeader)
            End If


        Catch ex As Exception
        End Try

    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no client data loaded, all of the setup below is skipped and every control keeps
        ' its existing content.
        If GlobalApp.ClientData Is Nothing Then Exit Sub

        GlobalApp.SaveClient(False)

        ' Assigning to the WithEvents field wires CRMadmin_Complete. The links it fills stay as
        ' they are until the Admin object raises Complete.
        CRMadmin = New crmDBA.Admin(GlobalApp.DBsettings, GlobalApp.CurrentUser.UserRef, "")


        'DO THE FORM DESIGN STUFF
        LoadImage()

        Me.BackColor = Color.White

        'DO THE DATA STUFF
        loadThread()

        ' The server log button is enabled only for web-service connections, because its handler
        ' builds a URL from the connection string.
        If GlobalApp.User.IsSupport Then
            PanelSupport.Visible = True
            If GlobalApp.ClientData.DBsetting.Method = "WS" Then
                ButtonViewServerLog.Enabled = True
            End If
        End If

        'LASTPANEL
        Try
            ' Recent clients are stored per user. Keys r1..r5 hold client references and c1..c5
            ' hold the display text. For example, an empty r3 hides last3.
            Dim section As String = "LastClients" & GlobalApp.CurrentUser.UserRef
            For i As Integer = 1 To 5
                ' FindControl searches only LastPanel's direct children. A missing link gives
                ' Nothing, the next member access throws, and the Catch logs the error, leaving
                ' the remaining links unprocessed.
                Dim lnk As LinkLabel = DirectCast(FindControl("last" & i, LastPanel), LinkLabel)
                Dim clientRef As String = GetSetting("thekey", section, "r" & i, "")
                If clientRef = "" Then
                    lnk.Visible = False
                Else
                    lnk.Text = GetSetting("thekey", section, "c" & i, "")
                    lnk.Tag = clientRef
                End If
            Next
        Catch ex As Exception
            GlobalFunctions.LogError("Error loading last clients " & ex.Message, False, True)
        End Try
    End Sub


    Private Sub work0_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles work0.LinkClicked
        ShowWork(work0.Tag)
    End Sub

    ''' <summary>
    ''' The taskID is not used, so every work link opens the same diary screen.
    ''' </summary>
    Public Sub ShowWork(ByVal taskID As String)
        Main.MoveToScreen("AdminDiary", "")
    End Sub

    Public Sub ShowClient(ByVal clientRef As String)
        ' If the client cannot be loaded, the screen does not change.
        If Not GlobalApp.LoadClient(clientRef) Then Exit Sub
        Main.MoveToScreen("ClientContact", "")
    End Sub

    ''' <summary>
    ''' The dialog is modal, so Dispose runs only after the user closes it.
    ''' </summary>
    Public Sub ShowNews(ByVal newsUID As String)
        Dim frm As New NewsDetail(newsUID)
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
    End Sub

    Private Sub work1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles work1.LinkClicked
        ShowWork(work1.Tag)
    End Sub

    Private Sub work2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles work2.LinkClicked
        ShowWork(work2.Tag)
    End Sub

    Private Sub work3_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles work3.LinkClicked
        ShowWork(work3.Tag)
    End Sub

    Private Sub work4_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles work4.LinkClicked
        ShowWork(work4.Tag)
    End Sub

    ''' <summary>
    ''' Returns the first direct child whose name matches, or Nothing. Nested controls are not
    ''' searched, so callers need the target to sit directly in the container they pass.
    ''' </summary>
    Protected Overridable Function FindControl(ByVal Name As String, ByVal container As Control) As Control
        Dim ctl As Control
        For Each ctl In container.Controls
            If ctl.Name = Name Then Return ctl
        Next
        Return Nothing
    End Function

    Private Sub last1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles last1.LinkClicked
        ShowClient(last1.Tag)
    End Sub

    Private Sub last2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles last2.LinkClicked
        ShowClient(last2.Tag)
    End Sub

    Private Sub last3_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles last3.LinkClicked
        ShowClient(last3.Tag)
    End Sub

    Private Sub last4_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles last4.LinkClicked
        ShowClient(last4.Tag)
    End Sub

    Private Sub last5_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles last5.LinkClicked
        ShowClient(last5.Tag)
    End Sub


    Private Sub News1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles News1.LinkClicked
        ShowNews(News1.Tag)
    End Sub

    Private Sub News2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles News2.LinkClicked
        ShowNews(News2.Tag)
    End Sub


    Private Sub LinkNew_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Main.MoveToScreen("NewClient", "")
    End Sub

    Private Sub LinkOpen_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Main.MoveToScreen("ClientList", "")
    End Sub

    Private Sub LinkSync_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' VB's Or does not short-circuit, so SaveSystemData runs even when SaveClient fails. The
        ' sync starts only if both return True.
        If Not GlobalApp.SaveClient(False) Or Not GlobalApp.SaveSystemData() Then Exit Sub

        Main.DoSync(GlobalApp.User.CurrentUserRef, "")
    End Sub

    Private Sub LinkSupportMyfiles_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkSupportMyfiles.LinkClicked
        ' Joined with the system's separator: the started program finds its libraries in the
        ' folder its path names.
        System.Diagnostics.Process.Start(System.IO.Path.Combine(Application.StartupPath, "support.exe"), "-SupportCall")
    End Sub

    Private Sub LinkSupport_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("mailto:support@vendor.example")
    End Sub

    Private Sub LinkNewBus_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Main.MoveToScreen("AdminNewBusiness", "")
    End Sub

    Private Sub LinkTasks_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Main.MoveToScreen("AdminDiary", "")
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As New News
        frm.ShowDialog()
        frm = Nothing
    End Sub

    Private Sub URLLink1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles URLLink1.LinkClicked
        Try
            ' With the default empty URL, Process.Start throws, and the Catch reports this to the
            ' user instead of failing.
            System.Diagnostics.Process.Start(GlobalApp.User.GetValue("MainMenuLinkURL1", ""))
        Catch ex As Exception
            GlobalFunctions.MsgBox("Unable to start web link " & ex.Message, MsgBoxStyle.Information, "The Key", False)
        End Try
    End Sub

    Private Sub URLLink2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles URLLink2.LinkClicked
        Try
            System.Diagnostics.Process.Start(GlobalApp.User.GetValue("MainMenuLinkURL2", ""))
        Catch ex As Exception
            GlobalFunctions.MsgBox("Unable to start web link " & ex.Message, MsgBoxStyle.Information, "The Key", False)
        End Try
    End Sub

    Private Sub lnkNewsMore_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkNewsMore.LinkClicked
        Dim frm As New News
        frm.ShowDialog()
        frm = Nothing
    End Sub
    ''' <summary>
    ''' If Admin raises Complete on a worker thread, the handler queues itself on the UI thread
    ''' through BeginInvoke and returns. The actual control updates happen on that second, UI-thread
    ''' call.
    ''' </summary>
    Private Sub CRMadmin_Complete() Handles CRMadmin.Complete
        If LinkNewBus.InvokeRequired Then
            Dim d As New work_CompleteDelegate(AddressOf CRMadmin_Complete)
            Me.BeginInvoke(d)
        Else
            Try
                Try
                    LinkNewBus.Text = "(" & CRMadmin.newbus_due & ") Pipeline business records"
                    LinkTasks.Text = "(" & CRMadmin.tasks_due & ") Outstanding tasks"
                Catch ex As Exception
                    ' A failure building the count texts is logged, and the work-list update below
                    ' still runs.
                    GlobalApp.AddMI(cMI.MiEventTypes.ERRORR, "Links " & ex.ToString)
                End Try

                If Not CRMadmin.myToDoList Is Nothing Then
                    ' Links work0..work4 must be direct children of workpanel. For example, a list
                    ' of 2 items shows work0 and work1, with Tags 0 and 1, and hides work2 to
                    ' work4. The Tag index is what ShowWork later receives.
                    For i As Integer = 0 To 4
                        Dim lnk As LinkLabel = DirectCast(FindControl("work" & i, workpanel), LinkLabel)
                        If i > CRMadmin.myToDoList.Length - 1 Then
                            lnk.Visible = False
                        Else
                            lnk.Text = CRMadmin.myToDoList(i)
                            lnk.Tag = i
                            lnk.Refresh()
                        End If
                    Next
                End If
                ' Clearing the WithEvents field detaches this handler, so any later Complete
                ' events from that Admin object are not handled here.
                CRMadmin = Nothing
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' The signature has no parameters, matching CRMadmin_Complete, so the delegate can re-dispatch
    ''' it through BeginInvoke.
    ''' </summary>
    Delegate Sub work_CompleteDelegate()

    Private Sub lnkOnlineSupport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkOnlineSupport.LinkClicked
        System.Diagnostics.Process.Start("http://www.vendor.example/help_thekey.html")
    End Sub

    ''' <summary>
    ''' Builds a web-service connection to a local server and takes the user named by the
    ''' AssignNewOnlineWork setting. It creates a client with mortgage and property fact finds, a
    ''' mortgage product, a note and a task, then saves everything in one Save call.
    ''' </summary>
    Private Sub WebTest()
        Dim db As New DataAccess.DBSetting
        db.Method = "WS"
        db.ConnectString = "http://localhost/crmServer/"

        Dim sysData As New SystemData(db, "Admin", "Admin", "")

        Dim user As String = sysData.GetValue("AssignNewOnlineWork", "")

        'create the client object used to do the import
        Dim theClient As New crmDBA.Client(db, user, "")


        theClient.CreateClient("Mr", "Test", "Surname15", "", "", "", "Mrs", "Test", "Surname2", 0, "", "", "", Nothing, Nothing, Nothing)
        theClient.db.Client(0).PresentAddress_Line1_1 = "line 1"

        'create the mortgage and property fact finds
        Dim ff As ClientDataSet.ffMortgageRow = theClient.MortgageFactFindRow()
        Dim pr As ClientDataSet.ffPropertyRow = theClient.PropertyFactFindRow()

        ff.Loan_Amount = 444444
        pr.Address_Line1 = "Adress line 1"

        ' The key returned by CreateProduct links the mortgage, note and task to the same product.
        Dim key As String = theClient.CreateProduct("Mortgage", False, True, "Enquiry")
        theClient.CreateMort(key)
        Dim pDetail As ClientDataSet.MortgageDetailsRow = theClient.db.MortgageDetails(0)

        'create extra records for the case
        theClient.AddNote("Add some free text notes here", key, "", "", "")
        theClient.CreateTask(key, "", "New lead added via web site", "", 0, "", user, "", "Normal", "Outstanding", Nothing, Nothing, Nothing, Nothing)

        ' On failure the user sees a message and nothing further happens.
        If Not theClient.Save(False, "", True) Then
            GlobalFunctions.MsgBox("An error occured", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Performs a round trip: it reads a file, compresses it, decompresses it with a fresh Compress
    ''' instance, writes the result out, and beeps once for each byte that differs from the input.
    ''' </summary>
    Private Sub btnRunTests_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunTests.Click

        Dim fn As String = "C:\Documents and Settings\TestUser\Desktop\test1.xlsx"
        Dim cm As Compress
        Dim ip As Byte() = DataAccess.ReadFile(fn)
        ' ReadFile returning Nothing ends the test before any compression happens.
        If ip Is Nothing Then Exit Sub

        cm = New Compress

        Dim ipc As Byte() = cm.Compress(ip)

        cm = New Compress
        Dim ipd As Byte() = cm.DeCompress(ipc)


        DataAccess.SaveFile("C:\Documents and Settings\TestUser\Desktop\test2.xlsx", ipd)

        For i As Integer = 0 To ip.Length - 1
            If ip(i) <> ipd(i) Then Beep()
        Next
        Exit Sub

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RibbonMenuButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonMenuButton8.Click

    End Sub

    Private Sub RibbonMenuButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonMenuButton7.Click
        Main.MoveToScreen("AdminDiary", "")
    End Sub

    Private Sub Status_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Status.Click

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub RibbonMenuButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonMenuButton1.Click
        Main.MoveToScreen("NewClient", "")
    End Sub

    Private Sub RibbonMenuButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonMenuButton2.Click
        Main.MoveToScreen("ClientList", "")
    End Sub

    Private Sub btnSync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSync.Click
        If Not GlobalApp.SaveClient(True) Or Not GlobalApp.SaveSystemData() Then Exit Sub

        Main.DoSync(GlobalApp.User.CurrentUserRef, "")
    End Sub

    Private Sub LinkTasks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkTasks.Click
        Main.MoveToScreen("AdminDiary", "")
    End Sub

    Private Sub LinkNewBus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkNewBus.Click
        Main.MoveToScreen("AdminNewBusiness", "")
    End Sub


    Private Sub ButtonChangeVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChangeVersion.Click
        GlobalApp.ShowVersions()
    End Sub

    Private Sub ButtonViewLocalLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonViewLocalLog.Click
        ' The startup-folder log is tried first, and success exits immediately. If that start
        ' throws, the temp-folder copy is tried next.
        Try
            System.Diagnostics.Process.Start(Application.StartupPath & "\" & "error.txt")
            Exit Sub
        Catch ex As Exception
        End Try

        Try
            ' TempFilePath is concatenated directly, so it needs a trailing separator for this
            ' path to resolve.
            System.Diagnostics.Process.Start(GlobalApp.ClientData.DBsetting.TempFilePath & "error.txt")
        Catch ex As Exception
            GlobalFunctions.MsgBox("No error file found", MsgBoxStyle.Information, "The Key", False)
        End Try

    End Sub

    Private Sub ButtonViewServerLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonViewServerLog.Click
        ' The connection string is concatenated directly, so it must end with "/" for the status
        ' page URL to be valid.
        System.Diagnostics.Process.Start(GlobalApp.ClientData.DBsetting.ConnectString & "status.aspx?action=Error")
    End Sub

    Private Sub ButtonDebug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDebug.Click
        Dim frm As New Debug
        frm.ShowDialog()
    End Sub

    Private Sub Import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Import.Click
        Dim frm As New crm.DataImport.DataImportWizard
        frm.ShowDialog()
    End Sub
End Class
