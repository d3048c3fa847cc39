' Stand-in for the crmWS web service (crmWS.asmx), the server that crmDBA's "WS" data path calls.
' That server is not in this repository; this console program takes its place under Mono:
'   mono crmWS.exe setup <dbfile> <user> <password>   makes an empty database and its first user
'   mono crmWS.exe <port> <dbfile>                    answers on http://127.0.0.1:<port>/crmWS.asmx
' Files (templates, client documents) are kept in the folder <dbfile without extension>.files.
Imports System.IO
Imports System.Net
Imports crmDBA

Module Main

    Function Main(ByVal args As String()) As Integer
        If args.Length = 4 AndAlso args(0) = "setup" Then Return Setup(args(1), args(2), args(3))
        Dim port As Integer
        If args.Length = 2 AndAlso Integer.TryParse(args(0), port) Then Return Serve(port, args(1))
        Console.Error.WriteLine("usage: crmWS.exe setup <dbfile> <user> <password> | crmWS.exe <port> <dbfile>")
        Return 2
    End Function

    ''' <summary>
    ''' Makes the tables, the firm's settings (online fact finds off) and the first user, who may edit the settings
    ''' and the users; the program's own screens do the rest. An existing database is left alone.
    ''' </summary>
    Private Function Setup(ByVal dbFile As String, ByVal userName As String, ByVal password As String) As Integer
        If File.Exists(dbFile) Then
            Console.Error.WriteLine("crmWS: " & dbFile & " exists already")
            Return 1
        End If
        Dim db As New CrmDatabase(dbFile)
        db.CreateSchema()

        Dim users As New UserData
        Dim user As UserData.UsersRow = users.Users.NewUsersRow
        For Each c As DataColumn In users.Users.Columns
            If c.DataType Is GetType(Boolean) Then user(c) = False
        Next
        ' The client shows the user named Admin only to the user whose UserRef is "1".
        user.UserRef = "1"
        user.UID = DataAccess.uniqueKey()
        user.User_Name = userName
        user.EYP_Password = crmDBA.PassWord.GetHash(password)
        user.Password_Counter = 0
        user.Edit_Settings = True
        user.Edit_Users = True
        user.isSystemAdministrator = True
        user.Created_Date = Now
        user.Created_By = "1"
        user.Last_Modified_Date = Now
        user.Last_Modified_By = "1"
        users.Users.AddUsersRow(user)
        ' The firm's one settings row, which the program reads and the setup screen fills in.
        Dim settings As UserData.SystemSettingsRow = users.SystemSettings.NewSystemSettingsRow
        settings.UID = DataAccess.uniqueKey()
        settings.AllUsersAreAdvisors = False
        settings.Created_Date = Now
        settings.Created_By = "1"
        settings.Last_Modified_Date = Now
        settings.Last_Modified_By = "1"
        users.SystemSettings.AddSystemSettingsRow(settings)
        ' Online fact finds start off: on, the general setup screen saves only with a tab chosen for them.
        users.SetupValues.AddSetupValuesRow(DataAccess.uniqueKey(), "OnlineFFEnabled", "False", Now, "1", Now, "1")
        db.SaveChanges(users)
        ' The default grid layouts a new database holds (crmDBA's upgrade inserts them from its
        ' resources, UpgradeCheck.GenerateGridConfigInsertSQL); those the resources have.
        Dim grids As New GridConfigData
        Dim layouts As New Resources.ResourceManager("crmDBA.Resources", GetType(DataAccess).Assembly)
        For Each layout As String() In {New String() {"1", "ClientSearchResults", "ClientSearch_Results"}, New String() {"2", "CaseSearchResults", "CaseSearchresults"}}
            Dim xml As String = layouts.GetString(layout(2))
            If xml IsNot Nothing Then grids._GridConfig.AddGridConfigRow(CInt(layout(0)), layout(1), xml, DataAccess.uniqueKey(), "1", Now, "1", Now)
        Next
        db.SaveChanges(grids)
        Console.WriteLine("crmWS: made " & dbFile & " with user " & userName)
        Return 0
    End Function

    ''' <summary>
    ''' Serves one request at a time until the process is stopped.
    ''' </summary>
    Private Function Serve(ByVal port As Integer, ByVal dbFile As String) As Integer
        If Not File.Exists(dbFile) Then
            Console.Error.WriteLine("crmWS: no database " & dbFile & " (make it with: crmWS.exe setup <dbfile> <user> <password>)")
            Return 1
        End If
        Dim db As New CrmDatabase(dbFile)
        db.CreateSchema()
        Dim files As String = Path.Combine(Path.GetDirectoryName(Path.GetFullPath(dbFile)), Path.GetFileNameWithoutExtension(dbFile) & ".files")
        Dim handler As New SoapHandler(New crmWSService(db, files))

        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("crmWS ready on http://127.0.0.1:" & port & "/crmWS.asmx")
        While True
            Dim context As HttpListenerContext = listener.GetContext()
            Try
                If context.Request.HttpMethod = "POST" Then
                    handler.Handle(context)
                Else
                    context.Response.StatusCode = 405
                    context.Response.Close()
                End If
            Catch ex As Exception
                ' A caller that went away before its answer does not stop the server.
                Console.WriteLine(Now.ToString("HH:mm:ss") & " " & ex.Message)
            End Try
        End While
        Return 0
    End Function

End Module
