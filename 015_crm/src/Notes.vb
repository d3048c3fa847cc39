' A user control that lists a client's notes, filtered by checkboxes, and adds new notes to the
' client, a sale or a product. Callers set NotesContext and SalesInfoUID, then call LoadNotes.
' LoadNotes clears the filters, applies the context's defaults and any saved choices, and fills
' the text box once at the end. While this runs, IsNotesLoading stops the checkbox events from
' refreshing the text box. Adding a note goes through the Client object, saves the filter choices
' for the context and reloads.
Imports System.ComponentModel
Imports crmDBA
Public Class Notes

#Region "Private"
    Private m_ProductID As String
    Private m_ClientData As Client
    Private mReadOnly As Boolean = False

    Public Enum NotesContextEnum
        ClientContact
        ClientNotes
        ClientPersonal
        Factfind
        ProductDetails
        PipelineProducts
        ' The names the screens' designers use for the same contexts.
        Sales = Factfind
        Enquiry = Factfind
        Insurance = Factfind
        Pipeline = ClientNotes
        ClientAllCases = ClientNotes
        Portfolio = ProductDetails
    End Enum

    ''' <summary>
    ''' Read only when LoadNotes runs setup and when settings are saved, so set it before calling
    ''' LoadNotes.
    ''' </summary>
    Public Property NotesContext() As NotesContextEnum
    ''' <summary>
    ''' When read-only, this lets LoadNotes re-enable the filter panel and lets SaveNotesSettings
    ''' store filter choices.
    ''' </summary>
    Public Property AllowFilteringWhenReadOnly() As Boolean

    <DefaultValue(False)> _
Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            ' LoadNotes may re-enable the filter panel afterwards if AllowFilteringWhenReadOnly is
            ' set.
            mReadOnly = Value
            GroupAdd.Visible = Not mReadOnly
            ShowNotesForPanel.Enabled = Not mReadOnly
        End Set
    End Property

