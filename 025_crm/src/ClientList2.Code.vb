' Lists clients and cases, and opens the one a user picks. Load sets up the filter controls from
' the current user's rights and settings, then starts a timer that later shows the cached last
' client results or runs a fresh search. The two search routines build a WHERE clause from the
' filled-in filters and append it to a stored SELECT chosen by database kind. doSearch sends the
' query to one of two customisable grids, and picking a row loads that client into the shared
' ClientData before moving to another screen. Grid layout changes are written back to per-user
' grid config, and g_LastClientList carries the last client result set between visits.
Option Explicit On

Public Class ClientList2
    Inherits crm.BaseScreen

#Region " Private Variables "
    ''' <summary>
    ''' Data-access object passed to the constructor. Only doSearch uses it, to run the built search
    ''' SQL; imports create their own instance.
    ''' </summary>
    Private _CRMclient As crmDBA.Client

#End Region

    ''' <summary>
    ''' One grid per tab, client results here and case results below. WithEvents lets the handlers
    ''' further down receive column, config and double-click events from each grid separately.
    ''' </summary>
    Private WithEvents CustomClientSearchGridView As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.ICustomisableGrid = New GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomisableDataGridView
    Private WithEvents CustomCaseSearchGridView As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.ICustomisableGrid = New GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomisableDataGridView


    ''' <summary>
    ''' Keeps the passed client object in _CRMclient. InitializeComponent must run first so the
    ''' designer controls exist before anything else touches them.
    ''' </summary>
    Public Sub New(ByRef client As crmDBA.Client)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        _CRMclient = client
    End Sub

    ''' <summary>
    ''' Reads False whatever is assigned, because the setter discards the value. This list screen
    ''' therefore never reports itself read-only. DefaultValue(False) matches that for the designer.
    ''' </summary>
    <ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

