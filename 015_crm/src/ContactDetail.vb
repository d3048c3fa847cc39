Option Strict Off
Option Explicit On
Public Class ContactDetail

    Dim m_contactType As String
    ''' <summary>
    ''' Becomes True in LoadData for users with read-only client-data access, for working offline,
    ''' or for an existing introducer under Cobalt when the user cannot assign introducers. Once it
    ''' is True, LoadData makes the form read-only and CheckDataIsValid enables OK whatever the
    ''' field contents.
    ''' </summary>
    Dim DisableAllControls As Boolean

	Public Sub New()
		MyBase.New()
        InitializeComponent()

        ' Users limited to their branch or their own work get a single fixed entry holding their
        ' own branch. Everyone else gets the full list from FillBranchCombo. LoadData later writes
        ' the row's branch into Branch.Text.
        If (GlobalApp.CurrentUser.View_BranchWorkOnly = True) Or (GlobalApp.CurrentUser.View_OwnWorkOnly = True) Then
            Branch.Items.Add(GlobalApp.CurrentUser.Branch)
            Branch.Enabled = False
        Else
            GlobalApp.User.FillBranchCombo(Branch)
        End If
	End Sub

    ''' <summary>
    ''' The setter also sets the caption and the type selector. "Introducer" shows the selector,
    ''' ticks Intro and locks it. "All" shows the selector but leaves it blank. Any other value,
    ''' "Introducer" included, is written into TypeList.Text. Other values leave the selector's
    ''' visibility as designed.
    ''' </summary>
    Public Property ContactType() As String
        Get
            Return m_contactType
        End Get
        Set(ByVal Value As String)
            m_contactType = Value
            Text = "Contact: " & m_contactType
            If (m_contactType = "Introducer") Then
                LabelType.Visible = True
                TypeList.Visible = True
                Intro.Checked = True
                Intro.Enabled = False
            End If
            If (m_contactType = "All") Then
                LabelType.Visible = True
                TypeList.Visible = True
            Else
                TypeList.Text = m_contactType
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reading this property checks TabPage1 only, while setting it switches both tabs.
    ''' CheckDataIsValid uses TabPage1.Enabled, so False keeps OK disabled unless DisableAllControls
    ''' is set.
    ''' </summary>
    Public Property CanEdit() As Boolean
        Get
            Return TabPage1.Enabled
        End Get
        Set(ByVal Value As Boolean)
            TabPage1.Enabled = Value
            TabPage2.Enabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies the row into the controls, then applies permission rules in order. The final
    ''' DisableAllControls check runs after the Cobalt edit-after-creation branch, so an earlier
    ''' read-only reason or offline working overrides SetReadOnly(False).
    ''' </summary>
    Public Sub LoadData(ByVal ContactRow As crmDBA.ContactData.ContactsRow)
        TypeList.Text = ContactRow.Type
        ' Under Lanvalor, an existing Introducer keeps its type locked, and any other type loses
        ' the "Introducer" choice. ContactEdit_Load repeats this rule against whatever
        ' TypeList.Text holds then.
        If GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor Then
            If (TypeList.Text = "Introducer") Then
                TypeList.Enabled = False
            Else
                TypeList.Items.Remove("Introducer")
            End If
        End If
        If GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then
            CompName.MaxLength = 100
        End If
        Contact_Name.Text = ContactRow.Contact_Name
        CompName.Text = ContactRow.Company_Name
        Tel.Text = ContactRow.Tel_No
        Fax.Text = ContactRow.Fax
        Email.Text = ContactRow.Email
        Mobile.Text = ContactRow.Mobile
        Web.Text = ContactRow.Web
        Notes.Text = ContactRow.Notes
        txtContactReference.Text = ContactRow.ContactReference
        ' A null or empty status is shown as "Active", so SaveData writes "Active" back for such
        ' rows.
        If ContactRow.IsStatusNull OrElse ContactRow.Status = "" Then
            cboStatus.Text = "Active"
        Else
            cboStatus.Text = ContactRow.Status
        End If
        ' The handler is called directly because Intro may already be unchecked, and then
        ' CheckedChanged would not fire to disable IntroducerFields.
        If ContactRow.Introducer Then
            Intro.Checked = True
        Else
            Intro_CheckedChanged(Nothing, Nothing)
        End If
        Username.Text = ContactRow.Online_username
        Password.Text = ContactRow.Online_password
        IntroducerCategory.SelectedItem = ContactRow.Introducer_Category
        ' Null commission columns leave the boxes' current text untouched rather than clearing
        ' them.
        If Not ContactRow.IsCommission_SplitNull Then Commission.Text = ContactRow.Commission_Split.ToString
        If Not ContactRow.IsCommission_ValueNull Then txtCashValue.Text = ContactRow.Commission_Value.ToString
        BranchName.Text = ContactRow.Contact_Branch
        Address.Line1.Text = ContactRow.Address_Line1
        Address.Line2.Text = ContactRow.Address_Line2
        Address.Line3.Text = ContactRow.Address_Line3
        Address.Line4.Text = ContactRow.Address_Line4
        Address.PostCode = ContactRow.Post_Code
        Branch.Text = ContactRow.Branch

        If Not GlobalApp.CurrentUser Is Nothing Then
            ' A null ReadOnly_Access_To_Client_Data column counts as no restriction.
            If Not GlobalApp.CurrentUser.IsReadOnly_Access_To_Client_DataNull() AndAlso GlobalApp.CurrentUser.ReadOnly_Access_To_Client_Data = True Then
                DisableAllControls = True
            End If
        End If

        ' Under Cobalt without CanAssignIntroducer, the introducer controls are locked. An
        ' introducer contact also makes the whole form read-only, while a non-introducer stays
        ' editable.
        If GlobalApp.User.UserSettings().GetCDversion() = crmDBA.SystemInfo.UserSettings.eCDversion.Cobalt AndAlso GlobalApp.CurrentUser.CanAssignIntroducer = False Then
            Intro.Enabled = False
            IntroducerFields.Enabled = False
            DisableAllControls = DisableAllControls OrElse Intro.Checked
        End If

        If GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Cobalt Then
            ' A null CanEditContactsAfterCreation column is treated as permission to edit.
            If Not GlobalApp.CurrentUser.IsCanEditContactsAfterCreationNull AndAlso Not GlobalApp.CurrentUser.CanEditContactsAfterCreation Then
                ScreenUtils.SetReadOnly(True, Me, OKButton)
            Else
                ScreenUtils.SetReadOnly(False, Me, OKButton)
            End If
        End If

        If GlobalApp.WorkingOffline Then
            DisableAllControls = True
        End If

        If DisableAllControls Then
            ScreenUtils.SetReadOnly(True, Me, OKButton)
        End If
    End Sub

    ''' <summary>
    ''' TabPage2 is kept only when DBsettings.Method is "WS". The closing Validate and
    ''' CheckDataIsValid calls set error icons and OK state from the current contents before the
    ''' user types.
    ''' </summary>
    Private Sub ContactEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If GlobalApp.DBsettings.Method <> "WS" Then
            TabControl1.TabPages.Remove(TabPage2)
        End If
        If GlobalApp.User.UserSettings().GetCDversion() = crmDBA.SystemInfo.UserSettings.eCDversion.Cobalt Then
            If GlobalApp.CurrentUser.CanAssignIntroducer = False Then
                Intro.Enabled = False
                IntroducerFields.Enabled = False
            End If
        End If
        ' The label suffix comes from the "UserGroupingLabel" user setting, defaulting to
        ' "Branch/Team".
        lblBranchTeamRestrict.Text = "Restrict access to " & GlobalApp.User.GetValue("UserGroupingLabel", "Branch/Team")
        If GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor Then
            lblContactReference.Visible = False
            txtContactReference.Visible = False
            If (TypeList.Text = "Introducer") Then
                TypeList.Enabled = False
            Else
                TypeList.Items.Remove("Introducer")
            End If
            ' Under Lanvalor, the introducer controls are locked even for users who may assign
            ' introducers.
            Intro.Enabled = False
            IntroducerFields.Enabled = False
        End If

        Validate()
        CheckDataIsValid()
    End Sub

    ''' <summary>
    ''' Writes every editable control back to the row through the DataAccess helpers, using the
    ''' column names as strings. Commission text is passed unparsed, and conversion is left to
    ''' updateNumeric.
    ''' </summary>
    Public Sub SaveData(ByVal ContactRow As crmDBA.ContactData.ContactsRow)
        crmDBA.DataAccess.updateString(ContactRow, "Contact_Name", Contact_Name.Text)
        crmDBA.DataAccess.updateString(ContactRow, "Company_Name", CompName.Text)
        crmDBA.DataAccess.updateString(ContactRow, "Tel_No", Tel.Text)
        crmDBA.DataAccess.updateString(ContactRow, "Fax", Fax.Text)
        crmDBA.DataAccess.updateString(ContactRow, "Email", Email.Text)
        crmDBA.DataAccess.updateString(ContactRow, "Mobile", Mobile.Text)
        crmDBA.DataAccess.updateString(ContactRow, "Web", Web.Text)
        crmDBA.DataAccess.updateString(ContactRow, "Notes", Notes.Text)
        crmDBA.DataAccess.updateBoolean(ContactRow, "Introducer", Intro.Checked)
        crmDBA.DataAccess.updateString(ContactRow, "Type", TypeList.Text)
        crmDBA.DataAccess.updateString(ContactRow, "Online_username", Username.Text)
        crmDBA.DataAccess.updateString(ContactRow, "Online_password", Password.Text)
        ContactRow.Introducer = Intro.Checked
        crmDBA.DataAccess.updateString(ContactRow, "Introducer_Category", CStr(IntroducerCategory.SelectedItem))
        crmDBA.DataAccess.updateNumeric(ContactRow, "Commission_Split", Commission.Text)
        crmDBA.DataAccess.updateNumeric(ContactRow, "Commission_Value", txtCashValue.Text)
        crmDBA.DataAccess.updateString(ContactRow, "Contact_Branch", BranchName.Text)
        crmDBA.DataAccess.updateString(ContactRow, "Address_Line1", Address.Line1.Text)
        crmDBA.DataAccess.updateString(ContactRow, "Address_Line2", Address.Line2.Text)
        crmDBA.DataAccess.updateString(ContactRow, "Address_Line3", Address.Line3.Text)
        crmDBA.DataAccess.updateString(ContactRow, "Address_Line4", Address.Line4.Text)
        crmDBA.DataAccess.updateString(ContactRow, "Post_Code", Address.PostCode)
        crmDBA.DataAccess.updateString(ContactRow, "Branch", Branch.Text)
        crmDBA.DataAccess.updateString(ContactRow, "ContactReference", txtContactReference.Text)
        crmDBA.DataAccess.updateString(ContactRow, "Status", cboStatus.Text)
    End Sub

    Private Sub Intro_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Intro.CheckedChanged
        ' IntroducerFields is editable exactly when the Introducer box is ticked.
        IntroducerFields.Enabled = Intro.Checked
    End Sub

    ''' <summary>
    ''' With an address present, this builds a body of the contact name, a link made by appending
    ''' "Default.aspx" to ConnectString, and the online user name and password. It then hands the
    ''' body to CreateEmail with the subject "Logon Details". A blank address shows a message
    ''' instead.
    ''' </summary>
    Private Sub EmailLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmailLink.Click
        Dim Body As String

        'open new outlook e-mail with info
        If Email.Text = "" Then
            crmDBA.DataAccess.MsgBox("Please enter contact email address", MsgBoxStyle.Information, "The Key")
        Else
            Body = Contact_Name.Text & vbNewLine & vbNewLine
            Body &= "To view the status of work, please use the link below" & vbNewLine & vbNewLine
            Body &= GlobalApp.DBsettings.ConnectString & "Default.aspx" & vbNewLine & vbNewLine
            Body &= "User Name : " & Username.Text & vbNewLine
            Body &= "Password : " & Password.Text & vbNewLine
            GlobalApp.Outlook.CreateEmail(Email.Text, "Logon Details", Body, "", "", "", False)
        End If
    End Sub

    Private Sub InsertEmailA_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles InsertEmailA.LinkClicked
        ' The e-mail address doubles as the online user name, and a fresh password comes from
        ' RandomPassword with argument 4.
        Username.Text = Email.Text
        Password.Text = GlobalApp.RandomPassword(4)
    End Sub

    Private Sub LinkWeb_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkWeb.LinkClicked
        If Web.Text.Trim.Length > 0 Then
            Dim address As String = Web.Text.Trim
            If Not address.Contains("://") Then
                address = "http://" & address
            End If
            Dim target As Uri = Nothing
            If Uri.TryCreate(address, UriKind.Absolute, target) AndAlso _
               (target.Scheme = Uri.UriSchemeHttp OrElse target.Scheme = Uri.UriSchemeHttps) Then
                System.Diagnostics.Process.Start(target.AbsoluteUri)
            End If
        End If
    End Sub

