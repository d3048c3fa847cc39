Imports System.Reflection
Imports GalnoRix.Intergration

''' <summary>
''' Runs one integration with ClientInfo, as its IntegrationDetail's method says:
''' Dll: loads the plug-in assembly and runs its IntegratorStartup class (an Iintegration).
''' Executable: saves ClientInfo to GalnoRix.Integration.ClientInformation.xml in the temp folder,
''' runs the program with that file's path and waits; what it leaves in
''' GalnoRix.Integration.IntegrationReturnedData.xml there becomes QuoteInfo.
''' href: opens the Url.
''' A relative Filename is taken from the application folder. On failure Start returns False and
''' LastError says why.
''' </summary>
Public Class Core

    Public Const CLIENTINFO_FILE As String = "GalnoRix.Integration.ClientInformation.xml"
    Public Const RETURNEDDATA_FILE As String = "GalnoRix.Integration.IntegrationReturnedData.xml"

    Public Property ClientInfo As ClientInformation
    Public Property QuoteInfo As IntergrationReturnedData

    Private _LastError As String = String.Empty
    Public ReadOnly Property LastError() As String
        Get
            Return _LastError
        End Get
    End Property

    Public Function Start(ByVal Integration As IntegrationDetail) As Boolean
        _LastError = String.Empty
        Try
            Select Case Integration.IntegrationMethod
                Case eIntegrationMethod.Dll : Return StartDll(GetPath(Integration.Filename))
                Case eIntegrationMethod.Executable : Return StartExecutable(GetPath(Integration.Filename))
                Case Else
                    Process.Start(Integration.Url)
                    Return True
            End Select
        Catch ex As Exception
            _LastError = Integration.IntegrationName & ": " & ex.Message
            Return False
        End Try
    End Function

    Private Shared Function GetPath(ByVal Filename As String) As String
        If IO.Path.IsPathRooted(Filename) Then Return Filename
        Return IO.Path.Combine(Integrations.ApplicationFolder, Filename)
    End Function

    Private Function StartDll(ByVal Filename As String) As Boolean
        Dim Startup As Iintegration = CreateStartupClass(Assembly.LoadFrom(Filename))
        If Startup Is Nothing Then
            _LastError = IO.Path.GetFileName(Filename) & " has no IntegratorStartup class that implements Iintegration."
            Return False
        End If

        Dim Result As Boolean = Startup.Start(ClientInfo)
        QuoteInfo = Startup.QuoteInformation
        _LastError = Startup.LastError
        Return Result
    End Function

    ''' <summary>
    ''' Creates the plug-in's class marked IntegratorStartup that implements Iintegration.
    ''' </summary>
    Private Shared Function CreateStartupClass(ByVal PlugIn As Assembly) As Iintegration
        Dim Types As Type()
        Try
            Types = PlugIn.GetTypes()
        Catch ex As ReflectionTypeLoadException
            Types = ex.Types
        End Try

        For Each t As Type In Types
            If t IsNot Nothing AndAlso t.IsClass AndAlso Not t.IsAbstract _
               AndAlso t.IsDefined(GetType(IntegratorStartupAttribute), False) _
               AndAlso GetType(Iintegration).IsAssignableFrom(t) Then
                Return CType(Activator.CreateInstance(t), Iintegration)
            End If
        Next
        Return Nothing
    End Function

    Private Function StartExecutable(ByVal Filename As String) As Boolean
        Dim ClientInfoFile As String = IO.Path.Combine(IO.Path.GetTempPath(), CLIENTINFO_FILE)
        Dim ReturnedDataFile As String = IO.Path.Combine(IO.Path.GetTempPath(), RETURNEDDATA_FILE)
        If IO.File.Exists(ReturnedDataFile) Then IO.File.Delete(ReturnedDataFile)
        ClientInfo.SaveToXMLfile(ClientInfoFile)

        Using p As Process = Process.Start(Filename, """" & ClientInfoFile & """")
            p.WaitForExit()
            If p.ExitCode <> 0 Then
                _LastError = IO.Path.GetFileName(Filename) & " ended with code " & p.ExitCode & "."
                Return False
            End If
        End Using

        If IO.File.Exists(ReturnedDataFile) Then
            QuoteInfo = New IntergrationReturnedData().LoadFromXMLfile(Of IntergrationReturnedData)(ReturnedDataFile)
        End If
        Return True
    End Function

End Class
