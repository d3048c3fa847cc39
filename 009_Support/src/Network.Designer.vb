Partial Class Network

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents NewDB As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BrowseDB As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DBList As System.Windows.Forms.CheckedListBox
    Friend WithEvents DBPath As System.Windows.Forms.TextBox
    Friend WithEvents DocPath As System.Windows.Forms.TextBox
    Friend WithEvents SyncList As System.Windows.Forms.ComboBox
    Friend WithEvents DocPanel As System.Windows.Forms.Panel
    Friend WithEvents Desc As System.Windows.Forms.TextBox
    Friend WithEvents ButtonSync As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkShowClients As System.Windows.Forms.CheckBox
    Friend WithEvents cmdWebTest As System.Windows.Forms.Button
    Friend WithEvents DBType As System.Windows.Forms.ComboBox
    Friend WithEvents btnProxyDetails As System.Windows.Forms.Button
    Friend WithEvents Header1 As Header
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DBType = New System.Windows.Forms.ComboBox()
        Me.DocPanel = New System.Windows.Forms.Panel()
        Me.DocPath = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ButtonSync = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SyncList = New System.Windows.Forms.ComboBox()
        Me.BrowseDB = New System.Windows.Forms.Button()
        Me.DBPath = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Desc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkShowClients = New System.Windows.Forms.CheckBox()
        Me.cmdWebTest = New System.Windows.Forms.Button()
        Me.NewDB = New System.Windows.Forms.Button()
        Me.DBList = New System.Windows.Forms.CheckedListBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.btnProxyDetails = New System.Windows.Forms.Button()
        Me.Header1 = New Header()
        Me.GroupBox1.SuspendLayout()
        Me.DocPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(320, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Database (Ticked item will be the default)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DBType)
        Me.GroupBox1.Controls.Add(Me.DocPanel)
        Me.GroupBox1.Controls.Add(Me.BrowseDB)
        Me.GroupBox1.Controls.Add(Me.DBPath)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Desc)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.chkShowClients)
        Me.GroupBox1.Controls.Add(Me.cmdWebTest)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 176)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(536, 208)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Database Setting Detail"
        '
        'DBType
        '
        Me.DBType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DBType.Items.AddRange(New Object() {"MS Access / MS SQL Server", "Online"})
        Me.DBType.Location = New System.Drawing.Point(96, 56)
        Me.DBType.Name = "DBType"
        Me.DBType.Size = New System.Drawing.Size(168, 21)
        Me.DBType.TabIndex = 19
        '
        'DocPanel
        '
        Me.DocPanel.Controls.Add(Me.DocPath)
        Me.DocPanel.Controls.Add(Me.Label6)
        Me.DocPanel.Controls.Add(Me.ButtonSync)
        Me.DocPanel.Controls.Add(Me.Label2)
        Me.DocPanel.Controls.Add(Me.SyncList)
        Me.DocPanel.Location = New System.Drawing.Point(8, 112)
        Me.DocPanel.Name = "DocPanel"
        Me.DocPanel.Size = New System.Drawing.Size(520, 32)
        Me.DocPanel.TabIndex = 17
        '
        'DocPath
        '
        Me.DocPath.Location = New System.Drawing.Point(88, 8)
        Me.DocPath.Name = "DocPath"
        Me.DocPath.Size = New System.Drawing.Size(336, 20)
        Me.DocPath.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(0, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 16)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Documents Path"
        '
        'ButtonSync
        '
        Me.ButtonSync.Location = New System.Drawing.Point(272, 40)
        Me.ButtonSync.Name = "ButtonSync"
        Me.ButtonSync.Size = New System.Drawing.Size(88, 24)
        Me.ButtonSync.TabIndex = 15
        Me.ButtonSync.Text = "(none)"
        Me.ButtonSync.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(184, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 32)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Synchronize with"
        Me.Label2.Visible = False
        '
        'SyncList
        '
        Me.SyncList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SyncList.Items.AddRange(New Object() {""})
        Me.SyncList.Location = New System.Drawing.Point(376, 40)
        Me.SyncList.Name = "SyncList"
        Me.SyncList.Size = New System.Drawing.Size(136, 21)
        Me.SyncList.TabIndex = 16
        Me.SyncList.Visible = False
        '
        'BrowseDB
        '
        Me.BrowseDB.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BrowseDB.Location = New System.Drawing.Point(440, 88)
        Me.BrowseDB.Name = "BrowseDB"
        Me.BrowseDB.Size = New System.Drawing.Size(80, 24)
        Me.BrowseDB.TabIndex = 11
        Me.BrowseDB.Text = "Browse"
        '
        'DBPath
        '
        Me.DBPath.Location = New System.Drawing.Point(96, 88)
        Me.DBPath.Name = "DBPath"
        Me.DBPath.Size = New System.Drawing.Size(336, 20)
        Me.DBPath.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Connection"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Type"
        '
        'Desc
        '
        Me.Desc.Location = New System.Drawing.Point(96, 24)
        Me.Desc.Name = "Desc"
        Me.Desc.Size = New System.Drawing.Size(200, 20)
        Me.Desc.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Description"
        '
        'chkShowClients
        '
        Me.chkShowClients.Location = New System.Drawing.Point(8, 176)
        Me.chkShowClients.Name = "chkShowClients"
        Me.chkShowClients.Size = New System.Drawing.Size(312, 16)
        Me.chkShowClients.TabIndex = 17
        Me.chkShowClients.Text = "Dont show all clients on open client screen (loads faster)"
        '
        'cmdWebTest
        '
        Me.cmdWebTest.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdWebTest.Location = New System.Drawing.Point(440, 168)
        Me.cmdWebTest.Name = "cmdWebTest"
        Me.cmdWebTest.Size = New System.Drawing.Size(80, 24)
        Me.cmdWebTest.TabIndex = 6
        Me.cmdWebTest.Text = "Test"
        '
        'NewDB
        '
        Me.NewDB.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.NewDB.Location = New System.Drawing.Point(440, 80)
        Me.NewDB.Name = "NewDB"
        Me.NewDB.Size = New System.Drawing.Size(96, 24)
        Me.NewDB.TabIndex = 4
        Me.NewDB.Text = "New"
        '
        'DBList
        '
        Me.DBList.Location = New System.Drawing.Point(8, 80)
        Me.DBList.Name = "DBList"
        Me.DBList.Size = New System.Drawing.Size(424, 79)
        Me.DBList.TabIndex = 5
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "mdb"
        Me.OpenFileDialog1.Filter = "data file|*.mdb"
        Me.OpenFileDialog1.Title = "Browse data file"
        '
        'btnProxyDetails
        '
        Me.btnProxyDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnProxyDetails.Location = New System.Drawing.Point(408, 424)
        Me.btnProxyDetails.Name = "btnProxyDetails"
        Me.btnProxyDetails.Size = New System.Drawing.Size(120, 24)
        Me.btnProxyDetails.TabIndex = 20
        Me.btnProxyDetails.Text = "Proxy Server Details"
        '
        'Header1
        '
        Me.Header1.BackColor = System.Drawing.Color.SteelBlue
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(560, 48)
        Me.Header1.TabIndex = 21
        Me.Header1.Title = "Network"
        '
        'Network
        '
        Me.Controls.Add(Me.Header1)
        Me.Controls.Add(Me.btnProxyDetails)
        Me.Controls.Add(Me.DBList)
        Me.Controls.Add(Me.NewDB)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Network"
        Me.Size = New System.Drawing.Size(560, 472)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.DocPanel.ResumeLayout(False)
        Me.DocPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
