Imports System.IO
Imports System.Net
Imports System.Xml

''' <summary>
''' The program started as a process, as the README starts it: from a copy of its folder
''' (as installed), under the display the tests run on, with day-first dates.
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' On its first start a new install moves its install files into the data folders its
    ''' settings name, and with no licence yet waits at the licence window.
    ''' </summary>
    <Fact>
    Public Sub ANewInstallMovesItsFilesIntoItsDataFoldersAndWaitsAtTheLicenceWindow()
        Dim folder As String = NewFolder()
        ' A new user's registry, holding the data folders an installer sets.
        Dim home As String = Path.Combine(folder, "home")
        Dim install As String = Path.Combine(home, ".mono", "registry", "CurrentUser", "software", "vb and vba program settings", "thekey", "install")
        Directory.CreateDirectory(install)
        File.WriteAllText(Path.Combine(install, "values.xml"), String.Format("<values><value name=""ConfigFilePath"" type=""string"">{0}/Config/</value>" &
            "<value name=""DataFilePath"" type=""string"">{0}/Data/</value><value name=""TempFilePath"" type=""string"">{0}/Temp/</value></values>", folder))
        Using program As Process = StartProgram(CopyProgram(folder, ""), home)
            Dim wait As Date = Now.AddSeconds(20)
            While Not File.Exists(Path.Combine(folder, "Data", "Network.xml")) AndAlso Now < wait
                Threading.Thread.Sleep(200)
            End While
            Threading.Thread.Sleep(3000)
            Assert.False(program.HasExited, "The program ended before its licence window")
            program.Kill()
        End Using
        Assert.True(File.Exists(Path.Combine(folder, "Config", "menu.xml")))
        Assert.True(File.Exists(Path.Combine(folder, "Data", "links.xml")))
        Assert.False(File.Exists(Path.Combine(folder, "Data", "License.xml")))
        Directory.Delete(folder, True)
    End Sub

    Friend Shared Function Find(Of T As Control)(ByVal parent As Control) As T
        Return ProgramFixture.Find(Of T)(parent)
    End Function

    Friend Shared Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "crm.Tests.start." & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' A copy of the built program (with its install files and a Network.xml for a crmWS stand-in
    ''' in its Data folder), its update site set to updateSite where given.
    ''' </summary>
    Friend Shared Function CopyProgram(ByVal folder As String, ByVal updateSite As String) As String
        Dim built As String = Path.GetDirectoryName(GetType(crm.GlobalFunctions).Assembly.Location)
        Dim install As String = Path.Combine(folder, "program")
        For Each file As String In Directory.GetFiles(built, "*", SearchOption.AllDirectories)
            Dim target As String = Path.Combine(install, file.Substring(built.Length + 1))
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            IO.File.Copy(file, target)
        Next
        IO.File.WriteAllText(Path.Combine(install, "Data", "Network.xml"), "<DBConnections><DBSetting><DBSetting><Name>Online</Name><Method>WS</Method>" &
            "<ConnectString>http://127.0.0.1:1/</ConnectString></DBSetting></DBSetting><DefaultItem>0</DefaultItem></DBConnections>")
        If updateSite <> "" Then
            Dim config As New XmlDocument
            config.Load(Path.Combine(install, "thekey.exe.config"))
            For Each setting As XmlElement In config.SelectNodes("/configuration/applicationSettings/crm.My.MySettings/setting[starts-with(@name, 'UpdateURL')]")
                setting("value").InnerText = setting("value").InnerText.Replace("http://127.0.0.1:8091/", updateSite)
            Next
            config.Save(Path.Combine(install, "thekey.exe.config"))
        End If
        Return install
    End Function

    ''' <summary>
    ''' Starts the copied program as the README does, with home as its HOME where given.
    ''' </summary>
    Friend Shared Function StartProgram(ByVal install As String, ByVal home As String) As Process
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(install, "thekey.exe") & """")
        start.UseShellExecute = False
        start.WorkingDirectory = install
        If home <> "" Then start.EnvironmentVariables("HOME") = home
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        start.EnvironmentVariables("LANG") = "en_GB.UTF-8"
        Return Process.Start(start)
    End Function

End Class
