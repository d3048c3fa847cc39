' Loads, edits and saves the settings for the program's external links and integrations: address
' lookup, SMS, scanning, Exchange mailbox access, card payments and the integrator picker lists.
' Values come from three stores: the shared GlobalApp.Links object, which is saved to links.xml;
' per-user values read through GlobalApp.User; and VB registry settings under the "Links" section.
' SetupLinks_Load fills the controls from these stores, and SaveData writes them back in reverse.
' SaveScreen and the SMS test button both go through SaveData. The auto-configure, import, licence
' and test buttons act on what is on screen at the moment they are pressed.
Imports crmLinks
Imports crmCommon
Imports crmDBA
Imports System.Windows.Forms
Imports crmReports
Imports Independentsoft.Webdav.Exchange
Imports System.Net
Imports GalnoRix.Intergration
Public Class SetupIntegrations

    ''' <summary>
    ''' Always reports False and discards anything assigned, so this screen stays editable whatever
    ''' a caller sets.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get

        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Auto-configure report text. AUTOc builds it one line per probed program, and
    ''' AutoConfig_Click shows it. The Outlook step assigns rather than appends, so each run starts
    ''' a fresh report.
    ''' </summary>
    Private sREPORT As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Routes the base screen's save request into SaveData.
    ''' </summary>
    Overrides Function SaveScreen() As Boolean
        SaveData()
    End Function

    ''' <summary>
    ''' Reads every setting into its control, strips the tabs the user may not edit, then binds each
    ''' integrator list to its integration type. SaveData later calls Save on each of those same
    ''' lists.
    ''' </summary>
    Private Sub SetupLinks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Int32

        QASon.Checked = GlobalApp.Links.QAS_enabled
        OutlookTrack.Checked = GlobalApp.Links.OUTLOOK_enabled
        OutlookMonitor.Checked = GlobalApp.Links.OUTLOOK_monitor
        TrigoldPath.Text = GlobalApp.Links.TRIGOLD_datapath
        MBLpath.Text = GlobalApp.Links.MBL_datapath
        txtInertia.Text = GlobalApp.Links.InertiaAgentNo
        ' GetSetting returns a string, so "0" converts to False here. SaveSetting in SaveLocalData
        ' stores Checked as "True" or "False", which converts back the same way.
        chkEnforms.Checked = GetSetting("thekey", "Links", "Enforms", "0")
        chkScanShowUI.Checked = GetSetting("thekey", "Links", "ShowScanOptions", "0")

        'address lookup settings
        txtServerURL.Text = GlobalApp.User.GetValue("PAF_AFD_ServerName", "")
        Main.setCheckbox(optPAFAFD, "PAF_AFD_Enabled", False)

        'SMS settings
        txtSMSOriginator.Text = GlobalApp.User.GetValue("SMS_Originator", "")
        txtSMSusername.Text = GlobalApp.User.GetValue("SMS_username", "")
        txtSMSpassword.Text = GlobalApp.User.GetValue("SMS_password", "")
        ' The stored integer is cast to SMSProvider. Only TextAnywhere selects a radio button; any
        ' other value leaves the buttons as the designer set them.
        Select Case CType(CInt(GlobalApp.User.GetValue("SMS_Provider", "0")), SMSProvider)
            Case crmLinks.SMSProvider.TextAnywhere
                optSMStextanywhere.Checked = True
            Case Else
        End Select

        'Enable Scan
        Try
            ' A missing value defaults to "True". A stored value that Boolean.Parse rejects is
            ' caught and also treated as enabled.
            chkEnableScan.Checked = Boolean.Parse(GlobalApp.User.GetValue("EnableScan", "True"))
        Catch ex As FormatException
            chkEnableScan.Checked = True
        End Try

        'Exchange server
        UseExchangeServer.Checked = Boolean.Parse(GlobalApp.User.GetValue("UseExchangeServer", "False"))
        ExchangeServerAddress.Text = GlobalApp.User.GetValue("ExchangeServerAddress", "")
        NetworkCredentialUsername.Text = GlobalApp.User.GetValue("NetworkCredentialUsername", "")
        Dim passwordString As String = GlobalApp.User.GetValue("NetworkCredentialPassword", "")
        Dim decryptedPassword As String = Nothing
        ' SaveData stores the password as "~" followed by the encrypted text. For example, "~abc"
        ' is decrypted from "abc", while a value that does not start with "~" is shown exactly as
        ' stored.
        If passwordString.IndexOf("~") = 0 Then
            decryptedPassword = crmDBA.EncryptionRC2.StringDecrypt(passwordString.Substring(1))
        Else
            decryptedPassword = passwordString
        End If
        NetworkCredentialPassword.Text = decryptedPassword
        NetworkCredentialDomain.Text = GlobalApp.User.GetValue("NetworkCredentialDomain", "")
        ExchangeMailboxFormat.Checked = Boolean.Parse(GlobalApp.User.GetValue("ExchangeMailboxFormat", "False"))
        CheckBoxDebug.Checked = Boolean.Parse(GetSetting("thekey", "Links", "DebugExchange", "false"))
        ChkEnableReminders.Checked = Boolean.Parse(GlobalApp.User.GetValue("ExchangeReminders", "True"))

        '-----------------------------------------------------------------------
        'Card payments
        '-----------------------------------------------------------------------
        TextBoxMerchantNumber.Text = GlobalApp.User.GetValue("MerchantNumber", "")

        'remove unauthorised tabs
        If Not GlobalApp.CurrentUser.Edit_Settings Then
            ' Removes pages from the last index down to 1 so that each removal does not shift a
            ' page not yet visited, and page 0 is always kept. With TabCount 4, pages 3, 2 and 1
            ' are removed in that order.
            For i = Tab1.TabCount - 1 To 1 Step -1
                Tab1.TabPages.Remove(Tab1.TabPages(i))
            Next
        End If
        Colours.SetTabColour(Tab1)
        Insurance1.loadData()

        IgConveyancer.SetUpList(eIntegrationType.Conveyancer)
        'insurance integrators
        Insurance1.IgHome.SetUpList(eIntegrationType.PILib)
        Insurance1.IgLife.SetUpList(eIntegrationType.LifeLib)
        Insurance1.IgASU.SetUpList(eIntegrationType.ASULib)
        Insurance1.IgIncomeprotection.SetUpList(eIntegrationType.IPLib)
        'cards
        Igcard.SetUpList(eIntegrationType.Cards)
        IntegratorsSecuredLoans.SetUpList(eIntegrationType.SecureL)
        ' What the insurance (application) quote buttons offer (IntegrationPicker).
        IgApplication.SetUpList(eIntegrationType.Application)

    End Sub

    Friend Sub SaveData()
        SaveLocalData()
        ' Per-user values can only be written when a user object exists. Local link settings have
        ' already been saved above, and the integrator lists are saved below regardless of this
        ' check.
        If Not IsNothing(GlobalApp.User) Then
            Insurance1.SaveScreen()
            'update db (database settings for outlook and qas)
            GlobalApp.User.SetValue("PAF_AFD_Enabled", optPAFAFD.Checked)
            GlobalApp.User.SetValue("PAF_AFD_ServerName", txtServerURL.Text)

            GlobalApp.User.SetValue("SMS_Provider", getSMSprodvider())
            GlobalApp.User.SetValue("SMS_Originator", txtSMSOriginator.Text)
            GlobalApp.User.SetValue("SMS_username", txtSMSusername.Text)
            GlobalApp.User.SetValue("SMS_password", txtSMSpassword.Text)
            GlobalApp.User.SetValue("EnableScan", chkEnableScan.Checked)

            'Exchange server
            GlobalApp.User.SetValue("UseExchangeServer", UseExchangeServer.Checked)
            GlobalApp.User.SetValue("ExchangeServerAddress", ExchangeServerAddress.Text)
            GlobalApp.User.SetValue("NetworkCredentialUsername", NetworkCredentialUsername.Text)
            ' Always prefixes the encrypted text with "~" so that SetupLinks_Load knows to decrypt
            ' it, even when the password box is empty.
            Dim encryptedPassword As String = "~" & crmDBA.EncryptionRC2.StringEncrypt(NetworkCredentialPassword.Text)
            GlobalApp.User.SetValue("NetworkCredentialPassword", encryptedPassword)
            GlobalApp.User.SetValue("NetworkCredentialDomain", NetworkCredentialDomain.Text)
            GlobalApp.User.SetValue("ExchangeMailboxFormat", ExchangeMailboxFormat.Checked)
            GlobalApp.User.SetValue("ExchangeReminders", ChkEnableReminders.Checked)
            ' DebugExchange goes to the registry rather than the user store, matching where
            ' SetupLinks_Load reads it.
            SaveSetting("thekey", "Links", "DebugExchange", CheckBoxDebug.Checked)

            '-----------------------------------------------------------------------
            'Card payments
            '-----------------------------------------------------------------------
            GlobalApp.User.SetValue("MerchantNumber", TextBoxMerchantNumber.Text)

            'save data
            GlobalApp.SaveSystemData()
        End If

        ' Each integrator list persists its own selection, whether or not a user was present.
        IgConveyancer.Save()

        Insurance1.IgHome.Save()
        Insurance1.IgLife.Save()
        Insurance1.IgASU.Save()
        IntegratorsSecuredLoans.Save()
        Insurance1.IgIncomeprotection.Save()
        Igcard.Save()
        IgApplication.Save()
    End Sub

    Private Sub OutlookTrack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutlookTrack.CheckedChanged
        ' The monitor option only makes sense while tracking is on, so it is enabled only while
        ' the track box is checked.
        OutlookMonitor.Enabled = OutlookTrack.Checked
    End Sub

    ''' <summary>
    ''' Probes three external programs in turn. For each one found, it fills in the option or path
    ''' and records a line in sREPORT. Each probe has its own Try, so a failure in one still lets
    ''' the others run.
    ''' </summary>
    Sub AUTOc()
        'outlook
        Dim outlookApp As Object
        Try
            ' CreateObject succeeds only if the Outlook COM class is registered, so an exception
            ' is treated as Outlook not being installed. The instance is released immediately
            ' after the check.
            outlookApp = CreateObject("Outlook.application")
            OutlookTrack.Checked = True
            OutlookMonitor.Checked = True
            sREPORT = "Outlook Installed" & vbCrLf
            outlookApp = Nothing
        Catch objError As Exception
            ' Only tracking is cleared here; OutlookMonitor keeps whatever state it had.
            OutlookTrack.Checked = False
            sREPORT = "Outlook Not Installed - " & objError.Message & vbCrLf
        End Try
        'mbl
        Try
            Dim strMBL As String
            ' An empty result means the registry key or value was absent.
            strMBL = DataAccess.RegValue(Microsoft.Win32.RegistryHive.LocalMachine, "SOFTWARE\MBL", "Location", "")
            If strMBL <> "" Then
                ' Dir returns "" when the file is missing. For example, a Location of "C:\Apps" is
                ' checked as "C:\Apps\MBL\IQ2\mbiqu32.exe". In the not-found branches MBLpath
                ' keeps its current text.
                strMBL &= "\MBL"
                If Dir(strMBL & "\IQ2\mbiqu32.exe") <> "" Then
                    MBLpath.Text = strMBL
                    sREPORT &= "MBL Installed" & vbCrLf
                Else
                    sREPORT &= "MBL Not Installed" & vbCrLf
                End If
            Else
                sREPORT &= "MBL Not Installed" & vbCrLf
            End If
        Catch ex As Exception
            sREPORT &= "MBL Not Installed" & vbCrLf
        End Try
        'trigold
        Try
            Dim dataPath, sProgramPath As String
            ' A non-empty data path counts as installed only if pxi.exe is in the program path.
            ' When pxi.exe is missing, TrigoldPath is left unchanged; the other failure branches
            ' clear it.
            dataPath = TrigoldApplication.Integration.GetDataPath()
            sProgramPath = TrigoldApplication.Integration.GetProgramPath()
            If dataPath <> "" Then
                If Dir(sProgramPath & "\pxi.exe") <> "" Then
                    TrigoldPath.Text = dataPath
                    sREPORT &= "Trigold Installed" & vbCrLf
                Else
                    sREPORT &= "Trigold Not Installed (Missing PXI)" & vbCrLf
                End If
            Else
                TrigoldPath.Text = ""
                sREPORT &= "Trigold Not Installed" & vbCrLf
            End If
        Catch ex As Exception
            TrigoldPath.Text = ""
            sREPORT &= "Trigold Not Installed" & vbCrLf
        End Try
    End Sub

    Private Sub AutoConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoConfig.Click
        AUTOc()

        ' Shows the report that AUTOc has just built.
        GlobalFunctions.MsgBox("Software Links - Auto configure report:" & vbCrLf & sREPORT, MsgBoxStyle.Information, "The Key", False)
    End Sub

    Private Sub TriImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TriImport.Click
        ' An empty path box is the only check made before calling the import.
        If TrigoldPath.Text = "" Then
            GlobalFunctions.MsgBox("Trigold not installed", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If
        GlobalFunctions.TrigoldImport()
    End Sub

    Private Sub btnMBLimport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMBLimport.Click
        If MBLpath.Text = "" Then
            GlobalFunctions.MsgBox("MBL not installed", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If
        GlobalFunctions.MBLImport()
    End Sub

    Private Sub LinkLicense_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLicense.LinkClicked

        ' The new licence key is acted on only when the dialog returns True and the key is not
        ' "trial". A restart message is then logged.
        If GlobalFunctions.ShowLicenseInput() Then
            If GlobalApp.License.LicenseKey <> "trial" Then
                Main.InstallFiles(GlobalApp.License.LicenseKey)
                GlobalFunctions.LogError("Please closedown The Key and re-start for changes to take effect", False, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Maps the radio buttons to the stored provider: TextAnywhere if that button is checked,
    ''' otherwise none.
    ''' </summary>
    Private Function getSMSprodvider() As SMSProvider
        If optSMStextanywhere.Checked Then
            Return SMSProvider.TextAnywhere
        Else
            Return SMSProvider.none
        End If
    End Function

    ''' <summary>
    ''' Both SMS radio buttons refresh the labels, so a change in selection updates them whichever
    ''' button fired.
    ''' </summary>
    Private Sub optSMStextanywhere_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSMStextanywhere.CheckedChanged
        UpdateSMSlables()
    End Sub

    Private Sub UpdateSMSlables()
        ' A temporary SendSMS is set to the chosen provider only to read its field captions. When
        ' the provider is none, the labels keep their last text.
        If getSMSprodvider() <> SMSProvider.none Then
            Dim oTempSMS As SendSMS = New SendSMS()
            oTempSMS.SetProvider = getSMSprodvider()
            lblSMSUsername.Text = oTempSMS.UserNameFieldDescription
            lblSMSpassword.Text = oTempSMS.PasswordFieldDescription
        End If
    End Sub

    Private Sub optSMSnone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSMSnone.CheckedChanged
        UpdateSMSlables()
    End Sub

    Private Sub btnSMStest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSMStest.Click

        ' Saves first so the values shown on screen are the stored ones before the test message is
        ' sent. InputBox returns "" on Cancel, which the length check skips.
        SaveData()

        Dim mobileNumber As String = InputBox("Please enter mobile number")
        If mobileNumber.Length > 0 Then
            GlobalApp.SendTextMessage(mobileNumber, "Test message from FENVAVEL The Key")
        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://www.textanywhere.net?resellercode=RESELLER_CODE")
    End Sub
    Private Sub lnkTextAnyOpenAccount_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTextAnyOpenAccount.LinkClicked
        System.Diagnostics.Process.Start("https://ws.textanywhere.net/web/OpenAccount/ResellerRegister.aspx?resellercode=RESELLER_CODE")
    End Sub

    Private Sub lnkAfClub_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAfClub.LinkClicked
        System.Diagnostics.Process.Start("http://www.affinityclub.co.uk/")
    End Sub

    Private Sub SLTE_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("http://www.slte.co.uk")
    End Sub

    Private Sub TestExchange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TestExchange.Click

        ' Server, username, password and mailbox are all required for the test; the domain is
        ' optional.
        If ExchangeServerAddress.Text.Length = 0 OrElse _
            NetworkCredentialUsername.Text.Length = 0 OrElse _
            NetworkCredentialPassword.Text.Length = 0 OrElse _
            ExchangeMailBox.Text.Length = 0 Then
            MessageBox.Show("Please enter the server details and a mailbox to test", "Details Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim credentials As System.Net.NetworkCredential
        ' The domain is passed to NetworkCredential only when one was entered.
        If NetworkCredentialDomain.Text.Length = 0 Then
            credentials = New System.Net.NetworkCredential(NetworkCredentialUsername.Text, NetworkCredentialPassword.Text)
        Else
            credentials = New System.Net.NetworkCredential(NetworkCredentialUsername.Text, NetworkCredentialPassword.Text, NetworkCredentialDomain.Text)
        End If

        Dim mailboxUrl As String
        ' Joins the server and mailbox with exactly one slash. "srv/exchange/" plus "box" gives
        ' "srv/exchange/box", and "srv/exchange" gets "/" added. An address with no slash gives
        ' -1, which never equals Length - 1 because the address is not empty.
        If ExchangeServerAddress.Text.LastIndexOf("/") = ExchangeServerAddress.Text.Length - 1 Then
            mailboxUrl = ExchangeServerAddress.Text + ExchangeMailBox.Text
        Else
            mailboxUrl = ExchangeServerAddress.Text + "/" + ExchangeMailBox.Text
        End If

        ' Uses the values on screen, not the saved ones; the mailbox name is never written by
        ' SaveData.
        Dim session As WebdavSession = New WebdavSession(credentials)
        session.UserMailbox = mailboxUrl

        Dim resource As New Resource(session)
        Try
            ' Exists queries the server. Network or authentication errors raise exceptions, which
            ' are shown with their own message.
            If Not resource.Exists() Then
                MessageBox.Show("Mailbox " + mailboxUrl + " does not exist", "Error retrieving mail box", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error retrieving mail box", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        MessageBox.Show("The test completed successfully", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Copies the link options into GlobalApp.Links, serialises that object to links.xml in the
    ''' data folder, and writes the two scanning and forms flags to the registry. SaveData runs this
    ''' before its user check, so these settings are saved even without a user.
    ''' </summary>
    Friend Sub SaveLocalData()
        GlobalApp.Links.QAS_enabled = QASon.Checked
        GlobalApp.Links.OUTLOOK_enabled = OutlookTrack.Checked
        GlobalApp.Links.OUTLOOK_monitor = OutlookMonitor.Checked
        GlobalApp.Links.MBL_datapath = MBLpath.Text
        GlobalApp.Links.TRIGOLD_datapath = TrigoldPath.Text
        DataAccess.SaveClass(Of Links)(FileLocations.DataFilePath & "links.xml", GlobalApp.Links)
        SaveSetting("thekey", "Links", "ShowScanOptions", chkScanShowUI.Checked)
        SaveSetting("thekey", "Links", "Enforms", chkEnforms.Checked)

    End Sub

End Class
