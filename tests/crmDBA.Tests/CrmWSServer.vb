Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports crmDBA

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The crmWS stand-in (stubs/crmWS, started by its start.sh) on a free port of 127.0.0.1, with a new
''' database and its first user, for the tests of the data layer's WS path. It is stopped when the
''' tests are done.
''' </summary>
Public Class CrmWSServer
    Implements IDisposable

    Public Const UserName As String = "admin"
    Public Const Password As String = "Secret12"

    Public ReadOnly Setting As DataAccess.DBSetting
    Private ReadOnly m_Folder As String
    Private ReadOnly m_PidFile As String

    Public Sub New()
        ' Walks up from the test assembly's folder until a folder holding stubs/crmWS/start.sh is
        ' found; at the file system root GetDirectoryName returns Nothing, which ends the search
        ' with an exception.
        Dim root As String = Path.GetDirectoryName(GetType(CrmWSServer).Assembly.Location)
        While Not File.Exists(Path.Combine(root, "stubs", "crmWS", "start.sh"))
            root = Path.GetDirectoryName(root)
            If root Is Nothing Then Throw New Exception("stubs/crmWS/start.sh not found above the test assembly")
        End While
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        m_Folder = Path.Combine(Path.GetTempPath(), "crmDBA.Tests." & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(m_Folder)
        Dim db As String = Path.Combine(m_Folder, "crm.db")
        ' Dispose reads a process id from this file, when present, to stop the server.
        m_PidFile = db & ".pid"

        Dim start As New ProcessStartInfo("bash", String.Format("""{0}"" {1} ""{2}"" {3} {4}", Path.Combine(root, "stubs", "crmWS", "start.sh"), port, db, UserName, Password))
        start.UseShellExecute = False
        start.RedirectStandardOutput = True
        start.RedirectStandardError = True
        Using p As Process = Process.Start(start)
            Dim output As String = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New Exception("The crmWS stand-in did not start: " & output)
        End Using

        ' TempFilePath ends with a separator because callers append bare file names to it.
        Setting = New DataAccess.DBSetting("http://127.0.0.1:" & port & "/", m_Folder & Path.DirectorySeparatorChar)
        ' The port in the name keeps this run's registry section, "Login " plus this name, apart
        ' from other runs; Dispose deletes it.
        Setting.Name = "crmDBA.Tests " & port
        Setting.Method = "WS"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If File.Exists(m_PidFile) Then
            Try
                ' GetProcessById throws ArgumentException when no process has that id, which is
                ' ignored.
                Using server As Process = Process.GetProcessById(CInt(File.ReadAllText(m_PidFile).Trim))
                    server.Kill()
                    server.WaitForExit()
                End Using
            Catch ex As ArgumentException
            End Try
        End If
        Directory.Delete(m_Folder, True)
        ' The token the log-ins kept in the registry for this server.
        If GetSetting("thekey", "Login " & Setting.Name, "Token", "") <> "" Then DeleteSetting("thekey", "Login " & Setting.Name)
    End Sub

End Class

''' <summary>
''' Every class marked Collection("crmWS") shares one CrmWSServer, built before its first test and
''' disposed after its last.
''' </summary>
<CollectionDefinition("crmWS")>
Public Class CrmWSCollection
    Implements ICollectionFixture(Of CrmWSServer)
End Class
