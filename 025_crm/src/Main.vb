Imports System.IO
Imports crmDBA
Imports crmDBA.cMI
Imports crmDBA.SystemInfo
Imports crmLinks

''' <summary>
''' Module-level fields hold the state shared by startup and navigation: the current screen, the
''' main menu form, the advert form and the Outlook thread.
''' </summary>
Module Main

    ''' <summary>
    ''' Name of the system-wide mutex taken in Main. Every running copy of the program uses the same
    ''' name, which is how a second copy is detected.
    ''' </summary>
    Dim appGuid As String = "7EB769FF-320E-4213-9111-5FCA4121D6CA"
    ''' <summary>
    ''' The screen currently docked in the menu form's panel. MoveToScreen disposes it and then
    ''' replaces it on each navigation, so between those two steps it can refer to a disposed
    ''' control.
    ''' </summary>
    Private WithEvents Screen As BaseScreen
    Public ReadOnly Property CurrentScreen() As BaseScreen
        Get
            Return Screen
        End Get
    End Property
    ''' <summary>
    ''' Built on the setup thread in LoadSystemSettings. MainLoop must join that thread before it
    ''' calls LoadData or ShowDialog on this form.
    ''' </summary>
    Public MenuForm As MainMenu
    Dim FrmAdvertDisplay As FrmAdvert
    ''' <summary>
    ''' Read by MoveToScreen to reselect the menu entry when a screen's save keeps the user on that
    ''' screen.
    ''' </summary>
    Public PreviousScreenName As String

    ''' <summary>
    ''' Runs on the advert thread started from the login loop, so its modal form does not block the
    ''' login sequence on the main thread.
    ''' </summary>
    Private Sub DisplayAdverts()
        FrmAdvertDisplay = New FrmAdvert
        FrmAdvertDisplay.ShowDialog()
    End Sub

    ''' <summary>
    ''' Created when the module loads but started only inside LoadSystemSettings. MainLoop joins it
    ''' only after joining the setup thread, so by then Start has been called unless the process has
    ''' already ended.
    ''' </summary>
    Dim OutlookThread As New Threading.Thread(AddressOf StartOutlookMonitor)

    ''' <summary>
    ''' Body of the background thread started after login. A failure is shown to the user rather
    ''' than escaping the thread.
    ''' </summary>
    Private Sub LogUserMiInfo()
        Try
            Dim userLog As New MIUserInfo
            userLog.LogData()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "The Key", False)
        End Try
    End Sub


    <STAThread()>
    Public Sub Main()
        'The below method was introduced to fix the following issue with Windows XP (Desktop Heap issues):
        'https://support.microsoft.com/en-us/kb/947246
        Application.EnableVisualStyles()
        ' The Using block holds the mutex for the whole of MainLoop, so any copy started later
        ' finds it taken until this one closes.
        Using instanceMutex As System.Threading.Mutex = New System.Threading.Mutex(False, appGuid)
            ' WaitOne with a zero timeout returns at once. False means another process owns the
            ' mutex; this copy then carries on with SecondaryInstance set, which later turns off
            ' sync, client recovery and new-client entry.
            If (Not instanceMutex.WaitOne(0, False)) Then
                MessageBox.Show("A version of the key is already running, this instance will be read-only.")
                GlobalApp.SecondaryInstance = True
            End If
            GC.Collect()

            MainLoop()


        End Using

    End Sub


    ''' <summary>
    ''' Runs the whole session on the main thread: file migration, updater refresh, license and
    ''' connection loading, the login loop, post-login data objects, command-line actions, the modal
    ''' menu, and the saves and sync at close. The setup thread started here builds MenuForm and
    ''' loads configuration in parallel, and it is joined before the menu is used.
    ''' </summary>
    Public Sub MainLoop()
        ' Set only when a license is entered on first run. It makes the new-install details get
        ' logged once setup is done.
        Dim LastDBsub As Boolean = False
        ' Starts with one empty entry so that args(0) is valid even without a command line. It is
        ' replaced by the space-split command line when one is given.
        Dim args As String() = {""}
        ' The whole command line. When it is not empty, args(0) selects -telsearch or -import, and
        ' args(1) carries the phone number for a search.
        Dim Oinfo As String = Microsoft.VisualBasic.Command()
        ' The thread's Name doubles as a started flag. The login loop sets it to advert just
        ' before Start, so repeated passes through the login dialog never start the thread twice.
        Dim advertThread As New System.Threading.Thread(AddressOf DisplayAdverts)

        Dim returnCode As returnState
        ' Runs before any license, network or config file is read, so those reads find files
        ' already moved to the new locations.
        MigrateFilesToAppDataFolder()


        ' The result decides two later steps. File_Ok lets the advert show at login, and
        ' No_Local_File or New_File_Required triggers a download once the user is in.
        returnCode = FrmAdvert.CheckLocalFile
        If Oinfo <> "" Then args = Oinfo.Split(" ")
        Dim loginThread As System.Threading.Thread

        Dim thisAppPath As String = System.IO.Path.GetDirectoryName(Application.ExecutablePath)
        ' Joined with the system's separator: the started updater finds its libraries in the folder its path names.
        Dim installAutoUpdatePath As String = IO.Path.Combine(thisAppPath, "AutoUpdatenew.exe")
        Dim currentAutoUpdatePath As String = IO.Path.Combine(thisAppPath, "AutoUpdate.exe")
        If (IO.File.Exists(installAutoUpdatePath)) Then
            If (IO.File.GetLastWriteTime(installAutoUpdatePath) <> IO.File.GetLastWriteTime(currentAutoUpdatePath)) Then
                crmDBA.DataAccess.ShellandWait(installAutoUpdatePath, "I")
            End If
        End If
        ' LoadSystemSettings runs on a separate thread named Setup. It is started at most once:
        ' either in the first-user branch below or after the command-line check.
        loginThread = New System.Threading.Thread(AddressOf LoadSystemSettings)
        loginThread.Name = "Setup"
        ' Dir returns an empty string when License.xml is missing, so a first run goes to the
        ' license entry form. Refusing that form ends the process.
        If (Dir(FileLocations.DataFilePath & "License.xml", vbNormal) = "") Then
            If ShowLicenseInput() Then
                LastDBsub = True
                ' For any key other than trial, InstallFiles starts the updater with the key and
                ' then ends this process.
                If GlobalApp.License.LicenseKey <> "trial" Then InstallFiles(GlobalApp.License.LicenseKey)
            Else
                End
            End If
        Else
            ' The object is created first because LoadClass fills the instance it is given. A load
            ' that leaves Nothing or throws ends the program.
            GlobalApp.License = New License
            Try
                DataAccess.LoadClass(FileLocations.DataFilePath & "License.xml", GlobalApp.License)
                If GlobalApp.License Is Nothing Then
                    LogError("Error loading \data\License.xml", False, True)
                    End
                End If
            Catch ex As Exception
                LogError("Error loading \data\License.xml " & ex.Message, False, True)
                End
            End Try
        End If

        ' Without Network.xml, a single local Jet connection is built, saved as the only entry and
        ' made the default. The next start therefore takes the Else branch and loads it.
        If (Dir(FileLocations.DataFilePath & "Network.xml", vbNormal) = "") Then
            MsgBox("File " & FileLocations.DataFilePath & "Network.xml not found, creating local database connection", vbInformation, "The Key", False)

            GlobalApp.DBsettings.ConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FileLocations.DataFilePath & "ClientData.mdb;Mode=Share Deny None;"
            GlobalApp.DBsettings.Method = "MSJET"
            GlobalApp.DBsettings.Name = "Local"

            ' ReDim drops any earlier entries, leaving index 0 as the only connection, and
            ' DefaultItem points at it.
            ReDim GlobalApp.Connections.DBSetting(0)
            GlobalApp.Connections.DBSetting(0) = GlobalApp.DBsettings
            GlobalApp.Connections.DefaultItem = 0
            ' Every save of Network.xml in this module is wrapped by RemovePassword(True) before
            ' and RemovePassword(False) after. Keep the pair together when adding another save.
            GlobalApp.Connections.RemovePassword(True)
            DataAccess.SaveClass(FileLocations.DataFilePath & "Network.xml", GlobalApp.Connections)
            GlobalApp.Connections.RemovePassword(False)
            ' The local database is opened directly, with no login. Exiting here leaves MainLoop
            ' without ever starting the setup thread.
            GlobalApp.User = New SystemData(GlobalApp.DBsettings)
            If GlobalApp.User.db Is Nothing Then
                MsgBox("Problem loading database", vbCritical, "The Key", False)
                Exit Sub
            End If
            If GlobalApp.User.db.Users.Rows.Count = 1 Then
                ' no users, so they will need to create one
                Dim newlog As New UserDetails(GlobalApp.User.CreateUser.UserRef)
                newlog.Text = "Please enter your details"
                newlog.ShowDialog()
                newlog.EditSysSettings.Checked = True
                newlog.EditSysSettings.Checked = True ' have to so the code runs
                ' When the new user saves, they are logged in with the entered credentials. The
                ' setup thread starts here, and the GoTo jumps past both the later Start call and
                ' the whole login loop.
                If GlobalApp.User.Save Then
                    Dim admin As New LoginUser(GlobalApp.User)
                    admin.SetUser(newlog.UserName.Text, newlog.Password.Text, GlobalApp.CurrentUser)
                    GlobalApp.User.CurrentUserRef = GlobalApp.CurrentUser.UserRef
                    SaveSetting("thekey", "Login", "Username", newlog.UserName.Text)
                    newlog = Nothing
                    loginThread.Start()
                    GoTo ConitnueLogin
                Else
                    ' On a failed save, control falls through to the normal start of the setup
                    ' thread and the login dialog.
                    LogError("Error creating new user", False, True)
                End If
            End If
        Else
            ' LoadClass reports failure here by returning False, and a failure ends the process.
            If Not DataAccess.LoadClass(FileLocations.DataFilePath & "Network.xml", GlobalApp.Connections) Then
                LogError("Error loading Network.XML", False, True)
                End
            End If
        End If

        ' The observer is created only when T3Support.txt exists in the temp folder, and its
        ' variable is not kept.
        If IO.File.Exists(FileLocations.TempFilePath & "T3Support.txt") Then
            Dim eFileObserver As New ErrorFileObserver.Core(FileLocations.TempFilePath)
        End If

        loginThread.Start()

        ' -telsearch logs in as the last user saved for the default connection, without the login
        ' dialog. The search itself runs after setup finishes.
        If Oinfo <> "" Then
            Select Case args(0)
                Case "-telsearch"
                    Dim userRef As String
                    ' Uses the default connection from Network.xml. A stored load error or a
                    ' missing database ends the program.
                    GlobalApp.DBsettings = GlobalApp.Connections.DBSetting(GlobalApp.Connections.DefaultItem)
                    GlobalApp.User = New SystemData(GlobalApp.DBsettings)
                    If GlobalApp.User.m_lastError <> "" Then
                        LogError(GlobalApp.User.m_lastError, False, True)
                        End
                    End If
                    If GlobalApp.User.db Is Nothing Then LogError("Database not loaded, please check network connection", False, True) : End
                    ' This value is written at each successful interactive login, under a key that
                    ' includes the connection name. The search therefore needs an earlier login on
                    ' the same connection.
                    userRef = GetSetting("thekey", "Login " & GlobalApp.DBsettings.Name, "LastUser")

                    If userRef = "" Then
                        MsgBox("You must login first before using this feature", MsgBoxStyle.Information, "The Key", False)
                        End
                    End If
                    GlobalApp.CurrentUser = GlobalApp.User.db.Users.FindByUserRef(userRef)
                    If IsNothing(GlobalApp.CurrentUser) Then
                        MsgBox("You must login first before using this feature", MsgBoxStyle.Information, "User not found", False)
                        End
                    End If
                    GlobalApp.User.CurrentUserRef = GlobalApp.CurrentUser.UserRef
                    ' Jumps past the login loop; the setup thread was already started above.
                    GoTo ConitnueLogin
            End Select
        End If

        ' Shown while a login is checked, but only when no advert window is up. It is hidden each
        ' time the dialog reappears.
        Dim waitFormLogin As New crmDBA.SaveLoad("Please Wait", False)


        Dim result As DialogResult
        Dim Logon As New Login

        ' Every GoTo MorePlease goes to the Loop line and shows the login dialog again. Exit Do is
        ' reached only when every check passes, and any dialog result other than OK ends the
        ' program.
        Do
            waitFormLogin.Hide()
            Try
                result = Logon.ShowDialog()
                Dim checkUser As Boolean
                checkUser = False
                If result = DialogResult.OK Then
                    ' The advert thread starts on the first OK press, and only when the local
                    ' advert file checked out. Later passes see the name already set and skip it.
                    If returnCode = returnState.File_Ok AndAlso Not advertThread.Name = "advert" Then
                        advertThread.Name = "advert"
                        advertThread.Start()
                    End If

                    ' Empty fields skip every other check and show the dialog again.
                    If Logon.Password.Text = "" Or Logon.UserName.Text = "" Then
                        MsgBox("Please enter login details", vbInformation, "The Key", True)
                        GoTo MorePlease
                    End If
                    If Not advertThread.Name = "advert" Then
                        waitFormLogin.Show()
                        waitFormLogin.Refresh()
                    End If
                    ' An offline Jet connection with no connect string is given offline.mdb in the
                    ' data folder. The change is saved to Network.xml, and DBsettings is reloaded
                    ' from the connection list.
                    If GlobalApp.DBsettings.ConnectString = "" And GlobalApp.DBsettings.Method = "MSJET" Then
                        With GlobalApp.Connections.DBSetting(GlobalFunctions.g_DBConnectionIndex)
                            .ConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FileLocations.DataFilePath & "offline.mdb;Mode=Share Deny None;"
                        End With
                        GlobalApp.Connections.RemovePassword(True)
                        DataAccess.SaveClass(FileLocations.DataFilePath & "Network.xml", GlobalApp.Connections)
                        GlobalApp.Connections.RemovePassword(False)
                        GlobalApp.DBsettings = GlobalApp.Connections.DBSetting(GlobalFunctions.g_DBConnectionIndex)
                    End If
                    GlobalApp.DBsettings.RemovePassword = False
                    ' A positive SyncDirection means the connection takes part in sync. Any method
                    ' other than WS counts as working offline against the local store, and WS is
                    ' the online side.
                    If GlobalApp.DBsettings.SyncDirection > 0 Then
                        GlobalApp.SyncAvailable = True
                        If Not GlobalApp.DBsettings.Method = "WS" Then
                            GlobalApp.WorkingOffline = True
                        Else
                            GlobalApp.WorkingOffline = False
                        End If
                        ' First use of an offline store. After the schema upgrade, the user is
                        ' checked against the online connection named by SyncDB, the data is
                        ' synced down, and the two entries are linked to each other in
                        ' Network.xml.
                        If Not GlobalApp.DBsettings.SyncRun And Not GlobalApp.DBsettings.Method = "WS" Then
                            If GlobalFunctions.MsgBox("An online sync must be performed in order to setup the offine data store for first use. Do you wish to start the sync now?", MsgBoxStyle.OkCancel, "The Key", False) = MsgBoxResult.Ok Then
                                Dim upTrans As UpGrades = UpGrades.GetInstance()
                                If Not upTrans.DoUpgrade(GlobalApp.DBsettings) Then
                                    MsgBox("Upgrade of database schema for offline.mdb failed", MsgBoxStyle.Information, "The Key", False)
                                    GoTo MorePlease
                                Else
                                    ' GlobalApp.User is built on the SyncDB connection so that
                                    ' DoSync, which requires the user's connection to be WS, can
                                    ' run. It is cleared after the sync, and the offline login
                                    ' below builds it again.
                                    GlobalApp.User = New SystemData(GlobalApp.Connections.DBSetting(GlobalApp.DBsettings.SyncDB), Logon.UserName.Text, Logon.Password.Text, "")
                                    If GlobalApp.User.m_lastError <> "" Then LogError(GlobalApp.User.m_lastError, False, True) : GoTo MorePlease
                                    Dim admin As New LoginUser(GlobalApp.User)
                                    admin.SetUser(Logon.UserName.Text, Logon.Password.Text, GlobalApp.CurrentUser)
                                    ' Status True marks a failed login, as the Not admin2.Status
                                    ' test below also shows. The message is logged and the dialog
                                    ' shown again.
                                    If admin.Status Then LogError(admin.Message, True, True) : GoTo MorePlease
                                    ' Records this branch under the same key that is written after
                                    ' every online login.
                                    SaveSetting("thekey", "Login", "b" & GlobalApp.CurrentUser.Branch, "1")
                                    If Not DoSync(GlobalApp.CurrentUser.UserRef, "") Then GoTo MorePlease
                                    GlobalApp.User = Nothing
                                    ' Example with the offline entry at g_DBConnectionIndex 2 and
                                    ' SyncDB 0: entry 2 gets SyncRun True, and entry 0 gets SyncDB
                                    ' 2 and the same SyncDirection, so each entry points at the
                                    ' other.
                                    GlobalApp.Connections.DBSetting(GlobalFunctions.g_DBConnectionIndex).SyncRun = True
                                    GlobalApp.Connections.DBSetting(GlobalApp.DBsettings.SyncDB).SyncDB = GlobalFunctions.g_DBConnectionIndex
                                    GlobalApp.Connections.DBSetting(GlobalApp.DBsettings.SyncDB).SyncDirection = GlobalApp.DBsettings.SyncDirection
                                    GlobalApp.Connections.RemovePassword(True)
                                    DataAccess.SaveClass(FileLocations.DataFilePath & "Network.xml", GlobalApp.Connections)
                                    GlobalApp.Connections.RemovePassword(False)
                                    ' Marks that a sync has just been done, which suppresses the
                                    ' work-online prompt further down.
                                    checkUser = True
                                End If
                            Else
                                MsgBox("Program will close", MsgBoxStyle.Information, "The Key", True)
                                Exit Sub
                            End If
                        End If

                        ' A server entry whose SyncDirection is still 0 has not yet been linked
                        ' back to this offline entry. The link is written once and saved.
                        If Not GlobalApp.DBsettings.Method = "WS" And GlobalApp.Connections.DBSetting(GlobalApp.DBsettings.SyncDB).SyncDirection = 0 Then
                            GlobalApp.Connections.DBSetting(GlobalApp.DBsettings.SyncDB).SyncDB = GlobalFunctions.g_DBConnectionIndex
                            GlobalApp.Connections.DBSetting(GlobalApp.DBsettings.SyncDB).SyncDirection = GlobalApp.DBsettings.SyncDirection
                            GlobalApp.Connections.RemovePassword(True)
                            DataAccess.SaveClass(FileLocations.DataFilePath & "Network.xml", GlobalApp.Connections)
                            GlobalApp.Connections.RemovePassword(False)
                        End If
                    End If
                    ' The network check matters only for WS connections. Cancel returns to the
                    ' dialog, while Retry continues without checking again.
                    If Not crmDBA.Proxy.IsNetworkConnected() Then
                        If GlobalApp.DBsettings.Method = "WS" Then
                            If GlobalFunctions.MsgBox("No network conection detected for working online, do you wish to continue", MsgBoxStyle.RetryCancel, "The Key", True) = MsgBoxResult.Cancel Then GoTo MorePlease
                        End If
                    End If

                    ' The real login on the chosen connection. A stored error returns to the
                    ' dialog, while a missing database ends the program.
                    GlobalApp.User = New SystemData(GlobalApp.DBsettings, Logon.UserName.Text, Logon.Password.Text, "")
                    If GlobalApp.User.m_lastError <> "" Then LogError(GlobalApp.User.m_lastError, False, True) : GoTo MorePlease
                    If GlobalApp.User Is Nothing Then MsgBox("user = nothing", MsgBoxStyle.Information, "The Key", True)
                    If GlobalApp.User.db Is Nothing Then
                        LogError("Database not loaded, please check network connection", True, True)
                        End
                    End If

                    Dim admin2 As New LoginUser(GlobalApp.User)
                    admin2.SetUser(Logon.UserName.Text, Logon.Password.Text, GlobalApp.CurrentUser)
                    ' On success, the user reference goes into the Login plus connection name key
                    ' that -telsearch reads on later starts.
                    If Not admin2.Status Then
                        GlobalApp.User.CurrentUserRef = GlobalApp.CurrentUser.UserRef
                        SaveSetting("thekey", "Login " & GlobalApp.DBsettings.Name, "LastUser", GlobalApp.CurrentUser.UserRef)
                    Else
                        LogError(admin2.Message, True, True)
                        GoTo MorePlease
                    End If
                    ' Going online after offline edits requires a sync first. Refusing, or a
                    ' failed sync, returns to the dialog.
                    If Not GlobalApp.WorkingOffline And GlobalApp.SyncAvailable And GlobalApp.HasMadeChangesOffline Then
                        If GlobalFunctions.MsgBox("You have made changes in your offline database, a sync must be completed before going online.", MsgBoxStyle.OkCancel, "The Key", False) = MsgBoxResult.Ok Then
                            If Not DoSync(GlobalApp.User.CurrentUserRef, "") Then GoTo MorePlease
                        Else
                            GoTo MorePlease
                        End If
                    End If


                    ' Skipped right after a first sync. Otherwise, a user on an already synced
                    ' offline connection who has a network is asked whether to work online, and
                    ' Yes shows the login dialog again.
                    If Not checkUser AndAlso crmDBA.Proxy.IsNetworkConnected() Then
                        If GlobalApp.DBsettings.SyncDirection > 0 And Not GlobalApp.DBsettings.Method = "WS" And GlobalApp.DBsettings.SyncRun Then
                            If GlobalFunctions.MsgBox("A network connection is available, do you want to work online?", MsgBoxStyle.YesNo, "The Key", False) = MsgBoxResult.Yes Then GoTo MorePlease
                        End If
                    End If
                Else
                    End
                End If
            Catch ex As Exception
                ' Any exception in the login steps is shown and ends the program.
                ShowError(ex, "Login Error")
                End
            End Try
            Exit Do
