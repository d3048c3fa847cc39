Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection

''' <summary>
''' The stand-in for the outside servers (stubs/Services, started by its start.sh) on a free port of
''' 127.0.0.1 with a new folder, for the tests that run the plug-ins and programs against it. It is
''' stopped when the tests are done.
''' </summary>
Public Class ServicesServer
    Implements IDisposable

    ''' <summary>
    ''' The server's address, ending with "/".
    ''' </summary>
    Public ReadOnly BaseUrl As String
    ''' <summary>
    ''' The folder the server keeps what it is sent in (the update site's files under site/).
    ''' </summary>
    Public ReadOnly Folder As String

    Public Sub New()
        Dim root As String = Path.GetDirectoryName(GetType(ServicesServer).Assembly.Location)
        While Not System.IO.File.Exists(Path.Combine(root, "stubs", "Services", "start.sh"))
            root = Path.GetDirectoryName(root)
            If root Is Nothing Then Throw New Exception("stubs/Services/start.sh not found above the test assembly")
        End While
        Dim port As Integer = FreePort()
        Folder = Path.Combine(Path.GetTempPath(), "Services.Tests." & Guid.NewGuid.ToString("N"))

        Dim start As New ProcessStartInfo("bash", String.Format("""{0}"" {1} ""{2}""", Path.Combine(root, "stubs", "Services", "start.sh"), port, Folder))
        start.UseShellExecute = False
        start.RedirectStandardOutput = True
        start.RedirectStandardError = True
        Using p As Process = Process.Start(start)
            Dim output As String = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New Exception("The Services stand-in did not start: " & output)
        End Using
        BaseUrl = "http://127.0.0.1:" & port & "/"
    End Sub

    ''' <summary>
    ''' Points a setting of a part's My.Settings at the server, as the program's .config file would:
    ''' the address is the server's with the setting's own path.
    ''' </summary>
    Public Sub PointSetting(ByVal Part As Assembly, ByVal SettingsType As String, ByVal Name As String)
        PointSetting(Part, SettingsType, Name, BaseUrl)
    End Sub

    ''' <summary>
    ''' Points the setting at the server of Address (ending with "/"), with the setting's own path.
    ''' </summary>
    Public Shared Sub PointSetting(ByVal Part As Assembly, ByVal SettingsType As String, ByVal Name As String, ByVal Address As String)
        Dim Settings As ApplicationSettingsBase = CType(Part.GetType(SettingsType).GetProperty("Default").GetValue(Nothing), ApplicationSettingsBase)
        Settings(Name) = Address & New Uri(CStr(Settings.Properties(Name).DefaultValue)).PathAndQuery.TrimStart("/"c)
    End Sub

    ''' <summary>
    ''' An address of this machine where nothing answers (a port just freed), ending with "/", for a
    ''' test that wants a service down whatever else runs here: the settings' default port is the
    ''' README's Services stand-in.
    ''' </summary>
    Public Shared Function Nowhere() As String
        Return "http://127.0.0.1:" & FreePort() & "/"
    End Function

    Private Shared Function FreePort() As Integer
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Return port
    End Function

    ''' <summary>
    ''' What the server logged: one line a request.
    ''' </summary>
    Public Function Log() As String
        Return System.IO.File.ReadAllText(Path.Combine(Folder, "services.log"))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Dim PidFile As String = Path.Combine(Folder, "services.pid")
        If System.IO.File.Exists(PidFile) Then
            Try
                Using server As Process = Process.GetProcessById(CInt(System.IO.File.ReadAllText(PidFile).Trim))
                    server.Kill()
                    server.WaitForExit()
                End Using
            Catch ex As ArgumentException
            End Try
        End If
        Directory.Delete(Folder, True)
    End Sub

End Class
