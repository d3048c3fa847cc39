Imports System.IO
Imports System.Xml

''' <summary>
''' AutoUpdate.exe run as the program starts it (no arguments) from an install folder, its update
''' site (settings UpdateURL1/UpdateURL2 in AutoUpdate.exe.config) pointed at the stand-in's update
''' site (stubs/Services). The program ends with a message box for the user, so each test stops it
''' once it has done its work.
''' </summary>
Public Class AutoUpdateSiteTests
    Implements IClassFixture(Of ServicesServer)

    Private Const NetworkVersion As String = "12"
    Private ReadOnly Server As ServicesServer

    Public Sub New(ByVal Server As ServicesServer)
        Me.Server = Server
    End Sub

    ''' <summary>
    ''' An install folder holding AutoUpdate.exe with its libraries and config, cdVersion.xml (the
    ''' network version) and an installed program whose file version the site's manifest is
    ''' compared with; returns that version.
    ''' </summary>
    Private Function NewInstall(ByVal Install As String) As String
        Dim Built As String = Path.GetDirectoryName(GetType(AutoUpdateSiteTests).Assembly.Location)
        Directory.CreateDirectory(Install)
        For Each Library As String In Directory.GetFiles(Built, "*.dll").Concat({Path.Combine(Built, "AutoUpdate.exe")})
            File.Copy(Library, Path.Combine(Install, Path.GetFileName(Library)))
        Next
        File.Copy(Path.Combine(Built, "GalnoRixCommon.dll"), Path.Combine(Install, "thekey.exe"))
        File.WriteAllText(Path.Combine(Install, "cdVersion.xml"), "<ReleaseData><Version>" & NetworkVersion & "</Version><ForceUpdate>false</ForceUpdate></ReleaseData>")

        Dim Config As New XmlDocument
        Config.Load(Path.Combine(Built, "AutoUpdate.exe.config"))
        For Each Setting As XmlElement In Config.SelectNodes("/configuration/applicationSettings/AutoUpdate.My.MySettings/setting")
            Setting("value").InnerText = Setting("value").InnerText.Replace("http://127.0.0.1:8091/", Server.BaseUrl)
        Next
        Config.Save(Path.Combine(Install, "AutoUpdate.exe.config"))
        Return FileVersionInfo.GetVersionInfo(Path.Combine(Install, "thekey.exe")).FileVersion
    End Function

    ''' <summary>
    ''' Puts the manifest of a release on the site, with its zip (a program file and a file of its Config
    ''' folder, named as the build names it).
    ''' </summary>
    Private Sub PublishRelease(ByVal Version As String)
        Dim Updates As String = Path.Combine(Server.Folder, "site", "updates")
        Dim Release As String = Path.Combine(Server.Folder, "release" & Version)
        Directory.CreateDirectory(Path.Combine(Release, "Config"))
        Directory.CreateDirectory(Path.Combine(Updates, NetworkVersion))
        File.WriteAllText(Path.Combine(Release, "notes.txt"), "release " & Version)
        File.WriteAllText(Path.Combine(Release, "Config", "links.xml"), "<links version=""" & Version & """ />")
        Compression.ZipFile.CreateFromDirectory(Release, Path.Combine(Updates, NetworkVersion, Version & ".zip"))
        File.WriteAllText(Path.Combine(Updates, "version" & NetworkVersion & ".xml"), "<ReleaseData><Version>" & Version & "</Version><ForceUpdate>false</ForceUpdate></ReleaseData>")
    End Sub

    ''' <summary>
    ''' Runs AutoUpdate.exe in the folder until Done says its work is done (or a minute has
    ''' passed), then stops it; the installed config files go to ConfigFolder (REGKEY\Install\
    ''' ConfigFilePath, put back afterwards).
    ''' </summary>
    Private Sub RunAutoUpdate(ByVal Install As String, ByVal ConfigFolder As String, ByVal Done As Func(Of Boolean))
        Dim OldConfigPath As String = GetSetting("thekey", "Install", "ConfigFilePath", "")
        SaveSetting("thekey", "Install", "ConfigFilePath", ConfigFolder & Path.DirectorySeparatorChar)
        Dim Start As New ProcessStartInfo("mono", """" & Path.Combine(Install, "AutoUpdate.exe") & """")
        Start.UseShellExecute = False
        Start.WorkingDirectory = Install
        Start.EnvironmentVariables("MONO_IOMAP") = "all"
        Try
            Using Updater As Process = Process.Start(Start)
                Dim Until As Date = Now.AddMinutes(1)
                While Not Done() AndAlso Not Updater.HasExited AndAlso Now < Until
                    Threading.Thread.Sleep(200)
                End While
                If Not Updater.HasExited Then Updater.Kill()
            End Using
        Finally
            If OldConfigPath = "" Then DeleteSetting("thekey", "Install", "ConfigFilePath") Else SaveSetting("thekey", "Install", "ConfigFilePath", OldConfigPath)
        End Try
    End Sub

    ''' <summary>
    ''' A newer release on the site is downloaded and unpacked over the install folder, and its
    ''' config files are copied to the config folder.
    ''' </summary>
    <Fact>
    Public Sub InstallsANewerRelease()
        Dim Install As String = Path.Combine(Server.Folder, "newer")
        Dim ConfigFolder As String = Path.Combine(Server.Folder, "newer.config")
        Directory.CreateDirectory(ConfigFolder)
        NewInstall(Install)
        PublishRelease("1.0.0.1")

        Dim CopiedConfig As String = Path.Combine(ConfigFolder, "links.xml")
        RunAutoUpdate(Install, ConfigFolder, Function() File.Exists(CopiedConfig) AndAlso File.ReadAllText(CopiedConfig).Contains("1.0.0.1"))
        Assert.Equal("release 1.0.0.1", File.ReadAllText(Path.Combine(Install, "notes.txt")))
        Assert.Equal("<links version=""1.0.0.1"" />", File.ReadAllText(CopiedConfig))
    End Sub

    ''' <summary>
    ''' With the site's release equal to the installed version, AutoUpdate reads the manifest and
    ''' downloads and unpacks nothing.
    ''' </summary>
    <Fact>
    Public Sub LeavesAnEqualReleaseAlone()
        Dim Install As String = Path.Combine(Server.Folder, "equal")
        Dim ConfigFolder As String = Path.Combine(Server.Folder, "equal.config")
        Directory.CreateDirectory(ConfigFolder)
        Dim Installed As String = NewInstall(Install)
        PublishRelease(Installed)

        Dim Manifest As String = "GET /updates/version" & NetworkVersion & ".xml"
        Dim Asked As Integer = Server.Log.Split(ControlChars.Lf).Count(Function(l) l.EndsWith(Manifest))
        Dim Answered As Date = Date.MaxValue
        ' Stopped two seconds after the manifest was read: the download would follow at once.
        RunAutoUpdate(Install, ConfigFolder, Function()
                                                 If Answered = Date.MaxValue AndAlso Server.Log.Split(ControlChars.Lf).Count(Function(l) l.EndsWith(Manifest)) > Asked Then Answered = Now
                                                 Return Answered <> Date.MaxValue AndAlso Now > Answered.AddSeconds(2)
                                             End Function)
        Assert.NotEqual(Date.MaxValue, Answered)
        Assert.DoesNotContain("/" & Installed & ".zip", Server.Log)
        Assert.False(File.Exists(Path.Combine(Install, "notes.txt")))
        Assert.Empty(Directory.GetFiles(ConfigFolder))
    End Sub

End Class
