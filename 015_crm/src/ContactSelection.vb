''' <summary>
''' A search form for contacts of one type. It lists the results in a customisable grid and lets the
''' user pick, open, create, copy or delete a contact. RefreshScreen runs the search from the filter
''' boxes and m_contactType, passes the DataSet to the grid, and adds any new branch names to the
''' branch combo. The Select button, a row double-click and View Products all go through
''' OpenContact, which reads ContactRef from the grid's current row. Callers set ContactType, and
''' optionally SelectOnly or ViewAllContactTypes, then read ContactRef, ContactName and
''' NewContactAdded once ContactSelected is raised.
''' </summary>
Public Class ContactSelection

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' m_ContactRef and m_ContactName hold the last contact chosen or created and are read back
    ''' through ContactRef and ContactName. m_contactType is the type filter, used both by the
    ''' search and by GlobalApp.OpenContact.
    ''' </summary>
    Dim m_ContactRef, m_contactType, m_ContactName As String

    ''' <summary>
    ''' Carries no arguments, so listeners read ContactRef, ContactName and NewContactAdded after it
    ''' fires. It is not raised when OpenContact shows the work dialog.
    ''' </summary>
    Public Event ContactSelected()
    ''' <summary>
    ''' Chooses the status the search asks for: "Active" while False, "All" while True.
    ''' </summary>
    Private m_ViewAllContactTypes As Boolean = False

    ''' <summary>
    ''' When True, OpenContact only records the row's ref and name and raises ContactSelected,
    ''' without opening the contact.
    ''' </summary>
    Private m_SelectOnly As Boolean
    ''' <summary>
    ''' Built as CustomisableDataGridView but held through the interface. WithEvents lets the
    ''' handlers in the Custom Grid Events region receive its column, config and row events.
    ''' </summary>
    Private WithEvents CustomContactsGridView As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.ICustomisableGrid = New GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomisableDataGridView


    Private mReadOnly As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' The setter applies the flag at once through ScreenUtils.SetReadOnly to this form and
            ' the listed controls. The getter only returns the stored value.
            ScreenUtils.SetReadOnly(mReadOnly, Me, GroupBox1, Me.ContactsResultsPanel, Me.ViewProducts, Me.SelectContact)
        End Set
    End Property


    Private Sub NewContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewContact.Click
        ' Only the Cobalt version checks introducer permission, and only when this screen is
        ' filtering on the "Introducer" type.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Cobalt AndAlso (GlobalApp.CurrentUser.CanAssignIntroducer = False And m_contactType = "Introducer") Then
            crmDBA.DataAccess.MsgBox("you do do not have permission to create introducers", MsgBoxStyle.Information, "The Key")
            Exit Sub
        End If
        ' An empty ref with CanEdit True asks GlobalApp.OpenContact for a new contact. On success
        ' the new contact's ref and name come from GlobalApp.Contacts, and NewContactAdded is set
        ' before the event so listeners can tell a creation from a selection.
        If ViewContact("", True) = True Then
            m_ContactRef = GlobalApp.Contacts.ContactRef
            m_ContactName = GlobalApp.Contacts.ContactName
            Me.NewContactAdded = True
            RaiseEvent ContactSelected()
        End If

    End Sub
    ''' <summary>
    ''' Returns True only when GlobalApp.OpenContact succeeds, after reloading the results.
    ''' Otherwise it falls through and returns the Boolean default, False.
    ''' </summary>
    Private Function ViewContact(ByVal ContactRef As String, ByVal CanEdit As Boolean) As Boolean
        If GlobalApp.OpenContact(ContactRef, m_contactType, CanEdit) = True Then
            RefreshScreen()
            Return True
        End If
    End Function
    Private Sub RefreshScreen()
        Dim ds As DataSet
        ds = GlobalApp.Contacts.SearchForContacts(m_contactType, CompanyNameSearch.Text, PostCode.Text, txtContactName.Text, cboBranch.Text, IIf(m_ViewAllContactTypes, "All", "Active"), txtContactReference.Text)
        ' A Nothing DataSet stops here, before the grid or the branch combo is touched, so the
        ' previous results stay on screen.
        If ds Is Nothing Then
            crmDBA.DataAccess.MsgBox("Unable to retrive data, please check you network connection", MsgBoxStyle.Information, "The Key")
            Exit Sub
        End If

        Dim Branch As String
        Dim Data As String

        'render data
        Const ResultTypeConst As Int32 = GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType.eAccountSearch

        CustomContactsGridView.SearchLabelText = m_contactType & " contacts :"
        CustomContactsGridView.ResultsLabelText = "contact(s) found."
        CustomContactsGridView.CustomiseLabelText = "Click here to customise results."
        ' Column customisation is offered only outside client mode and only when the database is
        ' not Access.
        CustomContactsGridView.AllowConfig = Not GlobalApp.ClientData.ClientMode AndAlso GlobalApp.DBsettings.isAccessDb = False

        ' Without a grid config file name the grid is not given the new DataSet, but the branch
        ' loop below still reads ds.
        If GlobalApp.GetCustomGridConfigFileName.Length > 0 Then
            CustomContactsGridView.ShowResults(Me.ContactsResultsPanel, ds, ResultTypeConst, GlobalApp.CurrentUser.UserRef, GlobalApp.GridConfig.GetUserConfigXML(ResultTypeConst, GlobalApp.CurrentUser.UserRef), GlobalApp.GetCustomGridConfigFileName, Nothing)
        End If

        Dim customisedData As Object
        customisedData = CustomContactsGridView.CustomisedDataView
        GridStyles.SetGridStyle(customisedData)

        'Code added to populate branch combo with favs

        Dim dataRow As DataRow
        Dim Currentvalue As String

        ' Keeps the typed branch text so it can be put back after items are added to the combo.
        Branch = Me.cboBranch.Text
        ' Adds each non-null contact_branch not yet listed, comparing trimmed lower-case text. For
        ' example, "North " is skipped when "north" is already an item. The value added is the
        ' untrimmed original.
        For Each dataRow In ds.Tables(0).Rows
            If IsDBNull(dataRow("contact_branch")) = False Then
                Data = CStr(dataRow("contact_branch"))
                Currentvalue = Data.ToString.Trim.ToLower
                Dim ExistingBranches As String
                For Each ExistingBranches In cboBranch.Items
                    If ExistingBranches.Trim.ToLower = Currentvalue Then
                        ' Clearing Currentvalue marks a match. A branch that is blank after
                        ' trimming also ends up empty, so it is never added.
                        Currentvalue = ""
                        Exit For
                    End If
                Next ExistingBranches
                If Currentvalue <> "" Then cboBranch.Items.Add(Data)
            End If
        Next
        cboBranch.Text = Branch

    End Sub
    ''' <summary>
    ''' Setting the type also retitles the form, for example "Search: Introducer", but does not run
    ''' a search by itself.
    ''' </summary>
    Public Property ContactType() As String
        Get
            Return m_contactType
        End Get
        Set(ByVal Value As String)
            m_contactType = Value
            Me.Text = "Search: " & m_contactType
        End Set
    End Property

    ''' <summary>
    ''' ContactRef and ContactName have no declared type, so they return Object wrapping the stored
    ''' strings.
    ''' </summary>
    Public ReadOnly Property ContactRef()
        Get
            Return m_ContactRef
        End Get

    End Property
    Public ReadOnly Property ContactName()
        Get
            Return m_ContactName
        End Get

    End Property
    Public Property SelectOnly() As Boolean
        Get
            Return m_SelectOnly
        End Get
        Set(ByVal Value As Boolean)
            m_SelectOnly = Value
        End Set
    End Property

    ''' <summary>
    ''' Resets the branch filter to "All". False hides the type chooser and searches at once. True
    ''' selects the first type, which fires ConType_SelectedIndexChanged, and so a search, when the
    ''' index actually changes; it also shows View Products.
    ''' </summary>
    Public Sub ViewAllContactTypes(ByVal Value As Boolean)

        m_ViewAllContactTypes = Value
        cboBranch.Text = "All"
        If m_ViewAllContactTypes = False Then
            ConType.Visible = False
            LabelType.Visible = False
            RefreshScreen()
        Else
            ConType.SelectedIndex = 0
            ViewProducts.Visible = True
        End If

    End Sub

    Private Sub SelectContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectContact.Click
        OpenContact()
    End Sub
    ''' <summary>
    ''' Starts from the user's CanEditContactsAfterCreation. Only under eMBProduction does the
    ''' selected row lower it: a Type of "Introducer", or a True Introducer column, makes the result
    ''' False.
    ''' </summary>
    Private Function CanEditContact() As Boolean
        Dim CanEdit As Boolean = True
        CanEdit = GlobalApp.CurrentUser.CanEditContactsAfterCreation

        If GlobalApp.User.UserSettings.GetCDversion() = crmDBA.SystemInfo.UserSettings.eCDversion.eMBProduction Then
            'need to add check for introducer control locking
            Dim ContactsResultsView As System.Windows.Forms.DataGridView = CType(CustomContactsGridView.CustomisedDataView, System.Windows.Forms.DataGridView)
            ' AndAlso keeps the string comparison from running when the grid value is DBNull.
            If Not IsDBNull(CustomContactsGridView.GetValueFromGrid(Of String)("Type")) AndAlso CustomContactsGridView.GetValueFromGrid(Of String)("Type") = "Introducer" Then
                CanEdit = False
            ElseIf Not IsDBNull(CustomContactsGridView.GetValueFromGrid(Of Boolean)("Introducer")) AndAlso CustomContactsGridView.GetValueFromGrid(Of Boolean)("Introducer") Then
                CanEdit = False
            End If
            ContactsResultsView = Nothing

        End If
        Return CanEdit
    End Function
    Public Sub OpenContact(Optional ByVal ViewWork As Boolean = False)


        ' Any failure reading ContactRef from the grid, such as no current row, shows "No item
        ' selected" and returns without raising ContactSelected.
        Try
            m_ContactRef = CustomContactsGridView.GetValueFromGrid(Of String)("ContactRef")
        Catch ex As Exception
            crmDBA.DataAccess.MsgBox("No item selected", MsgBoxStyle.Information, "The Key")
            Exit Sub
        End Try
        If ViewWork = True Then
            ' Shows the contact's work modally. Nothing is recorded beyond m_ContactRef and no
            ' event is raised.
            Dim c As New ContactsWork(m_ContactRef)
            c.ShowDialog()
            c.Close()
            c = Nothing
        Else
            If m_SelectOnly = True Then

                ' Builds branch, a CRLF, then name, each passed through dbnonull. For example,
                ' branch "North" and name "Smith" give "North", a line break, "Smith". If the
                ' branch read throws InvalidCastException, the name stands alone.
                m_ContactName = ""
                Try
                    m_ContactName = crmDBA.DataAccess.dbnonull(CustomContactsGridView.GetValueFromGrid(Of String)("contact_branch")) + vbCrLf
                Catch e As InvalidCastException
                    'No branch
                End Try
                m_ContactName += crmDBA.DataAccess.dbnonull(CustomContactsGridView.GetValueFromGrid(Of String)("Contact_Name"))
                RaiseEvent ContactSelected()
            Else
                ' Edit rights come from CanEditContact for the current row. ContactSelected is
                ' raised whether or not ViewContact succeeded.
                ViewContact(m_ContactRef, CanEditContact())
                RaiseEvent ContactSelected()

            End If
        End If

    End Sub

    Private Sub Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Search.Click
        RefreshScreen()
    End Sub

    Private Sub ConType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConType.SelectedIndexChanged
        ' Going through the ContactType property retitles the form before the new search runs.
        ContactType = ConType.Text
        RefreshScreen()
    End Sub

    Private Sub ViewProducts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewProducts.Click
        OpenContact(True)
    End Sub

    Private Sub ContactSelection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no current user, none of the visibility rules below are applied.
        If IsNothing(GlobalApp.CurrentUser) Then Exit Sub
        ' Copy is shown when the read-only flag is null or False. Delete additionally needs
        ' Delete_Data and an online session. A read-only user instead loses New.
        If GlobalApp.CurrentUser.IsReadOnly_Access_To_Client_DataNull OrElse GlobalApp.CurrentUser.ReadOnly_Access_To_Client_Data = False Then
            CopyContact.Visible = True
            If GlobalApp.CurrentUser.Delete_Data And GlobalApp.WorkingOffline = False Then
                cmdDelete.Visible = True
            End If
        Else
            NewContact.Visible = False
        End If

        ' Under eMBProduction the contact reference filter is hidden.
        If GlobalApp.User.UserSettings.GetCDversion() = crmDBA.SystemInfo.UserSettings.eCDversion.eMBProduction Then
            Me.lblContactReference.Visible = False
            Me.txtContactReference.Visible = False
        End If

        'If we're in the offline mode the Operations Normaly availible through transfers to 
        'and from main servers are suspended as such the transfer to the main server while offline
        'hence we do not need the fuctionality to create contacts while in offline mode
        If GlobalApp.WorkingOffline = True Then
            ' Offline mode hides New and Copy even if the permission checks above showed them.
            NewContact.Visible = False
            CopyContact.Visible = False
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            m_ContactRef = CustomContactsGridView.GetValueFromGrid(Of String)("ContactRef")
        Catch ex As Exception
            crmDBA.DataAccess.MsgBox("No item selected", MsgBoxStyle.Information, "The Key")
            Exit Sub
        End Try

        ' Deletion happens only after a Yes answer, and the results are then reloaded so the row
        ' disappears.
        If crmDBA.DataAccess.MsgBox("Are you sure you want delete this contact?", MsgBoxStyle.YesNo, "The Key") = MsgBoxResult.Yes Then
            GlobalApp.Contacts.DeleteContact(m_ContactRef)
            RefreshScreen()
        End If
    End Sub

    Private Sub CopyContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyContact.Click
        Try
            m_ContactRef = CustomContactsGridView.GetValueFromGrid(Of String)("ContactRef")
        Catch ex As Exception
            crmDBA.DataAccess.MsgBox("No item selected", MsgBoxStyle.Information, "The Key")
            Exit Sub
        End Try

        ' After a Yes answer the copy is made from the selected ref and the results are reloaded
        ' so the new contact can appear.
        If crmDBA.DataAccess.MsgBox("Are you sure you want to copy this contact to a new contact", MsgBoxStyle.YesNo, "The Key") = MsgBoxResult.Yes Then
            GlobalApp.Contacts.CopyToNewContactFromContact(m_ContactRef)
            RefreshScreen()
        End If

    End Sub


#Region " Custom Grid Events "

    Private Sub CustomContactsGridView_CustomiseColumnsClicked(ByVal resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType) Handles CustomContactsGridView.CustomiseColumnsClicked
        If GlobalApp.GetCustomGridConfigFileName.Length > 0 Then
            ' Opens the column editor with both the user's and the system's config XML, and only
            ' when a grid config file name exists.
            CustomContactsGridView.ShowConfig(resultType, GlobalApp.GridConfig.GetUserConfigXML(resultType, GlobalApp.CurrentUser.UserRef), GlobalApp.GridConfig.GetSystemConfigXML(resultType), GlobalApp.GetCustomGridConfigFileName, False)
        End If
    End Sub


    Private Sub CustomContactsGridView_GridColumnDisplayOrderChanged(ByVal resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType, ByVal ColumnName As String, ByVal NewDisplayOrder As Integer) Handles CustomContactsGridView.GridColumnDisplayOrderChanged
        ' Each layout change is saved at once against the current user and result type, so the
        ' next ShowResults call picks it up.
        GlobalApp.GridConfig.UpdateUserGridConfigDisplayOrder(resultType, GlobalApp.CurrentUser.UserRef, ColumnName, NewDisplayOrder)
    End Sub
    Private Sub CustomContactsGridView_GridColumnSortingChanged(ByVal resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType, ByVal ColumnName As String, ByVal NewSortType As String) Handles CustomContactsGridView.GridColumnSortingChanged
        GlobalApp.GridConfig.UpdateUserGridConfigSort(resultType, GlobalApp.CurrentUser.UserRef, ColumnName, NewSortType)
    End Sub
    Private Sub CustomContactsGridView_GridColumnWidthChanged(ByVal resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType, ByVal ColumnName As String, ByVal NewWidth As Integer) Handles CustomContactsGridView.GridColumnWidthChanged
        GlobalApp.GridConfig.UpdateUserGridConfigWidth(resultType, GlobalApp.CurrentUser.UserRef, ColumnName, NewWidth)
    End Sub
    Private Sub CustomContactsGridView_GridConfigUpdated(ByVal resultType As GalnoRix.TheKey.Client.UI.UserControls.CustomGrid.CustomGridResultType, ByVal UpdatedConfigXML As String) Handles CustomContactsGridView.GridConfigUpdated
        GlobalApp.GridConfig.UpdateUserGridConfig(resultType, GlobalApp.CurrentUser.UserRef, UpdatedConfigXML)
    End Sub

    Private Sub CustomContactsGridView_GridRowClicked(ByVal SelectedRowIndex As Integer, ByVal SelectedDataRow As System.Data.DataRow) Handles CustomContactsGridView.GridRowClicked
        ' Enables Delete and Copy only when CanEditContact allows it for the clicked row. With no
        ' rows, the buttons keep their previous state.
        If CType(CustomContactsGridView.CustomisedDataView, System.Windows.Forms.DataGridView).RowCount > 0 Then
            If CanEditContact() Then
                cmdDelete.Enabled = True
                CopyContact.Enabled = True
            Else
                cmdDelete.Enabled = False
                CopyContact.Enabled = False
            End If
        End If
    End Sub
    Private Sub CustomContactsGridView_GridRowDoubleClicked(ByVal SelectedRowIndex As Integer, ByVal SelectedDataRow As System.Data.DataRow) Handles CustomContactsGridView.GridRowDoubleClicked
        ' A double-click behaves the same as the Select button.
        OpenContact()
    End Sub

#End Region
#Region " Custom Grid Vars "

    ''' <summary>
    ''' Set True by NewContact_Click; nothing in this class sets it back to False.
    ''' </summary>
    Private m_NewContactAdded As Boolean
    Public Property NewContactAdded() As Boolean
        Get
            Return m_NewContactAdded
        End Get
        Set(ByVal Value As Boolean)
            m_NewContactAdded = Value
        End Set
    End Property

#End Region

End Class