#Region " Control Events "

    ''' <summary>
    ''' SaveClient(False) is called before any setup. SetupScreen then fills the custom-column list
    ''' (SearchCol) before the user can search. The later visibility blocks run in order, so a later
    ''' block can hide a control an earlier one showed, as SecondaryInstance does for cmdDelete.
    ''' </summary>
    Private Sub ClientList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SaveClient(False)
        SetupScreen()

        ' Setup advisors
        Dim defaultAdvisor As String = String.Empty
        ' Only advisors get themselves preselected in both advisor combos; everyone else starts
        ' with an empty default.
        If CurrentUser.Advisor Then defaultAdvisor = CurrentUser.UserRef
        Dim enableProspects As Boolean
        ' Both branches fill the combos the same way. Own-work-only users then lose the blank
        ' entry. Because the search routines skip the advisor clause only when the combo text is
        ' empty, those users can no longer search across all advisors.
        If CurrentUser.View_OwnWorkOnly Then
            User.FillCombo(Advisor, True, defaultAdvisor, False, False, False, False, False)
            User.FillCombo(AdvisorP, True, defaultAdvisor, False, False, False, False, False)
            Advisor.Items.Remove("")
            AdvisorP.Items.Remove("")
        Else
            User.FillCombo(Advisor, True, defaultAdvisor, False, False, False, False, False)
            User.FillCombo(AdvisorP, True, defaultAdvisor, False, False, False, False, False)
        End If

        'setup Branch
        If CurrentUser.View_BranchWorkOnly Then
            User.FillBranchCombo(Branch)
            Branch.Text = CurrentUser.Branch
            Branch.Enabled = False
            'other branch
            User.FillBranchCombo(BranchP)
            BranchP.Text = CurrentUser.Branch
            BranchP.Enabled = False
        Else
            User.FillBranchCombo(Branch)
            User.FillBranchCombo(BranchP)
        End If

        ' With the AdvisorNoViewClosed setting "True" and no right to view closed clients, "Open"
        ' becomes the only status. RunClientSearch then always limits results to open or
        ' null-status clients.
        If User.GetValue("AdvisorNoViewClosed", "") = "True" And Not CurrentUser.View_ClosedClients Then
            cboSalesStatus.Items.Clear()
            cboSalesStatus.Items.Add("Open")
            cboSalesStatus.SelectedIndex = 0
        Else
            cboSalesStatus.SelectedIndex = 1
        End If

        ' Selecting index 0 after AddRange raises pType_SelectedIndexChanged, which builds
        ' StatusList. RunProductSearch treats index 0 as "no type filter", because it only filters
        ' when SelectedIndex > 0.
        pType.Items.AddRange(GlobalVars.ProductTypeArray())
        pType.SelectedIndex = 0

        ' The setting defaults to "True". If the stored text does not parse as a Boolean, TryParse
        ' leaves enableProspects False and the prospect selector is hidden. A hidden selector
        ' keeps its existing index, and RunClientSearch adds a prospect clause only for index 0 or
        ' 1.
        Boolean.TryParse(User.GetValue("EnableProspects", "True"), enableProspects)
        If enableProspects Then
            ClientProspectType.SelectedIndex = 0
        Else
            ClientProspectType.Visible = False
            ClientProspectTypeLabel.Visible = False
        End If

        ' Delete appears only with delete rights and only while online.
        If CurrentUser.Delete_Data And Not WorkingOffline Then
            cmdDelete.Visible = True
        End If

        lblSalesProc.Text = User.GetValue("ClientStatusDescription", "Sales Process")

        crmLinks.Colours.SetTabColour(TabControl1)

        UpdateLoadedBar()

        ' SaveDocs (bulk export of every client) stays in the export menu only for support users.
        If Not User.IsSupport Then
            ExportMenu.MenuItems.Remove(SaveDocs)
        End If

        ' Hidden only when the reassign permission is set and false. A null permission leaves the
        ' button visible.
        If Not CurrentUser.IsCanReassignWorkNull AndAlso Not CurrentUser.CanReassignWork Then
            Me.btnReassign.Visible = False
        End If

        ' Offline mode hides reassign and import, and shows the offline-only checkbox that
        ' RunClientSearch honours.
        If WorkingOffline Then
            Me.btnReassign.Visible = False
            Me.Inport.Visible = False
            Me.OfflineClientsOnly.Visible = True
        End If
        ' A secondary instance gets no reassign, delete, import or export.
        If SecondaryInstance Then
            Me.btnReassign.Visible = False
            Me.cmdDelete.Visible = False
            Me.Inport.Visible = False
            Me.Export.Visible = False
        End If
        If User.IsSupport Then
            Me.mnuMoveClient.Visible = True
        End If

        lblBranchTeamClient.Text = User.GetValue("UserGroupingLabel", "Branch/Team")
        lblBranchTeamCase.Text = User.GetValue("UserGroupingLabel", "Branch/Team")

        ' Results are loaded from the timer tick rather than here, so Load finishes and the screen
        ' appears before any query runs.
        Me.ClientSearchTimer.Enabled = True
        ' Shown only when the GenericImport setting is exactly "True", which is also the default.
        ImportCSV.Visible = User.GetValue("GenericImport", "True") = "True"
    End Sub

    ''' <summary>
    ''' An empty ClientData.ClientRef means no client is loaded. Otherwise the first holder name
    ''' from GetHolders(False) is shown. A read-only loaded client offers the lock link; any other
    ''' loaded client offers the unload link.
    ''' </summary>
    Private Sub UpdateLoadedBar()
        If ClientData.ClientRef = "" Then
            LabelLoadedClient.Text = "None"
            btnUnloadClient.Visible = False
        Else
            LabelLoadedClient.Text = ClientData.GetHolders(False)(0)
            If ClientData.ClientReadOnly Then
                btnLockClient.Visible = True
            Else
                btnUnloadClient.Visible = True
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Runs the SQL through _CRMclient. When Nothing comes back, the user is told and the grids are
    ''' left unchanged. Description "Clients" targets the client grid; any other value, such as
    ''' "Products" from RunProductSearch, targets the case grid. Labels are set every time, but the
    ''' grid is redrawn only when a grid config file name exists.
    ''' </summary>
    Private Sub doSearch(ByVal sql As String, ByVal Description As String)
        Dim results As DataSet = _CRMclient.GetSQLData(sql, "")
        If results Is Nothing Then
            MsgBox("Error loading Client List, Please check your network connection (see Error log for more details)", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If

        ' The first table is renamed "Client" for both kinds of search, case results included.
        results.Tables(0).TableName = "Client"

        Dim customGridInstanceName As String = String.Empty
        Dim ResultsLabelText As String = String.Empty
        Dim searchLabelText As String = String.Empty

        Dim resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType

        Select Case Description
            Case "Clients"
                resultType = GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType.Client
                CustomClientSearchGridView.SearchLabelText = "Client search results :"
                CustomClientSearchGridView.ResultsLabelText = "client(s) found."
                CustomClientSearchGridView.CustomiseLabelText = "Click here to customise results."
                ' Customisation is offered only outside client mode and not on an Access database.
                CustomClientSearchGridView.AllowConfig = Not ClientData.ClientMode And Not DBsettings.isAccessDb
            Case Else  ' case search
                resultType = GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType.Products
                CustomCaseSearchGridView.SearchLabelText = "Case search results :"
                CustomCaseSearchGridView.ResultsLabelText = "case(s) found."
                CustomCaseSearchGridView.CustomiseLabelText = "Click here to customise results."
                CustomCaseSearchGridView.AllowConfig = Not ClientData.ClientMode And Not DBsettings.isAccessDb
        End Select

        ' With no grid config file name, neither grid is redrawn. The labels set above and the
        ' style below are still applied.
        If GetCustomGridConfigFileName.Length > 0 Then
            Select Case Description
                Case "Clients"
                    ' Only the client grid receives ExportMenu.
                    CustomClientSearchGridView.ShowResults(ClientSearchResultsPanel, _
                                                           results, _
                                                           resultType, _
                                                           CurrentUser.UserRef, _
                                                           GridConfig.GetUserConfigXML(resultType, CurrentUser.UserRef), _
                                                           GetCustomGridConfigFileName, _
                                                           ExportMenu)
                Case Else  ' case search
                    CustomCaseSearchGridView.ShowResults(CaseSearchResultsPanel, _
                                                         results, _
                                                         resultType, _
                                                         CurrentUser.UserRef, _
                                                         GridConfig.GetUserConfigXML(resultType, CurrentUser.UserRef), _
                                                         GetCustomGridConfigFileName)

            End Select
        End If

        ' Styling is applied to the grid's CustomisedDataView after ShowResults, whether or not
        ' results were redrawn.
        Me.SetGridStyle(Description)

        ' Only client results are cached. LoadClientSearchResultsFromSettings replays them when
        ' the screen next loads.
        If Description = "Clients" Then g_LastClientList = results

    End Sub

    ''' <summary>
    ''' "Clients" styles the client grid; any other description styles the case grid, matching
    ''' doSearch's split.
    ''' </summary>
    Private Sub SetGridStyle(ByVal ScreenDescription As String)
        Select Case ScreenDescription
            Case "Clients"
                GridStyles.SetGridStyle(CustomClientSearchGridView.CustomisedDataView)
            Case Else  ' case search
                GridStyles.SetGridStyle(CustomCaseSearchGridView.CustomisedDataView)
        End Select
    End Sub

#Region " Screen Setup "

    ''' <summary>
    ''' Fills SearchCol with the user's configurable client columns that are not excluded.
    ''' Exclusions are the fixed names and the columns the config file lists as hidden for the
    ''' client result. ResultXmlNode comes from the user's config XML and standardGridConfigXmlNode
    ''' from the file at GetCustomGridConfigFileName. For example, configurable Surname_1,
    ''' Occupation and Notes with Notes hidden gives the list "", Occupation. With no config file
    ''' name, SearchCol is left untouched.
    ''' </summary>
    Private Sub SetupScreen()
        ' For Generic Config of Customer Grid
        Dim standardGridConfigXmlDoc As New Xml.XmlDocument
        Dim ColumnName As String
        Dim xmlDoc As New Xml.XmlDocument
        Dim IsAvailable As Boolean = False
        Dim standardGridConfigXmlNode As Xml.XmlNode
        Dim ResultXmlNode As Xml.XmlNode
        Dim ConfigColumnXmlNode As Xml.XmlNode

        ColumnName = String.Empty
        If GetCustomGridConfigFileName.Length > 0 Then
            standardGridConfigXmlDoc.LoadXml(GridConfig.GetUserConfigXML(ResultsType.Client, CurrentUser.UserRef))
            xmlDoc.Load(GetCustomGridConfigFileName)

            standardGridConfigXmlNode = xmlDoc.DocumentElement()
            ResultXmlNode = standardGridConfigXmlDoc.DocumentElement()

            SearchCol.BeginUpdate()
            ' Walks the Column entries under GridColumns/ConfigurableColumns of the user's config
            ' XML, one name attribute per entry.
            For Each ConfigColumnXmlNode In ResultXmlNode.SelectNodes("/GridColumns/ConfigurableColumns/Column")

                ColumnName = ConfigColumnXmlNode.Attributes("name").Value

                Dim HiddenColumnNode As Xml.XmlNode
                ' The four fixed names are left out whatever the system config lists, along with
                ' any hidden column for the client result.
                IsAvailable = (ColumnName = "PresentAddress_PostCode_1" Or ColumnName = "Surname_1" Or ColumnName = "dob_1" Or ColumnName = "AdvisorUserName")
                ' The resultId in the XPath is the integer value of ResultsType.Client, so only
                ' the client result's hidden list is consulted.
                For Each HiddenColumnNode In standardGridConfigXmlNode.SelectNodes("/GridConfig/HiddenColumns/Result[@resultId='" + Convert.ToInt32(ResultsType.Client).ToString + "']/Column")
                    If HiddenColumnNode.Attributes("name").Value = ColumnName Or ColumnName = "PresentAddress_PostCode_1" Or ColumnName = "Surname_1" Or ColumnName = "dob_1" Or ColumnName = "AdvisorUserName" Then
                        IsAvailable = True
                        Exit For
                    End If
                Next
                If Not IsAvailable Then
                    ' The blank entry is added just before the first kept column. A blank
                    ' SearchCol makes RunClientSearch skip the custom filter. If no column
                    ' survives, the list stays completely empty.
                    If SearchCol.Items.Count = 0 Then
                        SearchCol.Items.Add(String.Empty) ' Adding an empty item.
                    End If
                    SearchCol.Items.Add(ColumnName)
                End If
                ' Reset for the next column. The assignment at the top of the loop sets it again
                ' anyway.
                IsAvailable = False
            Next ' Looping Configurable Node
            SearchCol.EndUpdate()
            ' Sorting switches on after filling. The empty string sorts first, so the blank choice
            ' stays at the top.
            SearchCol.Sorted = True
        End If
        standardGridConfigXmlDoc = Nothing
        xmlDoc = Nothing
    End Sub
#End Region

    ''' <summary>
    ''' Both result panels stretch to the form, leaving 60 pixels below and 30 across. A form 800
    ''' high with a panel top of 120 gives a panel height of 620; a form 800 wide gives a width of
    ''' 770.
    ''' </summary>
    Private Sub ClientList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ClientSearchResultsPanel.Height = Me.Height - ClientSearchResultsPanel.Top - 60
        ClientSearchResultsPanel.Width = Me.Width - 30

        CaseSearchResultsPanel.Height = Me.Height - CaseSearchResultsPanel.Top - 60
        CaseSearchResultsPanel.Width = Me.Width - 30
    End Sub

#Region " Button Events "

    Private Sub NewClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewClient.Click
        Main.MoveToScreen("NewClient", "")
    End Sub

    ''' <summary>
    ''' Moves to the contact screen only when a client was actually selected and loaded.
    ''' </summary>
    Private Sub Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Open.Click
        If OpenClient() Then
            Main.MoveToScreen("ClientContact", "")
        End If
    End Sub

    ''' <summary>
    ''' Reads ClientRef from the selected row of the client grid. Any exception there, such as no
    ''' selected row, is reported as "No client selected" and returns False. Otherwise LoadClient
    ''' decides the result. Open, double-click, export and delete all depend on this loading the
    ''' client into ClientData.
    ''' </summary>
    Public Function OpenClient() As Boolean
        Dim ClientRef As String
        Try
            ClientRef = CustomClientSearchGridView.GetValueFromGrid(Of String)("ClientRef")
        Catch ex As Exception
            MsgBox("No client selected", MsgBoxStyle.Information, "The Key", False)
            Return False
        End Try

        If LoadClient(ClientRef) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Builds a " between … and …" fragment from checkStart's value to the end of checkEnd's day.
    ''' An end value of some day at 14:00 becomes that day at 23:59, so later entries on that day
    ''' are still included. Both bounds are formatted by dbDf.
    ''' </summary>
    Private Function GetDates() As String
        Return " between " & crmDBA.DataAccess.dbDf(checkStart.Value, True) & " and " & crmDBA.DataAccess.dbDf(CDate(checkEnd.Value.ToShortDateString & " 23:59"), True)
    End Function

    ''' <summary>
    ''' Each filled filter adds one condition, joined with " and ". " Where" is prefixed only when
    ''' at least one condition exists, so an empty form runs the bare stored case query.
    ''' </summary>
    Private Sub RunProductSearch()
        Dim sqlWhere As String = String.Empty

        If txtCaseRef.Text <> "" Then
            If sqlWhere <> "" Then sqlWhere = sqlWhere & " and "
            ' Matches the text anywhere in either the case reference or the corporate reference.
            ' Every apostrophe is stripped from the dbS result before it is placed inside the
            ' '%…%' literal.
            sqlWhere = sqlWhere & " (ClientProducts.CaseReference LIKE '%" & crmDBA.DataAccess.dbS(txtCaseRef.Text).Replace("'", "") & "%' or ClientProducts.CorporateReference LIKE '%" & crmDBA.DataAccess.dbS(txtCaseRef.Text).Replace("'", "") & "%')"
        End If

        If AdvisorP.Text <> "" Then
            If sqlWhere <> "" Then sqlWhere = sqlWhere & " and "
            ' The advisor combo shows a name; FindUserByName turns it into the value compared with
            ' ClientProducts.Advisor.
            sqlWhere = sqlWhere & " ClientProducts.Advisor = " & crmDBA.DataAccess.dbS(User.FindUserByName(AdvisorP.Text))
        End If

        If BranchP.Text <> "" Then
            If sqlWhere <> "" Then sqlWhere = sqlWhere & " and "
            sqlWhere = sqlWhere & " Users.Branch Like " & crmDBA.DataAccess.dbS(BranchP.Text)
        End If

        ' Only these four date-type texts add a clause; any other text adds nothing. Each clause
        ' uses GetDates for the range.
        If cboDateType.Text <> "" Then
            Select Case cboDateType.Text
                Case "Application Date"
                    If sqlWhere <> "" Then sqlWhere = sqlWhere & " and "
                    sqlWhere = sqlWhere & " ClientProducts.Application_Date " & GetDates()
                Case "Offered Date"
                    If sqlWhere <> "" Then sqlWhere = sqlWhere & " and "
                    sqlWhere = sqlWhere & " MortgageDetails.Offered_Date " & GetDates()
                Case "Exchange Date"
                    If sqlWhere <> "" Then sqlWhere = sqlWhere & " and "
                    sqlWhere = sqlWhere & " MortgageDetails.Exchange_Date " & GetDates()
                Case "Completion/Effective Date"
                    If sqlWhere <> "" Then sqlWhere = sqlWhere & " and "
                    sqlWhere = sqlWhere & " ClientProducts.Effective_Date " & GetDates()
            End Select
        End If

        If txtMortgageAddr.Text <> "" Then
            If sqlWhere <> "" Then sqlWhere = sqlWhere & " and "
            ' Substring match on either the first address line or the postcode, with apostrophes
            ' doubled inside the literal.
            sqlWhere = sqlWhere & " (MortgageDetails.Address_Line1 like '%" & txtMortgageAddr.Text.Replace("'", "''") & "%' OR MortgageDetails.Address_PostCode like '%" & txtMortgageAddr.Text.Replace("'", "''") & "%')"
        End If

        If pType.SelectedIndex > 0 Then
            If sqlWhere <> "" Then sqlWhere = sqlWhere & " and "
            sqlWhere = sqlWhere & " ClientProducts.Type = " & crmDBA.DataAccess.dbS(pType.Text)
            ' Status is filtered only when a type is chosen and the status is not index 0, which
            ' pType_SelectedIndexChanged always makes "All".
            If StatusList.SelectedIndex > 0 Then
                sqlWhere = sqlWhere & " and ClientProducts.Status = " & crmDBA.DataAccess.dbS(StatusList.Text)
            End If
        End If
        ' The Access query resource is used when the settings point at an Access database;
        ' otherwise the SQL query resource is used.
        Dim SelectStatement As String = IIf(DBsettings.isAccessDb, My.Resources.CaseSelectionAccessQuery, My.Resources.CaseSelectionSQLQuery).ToString
        If sqlWhere <> "" Then
            sqlWhere = " Where" & sqlWhere
        End If
        doSearch(SelectStatement & sqlWhere, "Products")
    End Sub

    ''' <summary>
    ''' Builds the client WHERE clause the same way as RunProductSearch. Surname and postcode are
    ''' prefix matches, so "Smi" becomes Like 'Smi%'. The advisor and branch combos, the custom
    ''' column, the customer ref, status, prospect type, DOB and the offline flag each add their own
    ''' condition. An invalid date in a date custom column stops the search before any query runs.
    ''' </summary>
    Private Sub RunClientSearch()
        Dim SQL As String
        Dim sqlWhere As String = ""
        If SearchSurname.Text <> "" Then
            sqlWhere = sqlWhere & " Client.[Surname_1] Like '" & SearchSurname.Text.Replace("'", "''") & "%'"
        End If

        If SearchPostcode.Text <> "" Then
            If sqlWhere <> "" Then sqlWhere = sqlWhere & " and "
            sqlWhere = sqlWhere & " Client.[PresentAddress_PostCode_1] Like '" & SearchPostcode.Text.Replace("'", "''") & "%'"
        End If

        If Advisor.Text <> "" Then
            If sqlWhere <> "" Then sqlWhere = sqlWhere & " and "
            sqlWhere = sqlWhere & " Client.Advisor = " & crmDBA.DataAccess.dbS(User.FindUserByName(Advisor.Text))
        End If

        If Branch.Text <> "" Then
            If sqlWhere <> "" Then sqlWhere = sqlWhere & " and "
            sqlWhere = sqlWhere & " Users.Branch Like " & crmDBA.DataAccess.dbS(Branch.Text)
        End If

        Dim CustomParam As String

        ' The custom filter applies only when both a column and a non-blank value are given. A
        ' blank value adds nothing.
        If SearchCol.Text <> "" Then
            If Not SearchCustomValue.Text.Trim.Length > 0 Then
            Else
                ' The joining " and " is added here, before the Select, so every branch below must
                ' append a condition, including the date branch through +=.
                If sqlWhere <> "" Then sqlWhere = sqlWhere & " and "
                CustomParam = SearchCol.Text

                Select Case CustomParam
                    ' The advisor, admin and locked-by names match either surname or first name by
                    ' prefix. The user-name and branch variants match a single column by prefix.
                    Case "AdvisorName"
                        sqlWhere = sqlWhere & " ((Users.Surname like " & crmDBA.DataAccess.dbS(SearchCustomValue.Text + "%") & ") OR (Users.Firstname like " & crmDBA.DataAccess.dbS(SearchCustomValue.Text + "%") & "))"
                    Case "AdvisorUserName"
                        sqlWhere = sqlWhere & " Users.[User_name] like " & crmDBA.DataAccess.dbS(SearchCustomValue.Text + "%")
                    Case "AdvisorBranch"
                        sqlWhere = sqlWhere & " Users.[Branch] like " & crmDBA.DataAccess.dbS(SearchCustomValue.Text + "%")
                    Case "Admin1Name"
                        sqlWhere = sqlWhere & " ((Admin1User.Surname like " & crmDBA.DataAccess.dbS(SearchCustomValue.Text + "%") & ") OR (Admin1User.Firstname like " & crmDBA.DataAccess.dbS(SearchCustomValue.Text + "%") & "))"
                    Case "Admin1UserName"
                        sqlWhere = sqlWhere & " Admin1User.[User_name] like " & crmDBA.DataAccess.dbS(SearchCustomValue.Text + "%")
                    Case "Admin1Branch"
                        sqlWhere = sqlWhere & " Admin1User.[Branch] like " & crmDBA.DataAccess.dbS(SearchCustomValue.Text + "%")
                    Case "Admin2Name"
                        sqlWhere = sqlWhere & " ((Admin2User.Surname like " & crmDBA.DataAccess.dbS(SearchCustomValue.Text + "%") & ") OR (Admin2User.Firstname like " & crmDBA.DataAccess.dbS(SearchCustomValue.Text + "%") & "))"
                    Case "Admin2UserName"
                        sqlWhere = sqlWhere & " Admin2User.[User_name] like " & crmDBA.DataAccess.dbS(SearchCustomValue.Text + "%") & ""
                    Case "Admin2Branch"
                        sqlWhere = sqlWhere & " Admin2User.[Branch] like " & crmDBA.DataAccess.dbS(SearchCustomValue.Text + "%") & ""
                    Case "LockedByName"
                        sqlWhere = sqlWhere & " ((LockedByUser.Surname like " & crmDBA.DataAccess.dbS(SearchCustomValue.Text + "%") & ") OR (LockedByUser.Firstname like " & crmDBA.DataAccess.dbS(SearchCustomValue.Text + "%") & "))"
                    Case "LockedByUserName"
                        sqlWhere = sqlWhere & " LockedByUser.[User_name] like " & crmDBA.DataAccess.dbS(SearchCustomValue.Text + "%") & ""
                    Case "LockedByBranch"
                        sqlWhere = sqlWhere & " LockedByUser.[Branch] like " & crmDBA.DataAccess.dbS(SearchCustomValue.Text + "%") & ""
                    Case "IntroducerName"
                        sqlWhere = sqlWhere & " Contacts.Contact_Name like " & crmDBA.DataAccess.dbS(SearchCustomValue.Text + "%")
                    Case "IntroducerCompanyName"
                        sqlWhere = sqlWhere & " Contacts.Company_Name like " & crmDBA.DataAccess.dbS(SearchCustomValue.Text + "%")
                    ' These three columns are compared as dates. The condition text comes from
                    ' dbDf given the Client-qualified column name and the parsed value.
                    Case "Lead_Received", "Last_Modified_Date", "dob_2"
                        If IsDate(SearchCustomValue.Text) Then
                            sqlWhere += crmDBA.DataAccess.dbDf("Client." & SearchCol.Text, Convert.ToDateTime(SearchCustomValue.Text))
                        Else
                            ' The date is rejected and the value field is selected for retyping.
                            ' The method returns without running any search.
                            MessageBox.Show("Please enter a valid date in dd/mm/yyyy format.", "Custom filter criteria", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            SearchCustomValue.Focus()
                            SearchCustomValue.SelectAll()
                            Exit Sub
                        End If
                    ' Any other SearchCol entry is used directly as a Client column name with a
                    ' prefix match.
                    Case Else
                        sqlWhere = sqlWhere & " Client." & SearchCol.Text & " like " & crmDBA.DataAccess.dbS(SearchCustomValue.Text + "%") & ""
                End Select
            End If
        End If
        If txtCustomerRef.Text <> "" Then
            If sqlWhere <> "" Then sqlWhere = sqlWhere & " and "
            sqlWhere = sqlWhere & " Client.CustRef = " & crmDBA.DataAccess.dbS(txtCustomerRef.Text)
        End If

        ' "Open" also matches rows whose status is null. "All" adds no condition, and any other
        ' text must match the status exactly.
        If cboSalesStatus.Text = "Open" Then
            If sqlWhere <> "" Then
                sqlWhere = sqlWhere & " and "
            End If
            sqlWhere = sqlWhere & " ( Client.status = 'Open' OR Client.status Is Null) "
        Else
            If cboSalesStatus.Text <> "All" Then
                If sqlWhere <> "" Then
                    sqlWhere = sqlWhere & " and "
                End If
                sqlWhere = sqlWhere & " Client.status = " & crmDBA.DataAccess.dbS(cboSalesStatus.Text)
            End If
        End If

        ' Index 0 keeps non-prospects, including null IsProspect; index 1 keeps prospects. Any
        ' other index adds nothing.
        Select Case ClientProspectType.SelectedIndex
            Case 0 ' Clients
                If sqlWhere <> "" Then sqlWhere = sqlWhere & " and "
                sqlWhere = sqlWhere & " ( Client.IsProspect = 0 Or Client.IsProspect Is Null)"
            Case 1 ' Prospect
                If sqlWhere <> "" Then sqlWhere = sqlWhere & " and "
                sqlWhere = sqlWhere & " Client.IsProspect <> 0"
        End Select  ' Default is "Both" = do nothing

        ' The DOB filter is added only when the date control has text. dbDf builds the comparison
        ' from DateValue.
        If DOB.Text.Length > 0 Then
            If sqlWhere <> "" Then sqlWhere = sqlWhere & " and "
            sqlWhere = sqlWhere & crmDBA.DataAccess.dbDf("Client.DOB_1", DOB.DateValue)
        End If

        ' Applies only in offline mode, where the checkbox is made visible on Load, and only when
        ' it is ticked.
        If OfflineClientsOnly.Visible AndAlso OfflineClientsOnly.Checked Then
            If sqlWhere <> "" Then sqlWhere = sqlWhere & " and "
            sqlWhere = sqlWhere & " Client.LockedOffline <> 0"
        End If

        If sqlWhere <> "" Then
            sqlWhere = " Where" & sqlWhere
        End If

        SQL = IIf(DBsettings.isAccessDb, My.Resources.ClientSelectionAccessQuery, My.Resources.ClientSelectionSQLQuery).ToString
        doSearch(SQL & sqlWhere, "Clients")
    End Sub

    ' Clients
    Private Sub Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Search.Click
        RunClientSearch()
    End Sub

    Private Sub btnSearchProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchProduct.Click
        RunProductSearch()
    End Sub

    Private Sub Inport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Inport.Click
        ImportMenu.Show(Inport, New System.Drawing.Point(10, 10))
    End Sub

    Private Sub Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Export.Click
        ExportMenu.Show(Export, New System.Drawing.Point(10, 10))
    End Sub

    Private Sub SaveFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveFile.Click
        ExportDataFile()
    End Sub

    ''' <summary>
    ''' OpenClient loads the selected client into ClientData first. Its first holder's surname then
    ''' becomes the default file name. After a successful export, the email option drafts a message
    ''' with the file attached if the link is enabled. Otherwise it reports that the export finished
    ''' without one.
    ''' </summary>
    Private Sub ExportDataFile(Optional ByVal email As Boolean = False)

        If OpenClient() Then
            Dim Surname As String = ClientData.DB.Client(0).Surname_1

            SaveFileDialog1.FileName = Surname
            If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                If ClientData.Export(SaveFileDialog1.FileName, False, True) Then
                    If email Then
                        If Links.OUTLOOK_enabled Then
                            GlobalApp.Outlook.CreateEmail("", "Client Record - " & Surname, "Client Record Attached", SaveFileDialog1.FileName, "", "", False)
                        Else
                            MsgBox("Export complete, outlook link not enabled", MsgBoxStyle.Information, "The Key", False)
                        End If

                    Else
                        MsgBox("Export complete", MsgBoxStyle.Information, "The Key", False)
                    End If
                Else
                    MsgBox("Export failed", MsgBoxStyle.Information, "The Key", False)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Imports through a new client object built from DBsettings and the current user, with User.db
    ''' as its user data. The client search is rerun after success or failure, but only when a file
    ''' was chosen.
    ''' </summary>
    Private Sub ImportData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportData.Click
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            Dim CRMclient As New crmDBA.Client(DBsettings, CurrentUser.UserRef, "")
            CRMclient.UserDataDS = User.db
            If CRMclient.Import(OpenFileDialog1.FileName, True) Then
                MsgBox("Import Complete", MsgBoxStyle.Information, "The Key", False)
            Else
                MsgBox("Import Failed", MsgBoxStyle.Information, "The Key", False)
            End If
            CRMclient = Nothing
            RunClientSearch()
        End If
    End Sub

    ''' <summary>
    ''' Rerunning the search shows any clients the import added.
    ''' </summary>
    Private Sub ImportTrigold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportTrigold.Click
        TrigoldImport()
        RunClientSearch()
    End Sub

    Private Sub SaveAndEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAndEmail.Click
        ExportDataFile(True)
    End Sub

    ''' <summary>
    ''' The submission check reads the selection itself, and only then does OpenClient load the
    ''' client for deletion. After confirmation, row 0 of the loaded client table is deleted.
    ''' SaveClient(False) is then called, and the search rerun removes the client from the grid.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        ' The submission lookup runs only when GetCDversion returns Sesame; otherwise deletion goes
        ' straight to confirmation.
        If User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then

            Dim sql As String
            Dim selectedClientRef As String
            Try
                selectedClientRef = CustomClientSearchGridView.GetValueFromGrid(Of String)("ClientRef")
            Catch ex As Exception
                MsgBox("No client selected", MsgBoxStyle.Information, "The Key", False)
                Exit Sub
            End Try
            ' Returns one row whose result column is 1 when the ref appears in either details
            ' table, and 0 otherwise. Apostrophes in the ref are doubled.
            sql = "If Exists (Select clientref from sesameinsurancedetails where clientref = '" & selectedClientRef.Replace("'", "''") & "')  Or Exists (Select clientref from sesamemortgagedetails where clientref = '" & selectedClientRef.Replace("'", "''") & "')  select 1 as result Else select 0 as result"

            If crmDBA.DataAccess.GetDataSet(sql, DBsettings, "").Tables(0).Rows(0)("result").ToString = "1" Then
                'show message that client cannot be deleted
                MessageBox.Show("Clients cannot be deleted once an eNBS submission has been completed", "Cannot delete client", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If

        ' Delete Client
        If Not OpenClient() Then Exit Sub
        If MsgBox("Are you sure you wish to delete this client?", MsgBoxStyle.OkCancel, "The Key", False) <> MsgBoxResult.Ok Then Exit Sub
        ClientData.DB.Client.Rows(0).Delete()
        SaveClient(False)
        RunClientSearch()
    End Sub

    ''' <summary>
    ''' Modal dialog, disposed as soon as it closes.
    ''' </summary>
    Private Sub mnuMoveClient_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMoveClient.Click
        Dim MoveClients As New MoveClients
        MoveClients.ShowDialog()
        MoveClients.Dispose()
        MoveClients = Nothing
    End Sub

    ''' <summary>
    ''' Checks both name pairs of every client row with TerrorCheck.CheckName, passing null names
    ''' through dbnonull. A non-empty Matches is shown as it is; otherwise the number of rows
    ''' checked is reported.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim TerrorCheck As New TerrorCheck
        Dim SQL As String = "SELECT FirstName_1,Surname_1,FirstName_2,Surname_2 FROM client"
        Dim MyDataSet As New DataSet
        MyDataSet = ClientData.GetSQLData(SQL, "")
        If MyDataSet Is Nothing Then
            MsgBox("Error readling client list", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If
        For Each Row As DataRow In MyDataSet.Tables(0).Rows
            TerrorCheck.CheckName(crmDBA.DataAccess.dbnonull(Row("FirstName_1")), crmDBA.DataAccess.dbnonull(Row("Surname_1")))
            TerrorCheck.CheckName(crmDBA.DataAccess.dbnonull(Row("FirstName_2")), crmDBA.DataAccess.dbnonull(Row("Surname_2")))
        Next
        If TerrorCheck.Matches <> "" Then
            MsgBox(TerrorCheck.Matches, MsgBoxStyle.Information, "The Key", False)
        Else
            MsgBox("No matches found, Clients checked " & MyDataSet.Tables(0).Rows.Count, MsgBoxStyle.Information, "The Key", False)
        End If
    End Sub

    ''' <summary>
    ''' The bar is refreshed only if SaveClient(True) succeeds; otherwise it keeps showing the
    ''' loaded client.
    ''' </summary>
    Private Sub btnUnloadClient_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnUnloadClient.LinkClicked
        If SaveClient(True) Then
            UpdateLoadedBar()
        End If
    End Sub

    ''' <summary>
    ''' Opens the reassign window for all item kinds.
    ''' </summary>
    Private Sub btnReassign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReassign.Click
        ShowReassignWorkWindow(crmDBA.Clients.ReassignWork.ItemsToTransfer.All)
    End Sub

#End Region


    Private Sub ImportMBL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportMBL.Click
        MBLImport()
        RunClientSearch()
    End Sub


#Region " menu buttons "

    ''' <summary>
    ''' Reads both ClientRef and ID from the selected case row; a failure on either reports "No case
    ''' selected". The client is loaded first, and the product window for that ID opens only if
    ''' loading succeeded.
    ''' </summary>
    Private Sub btnOpenProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenProduct.Click
        Dim clientRef As String
        Dim iD As String

        Try
            clientRef = CustomCaseSearchGridView.GetValueFromGrid(Of String)("ClientRef")
            iD = CustomCaseSearchGridView.GetValueFromGrid(Of String)("ID")
        Catch ex As Exception
            MsgBox("No case selected", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End Try

        If LoadClient(clientRef) Then
            OpenProductWindow(iD)
        End If
    End Sub

    ''' <summary>
    ''' The ref is captured before SaveClient(True) so the same client can be loaded again
    ''' afterwards. The screen moves on only if both steps succeed.
    ''' </summary>
    Private Sub btnLockClient_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnLockClient.LinkClicked
        Dim origClientRef As String = ClientData.ClientRef
        If SaveClient(True) AndAlso LoadClient(origClientRef) Then
            Main.MoveToScreen("ClientContact", "")
        End If

    End Sub

    ''' <summary>
    ''' Exports every client to one zip each under TempFilePath\ExportedDocuments, named from title,
    ''' first name and surname, with the client ref added when that name is already used in this
    ''' run. Each client is loaded into ClientData in turn, so the last one
    ''' processed stays loaded.
    ''' </summary>
    Private Sub SaveDocs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveDocs.Click
        ' Takes every client, unfiltered, with just the fields needed to name the files.
        Dim MyDataSet As DataSet = ClientData.GetSQLData("SELECT Client.ClientRef, Client.Title_1, Client.FirstName_1, Client.Surname_1 FROM Client", "")
        If MyDataSet Is Nothing Then
            MsgBox("Error loading client list", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If
        ' A result with no tables ends quietly without creating the folder.
        If MyDataSet.Tables.Count = 0 Then
            Exit Sub
        End If
        Dim title As Text.StringBuilder
        Dim clientRef As String
        Dim usedNames As New System.Collections.Generic.List(Of String)
        Dim row As DataRow
        IO.Directory.CreateDirectory(ClientData.DBsetting.TempFilePath & "ExportedDocuments")
        For Each row In MyDataSet.Tables(0).Rows
            clientRef = CStr(row("ClientRef"))

            'create filename based on client title/forename/surname
            title = New Text.StringBuilder
            ' The name is built as title, first name and surname with spaces between. When the
            ' surname is null, the trailing space is removed, so title T and first name F give "T
            ' F".
            If Not row("Title_1") Is DBNull.Value Then
                title.Append(row("Title_1")).Append(" ")
            End If
            If Not row("FirstName_1") Is DBNull.Value Then
                title.Append(row("FirstName_1")).Append(" ")
            End If
            If Not row("Surname_1") Is DBNull.Value Then
                title.Append(row("Surname_1"))
            ElseIf title.Length > 0 Then
                title.Remove(title.Length - 1, 1)
            End If
            ' Names are compared in lower case, so names differing only in case also get the
            ' client ref appended.
            If usedNames.Contains(title.ToString.ToLowerInvariant) Then
                title.Append(" ").Append(clientRef)
            End If
            usedNames.Add(title.ToString.ToLowerInvariant)

            Dim loadError As String = Nothing
            ' A load or export failure stops the whole run. Files already written stay in the
            ' folder.
            If Not ClientData.Load(clientRef, loadError) Then
                MessageBox.Show(loadError, "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
            If Not ClientData.Export(ClientData.DBsetting.TempFilePath & "ExportedDocuments\" & title.ToString & ".zip", True, True) Then
                MessageBox.Show("Error saving document", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
        Next
        MessageBox.Show("Export documents complete", "Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Each grid event below is forwarded to the matching GridConfig update for the current user,
    ''' with the result type passed as its integer value.
    ''' </summary>
    Private Sub CustomClientSearchGridView_CustomiseColumnsClicked(ByVal resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType) Handles CustomClientSearchGridView.CustomiseColumnsClicked
        ShowGridConfig(resultType)
    End Sub

    Private Sub CustomClientSearchGridView_GridColumnDisplayOrderChanged(ByVal resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType, ByVal ColumnName As String, ByVal NewDisplayOrder As Integer) Handles CustomClientSearchGridView.GridColumnDisplayOrderChanged
        UpdateUserGridConfigDisplayOrder(Convert.ToInt32(resultType), ColumnName, NewDisplayOrder)
    End Sub

    Private Sub CustomClientSearchGridView_GridColumnSortingChanged(ByVal resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType, ByVal ColumnName As String, ByVal NewSortType As String) Handles CustomClientSearchGridView.GridColumnSortingChanged
        UpdateUserGridConfigSort(Convert.ToInt32(resultType), ColumnName, NewSortType)
    End Sub

    Private Sub CustomClientSearchGridView_GridColumnWidthChanged(ByVal resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType, ByVal ColumnName As String, ByVal NewWidth As Integer) Handles CustomClientSearchGridView.GridColumnWidthChanged
        UpdateUserGridConfigWidth(Convert.ToInt32(resultType), ColumnName, NewWidth)
    End Sub

    Private Sub CustomClientSearchGridView_GridConfigUpdated(ByVal resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType, ByVal UpdatedConfigXML As String) Handles CustomClientSearchGridView.GridConfigUpdated
        UpdateUserGridConfig(Convert.ToInt32(resultType), UpdatedConfigXML)
    End Sub

    Private Sub CustomClientSearchGridView_GridRowDoubleClicked(ByVal selectedRowIndex As Integer, ByVal selectedDataRow As System.Data.DataRow) Handles CustomClientSearchGridView.GridRowDoubleClicked
        If OpenClient() Then
            Main.MoveToScreen("ClientContact", "")
        End If
    End Sub

    Private Sub CustomCaseSearchGridView_CustomiseColumnsClicked(ByVal resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType) Handles CustomCaseSearchGridView.CustomiseColumnsClicked
        ShowGridConfig(resultType)
    End Sub

    Private Sub CustomCaseSearchGridView_GridColumnDisplayOrderChanged(ByVal resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType, ByVal ColumnName As String, ByVal NewDisplayOrder As Integer) Handles CustomCaseSearchGridView.GridColumnDisplayOrderChanged
        UpdateUserGridConfigDisplayOrder(Convert.ToInt32(resultType), ColumnName, NewDisplayOrder)
    End Sub

    Private Sub CustomCaseSearchGridView_GridColumnSortingChanged(ByVal resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType, ByVal ColumnName As String, ByVal NewSortType As String) Handles CustomCaseSearchGridView.GridColumnSortingChanged
        UpdateUserGridConfigSort(Convert.ToInt32(resultType), ColumnName, NewSortType)
    End Sub

    Private Sub CustomCaseSearchGridView_GridColumnWidthChanged(ByVal resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType, ByVal ColumnName As String, ByVal NewWidth As Integer) Handles CustomCaseSearchGridView.GridColumnWidthChanged
        UpdateUserGridConfigWidth(Convert.ToInt32(resultType), ColumnName, NewWidth)
    End Sub

    Private Sub CustomCaseSearchGridView_GridConfigUpdated(ByVal resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType, ByVal UpdatedConfigXML As String) Handles CustomCaseSearchGridView.GridConfigUpdated
        UpdateUserGridConfig(Convert.ToInt32(resultType), UpdatedConfigXML)
    End Sub

    ''' <summary>
    ''' Reuses the open-case button handler; that handler ignores its sender and event arguments.
    ''' </summary>
    Private Sub CustomCaseSearchGridView_GridRowDoubleClicked(ByVal SelectedRowIndex As Integer, ByVal SelectedDataRow As DataRow) Handles CustomCaseSearchGridView.GridRowDoubleClicked
        btnOpenProduct_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Each wrapper adds CurrentUser.UserRef, so changes are always stored against the current
    ''' user's own config.
    ''' </summary>
    Private Sub UpdateUserGridConfig(ByVal ResultID As Integer, ByVal NewConfigXML As String)
        GridConfig.UpdateUserGridConfig(ResultID, CurrentUser.UserRef, NewConfigXML)
    End Sub

    Private Sub UpdateUserGridConfigWidth(ByVal ResultID As Integer, ByVal ColumnName As String, ByVal NewWidth As Integer)
        GridConfig.UpdateUserGridConfigWidth(ResultID, CurrentUser.UserRef, ColumnName, NewWidth)
    End Sub

    Private Sub UpdateUserGridConfigSort(ByVal ResultID As Integer, ByVal ColumnName As String, ByVal NewSortType As String)
        GridConfig.UpdateUserGridConfigSort(ResultID, CurrentUser.UserRef, ColumnName, NewSortType)
    End Sub

    Private Sub UpdateUserGridConfigDisplayOrder(ByVal ResultID As Integer, ByVal ColumnName As String, ByVal NewDisplayOrder As Integer)
        GridConfig.UpdateUserGridConfigDisplayOrder(ResultID, CurrentUser.UserRef, ColumnName, NewDisplayOrder)
    End Sub

    ''' <summary>
    ''' Opens the config dialog on the grid that matches the result type, passing both the user's
    ''' and the system's config XML. Other result types are ignored, as is the case where there is
    ''' no config file name.
    ''' </summary>
    Private Sub ShowGridConfig(ByVal resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType)
        If GetCustomGridConfigFileName.Length > 0 Then
            If resultType = GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType.Client Then
                CustomClientSearchGridView.ShowConfig(resultType, GridConfig.GetUserConfigXML(resultType, CurrentUser.UserRef), GridConfig.GetSystemConfigXML(resultType), GetCustomGridConfigFileName, False)
            ElseIf resultType = GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType.Products Then
                CustomCaseSearchGridView.ShowConfig(resultType, GridConfig.GetUserConfigXML(resultType, CurrentUser.UserRef), GridConfig.GetSystemConfigXML(resultType), GetCustomGridConfigFileName, False)
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Replays the cached client results, labelled as last search results, when a cache exists.
    ''' Otherwise it runs a fresh client search unless the settings say the list loads only on an
    ''' explicit search.
    ''' </summary>
    Private Sub LoadClientSearchResultsFromSettings()
        If g_LastClientList IsNot Nothing Then
            CustomClientSearchGridView.SearchLabelText = "Client search results :"
            CustomClientSearchGridView.ResultsLabelText = "clients found. (Last search results)"
            CustomClientSearchGridView.CustomiseLabelText = "Click here to customise results."

            CustomClientSearchGridView.AllowConfig = Not ClientData.ClientMode And Not DBsettings.isAccessDb
            If GetCustomGridConfigFileName.Length > 0 Then
                CustomClientSearchGridView.ShowResults(ClientSearchResultsPanel, g_LastClientList, GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType.Client, _
                    CurrentUser.UserRef, GridConfig.GetUserConfigXML(ResultsType.Client, CurrentUser.UserRef), GetCustomGridConfigFileName, ExportMenu)
            End If

            Me.SetGridStyle("Clients")
        ElseIf Not DBsettings.ClientListSearchOnly Then
            RunClientSearch()
        End If
    End Sub

    ''' <summary>
    ''' The timer is switched off after the load, so each Load leads to exactly one deferred load.
    ''' </summary>
    Private Sub ClientSearchTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientSearchTimer.Tick
        ' 10 seconds delay timer worked well in testing during 2 launches.  Set at 10 in case of high network activity.
        ClientSearchTimer.Interval = 10000
        LoadClientSearchResultsFromSettings()
        ClientSearchTimer.Enabled = False
    End Sub

    ''' <summary>
    ''' The import wizard is refused on an Access database. Otherwise it runs modally and is
    ''' disposed afterwards.
    ''' </summary>
    Private Sub ImportCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportCSV.Click
        If DBsettings.isAccessDb Then
            MsgBox("Function not available when using Access DB", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If
        Dim DataImportWizard As New DataImport.DataImportWizard()
        DataImportWizard.ShowDialog()
        DataImportWizard.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds StatusList with "All" first, followed by the chosen product's statuses. Index 0 is
    ''' selected again, so RunProductSearch adds no status filter until the user picks one. An
    ''' unknown product is reported and leaves only "All".
    ''' </summary>
    Private Sub pType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pType.SelectedIndexChanged
        StatusList.BeginUpdate()
        StatusList.Items.Clear()
        StatusList.Items.Add("All")
        If Me.pType.SelectedIndex > 0 Then
            Dim indx As Integer = GlobalVars.FindProductName(pType.Text)
            If indx <> -1 Then
                StatusList.Items.AddRange(GlobalVars.Products(indx).Status)
            Else
                MsgBox("Product " & pType.Text & " not found in globals.xml", MsgBoxStyle.Information, "The Key", False)
            End If
        End If
        StatusList.SelectedIndex = 0
        StatusList.EndUpdate()
    End Sub
End Class