MorePlease:
        Loop
        ' Reached only through Exit Do. The two GoTo ConitnueLogin paths skip this cleanup.
        Logon.Close()
        Logon = Nothing
        System.GC.Collect()
        result = DialogResult.None
' The first-user path and -telsearch both arrive here with GlobalApp.User and CurrentUser set, the
' same state as after the login loop.
ConitnueLogin:
        LogAction("Login Complete")

        ' User details are logged in the background, so the data objects below are created without
        ' waiting for it.
        Dim logUserInfo As New System.Threading.Thread(AddressOf LogUserMiInfo)
        logUserInfo.Name = "LogUserMiInfo"
        logUserInfo.Start()

        Dim bypassClientContact As Boolean = False
        ' Every data object below needs CurrentUser, so none can be built before this point, and
        ' each one uses the chosen DBsettings.
        GlobalApp.ClientData = New crmDBA.Client(GlobalApp.DBsettings, GlobalApp.CurrentUser.UserRef, "")
        ' The stored setting defaults to 1, which CBool turns into True, so locking is on unless
        ' it has been switched off.
        GlobalApp.ClientData.UseLocking = CBool(GlobalApp.User.GetValue("LockClientRecords", "1"))

        GlobalApp.Commission = New crmDBA.CommissionAccess(GlobalApp.DBsettings, GlobalApp.CurrentUser.UserRef)

        g_Compliance = New crmDBA.Compliance.BranchInformation(GlobalApp.DBsettings, GlobalApp.CurrentUser.UserRef, "")
        GlobalApp.Contacts = New crmDBA.Contacts(GlobalApp.DBsettings, GlobalApp.CurrentUser.UserRef, GlobalApp.CurrentUser.Branch, "")
        GlobalApp.GridConfig = New crmDBA.GridConfig(GlobalApp.DBsettings, GlobalApp.CurrentUser.UserRef)

        ' The client object shares the user dataset that is already loaded.
        GlobalApp.ClientData.UserDataDS = GlobalApp.User.db
        GlobalApp.User.SetValue("LicenseKey", GlobalApp.License.LicenseKey)
        GlobalApp.User.SetValue("CDversion", CStr(GlobalApp.License.NetworkID))
        CorporateData.DBSetting = GlobalApp.DBsettings

        ' A read-only copy never offers sync, including the prompt at close.
        If GlobalApp.SecondaryInstance Then GlobalApp.SyncAvailable = False

        If GlobalApp.WorkingOffline Then
            If GlobalApp.User.UserSettings.GetCDversion = UserSettings.eCDversion.Sesame Then
                ' Runs only offline and only for that CD version. Template files whose name
                ' without extension matches no DocTemplates row, or matches a row for another
                ' branch, are deleted. For example, Letter1.doc looks up DocRef Letter1, and a row
                ' with an empty Branch keeps the file.
                For Each sFile As String In System.IO.Directory.GetFiles(GlobalApp.DBsettings.DocumentsFilePath & "Templates\")
                    Dim local As System.IO.FileInfo = New System.IO.FileInfo(sFile)

                    Dim dr As UserData.DocTemplatesRow = GlobalApp.User.db.DocTemplates.FindByDocRef(local.Name.Replace(local.Extension, ""))
                    If dr Is Nothing Then
                        IO.File.Delete(sFile)
                    Else
                        If dr.Branch <> String.Empty AndAlso dr.Branch <> GlobalApp.CurrentUser.Branch Then
                            IO.File.Delete(sFile)
                        End If
                    End If
                Next
            End If
        End If

        If GlobalApp.User.IsSupport Then
            ShowVersions()
        End If

        Dim reFile As String
        ' Dir returns only the first matching file name, without its folder. At most one
        ' unsaved-changes file is recovered per start, and the folder is added back below.
        reFile = Dir(GlobalApp.DBsettings.TempFilePath & "* T Unsaved Client Changes.xml")

        If GlobalApp.DBsettings.Method = "WS" Then SaveSetting("thekey", "Login", "b" & GlobalApp.CurrentUser.Branch, "1")

        ' Recovery runs only on a WS connection and only in the primary copy.
        If Not reFile = "" And GlobalApp.DBsettings.Method = "WS" And Not GlobalApp.SecondaryInstance Then

            Try
                GlobalApp.LogAction("Client Recovery started for file " & reFile)

                reFile = GlobalApp.DBsettings.TempFilePath & reFile
                Dim tclient As New crmDBA.Client(GlobalApp.DBsettings, "na", "")
                Dim tempds As New crmDBA.ClientDataSet
                tempds.ReadXml(reFile)
                tclient.ClientRef = tempds.Client(0).ClientRef
                ' The prompt shows the first client's surname and the file's time. OK submits
                ' online and deletes the file only on success, so after a server failure the file
                ' stays for the next start.
                If GlobalFunctions.MsgBox("Client " & tempds.Client(0).Surname_1 & " has unsaved changes, Do you wish to save this information now?", MsgBoxStyle.OkCancel, _
                                          "Client Data Recovery " & FileSystem.FileDateTime(reFile).ToString, True) = MsgBoxResult.Ok Then
                    If tclient.SubmitOnline(tempds, True) Then
                        MsgBox("Data Saved", MsgBoxStyle.Information, "The Key", True)
                        Kill(reFile)
                    Else
                        GlobalFunctions.LogError("Error - An error occured on the server please contact support for more info", True, True)
                    End If
                Else
                    ' place this call in the cancelled folder
                    ' if the cancelled file already exists delete it 
                    ' then rename the existing file to the cancel folder
                    Dim cancelledRecoveryFile As String = reFile & "Cancel"
                    ' Rename fails if the target already exists, so an earlier cancelled copy is
                    ' deleted first.
                    If Dir(cancelledRecoveryFile, vbNormal) <> "" Then Kill(cancelledRecoveryFile)
                    Rename(reFile, cancelledRecoveryFile)
                End If
                tclient = Nothing
                tempds = Nothing
            Catch ex As Exception
                GlobalFunctions.LogError("Client Recovery error - " & ex.Message, True, True)
                GlobalApp.AddMIerror("Client Recovery error - " & ex.ToString, reFile)
                ' Any failure while reading or submitting renames the file with a Corrupt suffix,
                ' so the wildcard no longer finds it at the next start.
                Rename(reFile, reFile & "Corrupt")
            End Try
        End If
        ' Waits for LoadSystemSettings. From here on, MenuForm exists, links and configuration are
        ' loaded and the Outlook thread has been started, all of which the steps below rely on.
        loginThread.Join()
        GlobalApp.LogAction("Background setup complete")

        GlobalApp.AddMI(cMI.MiEventTypes.OpenApp, Application.ProductVersion)

        ' Platform, user, machine and working-area details are collected once, after a first-run
        ' license entry.
        If LastDBsub Then
            Try
                GlobalApp.LogAction("Logging new install")
                Dim MiData As String = ""
                Dim envOS As OperatingSystem
                envOS = Environment.OSVersion
                MiData = MiData & envOS.Platform.ToString & " " & envOS.Version.ToString & vbCrLf
                MiData = MiData & Environment.UserName & " " & Environment.MachineName & vbCrLf
                MiData &= "Screen " & SystemInformation.WorkingArea.ToString & vbCrLf
                result = DialogResult.None
                GlobalApp.AddMI(cMI.MiEventTypes.InstallSelfDefined, MiData)
            Catch ex As Exception
                GlobalApp.AddMIerror(ex.ToString, "")
            End Try
        End If

        If Oinfo <> "" Then
            Select Case args(0)
                Case "-import"
                    Try
                        Dim iclient As New crmDBA.Client(GlobalApp.DBsettings, GlobalApp.CurrentUser.UserRef, "")
                        ' The file is the rest of the command line, so a path with spaces (quoted or not) is whole.
                        If iclient.Import(Oinfo.Substring(args(0).Length).Trim.Trim(""""c), True) Then
                            MsgBox("Import Complete", vbInformation, "The Key", True)
                        Else
                            MsgBox("Import Failed", vbInformation, "The Key", True)
                        End If
                        iclient = Nothing
                    Catch ex As Exception
                        ShowError(ex, "-Import failed")
                    End Try
                Case "-telsearch"
                    ' The base query is chosen by database type. Four phone columns are then
                    ' matched against the second command-line token, each value passed through
                    ' DataAccess.dbS.
                    Dim tel_sql As String = IIf(GlobalApp.DBsettings.isAccessDb(), My.Resources.ClientSelectionAccessQuery, My.Resources.ClientSelectionSQLQuery)
                    tel_sql &= " Where Client.Home_Tel_No_1=" & DataAccess.dbS(args(1))
                    tel_sql &= " OR Client.Home_Tel_No_2=" & DataAccess.dbS(args(1))
                    tel_sql &= " OR Client.Mobile_Tel_No_1=" & DataAccess.dbS(args(1))
                    tel_sql &= " OR Client.Mobile_Tel_No_2=" & DataAccess.dbS(args(1))

                    Dim tempData As DataSet = GlobalApp.ClientData.GetSQLData(tel_sql, "")
                    If tempData Is Nothing Then MsgBox("Client Search failed", MsgBoxStyle.Information, "The Key", True) : End
                    ' The result table is renamed Client before the data is loaded or stored.
                    tempData.Tables(0).TableName = "Client"

                    ' No match ends the program. One match opens that client's contact screen, and
                    ' several matches go to the client list through g_LastClientList.
                    If tempData.Tables(0).Rows.Count = 0 Then
                        MsgBox("Telephone number not matched", MsgBoxStyle.Information, "The Key", True)
                        End
                    ElseIf tempData.Tables(0).Rows.Count = 1 Then
                        GlobalApp.LoadClient(tempData.Tables(0).Rows(0).Item("ClientRef"))
                        MenuForm.LoadData("ClientContact")
                    Else
                        g_LastClientList = tempData
                        MenuForm.LoadData("ClientList")
                    End If
                    tempData = Nothing
            End Select
        End If

        If Not IsNothing(waitFormLogin) Then waitFormLogin.Close() : waitFormLogin = Nothing
        ' A missing or outdated advert file is downloaded only now, after login and the
        ' command-line work.
        If returnCode = returnState.No_Local_File OrElse returnCode = returnState.New_File_Required Then
            FrmAdvertDisplay = New FrmAdvert
            FrmAdvertDisplay.DownLoadNewFile()
        End If
        ' Join needs the thread to have been started, which the setup thread did before the
        ' earlier Join returned. The Outlook link then receives the logged-in user and connection.
        OutlookThread.Join()
        If Not GlobalApp.Outlook Is Nothing Then GlobalApp.Outlook.SetUserRef(GlobalApp.CurrentUser.UserRef) : GlobalApp.Outlook.SetDBsetting(GlobalApp.DBsettings)
        ' The stored agreement version defaults to 1, and anything below 2 shows the agreement.
        ' Cancel skips the menu but still runs the closing saves at endMain.
        Dim lv As Integer = GetSetting("thekey", "User", "LicenceVersion", "1")
        If lv < 2 Then
            Dim f As New LicenceAgreement
            If f.ShowDialog = DialogResult.Cancel Then GoTo endMain
            SaveSetting("thekey", "User", "LicenceVersion", "2")
        End If
        ' These handlers are attached only while the menu is open and are removed after the
        ' closing saves. The thread exception handler is attached before the modal menu runs.
        AddHandler GlobalApp.OpenProductWindowEvent, AddressOf GlobalFunctions.OpenProductWindow
        AddHandler GlobalApp.ExecuteIntegrationEvent, AddressOf GlobalFunctions.ExecuteIntegration
        AddHandler GlobalApp.KeyVersionChanged, AddressOf KeyVersionChanged
        Dim handler As New CustomExceptionHandler
        AddHandler Application.ThreadException, AddressOf handler.OnThreadException
        Try
            ' Blocks until the main menu closes; all navigation in between goes through
            ' MoveToScreen.
            MenuForm.ShowDialog()
        Catch ex As Exception
            ShowError(ex, "Global Catch")
        End Try
endMain:
        ' Closing steps run in order: the client, grid configuration and user settings are saved,
        ' with a failure only producing a warning, and then the Outlook link is released before
        ' any sync.
        If Not GlobalApp.SaveClient(True) Then
            GlobalFunctions.MsgBox("Error saving client, some information may not be saved", vbInformation, "The Key", True)
        End If
        ' save customer grid configurations
        If Not GlobalApp.GridConfig.SaveGridConfig(GlobalApp.CurrentUser.UserRef) Then
            GlobalFunctions.MsgBox("Error saving Grid configuration, some information may not be saved", vbInformation, "The Key", True)
        End If

        If Not GlobalApp.User.Save Then
            GlobalFunctions.MsgBox("Error saving user Settings, some information may not be saved", vbInformation, "The Key", True)
        End If


        GlobalApp.Outlook = Nothing ' close Outlook
        ' Sync at close is offered only when online with a sync partner and an available network,
        ' and No is the default button.
        If GlobalApp.SyncAvailable And Not GlobalApp.WorkingOffline Then
            If My.Computer.Network.IsAvailable Then
                If GlobalFunctions.MsgBox("Do you want to Synchronise your clients?", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "The Key", False) = MsgBoxResult.Yes Then
                    DoSync(GlobalApp.User.CurrentUserRef, "")
                End If
            End If
        End If
        GlobalFunctions.SyncMI()
        RemoveHandler GlobalApp.OpenProductWindowEvent, AddressOf GlobalFunctions.OpenProductWindow
        RemoveHandler GlobalApp.ExecuteIntegrationEvent, AddressOf GlobalFunctions.ExecuteIntegration
        RemoveHandler GlobalApp.KeyVersionChanged, AddressOf KeyVersionChanged

        GlobalApp.LogAction("App Closed")
    End Sub

    ''' <summary>
    ''' Runs on OutlookThread. When the link is enabled in links.xml, the created object is stored
    ''' in GlobalApp.Outlook. On any failure, both link flags are turned off so SendMail uses
    ''' mailto, and GlobalApp.Outlook stays Nothing.
    ''' </summary>
    Public Sub StartOutlookMonitor()
        Try
            If GlobalApp.Links.OUTLOOK_enabled Then
                Dim tempOut As New OutlookLinks
                GlobalApp.Outlook = tempOut
            End If
        Catch ex As Exception
            GlobalFunctions.LogError("Outlook Link failed to load" & vbCrLf & ex.Message, False, True)
            GlobalApp.Links.OUTLOOK_enabled = False
            GlobalApp.Links.OUTLOOK_monitor = False
        End Try
    End Sub

    Private _menuItemsVisible As Dictionary(Of String, Boolean)
    ''' <summary>
    ''' Visibility flags keyed by menu item name, with the dictionary created on first use. Reading
    ''' an unseen name adds it with False, so unknown items read as hidden; setting a value adds or
    ''' overwrites the entry.
    ''' </summary>
    Public Property IsMenuItemVisible(ByVal name As String) As Boolean
        Get
            If _menuItemsVisible Is Nothing Then _menuItemsVisible = New Dictionary(Of String, Boolean)

            If Not _menuItemsVisible.ContainsKey(name) Then _menuItemsVisible.Add(name, False)
            Return _menuItemsVisible(name)
        End Get
        Set(ByVal value As Boolean)
            If _menuItemsVisible Is Nothing Then _menuItemsVisible = New Dictionary(Of String, Boolean)

            If Not _menuItemsVisible.ContainsKey(name) Then
                _menuItemsVisible.Add(name, value)
            Else
                _menuItemsVisible(name) = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Swaps the screen in the menu panel. It checks mandatory fields, saves and disposes the
    ''' current screen, then picks a new screen by name with access and client checks. When none is
    ''' made, it falls back to the screen that was left or to Start. Redirects rerun the Select
    ''' through GoTo openMoveToScreen with a new name.
    ''' </summary>
    Public Sub MoveToScreen(ByVal name As String, Optional ByVal Options As String = "")
        Dim creatingNewScreen As Boolean = False
        Dim leftScreenName As String = ""
        Cursor.Current = Cursors.WaitCursor


        If Not Screen Is Nothing Then
            Dim man As MandatoryFields = GetMandData(Screen.Name)
            If Not man Is Nothing Then
                ' With mandatory answers missing, OK keeps the user on the current screen, and
                ' Cancel carries on leaving it.
                If Not man.IsMandatoryComplete(Screen) Then
                    If GlobalFunctions.MsgBox("Please complete mandatory questions", MsgBoxStyle.OkCancel, "The Key", False) = MsgBoxResult.Ok Then Exit Sub
                End If
            End If

            ' True only for a multiple-fact-find user heading to ClientFactfind without the
            ' unconditional option. It sends that case to the selector screen instead of the fact
            ' find.
            creatingNewScreen = If(GlobalApp.User.UserSettings.MultpleFactFindEnabled _
                                AndAlso name = "ClientFactfind" _
                                AndAlso Options <> "unconditional", True, False)

            'if multiple factfinds enabled and move from fact find detail screen back to client fact find screen selector
            'when it is already the screen displayed, exit - don't remove it and redisplay it.
            If creatingNewScreen Then
                If TypeOf Screen Is ClientFactFindSelector Then
                    Exit Sub
                End If
            End If

            MenuForm.Controls.Remove(Screen)

            ' A screen with child controls is saved before it is left. SaveScreen returning True
            ' keeps the user there and reselects the previous menu entry. The bypassclientcontact
            ' option to ClientList skips the save.
            If Screen.Controls.Count > 0 Then
                If name = "ClientList" AndAlso Options.Trim().ToLower() = "bypassclientcontact" Then
                    GoTo postSaveScreen
                End If

                If Screen.SaveScreen Then
                    SelectMenuOption(PreviousScreenName)
                    Exit Sub
                End If
            End If
postSaveScreen:
            ' The left screen's name is kept so that screen can be rebuilt if no new one is made.
            ' After Dispose, Screen still refers to the disposed control until a case assigns a
            ' new one.
            leftScreenName = Screen.Name
            Screen.Dispose()

        End If
        LocalSave()
openMoveToScreen:
            ' Cases that refuse access or only show a dialog leave Screen unchanged, and the
            ' checks after endMoveToSceen deal with that.
            Select Case name
                Case "WorkSummary", "Start"
                    Screen = New Start
                Case "NewClient"
                    Dim isReadOnly As Boolean
                    If Not GlobalApp.CurrentUser.IsReadOnly_Access_To_Client_DataNull Then
                        isReadOnly = GlobalApp.CurrentUser.ReadOnly_Access_To_Client_Data
                    End If
                    If GlobalApp.SecondaryInstance Then isReadOnly = True

                    If isReadOnly Then
                        GlobalFunctions.LogError("Sorry you do not have access to this part of the system", False, True)
                    Else
                        Screen = New NewClient
                    End If

                Case "ClientList"
                    Screen = New ClientList2(GlobalApp.ClientData)
                Case "ClientContact"
                    ' Client screens need a loaded client: with no client rows, the name becomes
                    ' ClientList and the Select runs again. The CD version decides which contact
                    ' screen is built.
                    If GlobalApp.ClientData.DB.Client.Rows.Count = 0 Then name = "ClientList" : GoTo openMoveToScreen

                    If GlobalApp.User.UserSettings.GetCDversion = UserSettings.eCDversion.FenvaDor Then
                        Screen = New ClientContactAH
                    Else
                        Screen = New ClientContact
                    End If
                Case "OurServices"
                    If GlobalApp.ClientData.DB.Client.Rows.Count = 0 Then
                        name = "ClientList"
                        GoTo openMoveToScreen
                    Else
                        ' OurServices requires the contact screen to validate, otherwise the user
                        ' is sent to ClientContact. With no client loaded, OurServices therefore
                        ' ends on ClientList.
                        If IsClientContactComplete() Then
                            Screen = New OurServices
                        Else
                            name = "ClientContact"
                            GoTo openMoveToScreen
                        End If
                    End If

                Case "ClientOverview"
                    If GlobalApp.ClientData.DB.Client.Rows.Count = 0 Then name = "ClientList" : GoTo openMoveToScreen
                    Screen = New ClientOverview
                Case "ClientFactfind"
                    If GlobalApp.ClientData.DB.Client.Rows.Count = 0 Then name = "ClientList" : GoTo openMoveToScreen

                    Dim prospectsEnabled As Boolean
                    ' The setting defaults to True. If the stored text does not parse, TryParse
                    ' leaves False, and the prospect block is off.
                    Boolean.TryParse(GlobalApp.User.GetValue("EnableProspects", "True"), prospectsEnabled)
                    Dim bProspect As Boolean = False

                    If Not GlobalApp.ClientData.DB.Client(0).IsIsProspectNull Then bProspect = GlobalApp.ClientData.DB.Client(0).IsProspect

                    If prospectsEnabled AndAlso bProspect Then
                        LogError("The fact find screen is unavailable to prospects", False, True)
                    Else
                        If GetFactFindAssemblyName().Length = 0 Then
                            Exit Sub 'if we are here then the factfind dll(s) are missing.
                        End If

                        'multiple factfinds - only navigate to create a new factfind if the client contact screen is entered
                        If creatingNewScreen Then

                            ' In selector mode, an incomplete contact screen redirects to
                            ' ClientContact unless the current sale is read-only.
                            If Not IsClientContactComplete() And Not GlobalApp.ClientData.IsCurrentSaleReadOnly() Then
                                name = "ClientContact"
                                GoTo openMoveToScreen
                            End If

                            If Not TypeOf (Screen) Is ClientFactFindSelector Then
                                Screen = New ClientFactFindSelector()
                            End If
                        Else

                            'Persona Check for CDV-325
                            Dim factFindScreen As Boolean = True

                            If GlobalApp.User.UserSettings.GetCDversion = UserSettings.eCDversion.Lanvalor Then

                                Dim initialClientPosition As String = String.Empty
                                Dim initialClientPurchaseType As String = String.Empty

                                With GlobalApp.ClientData.DB.Client2(0)
                                    If Not .IsInitialClientPositionNull Then initialClientPosition = .InitialClientPosition.Trim()
                                    If Not .IsInitialPropertyStatusNull Then initialClientPurchaseType = .InitialPropertyStatus.Trim()
                                End With

                                ' For that CD version, a client position that needs purchase
                                ' options also needs an initial property status. For example, a
                                ' position that needs options with a blank status gives
                                ' factFindScreen False, and the user is sent to OurServices.
                                If crmDBA.LanvalorData.ClientPositionRequiresPurchaseOptions(initialClientPosition) Then
                                    factFindScreen = If(initialClientPurchaseType = String.Empty, False, True)
                                Else
                                    factFindScreen = True
                                End If

                                If Not factFindScreen Then
                                    LogError("You must complete the client initial position before entering the Fact Find", False, True)
                                    name = "OurServices"
                                    GoTo openMoveToScreen
                                End If
                            End If

                            'multiple factfind - check if we can move to the actual (single) fact find screen, i.e. are all dependent
                            '                    frames complete, etc.
                            If GlobalApp.User.UserSettings.MultpleFactFindEnabled Then

                                ' An empty message means every dependency of the single fact find
                                ' is met. Any text blocks the screen and is shown to the user.
                                Dim stringFail As String = ControllerFactFindSelector.Msg_CantMoveToFactFindScreen()

                                If stringFail <> String.Empty Then
                                    LogError("You must address the following before you can view the fact find..." & vbCrLf & stringFail, False, True)
                                    factFindScreen = False
                                End If
                            End If

                            ' Even when the fact find is allowed, an incomplete contact screen
                            ' redirects to ClientContact and a read-only sale to ClientDocs before
                            ' the fact find is built.
                            If factFindScreen Then
                                If Not IsClientContactComplete() Then
                                    name = "ClientContact"
                                    GoTo openMoveToScreen
                                End If
                                If GlobalApp.ClientData.IsCurrentSaleReadOnly() Then
                                    name = "ClientDocs"
                                    GoTo openMoveToScreen
                                End If
                                Screen = New FactFindNew.ClientFactFind(GlobalApp.ClientData, MenuForm)
                            End If
                        End If
                    End If


                Case "ClientPersonal"
                    If GlobalApp.ClientData.DB.Client.Rows.Count = 0 Then
                        name = "ClientList"
                        GoTo openMoveToScreen
                    Else
                        If IsClientContactComplete() Then
                            Screen = New ClientPersonal
                        Else
                            name = "ClientContact"
                            GoTo openMoveToScreen
                        End If
                    End If
                Case "ClientProducts"
                    If GlobalApp.ClientData.DB.Client.Rows.Count = 0 Then name = "ClientList" : GoTo openMoveToScreen

                    Dim prospectsEnabled As Boolean
                    Boolean.TryParse(GlobalApp.User.GetValue("EnableProspects", "True"), prospectsEnabled)

                    ' Prospects are blocked only when the setting is on and IsProspect is set and
                    ' True. For that CD version, products also need a completed fact find.
                    If prospectsEnabled AndAlso Not GlobalApp.ClientData.DB.Client(0).IsIsProspectNull AndAlso GlobalApp.ClientData.DB.Client(0).IsProspect Then
                        LogError("The products screen is unavailable to prospects", False, True)
                    Else
                        If GlobalApp.User.UserSettings.GetCDversion = UserSettings.eCDversion.Lanvalor Then
                            If GlobalApp.ClientData.FactFindCompleted Then
                                Screen = New ClientProducts()
                            Else
                                LogError("You must complete the fact find before you can add products", False, True)
                            End If
                        Else
                            Screen = New ClientProducts
                        End If
                    End If

                Case "ClientDocs"
                    If GlobalApp.ClientData.DB.Client.Rows.Count = 0 Then name = "ClientList" : GoTo openMoveToScreen
                    Screen = New ClientDocs
                Case "ClientNotes"
                    If GlobalApp.ClientData.DB.Client.Rows.Count = 0 Then name = "ClientList" : GoTo openMoveToScreen
                    Screen = New ClientNotes
                Case "ClientContactHistory"
                    If GlobalApp.ClientData.DB.Client.Rows.Count = 0 Then name = "ClientList" : GoTo openMoveToScreen
                    Screen = New ClientContactHistory
                Case "ClientAdmin"
                    If GlobalApp.ClientData.DB.Client.Rows.Count = 0 Then name = "ClientList" : GoTo openMoveToScreen
                    Screen = New ClientAdmin

                Case "Admin"
                    Screen = New Admin
                Case "AdminNewBusiness"
                    Screen = New AdminNewBusiness2()
                Case "AdminReviews"
                    Screen = New AdminReview
                Case "AdminDiary"
                    Screen = New AdminDiary
                    ' The option picks the first tab for tasks or the second for diary; any other
                    ' option keeps the default tab.
                    Select Case Options.Trim().ToLower()
                        Case "tasks"
                            CType(Screen, AdminDiary).TabControl1.SelectedIndex = 0
                        Case "diary"
                            CType(Screen, AdminDiary).TabControl1.SelectedIndex = 1
                    End Select
                Case "AdminComplaints"
                    Screen = New AdminComplaints
                Case "AdminContacts"
                    Screen = New AdminContacts
                Case "AdminCompliance"
                    If GlobalApp.CurrentUser.View_Complance Then
                        Screen = New AdminCompliance()
                    Else
                        GlobalFunctions.LogError("Sorry you do not have access to this part of the system", False, True)
                    End If

                Case "Reports"
                    If Not GlobalApp.CurrentUser.IsCanViewReportsNull AndAlso Not GlobalApp.CurrentUser.CanViewReports Then
                        GlobalFunctions.MsgBox("You do not have access to the reports area", MsgBoxStyle.OkOnly, "The Key", False)
                    Else
                        Screen = New Reports
                    End If
                Case "ReportsSection2", "ReportsSection3"
                    If Not GlobalApp.CurrentUser.IsCanViewReportsNull AndAlso Not GlobalApp.CurrentUser.CanViewReports Then
                        GlobalFunctions.MsgBox("You do not have access to the reports area", MsgBoxStyle.OkOnly, "The Key", False)
                    Else
                        ' ReportsSection is 14 characters long, so Substring(14) passes the
                        ' section number: ReportsSection2 gives 2, and ReportsSection1 gives 1.
                        Screen = New ReportsSection(name.Substring(14))
                    End If
                Case "ReportsSection1"
                    If Not GlobalApp.CurrentUser.IsCanViewReportsNull AndAlso Not GlobalApp.CurrentUser.CanViewReports Then
                        GlobalFunctions.MsgBox("You do not have access to the reports area", MsgBoxStyle.OkOnly, "The Key", False)
                    Else
                        ' Section 1 also requires compliance view rights.
                        If GlobalApp.CurrentUser.View_Complance Then
                            Screen = New ReportsSection(name.Substring(14))
                        Else
                            GlobalFunctions.LogError("Sorry you do not have access to this part of the system", False, True)
                        End If
                    End If
                ' No screen is built for this name, so the fallback after endMoveToSceen reopens
                ' the screen that was left.
                Case "ReportDataQ"
                Case "ReportsAdhock"
                    If Not GlobalApp.CurrentUser.IsCanViewAdHocReportsNull AndAlso Not GlobalApp.CurrentUser.CanViewAdHocReports Then
                        GlobalFunctions.MsgBox("You do not have access to the ad-hoc reports area", MsgBoxStyle.OkOnly, "The Key", False)
                    Else
                        Screen = New ReportsAdhock
                    End If
                Case "Commissions"
                    Screen = New Commission
                Case "CommissionReceipts"
                    If GlobalApp.CurrentUser.View_Commissions Then
                        Screen = New CommissionReceipts
                    Else
                        GlobalFunctions.LogError("Sorry you do not have access to this part of the system", False, True)
                    End If


                Case "CommissionReconciled"
                    If GlobalApp.CurrentUser.View_Commissions Then
                        Screen = New CommissionReconciled
                    Else
                        GlobalFunctions.LogError("Sorry you do not have access to this part of the system", False, True)
                    End If


                Case "CommissionDue"
                    If GlobalApp.CurrentUser.View_Commissions Then
                        Screen = New CommissionDue
                    Else
                        GlobalFunctions.LogError("Sorry you do not have access to this part of the system", False, True)
                    End If

                Case "MarketingMenu"
                    Screen = New MarketingMenu

                Case "MarketingPromotions"
                    Screen = New MarketingPromotions

                Case "MarketingMailShot"
                    Screen = New crm.Mailshot.MarketingMailShotReportSelector()

                Case "SetupGeneral"
                    If GlobalApp.CurrentUser.Edit_Settings Then
                        Screen = New SetupGeneral
                    Else
                        GlobalFunctions.LogError("Sorry you do not have access to this part of the system", False, True)
                    End If

                Case "SetupWorkflow"
                    Screen = New SetupMenu(New Config.Workflow.Worklist.WorkFlowList, "Workflow")

                Case "SetupCompliance"
                    If GlobalApp.CurrentUser.View_Complance Then
                        Screen = New SetupCompliance()
                    Else
                        GlobalFunctions.LogError("Sorry you do not have access to this part of the system", False, True)
                    End If

                Case "SetupLinks"
                    Screen = New SetupIntegrations()
                Case "SetupUsers"
                    ' Users without user-editing rights may still get the single-user screen when
                    ' AllowEditIntegrationLogin parses as True or the version check passes.
                    ' Boolean.Parse accepts only True or False text.
                    If GlobalApp.CurrentUser.Edit_Users Then
                        Screen = New SetupUsers
                    ElseIf Boolean.Parse(GlobalApp.User.GetValue("AllowEditIntegrationLogin", "False")) OrElse _
                        GlobalApp.User.UserSettings.isTelbeRel() Then
                        'Allow entry screen editing of integration login
                        Screen = New SetupUser
                    Else
                        GlobalFunctions.LogError("Sorry you do not have access to this part of the system", False, True)

                    End If
                Case "Logins"
                    ' Shows the current user's details as a dialog and builds no screen, so the
                    ' fallback reopens the screen that was left.
                    Dim newlog As New UserDetails(GlobalApp.CurrentUser.UserRef)
                    newlog.ShowDialog()
                    GoTo endMoveToSceen
                Case "SetupNetwork"
                    Screen = New Network(GlobalApp.Connections)

                Case "SetupTemplates"
                    ' The empty Then branch lets users with template control through. Other users
                    ' pass only when AllUsersEditLetters is exactly True.
                    If GlobalApp.CurrentUser.Ishas_Template_ControlNull = False AndAlso GlobalApp.CurrentUser.has_Template_Control Then
                    ElseIf Not GlobalApp.User.GetValue("AllUsersEditLetters", "") = "True" Then
                        GlobalFunctions.LogError("Sorry you do not have access to this part of the system", False, True)
                        GoTo endMoveToSceen
                    End If
                    Dim templates As New Templates
                    ' Adverts is set to False before RefreshDocs, so the list holds letter
                    ' templates.
                    templates.Adverts = False
                    templates.RefreshDocs()
                    Screen = New SetupMenu(templates, "Letter templates")

                Case "MBUSubmission"
                    If GlobalApp.ClientData.DB.Client.Rows.Count = 0 Then name = "ClientList" : GoTo openMoveToScreen
                    Screen = New MBUSubmission

                Case "SetupCorporateMaintenance"
                    Screen = New CorporateMaintenance

                Case "SetupXit2VExInterface"
                    Screen = New Xit2Interface
            End Select
endMoveToSceen:
        ' No screen was made for the name (access refused, a dialog only, or no screen): the
        ' screen that was left opens again, as the disposed one can't be shown.
        If Screen IsNot Nothing AndAlso Screen.IsDisposed AndAlso leftScreenName <> "" Then
            name = leftScreenName
            ' Clearing the name stops a refused rebuild of the left screen from repeating: on the
            ' second pass, the next test opens Start instead. Example: moving from Admin to
            ' AdminCompliance without rights rebuilds Admin.
            leftScreenName = ""
            GoTo openMoveToScreen
        End If
        ' With no screen to go back to, the start screen opens.
        If Screen Is Nothing OrElse Screen.IsDisposed Then
            name = "Start"
            Screen = New Start
        End If

        ' The name stored here is what GetMandData and the next call's leftScreenName read.
        Screen.Dock = DockStyle.Fill
        Screen.Name = name
        LogAction("Screen load:" & name)
        Screen.TabIndex = 1

        ' The screen is added to the menu panel and also handed to the menu form's own Screen
        ' member.
        MenuForm.Panel1.Controls.Add(Screen)
        MenuForm.Screen = Screen

        ' Mandatory markers are shown on the new screen, matching the check made when the screen
        ' is left.
        Dim mandData As MandatoryFields = GetMandData(name)
        If Not mandData Is Nothing Then mandData.ShowMandatory(Screen)

        Cursor.Current = Cursors.Default
        ' Highlights the tree node whose Tag equals the final name, which can differ from the name
        ' asked for after redirects.
        SelectMenuOption(name)
    End Sub

    ''' <summary>
    ''' Below 800 by 600 the program refuses to start, and below 1024 by 768 it only warns and
    ''' auto-hides the menu. Example: 1280 by 720 fails the 768 height test, so it warns. Dates must
    ''' also parse day-first, and the server date check must pass.
    ''' </summary>
    Private Function BootChecks() As Boolean
        Dim r As Size = SystemInformation.PrimaryMonitorSize
        If r.Height < 600 Or r.Width < 800 Then
            MsgBox("Min screen size 800x600, Please adjust your screen settings via the windows control panel", vbInformation, "The Key", False)
            Return False
        ElseIf r.Height < 768 Or r.Width < 1024 Then
            MsgBox("Please adjust your screen settings, recommend size 1024x768", vbInformation, "The Key", False)
            AutoHideMenu = True
        End If


        ' The literal is a day-first date with day 31, so it is not a valid date under a
        ' month-first regional format, and start is refused.
        If Not IsDate("31/01/2005") Then
            MsgBox("Your system date format is not set to UK; this can be amended via the Control Panel - Regional options.", vbInformation, "The Key", False)
            Return False
        End If
        If Not CheckServerDate() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Runs on the Setup thread, where any End stops the whole process, including the main thread
    ''' waiting at login. Order matters: license and boot checks, then the update check, install ID
    ''' and config files, the Outlook thread, and last the menu form that MainLoop waits for.
    ''' </summary>
    Private Sub LoadSystemSettings()
startChecks:
        ' The label lets a trial user who enters a key rerun the checks on the new license.
        If Not CheckLicense() Then End


        If Not BootChecks() Then End

        ' A trial shows a warning with fewer than 6 days left. After it expires, a key must be
        ' entered or the program ends.
        If GlobalApp.License.isTrial Then
            If GlobalApp.License.isInDate Then
                If GlobalApp.License.DaysLeft < 6 Then
                    MsgBox("Warning your trial ends in " & GlobalApp.License.DaysLeft & " day(s)", vbInformation, "The Key", True)
                End If
            Else
                Dim s As New Setup
                Dim noLicense As New NoLicenseKey
                s.Panel.Controls.Add(noLicense)
                s.Header1.Title = "Please enter a License key to contune using the software"
                s.Text = "Your trial period has ended"
                s.BringToFront()
                If s.ShowDialog() = DialogResult.OK Then
                    GoTo startChecks
                Else
                    End
                End If
            End If
        Else
            ' The stored stamp records the last license refresh. When it is more than 5 days old,
            ' the license file is downloaded again, and GetLicenseFile resets the stamp on
            ' success.
            If GetSetting("Microsoft", "Windows", "DateU") = "" Then SaveSetting("Microsoft", "Windows", "DateU", Now)
            If DateDiff(DateInterval.Day, CDate(GetSetting("Microsoft", "Windows", "DateU")), Now()) > 5 Then GetLicenseFile(GlobalApp.License.LicenseKey)
            ' With fewer than 6 days left, another refresh is tried, and a warning is shown only
            ' if it fails. For example, DaysLeft 3 with no network warns of 3 days. An expired
            ' license then ends the program.
            If GlobalApp.License.DaysLeft < 6 Then
                If GetLicenseFile(GlobalApp.License.LicenseKey) Then
                Else
                    MsgBox("Warning your License ends in " & GlobalApp.License.DaysLeft & " day(s)", vbInformation, "The Key", True)
                End If

            End If
            If Not GlobalApp.License.isInDate Then
                LogError("License expired", True, True)
                End
            End If
        End If

        ' A NoUpdate.txt beside the executable turns off the update check; otherwise the check
        ' runs only when a network is available.
        If IO.File.Exists(My.Application.Info.DirectoryPath & "\NoUpdate.txt") Then
        ElseIf My.Computer.Network.IsAvailable Then
            Dim a As New AutoUpdate
            If a.UpdateRequired(Application.ProductVersion, GlobalApp.License.NetworkID) Then
                ' A forced update starts the updater and ends the program. An optional one ends
                ' the program only if the user accepts it.
                If a.ForceUpdate Then
                    MsgBox("An update is required, press OK to continue", vbInformation, "The Key", False)
                    Process.Start(IO.Path.Combine(Application.StartupPath, "AutoUpdate.exe"))
                    End
                Else
                    If MsgBox("A new software update is available, Click OK to start the upgrade", MsgBoxStyle.OkCancel, "The Key", True) = MsgBoxResult.Ok Then
                        Process.Start(IO.Path.Combine(Application.StartupPath, "AutoUpdate.exe"))
                        End
                    End If
                End If
            End If
        End If

        ' The install ID is made once and kept in the settings, so later starts reuse it.
        GlobalApp.InstallID = GetSetting("thekey", "Install", "Install_ID")
        If GlobalApp.InstallID = "" Then GlobalApp.InstallID = DataAccess.uniqueKey() : SaveSetting("thekey", "Install", "Install_ID", GlobalApp.InstallID)

        ' globals.xml, InsuranceConfig.xml and links.xml are all required, and a failure to load
        ' any one of them ends the program.
        DataAccess.LoadClass(FileLocations.ConfigFilePath & "globals.xml", GlobalApp.GlobalVars)
        If GlobalApp.GlobalVars Is Nothing Then MsgBox("Error loading \config\globals.xml", vbInformation, "The Key", True) : End

        crmLinks.crmCommon.UIColours.Load()

        DataAccess.LoadClass(Application.StartupPath & "\InsuranceConfig.xml", g_Integrations)
        If g_Integrations Is Nothing Then MsgBox("Error loading InsuranceConfig.xml", vbInformation, "The Key", True) : End


        DataAccess.LoadClass(FileLocations.DataFilePath & "links.xml", GlobalApp.Links)
        If GlobalApp.Links Is Nothing Then MsgBox("Error loading \data\links.xml", vbInformation, "The Key", True) : End

        ' Automatic integration setup runs once. The flag is set before AUTOc so that it is saved
        ' along with the local data.
        If GlobalApp.Links.AutoConfigRun = False Then
            GlobalApp.Links.AutoConfigRun = True
            Dim integrationSetup As New SetupIntegrations
            integrationSetup.AUTOc()
            integrationSetup.SaveLocalData()
        End If
        OutlookThread.Name = "OutlookThread"
        ' Started here so the link loads in parallel with the rest of setup; MainLoop joins it.
        OutlookThread.Start()
        ' A one-slot array is in place when mandatory.xml is absent, so code using its Length
        ' never meets Nothing.
        ReDim g_MandatoryQ(0)
        If Not Dir(FileLocations.ConfigFilePath & "mandatory.xml") = "" Then DataAccess.LoadClass(FileLocations.ConfigFilePath & "mandatory.xml", g_MandatoryQ)

        ' The occupations table is optional: a missing file or a failed load is logged, and setup
        ' continues.
        If IO.File.Exists(FileLocations.ConfigFilePath & "occupations.mdb") Then
            Try
                Dim cnString As String = "Provider=Microsoft.JET.OLEDB.4.0;" & "data source=" & FileLocations.ConfigFilePath & "occupations.mdb"
                Dim sql As String = "SELECT * FROM occupations"
                Dim objCN As New OleDb.OleDbConnection(cnString)
                objCN.Open()
                Dim cmd2 As New OleDb.OleDbDataAdapter(sql, objCN)
                cmd2.Fill(GlobalApp.OccupationsDataset, "occupations")
                DataAccess.TrimDB(GlobalApp.OccupationsDataset)
                objCN.Close()
            Catch ex As Exception
                GlobalApp.AddMIerror("Error loading occupations.mdb - " & ex.ToString, "")
                LogError("Error loading occupations - " & ex.Message, False, True)
            End Try
        Else
            GlobalApp.AddMIerror("File not found " & FileLocations.ConfigFilePath & "occupations.mdb", "")
        End If

        ' Built last, after all configuration is loaded; LoadData opens the Start screen.
        MenuForm = New MainMenu
        MenuForm.LoadData("Start")
        LogAction("App started")
    End Sub

    ''' <summary>
    ''' Downloads the license for the key into a temporary file, replaces License.xml with it, and
    ''' reloads and validates it. It then fetches the setup zip into the system temp folder. Returns
    ''' False when the license download or the check fails; a failed zip download only warns.
    ''' </summary>
    Public Function GetLicenseFile(ByVal LicenseKey As String) As Boolean
        Dim licenceFile As String = FileLocations.DataFilePath & "License.xml"
        Dim zipFile As String = IO.Path.GetTempPath & LicenseKey & ".zip"
        Dim tmppath As String = FileLocations.DataFilePath & "LicTemp.xml"
        If Not crmDBA.Proxy.DownloadFile("http://www.licensing.example/keys/" & LicenseKey & ".xml", tmppath, "https://secure.licensing.example/Default/Keys/" & LicenseKey & ".xml") Then
            MsgBox("Invalid license key entered or internet connection failed", vbInformation, "The Key", False)
            Return False
        Else
            If Not Dir(licenceFile, vbNormal) = "" Then Kill(licenceFile)
            FileCopy(tmppath, licenceFile)
            Kill(tmppath)
            If LoadLicenseFile() Then
                ' download zip file 
                If Not crmDBA.Proxy.DownloadFile("http://setups.licensing.example/Setups/" & LicenseKey & ".zip", zipFile, "https://secure.licensing.example/Default/Setups/" & LicenseKey & ".zip") Then
                    MsgBox("Failed to download setup files, please try and validate again", vbInformation, "The Key", False)
                End If

                ' Stamping the time here restarts the 5-day refresh interval checked in
                ' LoadSystemSettings.
                SaveSetting("Microsoft", "Windows", "DateU", Now)

                Return True
            Else
                Return False
            End If

        End If
    End Function

    ''' <summary>
    ''' Returns False when the file fails to load or leaves no object; otherwise returns the result
    ''' of CheckLicense.
    ''' </summary>
    Public Function LoadLicenseFile() As Boolean
        GlobalApp.License = New License
        Try
            DataAccess.LoadClass(FileLocations.DataFilePath & "License.xml", GlobalApp.License)
            If GlobalApp.License Is Nothing Then
                LogError("Error loading \data\License.xml", False, True)
                Return False
            Else
                Return CheckLicense()
            End If
        Catch ex As Exception
            LogError("Error loading \data\License.xml " & ex.Message, False, True)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Relies on License.isValid. A failed check is logged and reported with the key, the license's
    ''' own last error and the License.xml path.
    ''' </summary>
    Public Function CheckLicense() As Boolean
        If Not GlobalApp.License.isValid Then
            LogError("License.xml file is corrupt", False, True)
            Dim errorMessage As String = "License Validation Checksum Failed for License Key " & _
                                        GlobalApp.License.LicenseKey & ". " & vbCrLf
            errorMessage &= GlobalApp.License.LastError

            AddMIerror(errorMessage, FileLocations.DataFilePath & "License.xml")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Starts the updater with L and the key, then ends the process. End is reached only if
    ''' Process.Start does not throw; a failure only shows a message.
    ''' </summary>
    Public Sub InstallFiles(ByVal LicenseKey As String)
        Try
            Dim setupInfo As New ProcessStartInfo(IO.Path.Combine(Application.StartupPath, "AutoUpdate.exe"), "L " & LicenseKey)
            Process.Start(setupInfo)
            End
        Catch ex As Exception
            MsgBox("Error extracting install files", vbInformation, "The Key", True)
        End Try
    End Sub

    Public Function SaveCommission() As Boolean
        Dim result As Boolean = GlobalApp.Commission.Save
        If Not result Then LogError("Commission Changes were not saved", False, True)
        Return result
    End Function

    ''' <summary>
    ''' Finds a control by a dotted path, one segment per nesting level, looking only at direct
    ''' children at each level. Example: Panel1.txtName finds Panel1 in the container, then txtName
    ''' inside it. Returns Nothing when a segment matches no child, and only the first child with a
    ''' matching name is searched deeper.
    ''' </summary>
    Public Function FindControl(ByVal Name As String, ByVal container As System.Windows.Forms.Control) As System.Windows.Forms.Control

        Dim subName As String = ""

        If Name.IndexOf(".") <> -1 Then
            Dim loc As Integer = Name.IndexOf(".")
            subName = Name.Substring(loc + 1)
            Name = Name.Substring(0, loc)
        End If
        Dim c As Control
        For Each c In container.Controls
            If c.Name = Name Then
                If subName = "" Then Return c
                Return FindControl(subName, c)
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' The control is late-bound, so any object with Checked and Name works. An empty stored value
    ''' gives the default. Otherwise the text is converted to Boolean, and text that will not
    ''' convert is logged and leaves the box unchanged.
    ''' </summary>
    Public Sub setCheckbox(ByVal control As Object, ByVal settingName As String, Optional ByVal DefaultValue As Boolean = True)
        Dim ret As String = GlobalApp.User.GetValue(settingName, "")

        If ret = "" Then
            control.Checked = DefaultValue
        Else
            Try
                control.Checked = ret
            Catch ex As Exception
                LogError("Error loading check box value " & control.Name, False, True)
            End Try
        End If
    End Sub
    Public Sub setTextbox(ByVal control As TextBox, ByVal settingName As String, ByVal DefaultValue As String)
        Dim ret As String = GlobalApp.User.GetValue(settingName, "")
        If ret = "" Then

            control.Text = DefaultValue
        Else
            control.Text = ret
        End If
    End Sub

    ''' <summary>
    ''' With the Outlook link enabled, the mail is created through it; otherwise the shell opens a
    ''' mailto link for the address.
    ''' </summary>
    Public Sub SendMail(ByVal emailAddress As String, Optional ByVal productID As String = "")

        If GlobalApp.Links.OUTLOOK_enabled Then
            GlobalApp.Outlook.CreateEmail(emailAddress, "", "", "", productID, "", False)

        Else
            Process.Start("mailto:" & emailAddress)
        End If
    End Sub


    ''' <summary>
    ''' Returns the last entry whose ScreenName matches, or Nothing. The loop stops at Length - 2,
    ''' one index short of the final slot, so a one-slot array is not searched.
    ''' </summary>
    Public Function GetMandData(ByVal ScreenName As String) As MandatoryFields
        Dim found As MandatoryFields = Nothing
        Dim exists As Boolean = False
        For loop1 As Integer = 0 To g_MandatoryQ.Length - 2
            If ScreenName = g_MandatoryQ(loop1).ScreenName Then
                exists = True
                found = g_MandatoryQ(loop1)
            End If
        Next
        If Not exists Then Return Nothing
        Return found
    End Function

    ''' <summary>
    ''' The client side is the local offline store and the server side is the WS connection. With
    ''' DBsettings offline, the client is DBsettings and the server is the SyncDB entry; with
    ''' DBsettings on WS, the two swap. The logged-in user must be on WS, and clients are picked
    ''' before the transfer.
    ''' </summary>
    Public Function DoSync(ByVal CurrentUserRef As String, ByVal Branch As String) As Boolean
        GlobalApp.LogAction("Sync Started " & Now().ToString)
        Dim SyncStartTime As Date = Now()
        Dim tSync As New Sync.Transfer
        AddHandler tSync.MIerror, AddressOf GlobalApp.AddMIerror
        Dim clientSetting As DataAccess.DBSetting
        Dim serverSetting As DataAccess.DBSetting
        clientSetting = GlobalApp.DBsettings
        serverSetting = GlobalApp.Connections.DBSetting(GlobalApp.DBsettings.SyncDB)
        If clientSetting.Method = "WS" Then
            clientSetting = GlobalApp.Connections.DBSetting(GlobalApp.DBsettings.SyncDB)
            serverSetting = GlobalApp.DBsettings
        End If
        If Not GlobalApp.User.m_DBsetting.Method = "WS" Then
            GlobalFunctions.LogError("You must login online to perform a sync", False, True)
            Return False
        End If


        If Not Synchronisation.SelectClientsForOfflineAccess(GlobalApp.User, clientSetting) Then
            Return False
        End If
        If Not tSync.syncDatabase(clientSetting, serverSetting, CurrentUserRef, Branch) Then
            GlobalFunctions.MsgBox("Sync Failed", vbInformation, "The Key", False)
            GlobalApp.AddMIerror("Sync Failed " & tSync.lasterror, "")
            Return False
        Else

            ' The na user reference skips recording the sync date; otherwise the date is saved in
            ' the client-side system data.
            If Not CurrentUserRef = "na" Then
                Dim sysD As New SystemData(clientSetting)
                If IsNothing(sysD) Then
                    GlobalFunctions.LogError("Sync Setup Changes were not saved", False, True)
                    GlobalApp.AddMIerror("Sync System data Save Error " & sysD.m_lastError, "")
                Else
                    sysD.SetSyncDate(Now())
                    If Not sysD.Save Then
                        GlobalFunctions.LogError("Sync Setup Changes were not saved", False, True)
                        GlobalApp.AddMIerror("Sync System data Save Error " & sysD.m_lastError, "")
                    End If
                End If
            End If


        End If
        ' The duration is DateDiff in minutes, which counts the minute boundaries crossed. After
        ' success, the offline-changes flag is cleared, so MainLoop no longer demands a sync
        ' before going online.
        GlobalApp.AddMI(cMI.MiEventTypes.SyncComplete, CStr(DateDiff(DateInterval.Minute, SyncStartTime, Now)) & " Minutes")
        GlobalApp.HasMadeChangesOffline = False
        GlobalApp.LogAction("Sync Completed " & Now().ToString)
        Return True
    End Function
    ''' <summary>
    ''' Does nothing while MenuForm has not been built.
    ''' </summary>
    Private Sub ChangeMenuTextForDevAndSupport()
        'Make sure that the latest key version is displayed in the menu (mainly a support tool so they can see
        'which version the user has selected from setup General
        If MenuForm Is Nothing = False Then

            'if text was already updated, remove it to ensure the latest key version is displayed.
            If MenuForm.Text.Contains("Selected Version") Then
                ' Any previous suffix is cut off first so repeated changes do not stack. Example:
                ' Menu - Selected Version : A becomes Menu before the new suffix is added. The
                ' stored CDVersion text is converted to an integer and shown as the enum name.
                MenuForm.Text = MenuForm.Text.Substring(0, MenuForm.Text.LastIndexOf(" - Selected Version"))
            End If

            'update form text to reflect selected key version
            MenuForm.Text &= " - Selected Version : " & CType(CType(GlobalApp.User.GetValue("CDVersion", ""), Integer), UserSettings.eCDversion).ToString

            If GlobalApp.SecondaryInstance = True Then
                MenuForm.Text &= " (read-only)"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Handles GlobalApp.KeyVersionChanged while the menu is open. Only support users get the title
    ''' refresh and the system data save.
    ''' </summary>
    Public Sub KeyVersionChanged()
        If GlobalApp.User.IsSupport Then
            ChangeMenuTextForDevAndSupport()
            GlobalApp.SaveSystemData()
        End If
    End Sub

    ''' <summary>
    ''' Searches top-level nodes and their direct children for a Tag equal to the screen name.
    ''' Deeper nodes are not checked, and with no match the selection is left as it was.
    ''' </summary>
    Private Sub SelectMenuOption(ByVal ScreenName As String)
        With MenuForm.TreeView1
            For loop1 As Integer = 0 To .GetNodeCount(False) - 1
                If .Nodes(loop1).Tag = ScreenName Then
                    MenuForm.TreeView1.SelectedNode = .Nodes(loop1)
                    Exit For
                Else
                    For loop2 As Integer = 0 To .Nodes(loop1).GetNodeCount(False) - 1
                        If .Nodes(loop1).Nodes(loop2).Tag = ScreenName Then
                            MenuForm.TreeView1.SelectedNode = .Nodes(loop1).Nodes(loop2)
                            Exit For
                        End If
                    Next
                End If
            Next

        End With
    End Sub

    ''' <summary>
    ''' Builds a hidden contact screen for the current CD version only to run its validation; the
    ''' Using block disposes it.
    ''' </summary>
    Private Function IsClientContactComplete() As Boolean
        Dim goodToGo As Boolean = True
        If GlobalApp.User.UserSettings.GetCDversion() = UserSettings.eCDversion.FenvaDor Then
            Using cc As New ClientContactAH()
                goodToGo = Not cc.IsClientContactScreenInvalid(False)
            End Using
        Else
            Using cc As New ClientContact()
                goodToGo = Not cc.IsClientContactScreenInvalid(False)
            End Using
        End If

        Return goodToGo
    End Function


    ''' <summary>
    ''' For each of Config, Temp and Data, the old folder under My Documents is preferred, and
    ''' otherwise the one beside the executable is used. A move happens only when the old folder
    ''' exists and the new one does not, so after one move it is skipped. IO errors only show a
    ''' message, and other exceptions are not caught here.
    ''' </summary>
    Private Sub MigrateFilesToAppDataFolder()
        '1 Sep 2012 - Check to see if the old My Documents config folder exists
        Dim configLocation As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\GalnoRix\The Key\Config\"
        If Directory.Exists(configLocation) = False Then
            configLocation = Application.StartupPath & "\Config\"
        End If
        If Directory.Exists(configLocation) = True And Directory.Exists(FileLocations.ConfigFilePath) = False Then
            'move the files for the last user
            Try
                FileLocations.MoveDirectory(New System.IO.DirectoryInfo(configLocation), New System.IO.DirectoryInfo(FileLocations.ConfigFilePath))
            Catch ioExc As IO.IOException
                MsgBox("Unable to move Config folder " & configLocation & ", " & ioExc.Message, vbInformation, "The Key", False)
            End Try
        End If

        '4 Sep 2012 - Check to see if the old My Documents temp folder exists
        Dim tempLocation As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\GalnoRix\The Key\Temp\"
        If Directory.Exists(tempLocation) = False Then
            tempLocation = Application.StartupPath & "\Temp\"
        End If
        If Directory.Exists(tempLocation) = True And Directory.Exists(FileLocations.TempFilePath) = False Then
            'move the files for the last user
            Try
                FileLocations.MoveDirectory(New System.IO.DirectoryInfo(tempLocation), New System.IO.DirectoryInfo(FileLocations.TempFilePath))
            Catch ioExc As IO.IOException
                MsgBox("Unable to move Temp folder, " & ioExc.Message, vbInformation, "The Key", False)
            End Try
        End If

        '3 Sep 2012 - Check to see if the old My Documents data folder exists
        Dim dataLocation As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\GalnoRix\The Key\Data\"
        If Directory.Exists(dataLocation) = False Then
            dataLocation = Application.StartupPath & "\Data\"
        End If

        If Directory.Exists(dataLocation) = True And Directory.Exists(FileLocations.DataFilePath) = False Then
            'move the files for the last user
            Try
                FileLocations.MoveDirectory(New System.IO.DirectoryInfo(dataLocation), New System.IO.DirectoryInfo(FileLocations.DataFilePath))
            Catch ioExc As IO.IOException
                MsgBox("Unable to move Data folder, " & ioExc.Message, vbInformation, "The Key", False)
            End Try
        End If

    End Sub

End Module
