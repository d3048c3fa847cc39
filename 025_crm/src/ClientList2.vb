<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class ClientList2
    Inherits BaseScreen

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Child components are released only on explicit disposal, never from the finaliser path
        ' where disposing is False.
        If disposing Then
            ' components is created in InitializeComponent, so this check covers disposal of an
            ' instance whose InitializeComponent never ran.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base class is called on both the explicit and finaliser paths, so it can release its
        ' own resources either way.
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' Attached as Export's ContextMenu, with SaveFile, SaveAndEmail and SaveDocs at indexes 0 to
    ''' 2.
    ''' </summary>
    Friend WithEvents ExportMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents SaveAndEmail As System.Windows.Forms.MenuItem
    Friend WithEvents NewClient As System.Windows.Forms.Button
    Friend WithEvents SaveToFile As System.Windows.Forms.MenuItem
    Friend WithEvents Open As System.Windows.Forms.Button
    ''' <summary>
    ''' TabIndex 0 puts the first focus on the client tab here, and input is capped at 50
    ''' characters.
    ''' </summary>
    Friend WithEvents SearchSurname As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Search As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Capped at 10 characters, shorter than the other search boxes.
    ''' </summary>
    Friend WithEvents SearchPostcode As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A DropDownList with no items added in InitializeComponent, paired with SearchCustomValue
    ''' through the "=" label between them.
    ''' </summary>
    Friend WithEvents SearchCol As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SearchCustomValue As System.Windows.Forms.TextBox
    Friend WithEvents Inport As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' The blank item is the "any advisor" choice; Load removes it for own-work-only users.
    ''' </summary>
    Friend WithEvents Advisor As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Sorted and DropDownList, with no items set here, so the user can pick only entries added
    ''' later.
    ''' </summary>
    Friend WithEvents Branch As System.Windows.Forms.ComboBox
    Friend WithEvents lblBranchTeamClient As System.Windows.Forms.Label
    ''' <summary>
    ''' Shows ExportMenu, from which Load removes SaveDocs for non-support users.
    ''' </summary>
    Friend WithEvents Export As System.Windows.Forms.Button
    ''' <summary>
    ''' Both file dialogs filter on the *.crmdb extension, so import and export use the same file
    ''' type.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFile As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Attached as Inport's ContextMenu with five items, of which mnuMoveClient starts hidden.
    ''' </summary>
    Friend WithEvents ImportMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents ImportData As System.Windows.Forms.MenuItem
    Friend WithEvents ImportTrigold As System.Windows.Forms.MenuItem
    Friend WithEvents ImportMBL As System.Windows.Forms.MenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' Starts hidden, like Button1, so it shows only if code sets Visible later.
    ''' </summary>
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    ''' <summary>
    ''' Load selects index 1 ("Open") and RunClientSearch compares the item text, so renaming or
    ''' reordering these items changes the query.
    ''' </summary>
    Friend WithEvents cboSalesStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblSalesProc As System.Windows.Forms.Label
    Friend WithEvents mnuMoveClient As System.Windows.Forms.MenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Docked to fill the screen with SelectedIndex 0, so the Client Search tab shows first and
    ''' Case Search is tab 1.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' The case tab's counterpart of Branch, also sorted with no items set here.
    ''' </summary>
    Friend WithEvents BranchP As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Starts with one blank item; since Sorted is True and an empty string sorts before any text,
    ''' the blank stays at index 0 as items are added.
    ''' </summary>
    Friend WithEvents AdvisorP As System.Windows.Forms.ComboBox
    Friend WithEvents lblBranchTeamCase As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' The blank first item means no date filter; the other texts are matched literally in
    ''' RunProductSearch.
    ''' </summary>
    Friend WithEvents cboDateType As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' checkStart and checkEnd use the short date format, and nothing here keeps the start before
    ''' the end.
    ''' </summary>
    Friend WithEvents checkEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents checkStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents btnSearchProduct As System.Windows.Forms.Button
    ''' <summary>
    ''' Free text of up to 50 characters; Label9 asks for a house number, street or post code.
    ''' </summary>
    Friend WithEvents txtMortgageAddr As System.Windows.Forms.TextBox
    Friend WithEvents PanelBottom As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LabelLoadedClient As System.Windows.Forms.Label
    ''' <summary>
    ''' Starts hidden, as does btnLockClient in the same bottom panel.
    ''' </summary>
    Friend WithEvents btnUnloadClient As System.Windows.Forms.LinkLabel
    Friend WithEvents TabCase As System.Windows.Forms.TabPage
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtCaseRef As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerRef As System.Windows.Forms.TextBox
    ''' <summary>
    ''' DateString starts empty and future dates are allowed, since both restriction flags are
    ''' False.
    ''' </summary>
    Friend WithEvents DOB As crm.DateLookup
    Friend WithEvents btnReassign As System.Windows.Forms.Button
    Friend WithEvents btnOpenProduct As System.Windows.Forms.Button
    Friend WithEvents SaveDocs As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' RunClientSearch reads this list by SelectedIndex: 0 is Clients, 1 is Prospects, and anything
    ''' else adds no prospect filter, so the item order matters.
    ''' </summary>
    Friend WithEvents ClientProspectType As System.Windows.Forms.ComboBox
    Friend WithEvents ClientProspectTypeLabel As System.Windows.Forms.Label
    Friend WithEvents btnLockClient As System.Windows.Forms.LinkLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.SearchSurname = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.cboSalesStatus = New System.Windows.Forms.ComboBox
        Me.lblSalesProc = New System.Windows.Forms.Label
        Me.Branch = New System.Windows.Forms.ComboBox
        Me.lblBranchTeamClient = New System.Windows.Forms.Label
        Me.Advisor = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.SearchCustomValue = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.SearchCol = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.SearchPostcode = New System.Windows.Forms.TextBox
        Me.Search = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.ExportMenu = New System.Windows.Forms.ContextMenu
        Me.SaveFile = New System.Windows.Forms.MenuItem
        Me.SaveAndEmail = New System.Windows.Forms.MenuItem
        Me.SaveDocs = New System.Windows.Forms.MenuItem
        Me.NewClient = New System.Windows.Forms.Button
        Me.SaveToFile = New System.Windows.Forms.MenuItem
        Me.Open = New System.Windows.Forms.Button
        Me.Inport = New System.Windows.Forms.Button
        Me.ImportMenu = New System.Windows.Forms.ContextMenu
        Me.ImportData = New System.Windows.Forms.MenuItem
        Me.mnuMoveClient = New System.Windows.Forms.MenuItem
        Me.ImportTrigold = New System.Windows.Forms.MenuItem
        Me.ImportMBL = New System.Windows.Forms.MenuItem
        Me.ImportCSV = New System.Windows.Forms.MenuItem
        Me.Export = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.OfflineClientsOnly = New System.Windows.Forms.CheckBox
        Me.ClientSearchResultsPanel = New System.Windows.Forms.Panel
        Me.ClientProspectType = New System.Windows.Forms.ComboBox
        Me.ClientProspectTypeLabel = New System.Windows.Forms.Label
        Me.DOB = New crm.DateLookup
        Me.btnReassign = New System.Windows.Forms.Button
        Me.txtCustomerRef = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TabCase = New System.Windows.Forms.TabPage
        Me.CaseSearchResultsPanel = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtCaseRef = New System.Windows.Forms.TextBox
        Me.btnOpenProduct = New System.Windows.Forms.Button
        Me.btnSearchProduct = New System.Windows.Forms.Button
        Me.checkEnd = New System.Windows.Forms.DateTimePicker
        Me.Label12 = New System.Windows.Forms.Label
        Me.checkStart = New System.Windows.Forms.DateTimePicker
        Me.lblYear = New System.Windows.Forms.Label
        Me.cboDateType = New System.Windows.Forms.ComboBox
        Me.BranchP = New System.Windows.Forms.ComboBox
        Me.AdvisorP = New System.Windows.Forms.ComboBox
        Me.lblBranchTeamCase = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtMortgageAddr = New System.Windows.Forms.TextBox
        Me.PanelBottom = New System.Windows.Forms.Panel
        Me.btnLockClient = New System.Windows.Forms.LinkLabel
        Me.btnUnloadClient = New System.Windows.Forms.LinkLabel
        Me.LabelLoadedClient = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.ClientSearchTimer = New System.Windows.Forms.Timer(Me.components)
        Me.StatusList = New System.Windows.Forms.ComboBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.pType = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabCase.SuspendLayout()
        Me.PanelBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'SearchSurname
        '
        Me.SearchSurname.Location = New System.Drawing.Point(88, 5)
        Me.SearchSurname.MaxLength = 50
        Me.SearchSurname.Name = "SearchSurname"
        Me.SearchSurname.Size = New System.Drawing.Size(96, 20)
        Me.SearchSurname.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(574, 43)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 24)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Terror Check"
        Me.Button1.Visible = False
        '
        'cboSalesStatus
        '
        Me.cboSalesStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSalesStatus.Items.AddRange(New Object() {"All", "Open", "Closed", "Abandoned", "Historical"})
        Me.cboSalesStatus.Location = New System.Drawing.Point(88, 81)
        Me.cboSalesStatus.Name = "cboSalesStatus"
        Me.cboSalesStatus.Size = New System.Drawing.Size(136, 21)
        Me.cboSalesStatus.TabIndex = 8
        '
        'lblSalesProc
        '
        Me.lblSalesProc.AutoSize = True
        Me.lblSalesProc.Location = New System.Drawing.Point(8, 84)
        Me.lblSalesProc.Name = "lblSalesProc"
        Me.lblSalesProc.Size = New System.Drawing.Size(74, 13)
        Me.lblSalesProc.TabIndex = 25
        Me.lblSalesProc.Text = "Sales Process"
        Me.lblSalesProc.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Branch
        '
        Me.Branch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Branch.Location = New System.Drawing.Point(436, 4)
        Me.Branch.Name = "Branch"
        Me.Branch.Size = New System.Drawing.Size(136, 21)
        Me.Branch.Sorted = True
        Me.Branch.TabIndex = 2
        '
        'lblBranchTeamClient
        '
        Me.lblBranchTeamClient.AutoSize = True
        Me.lblBranchTeamClient.Location = New System.Drawing.Point(357, 8)
        Me.lblBranchTeamClient.Name = "lblBranchTeamClient"
        Me.lblBranchTeamClient.Size = New System.Drawing.Size(73, 13)
        Me.lblBranchTeamClient.TabIndex = 15
        Me.lblBranchTeamClient.Text = "Branch/Team"
        '
        'Advisor
        '
        Me.Advisor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Advisor.Items.AddRange(New Object() {""})
        Me.Advisor.Location = New System.Drawing.Point(238, 4)
        Me.Advisor.Name = "Advisor"
        Me.Advisor.Size = New System.Drawing.Size(112, 21)
        Me.Advisor.Sorted = True
        Me.Advisor.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(190, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Advisor"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(169, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "DOB"
        '
        'SearchCustomValue
        '
        Me.SearchCustomValue.Location = New System.Drawing.Point(289, 55)
        Me.SearchCustomValue.MaxLength = 50
        Me.SearchCustomValue.Name = "SearchCustomValue"
        Me.SearchCustomValue.Size = New System.Drawing.Size(243, 20)
        Me.SearchCustomValue.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(270, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "="
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Custom"
        '
        'SearchCol
        '
        Me.SearchCol.BackColor = System.Drawing.SystemColors.Window
        Me.SearchCol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SearchCol.Location = New System.Drawing.Point(88, 55)
        Me.SearchCol.Name = "SearchCol"
        Me.SearchCol.Size = New System.Drawing.Size(176, 21)
        Me.SearchCol.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Postcode"
        '
        'SearchPostcode
        '
        Me.SearchPostcode.Location = New System.Drawing.Point(88, 31)
        Me.SearchPostcode.MaxLength = 10
        Me.SearchPostcode.Name = "SearchPostcode"
        Me.SearchPostcode.Size = New System.Drawing.Size(75, 20)
        Me.SearchPostcode.TabIndex = 3
        '
        'Search
        '
        Me.Search.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Search.Location = New System.Drawing.Point(574, 77)
        Me.Search.Name = "Search"
        Me.Search.Size = New System.Drawing.Size(88, 24)
        Me.Search.TabIndex = 11
        Me.Search.Text = "Search"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Surname"
        '
        'ExportMenu
        '
        Me.ExportMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SaveFile, Me.SaveAndEmail, Me.SaveDocs})
        '
        'SaveFile
        '
        Me.SaveFile.Index = 0
        Me.SaveFile.Text = "Save File"
        '
        'SaveAndEmail
        '
        Me.SaveAndEmail.Index = 1
        Me.SaveAndEmail.Text = "Save File and Email"
        '
        'SaveDocs
        '
        Me.SaveDocs.Index = 2
        Me.SaveDocs.Text = "Save Documents"
        '
        'NewClient
        '
        Me.NewClient.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.NewClient.Location = New System.Drawing.Point(668, 9)
        Me.NewClient.Name = "NewClient"
        Me.NewClient.Size = New System.Drawing.Size(96, 24)
        Me.NewClient.TabIndex = 12
        Me.NewClient.Text = "New Client"
        '
        'SaveToFile
        '
        Me.SaveToFile.Index = -1
        Me.SaveToFile.Text = "Save to file"
        '
        'Open
        '
        Me.Open.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Open.Location = New System.Drawing.Point(668, 43)
        Me.Open.Name = "Open"
        Me.Open.Size = New System.Drawing.Size(96, 24)
        Me.Open.TabIndex = 13
        Me.Open.Text = "Open Client"
        '
        'Inport
        '
        Me.Inport.ContextMenu = Me.ImportMenu
        Me.Inport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Inport.Location = New System.Drawing.Point(668, 77)
        Me.Inport.Name = "Inport"
        Me.Inport.Size = New System.Drawing.Size(96, 24)
        Me.Inport.TabIndex = 14
        Me.Inport.Text = "Import"
        '
        'ImportMenu
        '
        Me.ImportMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ImportData, Me.mnuMoveClient, Me.ImportTrigold, Me.ImportMBL, Me.ImportCSV})
        '
        'ImportData
        '
        Me.ImportData.Index = 0
        Me.ImportData.Text = "Key Client Data"
        '
        'mnuMoveClient
        '
        Me.mnuMoveClient.Index = 1
        Me.mnuMoveClient.Text = "From Key Another Database"
        Me.mnuMoveClient.Visible = False
        '
        'ImportTrigold
        '
        Me.ImportTrigold.Index = 2
        Me.ImportTrigold.Text = "From Trigold"
        '
        'ImportMBL
        '
        Me.ImportMBL.Index = 3
        Me.ImportMBL.Text = "From MBL"
        '
        'ImportCSV
        '
        Me.ImportCSV.Index = 4
        Me.ImportCSV.Text = "From Generic File Import"
        '
        'Export
        '
        Me.Export.ContextMenu = Me.ExportMenu
        Me.Export.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Export.Location = New System.Drawing.Point(770, 77)
        Me.Export.Name = "Export"
        Me.Export.Size = New System.Drawing.Size(96, 24)
        Me.Export.TabIndex = 17
        Me.Export.Text = "Export"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Client Data|*.crmdb"
        Me.OpenFileDialog1.Title = "Open Client Data file"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Client Data|*.crmdb"
        Me.SaveFileDialog1.Title = "Save Client Data file"
        '
        'cmdDelete
        '
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdDelete.Location = New System.Drawing.Point(770, 9)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(96, 24)
        Me.cmdDelete.TabIndex = 15
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabCase)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(888, 536)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.OfflineClientsOnly)
        Me.TabPage1.Controls.Add(Me.ClientSearchResultsPanel)
        Me.TabPage1.Controls.Add(Me.ClientProspectType)
        Me.TabPage1.Controls.Add(Me.ClientProspectTypeLabel)
        Me.TabPage1.Controls.Add(Me.DOB)
        Me.TabPage1.Controls.Add(Me.btnReassign)
        Me.TabPage1.Controls.Add(Me.txtCustomerRef)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Branch)
        Me.TabPage1.Controls.Add(Me.cmdDelete)
        Me.TabPage1.Controls.Add(Me.Advisor)
        Me.TabPage1.Controls.Add(Me.Export)
        Me.TabPage1.Controls.Add(Me.Search)
        Me.TabPage1.Controls.Add(Me.Inport)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Open)
        Me.TabPage1.Controls.Add(Me.SearchCol)
        Me.TabPage1.Controls.Add(Me.NewClient)
        Me.TabPage1.Controls.Add(Me.lblBranchTeamClient)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.SearchSurname)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.cboSalesStatus)
        Me.TabPage1.Controls.Add(Me.lblSalesProc)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.SearchPostcode)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.SearchCustomValue)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(880, 510)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Client Search"
        '
        'OfflineClientsOnly
        '
        Me.OfflineClientsOnly.AutoSize = True
        Me.OfflineClientsOnly.Checked = True
        Me.OfflineClientsOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OfflineClientsOnly.Location = New System.Drawing.Point(448, 84)
        Me.OfflineClientsOnly.Name = "OfflineClientsOnly"
        Me.OfflineClientsOnly.Size = New System.Drawing.Size(111, 17)
        Me.OfflineClientsOnly.TabIndex = 33
        Me.OfflineClientsOnly.Text = "Offline clients only"
        Me.OfflineClientsOnly.UseVisualStyleBackColor = True
        Me.OfflineClientsOnly.Visible = False
        '
        'ClientSearchResultsPanel
        '
        Me.ClientSearchResultsPanel.Location = New System.Drawing.Point(6, 111)
        Me.ClientSearchResultsPanel.Name = "ClientSearchResultsPanel"
        Me.ClientSearchResultsPanel.Size = New System.Drawing.Size(860, 368)
        Me.ClientSearchResultsPanel.TabIndex = 18
        '
        'ClientProspectType
        '
        Me.ClientProspectType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ClientProspectType.Items.AddRange(New Object() {"Clients", "Prospects", "Both"})
        Me.ClientProspectType.Location = New System.Drawing.Point(339, 31)
        Me.ClientProspectType.Name = "ClientProspectType"
        Me.ClientProspectType.Size = New System.Drawing.Size(99, 21)
        Me.ClientProspectType.TabIndex = 5
        '
        'ClientProspectTypeLabel
        '
        Me.ClientProspectTypeLabel.AutoSize = True
        Me.ClientProspectTypeLabel.Location = New System.Drawing.Point(299, 35)
        Me.ClientProspectTypeLabel.Name = "ClientProspectTypeLabel"
        Me.ClientProspectTypeLabel.Size = New System.Drawing.Size(31, 13)
        Me.ClientProspectTypeLabel.TabIndex = 32
        Me.ClientProspectTypeLabel.Text = "Type"
        '
        'DOB
        '
        Me.DOB.BackColor = System.Drawing.Color.Transparent
        Me.DOB.DateString = ""
        Me.DOB.DisplayTime = False
        Me.DOB.DontAllowFutureDates = False
        Me.DOB.FutureDate = False
        Me.DOB.Location = New System.Drawing.Point(209, 31)
        Me.DOB.Name = "DOB"
        Me.DOB.NotMoreThan12MonthsAgo = False
        Me.DOB.Size = New System.Drawing.Size(84, 24)
        Me.DOB.TabIndex = 4
        '
        'btnReassign
        '
        Me.btnReassign.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnReassign.Location = New System.Drawing.Point(770, 43)
        Me.btnReassign.Name = "btnReassign"
        Me.btnReassign.Size = New System.Drawing.Size(96, 24)
        Me.btnReassign.TabIndex = 16
        Me.btnReassign.Text = "Reassign"
        '
        'txtCustomerRef
        '
        Me.txtCustomerRef.Location = New System.Drawing.Point(289, 81)
        Me.txtCustomerRef.MaxLength = 50
        Me.txtCustomerRef.Name = "txtCustomerRef"
        Me.txtCustomerRef.Size = New System.Drawing.Size(149, 20)
        Me.txtCustomerRef.TabIndex = 9
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(230, 85)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 13)
        Me.Label15.TabIndex = 30
        Me.Label15.Text = "Client Ref"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TabCase
        '
        Me.TabCase.Controls.Add(Me.StatusList)
        Me.TabCase.Controls.Add(Me.lblStatus)
        Me.TabCase.Controls.Add(Me.pType)
        Me.TabCase.Controls.Add(Me.Label7)
        Me.TabCase.Controls.Add(Me.CaseSearchResultsPanel)
        Me.TabCase.Controls.Add(Me.Label14)
        Me.TabCase.Controls.Add(Me.txtCaseRef)
        Me.TabCase.Controls.Add(Me.btnOpenProduct)
        Me.TabCase.Controls.Add(Me.btnSearchProduct)
        Me.TabCase.Controls.Add(Me.checkEnd)
        Me.TabCase.Controls.Add(Me.Label12)
        Me.TabCase.Controls.Add(Me.checkStart)
        Me.TabCase.Controls.Add(Me.lblYear)
        Me.TabCase.Controls.Add(Me.cboDateType)
        Me.TabCase.Controls.Add(Me.BranchP)
        Me.TabCase.Controls.Add(Me.AdvisorP)
        Me.TabCase.Controls.Add(Me.lblBranchTeamCase)
        Me.TabCase.Controls.Add(Me.Label11)
        Me.TabCase.Controls.Add(Me.Label9)
        Me.TabCase.Controls.Add(Me.Label8)
        Me.TabCase.Controls.Add(Me.txtMortgageAddr)
        Me.TabCase.Location = New System.Drawing.Point(4, 22)
        Me.TabCase.Name = "TabCase"
        Me.TabCase.Size = New System.Drawing.Size(880, 510)
        Me.TabCase.TabIndex = 1
        Me.TabCase.Text = "Case Search"
        '
        'CaseSearchResultsPanel
        '
        Me.CaseSearchResultsPanel.Location = New System.Drawing.Point(5, 139)
        Me.CaseSearchResultsPanel.Name = "CaseSearchResultsPanel"
        Me.CaseSearchResultsPanel.Size = New System.Drawing.Size(861, 337)
        Me.CaseSearchResultsPanel.TabIndex = 9
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 87)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(84, 13)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "Case Reference"
        '
        'txtCaseRef
        '
        Me.txtCaseRef.Location = New System.Drawing.Point(112, 83)
        Me.txtCaseRef.MaxLength = 50
        Me.txtCaseRef.Name = "txtCaseRef"
        Me.txtCaseRef.Size = New System.Drawing.Size(164, 20)
        Me.txtCaseRef.TabIndex = 6
        '
        'btnOpenProduct
        '
        Me.btnOpenProduct.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenProduct.Location = New System.Drawing.Point(603, 109)
        Me.btnOpenProduct.Name = "btnOpenProduct"
        Me.btnOpenProduct.Size = New System.Drawing.Size(96, 24)
        Me.btnOpenProduct.TabIndex = 8
        Me.btnOpenProduct.Text = "Open Case"
        '
        'btnSearchProduct
        '
        Me.btnSearchProduct.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearchProduct.Location = New System.Drawing.Point(500, 109)
        Me.btnSearchProduct.Name = "btnSearchProduct"
        Me.btnSearchProduct.Size = New System.Drawing.Size(88, 24)
        Me.btnSearchProduct.TabIndex = 7
        Me.btnSearchProduct.Text = "Search"
        '
        'checkEnd
        '
        Me.checkEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.checkEnd.Location = New System.Drawing.Point(384, 32)
        Me.checkEnd.Name = "checkEnd"
        Me.checkEnd.Size = New System.Drawing.Size(88, 20)
        Me.checkEnd.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(352, 36)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(26, 13)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "And"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'checkStart
        '
        Me.checkStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.checkStart.Location = New System.Drawing.Point(248, 32)
        Me.checkStart.Name = "checkStart"
        Me.checkStart.Size = New System.Drawing.Size(96, 20)
        Me.checkStart.TabIndex = 3
        '
        'lblYear
        '
        Me.lblYear.AutoSize = True
        Me.lblYear.Location = New System.Drawing.Point(192, 36)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(48, 13)
        Me.lblYear.TabIndex = 22
        Me.lblYear.Text = "between"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cboDateType
        '
        Me.cboDateType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDateType.Items.AddRange(New Object() {"", "Application Date", "Offered Date", "Exchange Date", "Completion/Effective Date"})
        Me.cboDateType.Location = New System.Drawing.Point(8, 32)
        Me.cboDateType.Name = "cboDateType"
        Me.cboDateType.Size = New System.Drawing.Size(176, 21)
        Me.cboDateType.TabIndex = 2
        '
        'BranchP
        '
        Me.BranchP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BranchP.Location = New System.Drawing.Point(336, 4)
        Me.BranchP.Name = "BranchP"
        Me.BranchP.Size = New System.Drawing.Size(136, 21)
        Me.BranchP.Sorted = True
        Me.BranchP.TabIndex = 1
        '
        'AdvisorP
        '
        Me.AdvisorP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AdvisorP.Items.AddRange(New Object() {""})
        Me.AdvisorP.Location = New System.Drawing.Point(56, 4)
        Me.AdvisorP.Name = "AdvisorP"
        Me.AdvisorP.Size = New System.Drawing.Size(112, 21)
        Me.AdvisorP.Sorted = True
        Me.AdvisorP.TabIndex = 0
        '
        'lblBranchTeamCase
        '
        Me.lblBranchTeamCase.AutoSize = True
        Me.lblBranchTeamCase.Location = New System.Drawing.Point(236, 8)
        Me.lblBranchTeamCase.Name = "lblBranchTeamCase"
        Me.lblBranchTeamCase.Size = New System.Drawing.Size(73, 13)
        Me.lblBranchTeamCase.TabIndex = 19
        Me.lblBranchTeamCase.Text = "Branch/Team"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "Advisor"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(277, 62)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(201, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "(enter house number, street or post code)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 62)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Mortgage Address"
        '
        'txtMortgageAddr
        '
        Me.txtMortgageAddr.Location = New System.Drawing.Point(112, 58)
        Me.txtMortgageAddr.MaxLength = 50
        Me.txtMortgageAddr.Name = "txtMortgageAddr"
        Me.txtMortgageAddr.Size = New System.Drawing.Size(164, 20)
        Me.txtMortgageAddr.TabIndex = 5
        '
        'PanelBottom
        '
        Me.PanelBottom.Controls.Add(Me.btnLockClient)
        Me.PanelBottom.Controls.Add(Me.btnUnloadClient)
        Me.PanelBottom.Controls.Add(Me.LabelLoadedClient)
        Me.PanelBottom.Controls.Add(Me.Label13)
        Me.PanelBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBottom.Location = New System.Drawing.Point(0, 504)
        Me.PanelBottom.Name = "PanelBottom"
        Me.PanelBottom.Size = New System.Drawing.Size(888, 32)
        Me.PanelBottom.TabIndex = 1
        '
        'btnLockClient
        '
        Me.btnLockClient.Location = New System.Drawing.Point(624, 8)
        Me.btnLockClient.Name = "btnLockClient"
        Me.btnLockClient.Size = New System.Drawing.Size(104, 16)
        Me.btnLockClient.TabIndex = 2
        Me.btnLockClient.TabStop = True
        Me.btnLockClient.Text = "Edit Client Details"
        Me.btnLockClient.Visible = False
        '
        'btnUnloadClient
        '
        Me.btnUnloadClient.Location = New System.Drawing.Point(488, 8)
        Me.btnUnloadClient.Name = "btnUnloadClient"
        Me.btnUnloadClient.Size = New System.Drawing.Size(104, 16)
        Me.btnUnloadClient.TabIndex = 1
        Me.btnUnloadClient.TabStop = True
        Me.btnUnloadClient.Text = "Unload Client"
        Me.btnUnloadClient.Visible = False
        '
        'LabelLoadedClient
        '
        Me.LabelLoadedClient.Location = New System.Drawing.Point(128, 8)
        Me.LabelLoadedClient.Name = "LabelLoadedClient"
        Me.LabelLoadedClient.Size = New System.Drawing.Size(408, 16)
        Me.LabelLoadedClient.TabIndex = 0
        Me.LabelLoadedClient.Text = "Label14"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(144, 24)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Current Loaded Client : "
        '
        'ClientSearchTimer
        '
        '
        'StatusList
        '
        Me.StatusList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StatusList.Location = New System.Drawing.Point(327, 109)
        Me.StatusList.Name = "StatusList"
        Me.StatusList.Size = New System.Drawing.Size(145, 21)
        Me.StatusList.TabIndex = 30
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(282, 109)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(48, 16)
        Me.lblStatus.TabIndex = 32
        Me.lblStatus.Text = "Status"
        '
        'pType
        '
        Me.pType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.pType.Items.AddRange(New Object() {"All"})
        Me.pType.Location = New System.Drawing.Point(112, 109)
        Me.pType.Name = "pType"
        Me.pType.Size = New System.Drawing.Size(164, 21)
        Me.pType.TabIndex = 29
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 16)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Type"
        '
        'ClientList2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PanelBottom)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "ClientList2"
        Me.Size = New System.Drawing.Size(888, 536)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabCase.ResumeLayout(False)
        Me.TabCase.PerformLayout()
        Me.PanelBottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' Placed at y 111, just below the client search inputs and buttons.
    ''' </summary>
    Friend WithEvents ClientSearchResultsPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' Placed at y 139, below the case tab's Type and Status row.
    ''' </summary>
    Friend WithEvents CaseSearchResultsPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' Created with the components container, so Dispose releases this timer along with the screen.
    ''' </summary>
    Friend WithEvents ClientSearchTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' The last item, at index 4, in ImportMenu.
    ''' </summary>
    Friend WithEvents ImportCSV As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Checked by default but hidden; the filter applies only once Load makes it visible while
    ''' working offline.
    ''' </summary>
    Friend WithEvents OfflineClientsOnly As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A DropDownList with no items set in InitializeComponent, unlike pType, which starts with
    ''' "All".
    ''' </summary>
    Friend WithEvents StatusList As System.Windows.Forms.ComboBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    ''' <summary>
    ''' Index 0 "All" means no type filter; Load appends the product types after it.
    ''' </summary>
    Friend WithEvents pType As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Labels pType on the case tab.
    ''' </summary>
    Friend WithEvents Label7 As System.Windows.Forms.Label

End Class