#Region " Validation "

    ''' <summary>
    ''' Refreshes the error icon of every rule and the address control. TypeList_HandleChange also
    ''' calls it again when the Lanvalor solicitor state flips, because that flip changes the
    ''' company, number and address rules.
    ''' </summary>
    Private Sub Validate()
        TypeList_HandleChange()
        Contact_Name_HandleChange()
        CompName_HandleChange()
        Address.Validate()
        ContactNumber_HandleChange()
    End Sub

    ''' <summary>
    ''' OK stays enabled on a fully read-only form. Otherwise it needs all rules valid and TabPage1
    ''' enabled, the state that CanEdit controls.
    ''' </summary>
    Private Sub CheckDataIsValid()
        If DisableAllControls = True Then
            OKButton.Enabled = True
        Else
            OKButton.Enabled = IsValid And TabPage1.Enabled
        End If
    End Sub

    Private ReadOnly Property IsValid() As Boolean
        Get
            ' Rules are combined with AndAlso, so evaluation stops at the first failing rule.
            Return TypeList_IsValid() AndAlso Contact_Name_IsValid() AndAlso _
                CompName_IsValid() AndAlso Contact_Name_IsValid() AndAlso _
                Address.IsValid AndAlso ContactNumber_IsValid()
        End Get
    End Property

    ''' <summary>
    ''' Lets the address control's own validation update OK without the form re-checking the address
    ''' itself.
    ''' </summary>
    Private Sub Address_FactFindControlValidating() Handles Address.FactFindControlValidating
        CheckDataIsValid()
    End Sub

#Region " TypeList "

    Private Sub TypeList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TypeList.SelectedIndexChanged
        TypeList_HandleChange()
        CheckDataIsValid()
    End Sub

    ''' <summary>
    ''' Guards against re-entry: this method may call Validate, which calls it again, and the flag
    ''' makes that inner call return at once.
    ''' </summary>
    Private m_Running_TypeList_HandleChange As Boolean = False
    Protected Sub TypeList_HandleChange()
        If m_Running_TypeList_HandleChange = False Then
            m_Running_TypeList_HandleChange = True
            ErrorProvider1.SetError(TypeList, _
                IIf(TypeList_IsValid(), _
                String.Empty, _
                "Please supply a contact type"))

            ' Matching is case-insensitive. Example under Lanvalor: changing the type from
            ' "Client" to "solicitor" makes this True against a stored False. The flag is then
            ' updated, the address becomes required and Validate re-runs, so blank company and
            ' number boxes now show errors. Changing back reverses all three.
            Dim isLanvalorSolicitor As Boolean = _
                (String.Compare(TypeList.Text, "Solicitor", True) = 0) AndAlso _
                GlobalApp.User.UserSettings().GetCDversion() = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor
            If isLanvalorSolicitor <> m_LanvalorSolicitor Then
                m_LanvalorSolicitor = isLanvalorSolicitor
                Address.IsRequired = m_LanvalorSolicitor
                Validate()
            End If
            m_Running_TypeList_HandleChange = False
        End If
    End Sub

    Protected Function TypeList_IsValid() As Boolean
        ' A hidden type selector always passes, since there is nothing the user could fill in.
        Return Not TypeList.Visible OrElse TypeList.Text.Trim() <> String.Empty
    End Function

#End Region

#Region " Contact_Name "

    Private Sub Contact_Name_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Contact_Name.TextChanged
        Contact_Name_HandleChange()
        CheckDataIsValid()
    End Sub

    Protected Sub Contact_Name_HandleChange()
        ErrorProvider1.SetError(Contact_Name, _
            IIf(Contact_Name_IsValid(), _
            String.Empty, _
            "Please supply a contact name"))
    End Sub
    Protected Function Contact_Name_IsValid() As Boolean
        ' A disabled name box passes, so a locked form never fails on the name.
        Return Not Contact_Name.Enabled OrElse _
               Contact_Name.Text.Trim() <> String.Empty
    End Function

#End Region

#End Region

#Region " CompName "

    Private Sub CompName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CompName.TextChanged
        CompName_HandleChange()
        CheckDataIsValid()
    End Sub

    Protected Sub CompName_HandleChange()
        ErrorProvider1.SetError(CompName, _
            IIf(CompName_IsValid(), _
            String.Empty, _
            "Please supply a company name"))
    End Sub

    ''' <summary>
    ''' Changed only by TypeList_HandleChange. While it is False, the company and contact-number
    ''' rules always pass.
    ''' </summary>
    Private m_LanvalorSolicitor As Boolean = False

    Protected Function CompName_IsValid() As Boolean
        ' The company name is required only for a Lanvalor solicitor, and only while the box is
        ' enabled.
        If m_LanvalorSolicitor AndAlso CompName.Enabled AndAlso CompName.Text.Trim() = String.Empty Then
            Return False
        End If
        Return True
    End Function

#End Region

#Region " ContactNumber "

    Private Sub ContactNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tel.TextChanged, Fax.TextChanged, Mobile.TextChanged
        ContactNumber_HandleChange()
        CheckDataIsValid()
    End Sub

    Protected Sub ContactNumber_HandleChange()
        ' All three boxes get the same message set or cleared together, since the rule covers them
        ' as a group.
        ErrorProvider1.SetError(Tel, _
            IIf(ContactNumber_IsValid(), _
            String.Empty, _
            "Please supply a number for either Tel, Fax or Mobile"))
        ErrorProvider1.SetError(Fax, _
            IIf(ContactNumber_IsValid(), _
            String.Empty, _
            "Please supply a number for either Tel, Fax or Mobile"))
        ErrorProvider1.SetError(Mobile, _
            IIf(ContactNumber_IsValid(), _
            String.Empty, _
            "Please supply a number for either Tel, Fax or Mobile"))
    End Sub

    Protected Function ContactNumber_IsValid() As Boolean
        ' Fails only for a Lanvalor solicitor with at least one number box enabled and all three
        ' blank after trimming. For example, Tel holding only spaces with Fax and Mobile empty
        ' fails, while any one non-blank number passes.
        If m_LanvalorSolicitor AndAlso _
           (Tel.Enabled OrElse Fax.Enabled OrElse Mobile.Enabled) AndAlso _
           Tel.Text.Trim() = String.Empty AndAlso _
           Fax.Text.Trim() = String.Empty AndAlso _
           Mobile.Text.Trim() = String.Empty Then
            Return False
        End If
        Return True
    End Function

#End Region

End Class
