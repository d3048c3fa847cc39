Imports System.IO

''' <summary>
''' Collects, once per login, what the support team needs to know about this installation (the
''' user, the firm, the linked sourcing programs and the machine) and sends it to the MI service.
''' </summary>
Public Class MIUserInfo

    ''' <summary>
    ''' Sends the user log entry; it runs on its own thread after login.
    ''' </summary>
    Public Sub LogData()
        Dim fsaNumber As String = ""
        If GlobalApp.User.db.SystemSettings.Rows.Count > 0 Then
            fsaNumber = crmDBA.DataAccess.dbnonull(GlobalApp.User.db.SystemSettings.Rows(0)("FSA_RefNo"))
        End If

        Dim trigoldPath As String = GlobalApp.Links.TRIGOLD_datapath
        Dim mbPath As String = GlobalApp.Links.MBL_datapath
        Dim mtePath As String = GlobalApp.Links.MTE_datapath

        GlobalApp.AddUserLog(GlobalApp.CurrentUser.User_Name, crmDBA.DataAccess.dbnonull(GlobalApp.CurrentUser("Email")), fsaNumber, GlobalApp.InstallID, GlobalApp.License.SiteRef, _
                             FolderExists(trigoldPath), FolderDate(trigoldPath), FolderExists(mbPath), FolderDate(mbPath), FolderExists(mtePath), FolderDate(mtePath), _
                             Environment.OSVersion.ToString, SystemInformation.PrimaryMonitorSize.Width & "x" & SystemInformation.PrimaryMonitorSize.Height, _
                             Environment.Version.ToString, OfficeVersion(), crmDBA.Proxy.ProxyEnabled(), crmDBA.Proxy.getAddress())
    End Sub

    Private Shared Function FolderExists(ByVal path As String) As Boolean
        Return Not String.IsNullOrEmpty(path) AndAlso Directory.Exists(path)
    End Function

    ''' <summary>
    ''' When the linked program last wrote to its data folder; the earliest date when it has none.
    ''' </summary>
    Private Shared Function FolderDate(ByVal path As String) As Date
        If Not FolderExists(path) Then Return Date.MinValue
        Return Directory.GetLastWriteTime(path)
    End Function

    ''' <summary>
    ''' The registered Word version (for example "Word.Application.12"), or "" without Office.
    ''' </summary>
    Private Shared Function OfficeVersion() As String
        Return crmDBA.DataAccess.RegValue(Microsoft.Win32.RegistryHive.ClassesRoot, "Word.Application\CurVer", "")
    End Function

End Class
