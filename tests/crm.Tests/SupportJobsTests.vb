Imports System.Configuration
Imports System.IO
Imports System.Reflection
Imports crm.Tests.ProgramFixture

''' <summary>
''' Support and diagnostics in the program: the start screen's support panel with its Debug
''' form, the version choice, the error log's tray viewer, and the MI service (its stand-in).
''' </summary>
<Collection("program")>
Public Class SupportJobsTests

    Private ReadOnly m_Program As ProgramFixture

    Public Sub New(ByVal program As ProgramFixture)
        m_Program = program
    End Sub

    ''' <summary>
    ''' A support user (T3Support.txt in the user's temp folder) gets the support panel on the
    ''' start screen; its Debug form switches the program to working offline.
    ''' </summary>
    <Fact>
    Public Sub SupportUserGetsThePanelWhoseDebugFormSwitchesOffline()
        Dim temp As String = CStr(GetType(crmDBA.SystemData).GetMethod("GetTempPath", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(crm.GlobalApp.User, Nothing))
        Dim marker As String = temp & "T3Support.txt"
        File.WriteAllText(marker, "")
        Dim offline As Boolean = crm.GlobalApp.WorkingOffline
        Try
            crm.Main.MoveToScreen("Start")
            Dim start As Control = crm.Main.CurrentScreen
            Assert.True(Find(Of Panel)(start, "PanelSupport").Visible)
            Assert.True(Find(Of Button)(start, "ButtonViewServerLog").Enabled)

            ProgramFixture.Answering(Sub(f)
                                         If TypeOf f Is crm.Debug Then
                                             Find(Of CheckBox)(f, "CheckBoxOffline").Checked = Not offline
                                             Find(Of Button)(f, "ButtonClose").PerformClick()
                                         Else
                                             f.Close()
                                         End If
                                     End Sub, Sub() Find(Of Button)(start, "ButtonDebug").PerformClick())
            Assert.Equal(Not offline, crm.GlobalApp.WorkingOffline)
        Finally
            crm.GlobalApp.WorkingOffline = offline
            File.Delete(marker)
            crm.Main.MoveToScreen("Start")
        End Try
        Assert.False(Find(Of Panel)(crm.Main.CurrentScreen, "PanelSupport").Visible)
    End Sub

    ''' <summary>
    ''' The version chosen in the version list (support panel, or at a support user's log-in) is
    ''' kept in the settings as its number.
    ''' </summary>
    <Fact>
    Public Sub ChosenVersionIsKeptInTheSettings()
        Dim before As String = crm.GlobalApp.User.GetValue("CDVersion", "")
        Dim chosen As crmDBA.SystemInfo.UserSettings.eCDversion = [Enum].GetValues(GetType(crmDBA.SystemInfo.UserSettings.eCDversion)).Cast(Of crmDBA.SystemInfo.UserSettings.eCDversion).Last(Function(v) CInt(v).ToString <> before AndAlso v.ToString <> "Other")
        Try
            ProgramFixture.Answering(Sub(f)
                                         Dim list As crmLinks.FrmSelect = TryCast(f, crmLinks.FrmSelect)
                                         If list Is Nothing Then
                                             f.Close()
                                             Return
                                         End If
                                         list.ListBox.SelectedItem = chosen.ToString
                                         list.DialogResult = DialogResult.OK
                                     End Sub, AddressOf crm.GlobalApp.ShowVersions)
            Assert.Equal(CInt(chosen).ToString, crm.GlobalApp.User.GetValue("CDVersion", ""))
        Finally
            crm.GlobalApp.User.SetValue("CDVersion", before)
        End Try
    End Sub

    ''' <summary>
    ''' The tray icon's Show Error Logger (a support machine's) opens the error log viewer, which
    ''' lists the errors the program logged.
    ''' </summary>
    <Fact>
    Public Sub ErrorLogViewerListsTheLoggedErrors()
        crm.GlobalFunctions.LogError("Client Load Error 4711", False, False)
        Dim tray As New crm.ErrorFileObserver.Core(crm.FileLocations.TempFilePath)
        Dim showErrorLogger As MethodInfo = GetType(crm.ErrorFileObserver.Core).GetMethod("efoToolStripMenuItemShowErrorLogger_Click", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim listed As New List(Of String)

        ProgramFixture.Answering(Sub(f)
                                     If TypeOf f Is crm.ErrorFileObserver.Viewer Then
                                         For Each node As TreeNode In Find(Of TreeView)(f, "TreeView1").Nodes(0).Nodes
                                             listed.Add(CType(node, crm.ErrorFileObserver.ErrorTreeNode).Message)
                                         Next
                                     End If
                                     f.Close()
                                 End Sub, Sub() showErrorLogger.Invoke(tray, {tray, EventArgs.Empty}))

        Assert.Contains(listed, Function(m) m.Contains("Client Load Error 4711"))
    End Sub

    ''' <summary>
    ''' The MI service (its stand-in, at the setting crmCommon_sollaVik_MI): the user's log entry
    ''' after the log-in and an error with its data file, mailed to support. The entries of the
    ''' local MI log (mi.mdb, Jet) are sent at the exit only where that file is.
    ''' </summary>
    <Fact>
    Public Sub UserLogAndErrorDataReachTheMiService()
        Dim settings As ApplicationSettingsBase = CType(GetType(crm.GlobalApp).Assembly.GetType("crm.My.MySettings").GetProperty("Default").GetValue(Nothing), ApplicationSettingsBase)
        Dim address As Object = settings("crmCommon_sollaVik_MI")
        Dim data As String = crm.FileLocations.TempFilePath & "clientdata.xml"
        File.WriteAllText(data, "<Client />")
        Using services As New ServicesServer
            settings("crmCommon_sollaVik_MI") = services.BaseUrl & "Central/Mi.asmx"
            Try
                Call New crm.MIUserInfo().LogData()
                crm.GlobalApp.AddMIerror("Client Save Error", data)
                crm.GlobalFunctions.SyncMI()
                ' Without mi.mdb the exit's SyncMI makes no OleDb connection, whose finalizer
                ' would end the process under Mono.
                GC.Collect()
                GC.WaitForPendingFinalizers()
            Finally
                settings("crmCommon_sollaVik_MI") = address
            End Try

            Dim log As String = File.ReadAllText(Path.Combine(services.Folder, "mi-log.txt"))
            Assert.StartsWith("AddUserLog1" & vbTab, log)
            Assert.Contains(vbTab & CrmWSServer.UserName & vbTab, log)
            Assert.DoesNotContain("AddLog2", log)
            Dim mail As String = File.ReadAllText(Directory.GetFiles(Path.Combine(services.Folder, "mail"), "*.eml").Single)
            Assert.Contains("To: support.one@vendor.example;support.two@vendor.example", mail)
            Assert.Contains("Subject: MI Error data - LicenseKey trial", mail)
            Assert.Contains("clientdata.xml", mail)
        End Using
    End Sub

End Class
