Imports System.IO
Imports crmDBA

''' <summary>
''' The program where a user stands after starting it as a new user: the crmWS stand-in running,
''' the program's data folders (registry thekey\Install\…) in a new temp folder holding the
''' install files and a Network.xml for the stand-in, a 30-day trial started on the program's
''' licence screen, the settings of Main.LoadSystemSettings loaded, the stand-in's first user
''' logged in through the Login window as Main.MainLoop does it, and the main menu open on its
''' start screen. Needs a registry in which no trial was started (a new HOME).
''' </summary>
Public Class ProgramFixture
    Implements IDisposable

    Public Const CompanyName As String = "Fixture Brokers"

    ''' <summary>The crmWS stand-in the program logs in to (user CrmWSServer.UserName).</summary>
    Public ReadOnly Server As CrmWSServer
    ''' <summary>The folder holding the program's Config, Data and Temp folders.</summary>
    Public ReadOnly Folder As String

    Public Sub New()
        ' The start's boot checks need day-first dates, as the README's LANG=en_GB.UTF-8 gives.
        Globalization.CultureInfo.DefaultThreadCurrentCulture = New Globalization.CultureInfo("en-GB")
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.DefaultThreadCurrentCulture
        If GetSetting("Microsoft", "Windows", "DateS", "") <> "" Then
            Throw New InvalidOperationException("A trial was already started in this registry: run the tests with a new HOME.")
        End If

        Server = New CrmWSServer
        Folder = Path.Combine(Path.GetTempPath(), "crm.Tests.program." & Guid.NewGuid.ToString("N"))
        Dim exeFolder As String = Path.GetDirectoryName(GetType(crm.GlobalFunctions).Assembly.Location)
        For Each name As String In New String() {"Config", "Temp", "Data"}
            SaveSetting("thekey", "Install", name & "FilePath", Path.Combine(Folder, name) & Path.DirectorySeparatorChar)
            ' The install files, where the first start moves them (Main.MigrateFilesToAppDataFolder).
            Dim target As String = Path.Combine(Folder, name)
            Directory.CreateDirectory(target)
            If Directory.Exists(Path.Combine(exeFolder, name)) Then
                For Each file As String In Directory.GetFiles(Path.Combine(exeFolder, name))
                    IO.File.Copy(file, Path.Combine(target, Path.GetFileName(file)))
                Next
            End If
        Next
        Dim network As New DBConnections
        Dim online As New DataAccess.DBSetting
        online.Name = "Online"
        online.Method = "WS"
        online.ConnectString = Server.Setting.ConnectString
        network.DBSetting = New DataAccess.DBSetting() {online}
        network.Save(crm.FileLocations.DataFilePath & "Network.xml")

        ' No License.xml: the licence screen, where a new user starts the trial.
        ' A user who can't choose the trial, or whose window stays open after Next, is stuck.
        Dim started As Boolean, window As Form = Nothing, problem As String = "The licence window offered no trial"
        Answering(Sub(f)
                      Dim screen As crm.NoLicenseKey = Find(Of crm.NoLicenseKey)(f)
                      If screen IsNot Nothing AndAlso window Is Nothing AndAlso screen.RadioButton1.Visible AndAlso screen.CompanyNameInput.Visible Then
                          window = f
                          problem = "The licence window stayed open after Next"
                          screen.RadioButton1.Checked = True
                          screen.CompanyNameInput.Text = CompanyName
                          screen.NextPage.PerformClick()
                      Else
                          f.Close()
                      End If
                  End Sub, Sub() started = crm.GlobalFunctions.ShowLicenseInput())
        If window Is Nothing OrElse window.DialogResult <> DialogResult.OK OrElse Not started Then Throw New InvalidOperationException(problem)

        ' Main.MainLoop, then Main.LoadSystemSettings, for a program beside its install files.
        DataAccess.LoadClass(crm.FileLocations.DataFilePath & "Network.xml", crm.GlobalApp.Connections)
        DataAccess.LoadClass(crm.FileLocations.ConfigFilePath & "globals.xml", crm.GlobalApp.GlobalVars)
        crmLinks.crmCommon.UIColours.Load()
        DataAccess.LoadClass(Path.Combine(exeFolder, "InsuranceConfig.xml"), crm.GlobalFunctions.g_Integrations)
        DataAccess.LoadClass(crm.FileLocations.DataFilePath & "links.xml", crm.GlobalApp.Links)
        ReDim crm.GlobalFunctions.g_MandatoryQ(0)
        DataAccess.LoadClass(crm.FileLocations.ConfigFilePath & "mandatory.xml", crm.GlobalFunctions.g_MandatoryQ)
        If Not crm.GlobalApp.Links.AutoConfigRun Then
            crm.GlobalApp.Links.AutoConfigRun = True
            Dim links As New crm.SetupIntegrations
            links.AUTOc()
            links.SaveLocalData()
        End If
        crm.Main.StartOutlookMonitor()
        crm.Main.MenuForm = New crm.MainMenu
        crm.Main.MenuForm.LoadData("Start")

        Dim message As String = LogIn(CrmWSServer.UserName, CrmWSServer.Password)
        If message <> "" Then Throw New InvalidOperationException("The log-in was refused: " & message)
        ' The main menu opens on its start screen.
        crm.Main.MenuForm.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Logs in on the Login window as Main.MainLoop does: the user's name and password typed, the
    ''' first database chosen, Login clicked, the user checked against the database. "" when the
    ''' user is logged in (GlobalApp's user, connection and data set up as after Main's log-in),
    ''' else the message the program shows.
    ''' </summary>
    Public Function LogIn(ByVal userName As String, ByVal password As String) As String
        Using logon As New crm.Login
            Answering(Sub(f)
                          If f Is logon Then
                              logon.UserName.Text = userName
                              logon.Password.Text = password
                              logon.LoginButton.PerformClick()
                          Else
                              f.Close()
                          End If
                      End Sub, Sub() logon.ShowDialog())
            crm.GlobalApp.DBsettings.RemovePassword = False
            crm.GlobalApp.User = New SystemData(crm.GlobalApp.DBsettings, logon.UserName.Text, logon.Password.Text, "")
            If crm.GlobalApp.User.m_lastError <> "" Then Return crm.GlobalApp.User.m_lastError
            Dim admin As New LoginUser(crm.GlobalApp.User)
            admin.SetUser(logon.UserName.Text, logon.Password.Text, crm.GlobalApp.CurrentUser)
            If admin.Status Then Return admin.Message
            crm.GlobalApp.User.CurrentUserRef = crm.GlobalApp.CurrentUser.UserRef
            SaveSetting("thekey", "Login " & crm.GlobalApp.DBsettings.Name, "LastUser", crm.GlobalApp.CurrentUser.UserRef)
        End Using
        ' What Main.MainLoop sets up after the log-in.
        With crm.GlobalApp.CurrentUser
            crm.GlobalApp.ClientData = New Client(crm.GlobalApp.DBsettings, .UserRef, "")
            crm.GlobalApp.ClientData.UseLocking = CBool(crm.GlobalApp.User.GetValue("LockClientRecords", "1"))
            crm.GlobalApp.Commission = New CommissionAccess(crm.GlobalApp.DBsettings, .UserRef)
            crm.GlobalFunctions.g_Compliance = New Compliance.BranchInformation(crm.GlobalApp.DBsettings, .UserRef, "")
            crm.GlobalApp.Contacts = New Contacts(crm.GlobalApp.DBsettings, .UserRef, .Branch, "")
            crm.GlobalApp.GridConfig = New GridConfig(crm.GlobalApp.DBsettings, .UserRef)
        End With
        crm.GlobalApp.ClientData.UserDataDS = crm.GlobalApp.User.db
        crm.GlobalApp.User.SetValue("LicenseKey", crm.GlobalApp.License.LicenseKey)
        crm.GlobalApp.User.SetValue("CDversion", CStr(crm.GlobalApp.License.NetworkID))
        CorporateData.DBSetting = crm.GlobalApp.DBsettings
        If crm.GlobalApp.Outlook IsNot Nothing Then
            crm.GlobalApp.Outlook.SetUserRef(crm.GlobalApp.CurrentUser.UserRef)
            crm.GlobalApp.Outlook.SetDBsetting(crm.GlobalApp.DBsettings)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Runs body while a timer hands each window it opens (the program's dialogs and message
    ''' boxes) to answer, the front one first, as a user answers them. A window still in front
    ''' two seconds after its answer ended (answered while it was still loading) is answered again.
    ''' </summary>
    Public Shared Sub Answering(ByVal answer As Action(Of Form), ByVal body As Action)
        Dim answered As New Concurrent.ConcurrentDictionary(Of Form, Date)
        For Each f As Form In Application.OpenForms
            answered(f) = Date.MaxValue
        Next
        Dim answering As Action(Of Form) = Sub(f)
                                               answer(f)
                                               answered(f) = Now
                                           End Sub
        ' Looked for from another thread, and answered on the window's own thread, from the
        ' message loop that shows it.
        Dim look As Threading.TimerCallback = Sub(state)
                                                  Try
                                                      Dim front As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso f.IsHandleCreated)
                                                      If front Is Nothing Then Return
                                                      ' Ticks can overlap on a slow run: the check and its mark are one step, or both
                                                      ' ticks answer the same window.
                                                      SyncLock answered
                                                          If answered.ContainsKey(front) AndAlso (answered(front) = Date.MaxValue OrElse Now < answered(front).AddSeconds(2)) Then Return
                                                          answered(front) = Date.MaxValue
                                                      End SyncLock
                                                      front.BeginInvoke(answering, front)
                                                  Catch ex As InvalidOperationException
                                                      ' The windows changed while looked at (one closed): looked for again next time.
                                                  End Try
                                              End Sub
        Using timer As New Threading.Timer(look, Nothing, 100, 100)
            body()
        End Using
    End Sub

    ''' <summary>
    ''' Opens the screen of the menu's tag, as a click in the menu tree does.
    ''' </summary>
    Public Shared Function MoveTo(Of T As crm.BaseScreen)(ByVal tag As String, Optional ByVal options As String = "") As T
        crm.Main.MoveToScreen(tag, options)
        Application.DoEvents()
        Return Assert.IsAssignableFrom(Of T)(crm.Main.CurrentScreen)
    End Function

    ''' <summary>
    ''' The control of that name anywhere under parent.
    ''' </summary>
    Public Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return DirectCast(parent.Controls.Find(name, True)(0), T)
    End Function

    Public Shared Function Find(Of T As Control)(ByVal parent As Control) As T
        For Each child As Control In parent.Controls
            If TypeOf child Is T Then Return DirectCast(child, T)
            Dim found As T = Find(Of T)(child)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Whether a shown control is seen whole: inside each control that holds it, up to its window,
    ''' and under no shown control in front of it.
    ''' </summary>
    Public Shared Function SeenWhole(ByVal c As Control) As Boolean
        Dim seen As Rectangle = c.Parent.RectangleToScreen(c.Bounds)
        Dim held As Control = c
        While held.Parent IsNot Nothing
            Dim holder As Control = held.Parent
            If Not holder.RectangleToScreen(holder.ClientRectangle).Contains(seen) Then Return False
            For Each front As Control In holder.Controls.Cast(Of Control).Take(holder.Controls.GetChildIndex(held))
                If front.Visible AndAlso holder.RectangleToScreen(front.Bounds).IntersectsWith(seen) Then Return False
            Next
            held = holder
        End While
        Return True
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If crm.Main.MenuForm IsNot Nothing Then crm.Main.MenuForm.Dispose()
        Server.Dispose()
        DeleteSetting("thekey", "Install")
        Directory.Delete(Folder, True)
    End Sub

End Class

<CollectionDefinition("program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramFixture)
End Class
