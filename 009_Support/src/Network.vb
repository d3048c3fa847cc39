''' <summary>
''' Edits the database connection settings held in a DBConnections object and writes them to
''' Network.xml. loadData fills DBList and SyncList with each setting's name in the same order.
''' Selecting a DBList entry first writes the form fields back into the previously shown setting,
''' tracked by m_OldIndex, and then displays the new one, so edits survive switching entries.
''' SaveData flushes the current fields, makes the first checked entry the default and serializes
''' the whole object. Other buttons add a local Jet setting, cycle the sync direction, browse for a
''' database file and test the connection.
''' </summary>
Public Class Network
    Inherits crm.BaseScreen

    Public Sub New(ByRef p_Connections As crmDBA.DBConnections)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call

        m_Connections = p_Connections

    End Sub

    ''' <summary>
    ''' Always reports False and ignores assignments, so this screen is always editable.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property
    Private m_Connections As crmDBA.DBConnections
    Private dbItem As crmDBA.DataAccess.DBSetting
    ''' <summary>
    ''' Index of the setting whose values the fields currently show; -1 means none, and SaveCurrent
    ''' then writes nothing.
    ''' </summary>
    Private m_OldIndex As Integer = -1
    ''' <summary>
    ''' Sync direction shown on ButtonSync; only UpdateButton sets it, and SaveCurrent copies it
    ''' into the setting.
    ''' </summary>
    Private m_SyncDir As Integer
    Public Overrides Function SaveScreen() As Boolean
        SaveData()
    End Function
    Private Sub Network_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadData()
    End Sub
    Private Sub loadData()
        Dim item As crmDBA.DataAccess.DBSetting
        ' Reset before the lists change so that the SelectedIndexChanged events fired here do not
        ' copy stale field values into a setting.
        m_OldIndex = -1
        DBList.Items.Clear()
        SyncList.Items.Clear()
        For Each item In m_Connections.DBSetting
            dbItem = item
            DBList.Items.Add(dbItem.Name)
            SyncList.Items.Add(dbItem.Name)
            dbItem.RemovePassword = True
        Next item
        DBList.SetItemChecked(m_Connections.DefaultItem, True)
        ' Setting SelectedIndex raises DBList_SelectedIndexChanged_1, which fills the fields for
        ' the default setting.
        DBList.SelectedIndex = m_Connections.DefaultItem
    End Sub

    Private Sub DBList_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DBList.SelectedIndexChanged
        ' Must run before dbItem is replaced, because it reads the fields that still hold the old
        ' entry's values.
        SaveCurrent()
        dbItem = m_Connections.DBSetting(DBList.SelectedIndex)
        Desc.Text = dbItem.Name

        ' Only "MSJET" and "WS" are mapped, to DBType indexes 0 and 1; any other method leaves
        ' DBType and the panel visibility as they were.
        Select Case dbItem.Method
            Case "MSJET"
                DBType.SelectedIndex = 0
                DocPanel.Visible = True
                BrowseDB.Visible = True
            Case "WS"
                DBType.SelectedIndex = 1
                DocPanel.Visible = False
                BrowseDB.Visible = False
        End Select
        dbItem.RemovePassword = True
        DBPath.Text = dbItem.ConnectString
        ' SyncDB is an index into SyncList, which lists the same settings in the same order as
        ' DBList.
        SyncList.SelectedIndex = dbItem.SyncDB
        UpdateButton(dbItem.SyncDirection)
        chkShowClients.Checked = dbItem.ClientListSearchOnly
        m_OldIndex = DBList.SelectedIndex
    End Sub
    Private Sub UpdateButton(ByVal Direction As Integer)
        ' Values outside these cases leave the button text unchanged but are still stored in
        ' m_SyncDir.
        Select Case Direction
            Case 0
                ButtonSync.Text = "(none)"
            Case crmDBA.DataAccess.SyncType.SyncUpload
                ButtonSync.Text = "==>"
            Case crmDBA.DataAccess.SyncType.SyncDownload
                ButtonSync.Text = "<=="
            Case crmDBA.DataAccess.SyncType.Both
                ButtonSync.Text = "<==>"
        End Select
        m_SyncDir = Direction
    End Sub
    Private Sub SaveCurrent()
        Dim dbItemLocal As crmDBA.DataAccess.DBSetting
        If m_OldIndex < 0 Then Return
        dbItemLocal = m_Connections.DBSetting(m_OldIndex)
        dbItemLocal.ConnectString = DBPath.Text
        dbItemLocal.SyncDB = SyncList.SelectedIndex
        dbItemLocal.Name = Desc.Text
        dbItemLocal.SyncDB = SyncList.SelectedIndex
        dbItemLocal.SyncDirection = m_SyncDir
        dbItemLocal.ClientListSearchOnly = chkShowClients.Checked
        ' Maps DBType back to a method name; any other index leaves Method unchanged.
        If DBType.SelectedIndex = 0 Then dbItemLocal.Method = "MSJET"
        If DBType.SelectedIndex = 1 Then dbItemLocal.Method = "WS"
        dbItemLocal = Nothing
    End Sub
    Public Sub SaveData()
        Dim i As Integer
        Const comp As Boolean = True
        SaveCurrent()
        ' The first checked entry in list order becomes the default. For example, if entries 1 and
        ' 3 are checked, DefaultItem becomes 1. If none are checked, DefaultItem is left
        ' unchanged.
        If DBList.CheckedItems.Count <> 0 Then
            For i = 0 To DBList.Items.Count - 1
                If DBList.GetItemChecked(i) = True Then
                    m_Connections.DefaultItem = i
                    Exit For
                End If
            Next i
        End If
        ' Called with True before serializing and with False afterwards, bracketing the write.
        m_Connections.RemovePassword(comp)
        crmDBA.DataAccess.SaveClass(Of crmDBA.DBConnections)(FileLocations.DataFilePath & "Network.xml", m_Connections)
        m_Connections.RemovePassword(Not (comp))
    End Sub

    Private Sub ButtonSync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSync.Click
        ' Cycles 0, 1, 2, 3 and back to 0. For example, 3 becomes 4, which is reset to 0.
        dbItem.SyncDirection += 1
        If dbItem.SyncDirection = 4 Then dbItem.SyncDirection = 0
        UpdateButton(dbItem.SyncDirection)
    End Sub

    Private Sub BrowseDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseDB.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            DBPath.Text = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & OpenFileDialog1.FileName & ";Mode=Share Deny None;"
            ' A case-insensitive match places Documents where "\clientdata.mdb" begins, so
            ' C:\Data\ClientData.mdb gives C:\Data\Documents. Any other file uses its own folder.
            Dim pos As Integer = OpenFileDialog1.FileName.ToLower.IndexOf("\clientdata.mdb")
            If pos >= 0 Then
                DocPath.Text = OpenFileDialog1.FileName.Substring(0, pos) & "\Documents"
            Else
                DocPath.Text = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Documents"
            End If
        End If
    End Sub

    Private Sub NewDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewDB.Click
        Dim temp As crmDBA.DataAccess.DBSetting
        Dim start As Integer
        If MsgBox("Warning this action should only be used when advised by a Key support person, " _
                    & System.Environment.NewLine & "if not then it may result in a loss of data.", MsgBoxStyle.OkCancel, "The Key") = MsgBoxResult.Ok Then
            temp = New crmDBA.DataAccess.DBSetting
            temp.ConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + FileLocations.DataFilePath + "ClientData.mdb;Mode=Share Deny None;"
            temp.Method = "MSJET"
            temp.Name = "New Local"
            ' ReDim Preserve grows the array by one. For example, a length of 3 becomes indexes 0
            ' to 3, and the new setting goes in slot 3.
            start = m_Connections.DBSetting.Length
            ReDim Preserve m_Connections.DBSetting(start)
            m_Connections.DBSetting(start) = temp
            ' Keeps the current edits before loadData rebuilds the lists and resets m_OldIndex.
            SaveCurrent()
            loadData()
        End If
    End Sub

    Private Sub cmdWebTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWebTest.Click
        ' Chooses the test by DBType's displayed text. Any text other than "Online" is tested as
        ' an OleDb connection string.
        If DBType.Text = "Online" Then
            MsgBox(isConnectionWSOK(), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "The Key")
        Else
            MsgBox(isConnectionDbOK(), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "The Key")
        End If

    End Sub

    Private Function isConnectionDbOK() As String
        Dim oConn As IDbConnection = Nothing

        Try
            oConn = New System.Data.OleDb.OleDbConnection(DBPath.Text)
            ' A failed Open returns its message, and Finally still disposes the connection.
            oConn.Open()
        Catch ex As Exception
            Return "Failed - " & ex.Message
        Finally
            If oConn IsNot Nothing Then oConn.Dispose()
        End Try

        Return "Connection OK"

    End Function

    Private Function isConnectionWSOK() As String
        Dim wsConn As Sync.sync
        Dim oSync As Date

        Try
            wsConn = New Sync.sync
            ' "sync.asmx" is appended directly, so DBPath must hold a base address that ends with
            ' a slash.
            wsConn.Url = DBPath.Text & "sync.asmx"
            crmDBA.Proxy.SetWebService(wsConn)
            ' The returned date is not used; the call only confirms that the service answers.
            oSync = wsConn.GetServerDate
            wsConn = Nothing
        Catch ex As Exception
            Return "Failed - " & ex.Message
        End Try

        Return "Connection OK"
    End Function

    Private Sub btnProxyDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProxyDetails.Click
        Dim pForm As SetupProxy

        pForm = New SetupProxy
        pForm.ShowDialog()
        pForm = Nothing
    End Sub

End Class