#End Region

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        If GlobalApp.CurrentUser Is Nothing Then Exit Sub

        GroupAdd.Visible = True
        Delete.Visible = GlobalApp.CurrentUser.Delete_Data
        ' Private notes are tagged with the user's branch, so the option is only offered when the
        ' user has one.
        chkPrivate.Visible = GlobalApp.CurrentUser.Branch.Length > 0
    End Sub

    ''' <summary>
    ''' Set only during LoadNotes setup, so each checkbox change there does not requery notes.
    ''' </summary>
    Private IsNotesLoading As Boolean = False
    Private m_SalesInfoUID As String = String.Empty

    <DefaultValue(""), Browsable(False)> _
    Public Property SalesInfoUID() As String
        Get
            Return m_SalesInfoUID
        End Get
        Set(ByVal value As String)
            m_SalesInfoUID = value
        End Set
    End Property

    Private Sub AddNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNote.Click
        ' Nothing happens unless the note text is non-empty and the target is one of the three
        ' known names.
        If NewNote.Text <> "" AndAlso (AddToComboBox.Text = "Client" OrElse AddToComboBox.Text = "Sale" OrElse AddToComboBox.Text = "Product") Then
            If chkText.Checked Then
                ' When texting is ticked, a note over 160 characters, or a failed send, stops the
                ' note from being saved.
                If NewNote.Text.Length > 160 Then
                    DataAccess.MsgBox("Text message can only be a maximum of 160 letters", MsgBoxStyle.Information, "The Key")
                    Exit Sub
                Else
                    Dim send As Boolean = GlobalApp.SendTextMessage("", NewNote.Text)
                    If Not send Then
                        Exit Sub
                    End If
                End If
            End If
            ' A private note carries the user's branch and a normal note carries an empty branch.
            Dim SelectedBranch As String = IIf(chkPrivate.Checked, GlobalApp.CurrentUser.Branch, String.Empty)
            ' The target sets which IDs go with the note: Client passes neither, Sale passes the
            ' sale UID, Product passes both the product ID and the sale UID.
            If AddToComboBox.Text = "Client" Then
                m_ClientData.AddNote(NewNote.Text, "", SelectedBranch, "", "")
            ElseIf AddToComboBox.Text = "Sale" Then
                m_ClientData.AddNote(NewNote.Text, "", SelectedBranch, "", m_SalesInfoUID)
            ElseIf AddToComboBox.Text = "Product" Then
                m_ClientData.AddNote(NewNote.Text, m_ProductID, SelectedBranch, "", m_SalesInfoUID)
            End If

            NewNote.Text = ""
            If chkPrivate.Checked = True Then
                chkPrivate.Checked = False
            End If
            If chkText.Checked = True Then
                chkText.Checked = False
            End If


            ' Must come before the reload, because LoadNotes resets the checkboxes and reapplies
            ' saved settings; otherwise older saved choices would replace the current ones.
            SaveNotesSettings()

            LoadNotes(m_ClientData, m_ProductID)
        End If
    End Sub

    Public Overloads Sub LoadNotes(ByRef clientData As Client, Optional ByVal productid As String = "")
        m_ClientData = clientData

        IsNotesLoading = True
        m_ProductID = productid

        If _AllowFilteringWhenReadOnly = True And mReadOnly = True Then
            ShowNotesForPanel.Enabled = True
        End If

        ' Delete is hidden offline; PopulateProductNotesTextBox may hide it further but never
        ' shows it.
        Delete.Visible = GlobalApp.WorkingOffline = False

        SetUpNotesControl()

        ' Cleared before the single populate call, or that call would exit at once.
        IsNotesLoading = False

        PopulateProductNotesTextBox()
    End Sub

    Private Sub Notes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If m_ClientData Is Nothing Then Exit Sub

        chkPrivate.Visible = Not m_ClientData.ClientMode

        ' A provider of none keeps the text option hidden.
        If CInt(GlobalApp.User.GetValue("SMS_Provider", "0")) <> crmLinks.SMSProvider.none Then
            chkText.Visible = Not m_ClientData.ClientMode
        Else
            chkText.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Every filter checkbox refreshes the list, except while LoadNotes is setting them up.
    ''' </summary>
    Private Sub ShowNotesFor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TasksCheckBox.CheckedChanged, SystemCheckBox.CheckedChanged, SaleCheckBox.CheckedChanged, ProductCheckBox.CheckedChanged, ClientCheckBox.CheckedChanged
        PopulateProductNotesTextBox()
    End Sub

    Private Sub PopulateProductNotesTextBox()
        If IsNotesLoading Then Exit Sub

        ' A product or sale scope passes both IDs to the filtered overload; with neither, notes
        ' for the whole client are fetched.
        If m_ProductID.Length > 0 Or m_SalesInfoUID.Length > 0 Then
            ProductNotes.Text = m_ClientData.GetNotes(ClientCheckBox.Checked, SaleCheckBox.Checked, ProductCheckBox.Checked, TasksCheckBox.Checked, SystemCheckBox.Checked, GlobalApp.CurrentUser.Branch, m_ProductID, m_SalesInfoUID)
        Else
            ProductNotes.Text = m_ClientData.GetNotes(ClientCheckBox.Checked, SaleCheckBox.Checked, ProductCheckBox.Checked, TasksCheckBox.Checked, SystemCheckBox.Checked, GlobalApp.CurrentUser.Branch)
        End If


        ' This only ever shows the text option, never hides it.
        If GlobalApp.GetSMSProvider <> crmLinks.SMSProvider.none Then
            chkText.Visible = Not m_ClientData.ClientMode
        End If

        ' GetChanges returns Nothing when no rows are in that state, so Delete is enabled only if
        ' at least one note row is unchanged or newly added.
        Delete.Enabled = (Not m_ClientData.DB.Notes.GetChanges(DataRowState.Unchanged) Is Nothing) OrElse (Not m_ClientData.DB.Notes.GetChanges(DataRowState.Added) Is Nothing)

        If GlobalApp.ClientData.ClientMode Then
            Delete.Visible = False
        End If

        If Not GlobalApp.CurrentUser Is Nothing AndAlso Not GlobalApp.CurrentUser.Delete_Data Then
            Delete.Visible = False
        End If

    End Sub

    Private Sub SetUpNotesControl()
        ResetCheckBoxes()

        ' The three client contexts share one setup.
        Select Case _NotesContext

            Case NotesContextEnum.ClientContact, NotesContextEnum.ClientNotes, NotesContextEnum.ClientPersonal
                SetupNotesForClient()

            Case NotesContextEnum.Factfind
                SetupNotesForFactFind()

            Case NotesContextEnum.ProductDetails
                SetupNotesForProductDetails()

            Case NotesContextEnum.PipelineProducts
                SetupNotesForPipelineProducts()

        End Select

        ' DisplayTasksInNotes is used once: it is cleared after it ticks Tasks, while
        ' LogCaseAccessInNotes stays set. Both run before the saved settings, which can override
        ' them.
        If GlobalApp.User.GetValue("DisplayTasksInNotes", "") = "True" Then
            TasksCheckBox.Checked = True
            GlobalApp.User.SetValue("DisplayTasksInNotes", String.Empty)
        End If

        If GlobalApp.User.GetValue("LogCaseAccessInNotes", "") = "True" Then
            SystemCheckBox.Checked = True
        End If

        ApplySavedNotesSettings()

    End Sub

    Private Sub ApplySavedNotesSettings()
        ' In client mode the filters are locked and saved choices are ignored, so the context
        ' defaults stay.
        If m_ClientData.ClientMode Then
            ShowNotesForPanel.Enabled = False
            Exit Sub
        End If

        ' The section name is the context name plus "Notes", e.g. Factfind gives "FactfindNotes",
        ' stored under the "thekey" application settings.
        Dim strContext As String = _NotesContext.ToString & "Notes"

        Dim strgetsetting As String = GetSetting("thekey", strContext, "ClientChecked", String.Empty)
        ' An empty value means nothing was saved, so the context default stays; saved values are
        ' "True"/"False" strings that CBool converts.
        If Not strgetsetting.Equals(String.Empty) Then
            ClientCheckBox.Checked = CBool(GetSetting("thekey", strContext, "ClientChecked", ""))
        End If

        strgetsetting = GetSetting("thekey", strContext, "SaleChecked", String.Empty)
        If Not strgetsetting.Equals(String.Empty) Then
            SaleCheckBox.Checked = CBool(GetSetting("thekey", strContext, "SaleChecked", ""))
        End If


        strgetsetting = GetSetting("thekey", strContext, "ProductChecked", String.Empty)
        If Not strgetsetting.Equals(String.Empty) Then
            ProductCheckBox.Checked = CBool(GetSetting("thekey", strContext, "ProductChecked", ""))
        End If


        strgetsetting = GetSetting("thekey", strContext, "TasksChecked", String.Empty)
        If Not strgetsetting.Equals(String.Empty) Then
            TasksCheckBox.Checked = CBool(GetSetting("thekey", strContext, "TasksChecked", ""))
        End If


        strgetsetting = GetSetting("thekey", strContext, "SystemChecked", String.Empty)
        If Not strgetsetting.Equals(String.Empty) Then
            SystemCheckBox.Checked = CBool(GetSetting("thekey", strContext, "SystemChecked", ""))
        End If
    End Sub

    Public Sub SaveNotesSettings()
        ' Read-only without filtering, or client mode, or a read-only client, keeps the stored
        ' choices unchanged.
        If [ReadOnly] = True And AllowFilteringWhenReadOnly = False Then
            Exit Sub
        End If

        If m_ClientData Is Nothing Then Exit Sub
        If m_ClientData.ClientMode Then Exit Sub
        If m_ClientData.ClientReadOnly Then Exit Sub

        Dim strContext As String = _NotesContext.ToString & "Notes"
        SaveSetting("thekey", strContext, "ClientChecked", ClientCheckBox.Checked.ToString)
        SaveSetting("thekey", strContext, "SaleChecked", SaleCheckBox.Checked.ToString)
        SaveSetting("thekey", strContext, "ProductChecked", ProductCheckBox.Checked.ToString)
        SaveSetting("thekey", strContext, "TasksChecked", TasksCheckBox.Checked.ToString)
        SaveSetting("thekey", strContext, "SystemChecked", SystemCheckBox.Checked.ToString)

    End Sub

    ''' <summary>
    ''' The changes raise CheckedChanged, but the loading flag stops any refresh.
    ''' </summary>
    Private Sub ResetCheckBoxes()
        ClientCheckBox.Checked = False
        SaleCheckBox.Checked = False
        ProductCheckBox.Checked = False
        TasksCheckBox.Checked = False
        SystemCheckBox.Checked = False
    End Sub

    Private Sub SetupNotesForClient()
        ClientCheckBox.Checked = True
        SaleCheckBox.Checked = True
        ProductCheckBox.Checked = True
        ' Removing an item that is not in the list does nothing.
        AddToComboBox.Items.Remove("Sale")
        AddToComboBox.Items.Remove("Product")
        AddToComboBox.SelectedItem = "Client"
    End Sub

    Private Sub SetupNotesForFactFind()
        ClientCheckBox.Checked = True
        SaleCheckBox.Checked = True
        ProductCheckBox.Checked = False
        AddToComboBox.Items.Remove("Product")
        AddToComboBox.SelectedItem = "Sale"
    End Sub

    Private Sub SetupNotesForProductDetails()
        ClientCheckBox.Checked = True
        SaleCheckBox.Checked = True
        ProductCheckBox.Checked = True
        ' All three targets stay available, with Product selected.
        AddToComboBox.SelectedItem = "Product"
    End Sub

    ''' <summary>
    ''' Only the filters are preset; the target selection is left as it was.
    ''' </summary>
    Private Sub SetupNotesForPipelineProducts()
        ClientCheckBox.Checked = True
        SaleCheckBox.Checked = True
        ProductCheckBox.Checked = True
    End Sub

    Private Sub Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delete.Click
        ' The list is refreshed only when the dialog returns OK; Using disposes the dialog either
        ' way.
        Using frmnotes As New DeleteNotes
            If frmnotes.ShowDialog = Windows.Forms.DialogResult.OK Then
                PopulateProductNotesTextBox()
            End If
        End Using
    End Sub

End Class
