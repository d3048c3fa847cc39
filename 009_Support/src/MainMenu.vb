' Runs a support menu that loads database connection settings from Network.xml into g_Connections
' on start-up, lets the user edit them in a hosted network screen, and saves them back after
' editing or after a successful sync. It also shows a support log, restores install files from a
' versioned zip, starts a separate support program, resubmits saved client changes and resets
' trial data. Started with "-SupportCall", it shows only the support log and then ends. The path
' to Network.xml is worked out again on each load or save.
Imports crmDBA

Public Class MainMenu
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Filled in MainMenu_Load, edited by the Network screen, and saved by Network_Click and
    ''' Sync_Click; the sync passes entry 1 first and entry 0 second.
    ''' </summary>
    Public g_Connections As New DBConnections


    <STAThread()> _
    Shared Sub Main()
        Application.Run(My.Forms.MainMenu)
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Network_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Network.Click
        ' The save below runs however the dialog was closed, so closing it with Cancel still
        ' writes the file.
        Dim oSetup As New Setup
        Dim NetworkSetup As New Network(g_Connections)

        oSetup.Panel.Controls.Add(NetworkSetup)
        oSetup.Header1.Title = "Network Settings"
        oSetup.Height = 550
        oSetup.ShowDialog()
        ' The row still shown and the ticked default reach g_Connections only through the screen's save.
        NetworkSetup.SaveScreen()
        DataAccess.SaveClass(getNetworkXMLfilename, g_Connections)
    End Sub
    Private Function getNetworkXMLfilename() As String
        Dim sFilename As String = FileLocations.DataFilePath & "Network.xml"

        ' If the user cancels the prompt, the missing default path is still returned, so loading
        ' it fails into MainMenu_Load's Catch.
        If System.IO.File.Exists(sFilename) = False Then
            Dim oDlg As New OpenFileDialog
            oDlg.Multiselect = False
            oDlg.Filter = "Network.xml (Network.xml)|Network.xml|anyfile (*.*)|*.*"
            oDlg.Title = "please provide a network xml file"
            If oDlg.ShowDialog = DialogResult.OK Then
                sFilename = oDlg.FileName
            End If
        End If

        Return sFilename
    End Function
    Private Sub MainMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Command$ returns the whole argument string, so support-only mode needs exactly
        ' "-SupportCall" and no other arguments.
        Dim Str As String = Command$()

        'If cmd line then show logging screen 
        If Str = "-SupportCall" Then
            ' The End after the dialog stops the process, so the menu is never shown in this mode.
            Dim sForm As New Support
            sForm.ShowDialog()
            sForm = Nothing
            End
        End If

        Try
            DataAccess.LoadClass(getNetworkXMLfilename, g_Connections)
            ' Sync is shown only when a second setting exists with a positive SyncDirection, which
            ' lets Sync_Click index DBSetting(1) without a check.
            If g_Connections.DBSetting.Length > 1 AndAlso g_Connections.DBSetting(1).SyncDirection > 0 Then
                Sync.Visible = True
            End If
        Catch ex As Exception
            ' Any load failure, including a cancelled file prompt, disables the Network button, so
            ' these settings can't be edited or saved from it.
            MsgBox("Error loading Network.xml", MsgBoxStyle.Information, "The Key", False)
            Network.Enabled = False
        End Try

    End Sub

    Private Sub SupportLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupportLog.Click
        Dim sForm As New Support
        sForm.ShowDialog()
        sForm = Nothing
    End Sub

    Private Sub Sync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sync.Click
        Dim oSystemData As New SystemData(g_Connections.DBSetting(1))
        Dim oSync As New Sync.Transfer
        Dim bRet As Boolean

        bRet = oSync.syncDatabase(g_Connections.DBSetting(1), g_Connections.DBSetting(0), "na", "")

        If bRet = False Then
            MsgBox("Sync Failed", MsgBoxStyle.Information, "The Key", False)
        Else
            ' The sync date is set and Network.xml saved only when syncDatabase reports success.
            oSystemData.SetSyncDate(Now)
            DataAccess.SaveClass(getNetworkXMLfilename, g_Connections)
        End If
    End Sub
    Private Sub cmdRestoreConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreConfig.Click
        Dim oZip As New ZipFunctions
        ' The zip is named after the version in cdVersion.xml; for example, version 42 gives
        ' setup\42.zip under the start-up folder. A missing zip exits silently.
        oZip.ZipFile = Application.StartupPath & "\setup\" & GetReleaseVersion() & ".zip"

        If Dir(oZip.ZipFile) = "" Then
            Exit Sub
        End If

        If oZip.UnZip(Application.StartupPath) = False Then
            MsgBox("Error extracting install files", MsgBoxStyle.Information, "The Key", False)
        Else
            oZip = Nothing
            MsgBox("Done", MsgBoxStyle.Information, "The Key", False)
        End If

    End Sub

    ''' <summary>
    ''' If cdVersion.xml can't be loaded, the error is shown and End stops the application instead
    ''' of returning.
    ''' </summary>
    Private Function GetReleaseVersion() As Long
        Try
            Dim oVersion As New ReleaseData
            DataAccess.LoadClass(Application.StartupPath & "\cdVersion.xml", oVersion)
            GetReleaseVersion = oVersion.Version

        Catch ex As Exception
            MsgBox("error loading cdVersion.xml", MsgBoxStyle.Information, "The Key", False)
            End
        End Try

    End Function

    Private Sub btnControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnControl.Click
        Try
            ' The shell resolves a bare file name, not necessarily from the application folder; a
            ' failed start is reported, not thrown.
            System.Diagnostics.Process.Start("NTRsupport.exe")
        Catch ex As Exception
            MsgBox("Error " & ex.Message, MsgBoxStyle.Information, "The Key", False)
        End Try
    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        If InputBox("Please enter code") <> "Nobby" Then
            Exit Sub
        End If

        Dim oClient As New Client(g_Connections.DBSetting(0), "na", "")
        Dim oData As New ClientDataSet

        Dim oDlg As New Windows.Forms.OpenFileDialog
        oDlg.Filter = "XML files (*.xml)|*Unsaved Client Changes.xml"

        If oDlg.ShowDialog = DialogResult.OK Then
            oData.ReadXml(oDlg.FileName)
            ' The reference comes from the first Client row, so the chosen file must hold at least
            ' one.
            oClient.ClientRef = oData.Client(0).ClientRef

            If oClient.SubmitOnline(oData, True) = True Then
                MsgBox("Done", MsgBoxStyle.Information, "The Key", False)
            Else
                MsgBox("Error - Check error.txt for more info", MsgBoxStyle.Information, "The Key", False)
            End If

        End If

    End Sub

    Private Sub btnRestartTrial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestartTrial.Click
        Dim file As String
        Dim ex As Exception

        ' The password is "XX4" plus the two-digit day of the month, so on the 7th it is "XX407".
        If InputBox("Please enter password") <> "XX4" & Now.Day.ToString("00") Then
            MsgBox("Invaild password", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If

        ' SaveSetting stores an empty DateS value in the current user's VB program settings in the
        ' registry.
        SaveSetting("Microsoft", "Windows", "DateS", "")

        file = FileLocations.DataFilePath & "License.xml"
        Try
            ' "Completed" is shown whether or not a file existed; a failed delete shows its
            ' message instead.
            If System.IO.File.Exists(file) = True Then
                Kill(file)
            End If
            MsgBox("Completed", MsgBoxStyle.Information, "The Key", False)
        Catch ex

            MsgBox(ex.Message, MsgBoxStyle.Information, "The Key", False)
        End Try

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
End Class
