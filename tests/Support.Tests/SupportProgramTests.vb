Imports System.IO
Imports System.IO.Compression
Imports System.Reflection
Imports crmDBA

''' <summary>
''' support.exe's jobs through its own forms and handlers, with the program's folders (registry
''' thekey\Install\...) pointed at a new folder and its online connection at the crmWS stand-in.
''' The modal windows the jobs open are answered by Modals, as a user would answer them.
''' </summary>
<Collection("crmWS")>
Public Class SupportProgramTests
    Implements IDisposable

    Private ReadOnly m_Server As CrmWSServer
    Private ReadOnly m_Folder As String
    Private ReadOnly m_SavedPaths As New Dictionary(Of String, String)
    ''' <summary>
    ''' Files the jobs write into the program's folder (here the test runner's), removed afterwards.
    ''' </summary>
    Private ReadOnly m_Written As New List(Of String)

    Public Sub New(ByVal server As CrmWSServer)
        m_Server = server
        m_Folder = Path.Combine(Path.GetTempPath(), "Support.Tests." & Guid.NewGuid.ToString("N"))
        For Each name As String In {"Config", "Data", "Temp"}
            Directory.CreateDirectory(Path.Combine(m_Folder, name))
            m_SavedPaths(name) = GetSetting("thekey", "Install", name & "FilePath", Unset)
            SaveSetting("thekey", "Install", name & "FilePath", Path.Combine(m_Folder, name) & Path.DirectorySeparatorChar)
        Next
        Dim connections As New DBConnections
        connections.DBSetting = {m_Server.Setting}
        connections.Save(DataFolder() & "Network.xml")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each saved As KeyValuePair(Of String, String) In m_SavedPaths
            Restore("Install", saved.Key & "FilePath", saved.Value)
        Next
        For Each written As String In m_Written
            If File.Exists(written) Then File.Delete(written)
            If Directory.Exists(written) Then Directory.Delete(written, True)
        Next
        Directory.Delete(m_Folder, True)
    End Sub

    ''' <summary>
    ''' The folder the main program reads Network.xml and License.xml from (its FileLocations).
    ''' </summary>
    Private Shared Function DataFolder() As String
        Dim locations As Type = GetType(crm.GlobalApp).Assembly.GetType("crm.FileLocations")
        Return CStr(locations.GetProperty("DataFilePath").GetValue(Nothing))
    End Function

    ''' <summary>
    ''' The value GetSetting gives for a setting that is not there.
    ''' </summary>
    Private Const Unset As String = vbNullChar

    ''' <summary>
    ''' Puts a setting back as it was before the test, removing it if it was not there.
    ''' </summary>
    Private Shared Sub Restore(ByVal section As String, ByVal key As String, ByVal value As String)
        If value <> Unset Then
            SaveSetting("thekey", section, key, value)
        ElseIf GetSetting("thekey", section, key, Unset) <> Unset Then
            DeleteSetting("thekey", section, key)
        End If
    End Sub

    Private Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return DirectCast(parent.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Run(ByVal target As Object, ByVal handler As String)
        target.GetType.GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {target, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' A file in the program's folder for the test, removed afterwards unless it was there.
    ''' </summary>
    Private Function ProgramFile(ByVal name As String) As String
        Dim file As String = Path.Combine(Application.StartupPath, name)
        If Not IO.File.Exists(file) AndAlso Not Directory.Exists(file) Then m_Written.Add(file)
        Return file
    End Function

    ''' <summary>
    ''' Network Settings: the row shown is edited and the window closed; the main program reads
    ''' the edit from the Network.xml where it loads its connections.
    ''' </summary>
    <Fact>
    Public Sub NetworkScreenSavesTheSettingTheProgramLoads()
        Using menu As New Global.Support.MainMenu, modals As New Modals
            menu.Show()
            modals.OnForm = Function(f)
                                If Not TypeOf f Is Global.Support.Setup Then Return False
                                Find(Of TextBox)(f, "Desc").Text = "Office server"
                                Find(Of TextBox)(f, "DBPath").Text = "http://127.0.0.1:8123/"
                                f.Close()
                                Return True
                            End Function
            Find(Of Button)(menu, "Network").PerformClick()
        End Using

        Dim loaded As New DBConnections
        Assert.True(DataAccess.LoadClass(DataFolder() & "Network.xml", loaded))
        Assert.Equal("Office server", loaded.DBSetting(0).Name)
        Assert.Equal("http://127.0.0.1:8123/", loaded.DBSetting(0).ConnectString)
        Assert.Equal("WS", loaded.DBSetting(0).Method)
    End Sub

    ''' <summary>
    ''' The network screen's Test of an online connection asks the server's sync.asmx for its date.
    ''' </summary>
    <Fact>
    Public Sub NetworkScreenTestsTheOnlineConnection()
        Dim connections As New DBConnections
        connections.DBSetting = {m_Server.Setting}
        Using setup As New Global.Support.Setup, modals As New Modals
            Find(Of Panel)(setup, "Panel").Controls.Add(New crm.Network(connections))
            setup.Show()
            Find(Of Button)(setup, "cmdWebTest").PerformClick()
            Find(Of TextBox)(setup, "DBPath").Text = "http://127.0.0.1:9/"
            Find(Of Button)(setup, "cmdWebTest").PerformClick()
            Assert.Equal("Connection OK", modals.Messages(0))
            Assert.StartsWith("Failed - ", modals.Messages(1))
        End Using
    End Sub

    ''' <summary>
    ''' Proxy Details on the network screen: the proxy saved there is the one the program's web
    ''' calls use (crmDBA.Proxy).
    ''' </summary>
    <Fact>
    Public Sub ProxyDetailsAreSavedForTheProgramsWebCalls()
        Dim keys As String() = {"Address", "Username", "password", "domain", "Enabled"}
        Dim saved As String() = keys.Select(Function(k) GetSetting("thekey", "Proxy", k, Unset)).ToArray
        Dim connections As New DBConnections
        connections.DBSetting = {m_Server.Setting}
        Try
            Using setup As New Global.Support.Setup, modals As New Modals
                Find(Of Panel)(setup, "Panel").Controls.Add(New crm.Network(connections))
                setup.Show()
                modals.OnForm = Function(f)
                                    If Not TypeOf f Is crm.SetupProxy Then Return False
                                    Find(Of TextBox)(f, "pAddress").Text = "http://127.0.0.1:3128/"
                                    Find(Of TextBox)(f, "pUsername").Text = "broker"
                                    Find(Of TextBox)(f, "pPassword").Text = "s3cret"
                                    Find(Of CheckBox)(f, "chkProxyOn").Checked = True
                                    Find(Of Button)(f, "btnOK").PerformClick()
                                    Return True
                                End Function
                Find(Of Button)(setup, "btnProxyDetails").PerformClick()
            End Using
            Assert.Equal("http://127.0.0.1:3128/", crmDBA.Proxy.getAddress)
            Assert.Equal("broker", crmDBA.Proxy.getUserName)
            Assert.Equal("s3cret", crmDBA.Proxy.getPassword)
            Assert.True(crmDBA.Proxy.ProxyEnabled)
        Finally
            For i As Integer = 0 To keys.Length - 1
                Restore("Proxy", keys(i), saved(i))
            Next
        End Try
    End Sub

    ''' <summary>
    ''' Support Request: the report zip (system information, version, config and temp folders with
    ''' the error log) is built and attached to the e-mail to support, which Outlook (the
    ''' stand-in) shows and sends.
    ''' </summary>
    <Fact>
    Public Sub SupportReportZipsTheLogsForTheEmail()
        File.WriteAllText(Path.Combine(m_Folder, "Temp", "error.txt"), "--------------------------------" & Now & vbLf & "Client Load Error" & vbLf)
        File.WriteAllText(Path.Combine(m_Folder, "Config", "Links.xml"), "<Links />")
        Dim version As String = ProgramFile("cdVersion.xml")
        If Not File.Exists(version) Then File.WriteAllText(version, "<ReleaseData><Version>100</Version></ReleaseData>")
        ProgramFile("SysInfo.txt")
        Dim zip As String = Path.GetTempPath() & "SystemInfo.zip"

        Dim mail As String = ""
        Using report As New Global.Support.Support, modals As New Modals
            report.Show()
            modals.OnForm = Function(f)
                                If f.GetType.FullName <> "Outlook.ItemWindow" Then Return False
                                mail = Find(Of TextBox)(f, "To").Text & " | " & Find(Of TextBox)(f, "Subject").Text & " | " & Find(Of TextBox)(f, "Attached").Text
                                Find(Of Button)(f, "Send").PerformClick()
                                Return True
                            End Function
            Find(Of ComboBox)(report, "cboProbArea").SelectedItem = "Login"
            Find(Of TextBox)(report, "Problem").Text = "The client would not load"
            Find(Of CheckBox)(report, "SendData").Checked = True
            Find(Of Button)(report, "CmdSend").PerformClick()
            Assert.Empty(modals.Messages)
        End Using

        Assert.Equal("keysupport@helpdesk.example | Error Report - Login | SystemInfo.zip", mail)

        Using archive As ZipArchive = ZipFile.OpenRead(zip)
            Dim names As List(Of String) = archive.Entries.Select(Function(e) e.Name).ToList
            Assert.Contains("SysInfo.txt", names)
            Assert.Contains("cdVersion.xml", names)
            Assert.Contains("Links.xml", names)
            Assert.Contains("error.txt", names)
        End Using
        File.Delete(zip)
    End Sub

    ''' <summary>
    ''' Support Request with the diagnostics box unticked: the e-mail goes without a zip, though an
    ''' earlier report left one.
    ''' </summary>
    <Fact>
    Public Sub SupportReportWithoutDiagnosticsAttachesNoZip()
        Dim zip As String = Path.GetTempPath() & "SystemInfo.zip"
        File.WriteAllText(zip, "an earlier report")
        Dim attached As String = Nothing
        Using report As New Global.Support.Support, modals As New Modals
            report.Show()
            modals.OnForm = Function(f)
                                If f.GetType.FullName <> "Outlook.ItemWindow" Then Return False
                                attached = Find(Of TextBox)(f, "Attached").Text
                                Find(Of Button)(f, "Send").PerformClick()
                                Return True
                            End Function
            Find(Of TextBox)(report, "Problem").Text = "The client would not load"
            Find(Of CheckBox)(report, "SendData").Checked = False
            Find(Of Button)(report, "CmdSend").PerformClick()
        End Using
        File.Delete(zip)
        Assert.Equal("", attached)
    End Sub

    ''' <summary>
    ''' Resubmit: the changes a failed save left in "&lt;ref&gt; Unsaved Client Changes.xml" are
    ''' sent again, behind the code, and the server then holds them.
    ''' </summary>
    <Fact>
    Public Sub ResubmitSendsTheUnsavedChangesOfAClient()
        Dim sd As New SystemData(m_Server.Setting, CrmWSServer.UserName, CrmWSServer.Password)
        Assert.True(sd.db IsNot Nothing, sd.m_lastError)
        Dim c As New Client(m_Server.Setting, sd.CurrentUserRef)
        c.SystemData = sd
        c.UserDataDS = sd.db
        c.CreateClient("Mr", "John", "Smith", "", "", "")
        Assert.True(c.Save(False, "", False), c.m_lastError)
        c.DB.Client(0).Surname_1 = "Resubmitted"
        Dim changes As String = Path.Combine(m_Folder, "Temp", c.ClientRef & " Unsaved Client Changes.xml")
        c.DB.GetChanges.WriteXml(changes)

        Using menu As New Global.Support.MainMenu, modals As New Modals
            menu.Show()
            modals.Input = "Nobby"
            modals.FileName = changes
            Find(Of Button)(menu, "btnSubmit").PerformClick()
            Assert.Equal({"Done"}, modals.Messages)
        End Using

        Dim other As New Client(m_Server.Setting, "another user")
        other.SystemData = sd
        Dim message As String = ""
        Assert.True(other.Load(c.ClientRef, message), message)
        Assert.Equal("Resubmitted", other.DB.Client(0).Surname_1)
    End Sub

    ''' <summary>
    ''' Restart Trial (hidden): a wrong password leaves the licence alone; the day's password
    ''' removes the licence where the program reads it and the trial date, so the program's
    ''' licence screen comes back.
    ''' </summary>
    <Fact>
    Public Sub RestartTrialNeedsTheDaysPasswordAndRemovesTheProgramsLicence()
        Dim licence As String = DataFolder() & "License.xml"
        File.WriteAllText(licence, "<License />")
        Dim trialStarted As String = GetSetting("Microsoft", "Windows", "DateS", "")
        SaveSetting("Microsoft", "Windows", "DateS", Now.ToString)
        Try
            Using menu As New Global.Support.MainMenu, modals As New Modals
                menu.Show()
                modals.Input = "XX4"
                Run(menu, "btnRestartTrial_Click")
                Assert.True(File.Exists(licence))
                Assert.NotEqual("", GetSetting("Microsoft", "Windows", "DateS", ""))

                modals.Input = "XX4" & Now.Day.ToString("00")
                Run(menu, "btnRestartTrial_Click")
                Assert.Equal({"Invaild password", "Completed"}, modals.Messages)
            End Using
            Assert.False(File.Exists(licence))
            Assert.Equal("", GetSetting("Microsoft", "Windows", "DateS", ""))
        Finally
            SaveSetting("Microsoft", "Windows", "DateS", trialStarted)
        End Try
    End Sub

    ''' <summary>
    ''' Restore Configuration (hidden): the setup zip of the installed version is unpacked into
    ''' the program's folder.
    ''' </summary>
    <Fact>
    Public Sub RestoreConfigurationUnpacksTheSetupOfTheInstalledVersion()
        Dim version As String = ProgramFile("cdVersion.xml")
        Dim installed As String = If(File.Exists(version), File.ReadAllText(version), Nothing)
        File.WriteAllText(version, "<ReleaseData><Version>42</Version></ReleaseData>")
        Dim setup As String = ProgramFile("setup")
        Dim restored As String = ProgramFile("restored.xml")
        Directory.CreateDirectory(setup)
        Using archive As ZipArchive = ZipFile.Open(Path.Combine(setup, "42.zip"), ZipArchiveMode.Create)
            Using writer As New StreamWriter(archive.CreateEntry("restored.xml").Open)
                writer.Write("<Links />")
            End Using
        End Using
        Try
            Using menu As New Global.Support.MainMenu, modals As New Modals
                menu.Show()
                Run(menu, "cmdRestoreConfig_Click")
                Assert.Equal({"Done"}, modals.Messages)
            End Using
            Assert.Equal("<Links />", File.ReadAllText(restored))
        Finally
            If installed IsNot Nothing Then File.WriteAllText(version, installed)
        End Try
    End Sub

    ''' <summary>
    ''' Remote Control starts the remote-control program (its stand-in) from the program's folder.
    ''' </summary>
    <Fact>
    Public Sub RemoteControlStartsTheRemoteControlProgram()
        Dim folder As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = Path.GetDirectoryName(GetType(Global.Support.MainMenu).Assembly.Location)
        Try
            Using menu As New Global.Support.MainMenu, modals As New Modals
                menu.Show()
                Find(Of Button)(menu, "btnControl").PerformClick()
                Assert.Empty(modals.Messages)
            End Using
        Finally
            Environment.CurrentDirectory = folder
        End Try
        Dim started As Integer = -1
        For attempt As Integer = 1 To 50
            For Each dir As String In Directory.GetDirectories("/proc")
                Dim id As Integer
                If Integer.TryParse(Path.GetFileName(dir), id) AndAlso File.Exists(dir & "/cmdline") AndAlso File.ReadAllText(dir & "/cmdline").Contains("NTRsupport.exe") Then started = id
            Next
            If started > 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.True(started > 0, "NTRsupport.exe was not started")
        Process.GetProcessById(started).Kill()
    End Sub

    ''' <summary>
    ''' support.exe -SupportCall, started from the main program's folder as its support link
    ''' starts it, waits at the support request form (its own Sub Main and resources).
    ''' </summary>
    <Fact>
    Public Sub SupportCallStartsAtTheSupportRequestForm()
        Dim exe As String = Path.Combine(Path.GetDirectoryName(GetType(crm.GlobalApp).Assembly.Location), "support.exe")
        Using p As Process = Process.Start(exe, "-SupportCall")
            Dim ended As Boolean = p.WaitForExit(10000)
            If Not ended Then
                p.Kill()
                p.WaitForExit()
            End If
            Assert.False(ended, "support.exe ended")
        End Using
    End Sub

End Class

''' <summary>
''' Answers the modal windows a job opens, from a timer on the test's thread: a message box is
''' noted and closed, the prompt gets Input, the file dialog FileName, and any other window goes
''' to OnForm.
''' </summary>
Public Class Modals
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public Input As String = ""
    Public FileName As String = ""
    Public OnForm As Func(Of Form, Boolean) = Function(f) False
    Private ReadOnly m_Timer As New Timer With {.Interval = 200}
    Private ReadOnly m_Answered As New HashSet(Of Form)

    Public Sub New()
        AddHandler m_Timer.Tick, AddressOf Answer
        m_Timer.Start()
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not f.Modal OrElse m_Answered.Contains(f) Then Continue For
            m_Answered.Add(f)
            Dim controls As List(Of Control) = All(f)
            If f.GetType.Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.Close()
            ElseIf f.GetType.Name = "DialogForm" Then
                controls.OfType(Of ComboBox).First(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = FileName
                controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
            ElseIf OnForm(f) Then
            ElseIf f.GetType Is GetType(Form) AndAlso controls.OfType(Of TextBox).Count = 1 Then
                controls.OfType(Of TextBox).First.Text = Input
                controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
            Else
                m_Answered.Remove(f)
            End If
        Next
    End Sub

    Private Shared Function All(ByVal parent As Control) As List(Of Control)
        Dim found As New List(Of Control)
        For Each c As Control In parent.Controls
            found.Add(c)
            found.AddRange(All(c))
        Next
        Return found
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Timer.Stop()
    End Sub

End Class
