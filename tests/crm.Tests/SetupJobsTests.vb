Imports crmDBA

''' <summary>
''' The setup screens, each opened from its main-menu tag and driven through its
''' own buttons and dialogs, as the logged-in first user does it.
''' </summary>
<Collection("program")>
Public Class SetupJobsTests

    Private ReadOnly m_Program As ProgramFixture

    Public Sub New(ByVal program As ProgramFixture)
        m_Program = program
    End Sub

#Region " Helpers "

    ''' <summary>
    ''' The text of a message box the program showed (Mono's MessageBoxForm keeps it in a field).
    ''' </summary>
    Private Shared Function Described(ByVal f As Form) As String
        Dim text As Reflection.FieldInfo = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(text Is Nothing, f.GetType.Name & ": " & f.Text, CStr(text.GetValue(f)))
    End Function

    ''' <summary>
    ''' Runs body while the windows it opens are answered by answer, which tells whether it took
    ''' the window; any other (a message box) but a wait window is closed and listed in the result.
    ''' </summary>
    Private Shared Function Driving(ByVal answer As Func(Of Form, Boolean), ByVal body As Action) As List(Of String)
        Dim others As New List(Of String)
        ProgramFixture.Answering(Sub(f)
                                     ' The program's own wait window closes itself.
                                     If TypeOf f Is SaveLoad Then Return
                                     If Not answer(f) Then
                                         others.Add(Described(f))
                                         f.Close()
                                     End If
                                 End Sub, body)
        Return others
    End Function

    Private Shared Function Driving(Of T As Form)(ByVal answer As Action(Of T), ByVal body As Action) As List(Of String)
        Return Driving(Function(f)
                           If Not TypeOf f Is T Then Return False
                           answer(DirectCast(f, T))
                           Return True
                       End Function, body)
    End Function

    ''' <summary>
    ''' Moves to the screen of a menu tag as the menu does; the messages shown on the way are
    ''' closed and returned.
    ''' </summary>
    Private Shared Function Open(ByVal tag As String) As List(Of String)
        Return Driving(Function(f) False, Sub()
                                              crm.Main.MoveToScreen(tag)
                                              Application.DoEvents()
                                          End Sub)
    End Function

    Private Shared Function Control(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return DirectCast(parent.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' Types into a box as a user does: focus in, text, focus on to the next (its Validated runs).
    ''' </summary>
    Private Shared Sub Type(ByVal box As Control, ByVal text As String, ByVal nextBox As Control)
        box.Focus()
        box.Text = text
        nextBox.Focus()
    End Sub

#End Region

    ''' <summary>
    ''' Settings changed on the general setup screen are saved when the screen is left (the
    ''' rest as the program closes), and a new log-in reads them back onto the screen.
    ''' </summary>
    <Fact>
    Public Sub GeneralSettingIsReadBackAfterReload()
        Assert.Empty(Open("SetupGeneral"))
        Dim screen As crm.SetupGeneral = Assert.IsType(Of crm.SetupGeneral)(crm.Main.CurrentScreen)
        Control(Of TextBox)(screen, "txtFirmName").Text = "Acme Mortgages"
        Control(Of TextBox)(screen, "txtFSAnumber").Text = "123456"
        Control(Of NumericUpDown)(screen, "NumericUpDownPmaxLen").Value = 12
        ' The tab chosen for online fact finds is kept with the rest.
        Control(Of CheckedListBox)(screen, "chklstOnlineFFscreens").SetItemChecked(0, True)
        Assert.Empty(Open("Start"))
        ' In force at once; the settings the screen sets after its save are stored as the program
        ' closes.
        Assert.Equal("12", crm.GlobalApp.User.GetValue("PasswordMaxLength"))
        Assert.True(crm.GlobalApp.User.Save)

        Assert.Equal("", m_Program.LogIn(CrmWSServer.UserName, CrmWSServer.Password))
        Assert.Equal("Acme Mortgages", crm.GlobalApp.User.db.SystemSettings(0).Company_Name)
        Assert.Empty(Open("SetupGeneral"))
        screen = Assert.IsType(Of crm.SetupGeneral)(crm.Main.CurrentScreen)
        Assert.Equal("Acme Mortgages", Control(Of TextBox)(screen, "txtFirmName").Text)
        Assert.Equal("123456", Control(Of TextBox)(screen, "txtFSAnumber").Text)
        Assert.Equal(12D, Control(Of NumericUpDown)(screen, "NumericUpDownPmaxLen").Value)
        Assert.Equal(1, Control(Of CheckedListBox)(screen, "chklstOnlineFFscreens").CheckedItems.Count)
        Assert.Empty(Open("Start"))
    End Sub

    ''' <summary>
    ''' The general screen refuses to save a minimum password length that is not below the
    ''' maximum, and tells so; the stored lengths stay.
    ''' </summary>
    <Fact>
    Public Sub GeneralScreenRefusesAMinimumPasswordLengthAboveTheMaximum()
        Dim before As String = crm.GlobalApp.User.GetValue("PasswordMinLength", "")
        Assert.Empty(Open("SetupGeneral"))
        Dim screen As crm.SetupGeneral = Assert.IsType(Of crm.SetupGeneral)(crm.Main.CurrentScreen)
        Control(Of CheckBox)(screen, "chkOnlineFFenable").Checked = False
        Control(Of NumericUpDown)(screen, "NumericUpDownPmaxLen").Value = 5
        Control(Of NumericUpDown)(screen, "NumericUpDownPMinLen").Value = 7
        Dim messages As List(Of String) = Open("Start")
        Assert.Single(messages)
        Assert.Contains("minimum length cannot be greater", messages(0))
        Assert.Equal(before, crm.GlobalApp.User.GetValue("PasswordMinLength", ""))
    End Sub

    ''' <summary>
    ''' A new install's general settings pass the screen's own checks: a change is saved as the
    ''' screen is left, with no tab chosen for online fact finds.
    ''' </summary>
    <Fact>
    Public Sub NewInstallGeneralSettingsAreSavedAsTheyStand()
        Assert.Empty(Open("SetupGeneral"))
        Control(Of TextBox)(crm.Main.CurrentScreen, "txtContactDetails").Text = "Call 01234 567890"
        Assert.Empty(Open("Start"))
        Assert.Equal("Call 01234 567890", crm.GlobalApp.User.GetValue("MainMenuContactDetails"))
    End Sub

    ''' <summary>
    ''' The general screen's View Audit Data lists the audited changes its Search finds: a firm
    ''' added in compliance is there.
    ''' </summary>
    <Fact>
    Public Sub AuditDataSearchListsAnAddedFirm()
        Dim firm As ComplianceData.FirmsRow = crm.GlobalFunctions.g_Compliance.CreateFirm("")
        firm.CompanyName = "Audited Firm Ltd"
        Assert.True(crm.GlobalFunctions.g_Compliance.SaveBranch())
        Assert.Empty(Open("SetupGeneral"))
        Control(Of TabControl)(crm.Main.CurrentScreen, "TabControl1").SelectedTab = Control(Of TabPage)(crm.Main.CurrentScreen, "TabGen")
        Dim changed As New List(Of String)
        Assert.Empty(Driving(Of crm.SystemAuditData)(Sub(f)
                                                         Control(Of Button)(f, "Search").PerformClick()
                                                         For Each row As DataGridViewRow In Control(Of DataGridView)(f, "AuditGridView").Rows
                                                             changed.Add(CStr(DirectCast(row.DataBoundItem, DataRowView)("ItemChanged")))
                                                         Next
                                                         f.Close.PerformClick()
                                                     End Sub, Sub() Control(Of Button)(crm.Main.CurrentScreen, "ViewAuditData").PerformClick()))
        Assert.Contains("Audited Firm Ltd", changed)
        Assert.Empty(Open("Start"))
    End Sub

    ''' <summary>
    ''' Reason-why letter paragraphs: with standard paragraphs unticked, the set-up window edits the
    ''' firm's own; a product type added shows its first paragraph, and a paragraph added to it
    ''' shows as the second; the standard ones are there to copy.
    ''' </summary>
    <Fact>
    Public Sub AddedRwlParagraphIsShown()
        ' Standard paragraphs are on until unticked, as the screen's first save stores them.
        Assert.Empty(Open("SetupGeneral"))
        Assert.Empty(Open("Start"))
        Assert.Empty(Open("SetupGeneral"))
        Dim screen As crm.SetupGeneral = Assert.IsType(Of crm.SetupGeneral)(crm.Main.CurrentScreen)
        Control(Of TabControl)(screen, "TabControl1").SelectedTab = Control(Of TabPage)(screen, "TabIDD")
        Control(Of CheckBox)(screen, "chkRWLstandard").Checked = False
        Dim shown As Integer = 0
        Assert.Empty(Driving(Function(f)
                                 If TypeOf f Is crm.RWL.SetUpDetail Then
                                     Control(Of Button)(f, "ButtonAddProduct").PerformClick()
                                     Control(Of Button)(f, "btnAdd").PerformClick()
                                     shown = Control(Of TreeView)(f, "Tree1").Nodes.Cast(Of TreeNode).Sum(Function(group) group.Nodes.Count)
                                     ' The standard paragraphs, which the copy offers, are read from the install's Config.
                                     Control(Of Button)(f, "CopyButton").PerformClick()
                                     f.Close()
                                 ElseIf TypeOf f Is crm.RWL.CopyParagraphs Then
                                     f.Close()
                                 ElseIf TypeOf f Is crm.AddNewProductType Then
                                     Control(Of TextBox)(f, "TextBox1").Text = "Rwl setup"
                                     Control(Of Button)(f, "OK_Button").PerformClick()
                                 ElseIf TypeOf f Is crm.RWL.ParagraphDetail Then
                                     Control(Of TextBox)(f, "TreeText").Text = "Lowest rate"
                                     Control(Of Button)(f, "ButtonSave").PerformClick()
                                 Else
                                     Return False
                                 End If
                                 Return True
                             End Function, Sub() Control(Of Button)(screen, "btnRWL").PerformClick()))
        Assert.Equal(2, shown)
        Assert.Empty(Open("Start"))
    End Sub

    ''' <summary>
    ''' The password rules read the settings the general screen saves: the length between the
    ''' minimum and maximum, a letter and a digit when asked for, never the user name when asked
    ''' for; a refused password is explained.
    ''' </summary>
    <Theory>
    <InlineData("abc12", "between 6 and 10")>
    <InlineData("abcdefgh", "one alpha character and one numerical")>
    <InlineData("jsmith12", "must not contain the user name")>
    <InlineData("abcd1234", "")>
    Public Sub PasswordRulesFollowTheSavedSettings(ByVal password As String, ByVal reason As String)
        Dim rules As New Dictionary(Of String, String) From {{"PasswordMinLength", "6"}, {"PasswordMaxLength", "10"}, {"PassWordHasNumberAndDidget", "True"}, {"PassWordDosentContainUserName", "True"}}
        Dim saved As Dictionary(Of String, String) = rules.Keys.ToDictionary(Function(k) k, Function(k) crm.GlobalApp.User.GetValue(k, Nothing))
        Try
            For Each rule As KeyValuePair(Of String, String) In rules
                crm.GlobalApp.User.SetValue(rule.Key, rule.Value)
            Next
            Dim valid As Boolean
            Dim messages As List(Of String) = Driving(Function(f) False, Sub() valid = crmDBA.PassWord.IsValid(password, "jsmith", crm.GlobalApp.User))
            Assert.Equal(reason = "", valid)
            If reason = "" Then Assert.Empty(messages) Else Assert.Contains(reason, Assert.Single(messages))
        Finally
            ' The program's own settings as they were (a setting it did not have, dropped again).
            For Each rule As KeyValuePair(Of String, String) In saved
                If rule.Value Is Nothing Then
                    crm.GlobalApp.User.db.SetupValues.FindByFieldName(rule.Key).Delete()
                Else
                    crm.GlobalApp.User.SetValue(rule.Key, rule.Value)
                End If
            Next
        End Try
    End Sub

    ''' <summary>
    ''' A user added on the users screen (new user, name and password typed, OK) is saved
    ''' with the system data and can log in.
    ''' </summary>
    <Fact>
    Public Sub UserAddedOnTheUsersScreenLogsIn()
        Assert.Empty(Open("SetupUsers"))
        Dim screen As crm.SetupUsers = Assert.IsType(Of crm.SetupUsers)(crm.Main.CurrentScreen)
        Dim messages As List(Of String) = Driving(Of crm.UserDetails)(Sub(f)
                                                                           Dim ok As Button = Control(Of Button)(f, "OK")
                                                                           Type(Control(Of TextBox)(f, "UserName"), "asmith", Control(Of TextBox)(f, "Password"))
                                                                           Type(Control(Of TextBox)(f, "Password"), "pass12", ok)
                                                                           ok.PerformClick()
                                                                       End Sub, Sub() Control(Of Button)(screen, "NewUser").PerformClick())
        Assert.Empty(messages)
        Dim users As DataGridView = Control(Of DataGridView)(screen, "UsersGrid")
        Assert.Contains("asmith", users.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
        Try
            Assert.Equal("", m_Program.LogIn("asmith", "pass12"))
            Assert.Equal("asmith", crm.GlobalApp.CurrentUser.User_Name)
        Finally
            Assert.Equal("", m_Program.LogIn(CrmWSServer.UserName, CrmWSServer.Password))
        End Try
    End Sub

    ''' <summary>
    ''' Work-list templates made on the workflow screen (for mortgages, two tasks) are saved
    ''' when the screen is left, and without a restart the case's work list offers the last one and
    ''' gives the case its items, the first with its task.
    ''' </summary>
    <Fact>
    Public Sub WorkflowTemplateCreatesItsTasksOnACase()
        Dim client As crmDBA.Client = crm.GlobalApp.ClientData
        client.CreateClient("Mr", "Tom", "Workflow", "", "", "")
        Dim productID As String = client.CreateProduct("Mortgage")
        ' The client's settings are read (as the case window asks whether the fact find is done).
        Assert.False(client.FactFindCompleted)
        Dim tasks As String() = {"Order valuation", "Chase offer"}
        For Each name As String In {"Remortgage checks", "New purchase"}
            Assert.Empty(Open("SetupWorkflow"))
            Dim list As crm.Config.Workflow.Worklist.WorkFlowList = StartTests.Find(Of crm.Config.Workflow.Worklist.WorkFlowList)(crm.Main.CurrentScreen)
            Dim added As Integer = 0
            Dim messages As List(Of String) = Driving(
                Function(f)
                    If TypeOf f Is crm.Config.Workflow.Worklist.WorkListDetail Then
                        Control(Of ComboBox)(f, "ComboBoxTypeList").SelectedItem = "Mortgage"
                        ' The template's own description, not its task panel's.
                        f.Controls.Find("TextBoxDescription", True).Single(Function(c) c.Parent.Text = "Workflow List Details").Text = name
                        For Each task As String In tasks
                            Control(Of Button)(f, "ButtonTaskAdd").PerformClick()
                        Next
                        Control(Of Button)(f, "ButtonOk").PerformClick()
                    ElseIf TypeOf f Is crm.Config.Workflow.Worklist.WorkListTaskDetaiDisplay Then
                        Control(Of TextBox)(f, "TextBoxDescription").Text = tasks(added)
                        added += 1
                        Control(Of RadioButton)(f, "RadioButtonTaskForAdvisor").Checked = True
                        Control(Of Button)(f, "ButtonOk").PerformClick()
                    Else
                        Return False
                    End If
                    Return True
                End Function, Sub() Control(Of Button)(list, "ButtonAdd").PerformClick())
            Assert.Empty(messages)
            Assert.Empty(Open("Start"))
        Next

        ' The saved template, as a new log-in reads it.
        Dim reloaded As New SystemData(crm.GlobalApp.DBsettings, CrmWSServer.UserName, CrmWSServer.Password, "")
        Dim template As UserData.AdminTemplateRow = reloaded.db.AdminTemplate.Cast(Of UserData.AdminTemplateRow).Single(Function(t) t.Name = "New purchase")
        Assert.Equal("Mortgage", template.Product_Type)
        Assert.Equal(2, reloaded.db.AdminTemplateItems.Cast(Of UserData.AdminTemplateItemsRow).Count(Function(i) i.TemplateID = template.UID))

        ' The case's work list (its Admin tab) offers the template; Create makes its items.
        Dim work As New crm.WorkList With {.ProductID = productID}
        Assert.Contains("New purchase", work.TempleList.Items.Cast(Of String))
        work.TempleList.Text = "New purchase"
        Assert.Empty(Driving(Function(f) False, AddressOf work.CreateFromTemplate.PerformClick))
        Dim items As ClientDataSet.ClientAdminRow() = client.GetAdminByProduct(productID, False)
        Assert.Equal(tasks, items.Select(Function(i) i.Description).ToArray)
        Assert.NotEqual("", items(0).TaskID)
        Assert.Single(client.DB.ClientTasks.Cast(Of ClientDataSet.ClientTasksRow).Where(Function(t) t.ProductID = productID))
    End Sub

    ''' <summary>
    ''' The connection renamed on the network screen (its online connection tested there
    ''' against the server) is written to Data\Network.xml, where the program reads it, when the
    ''' screen is left.
    ''' </summary>
    <Fact>
    Public Sub NetworkEntryIsSavedToNetworkXml()
        Dim networkXml As String = crm.FileLocations.DataFilePath & "Network.xml"
        Assert.Empty(Open("SetupNetwork"))
        Dim screen As crm.Network = Assert.IsType(Of crm.Network)(crm.Main.CurrentScreen)
        Dim name As TextBox = Control(Of TextBox)(screen, "Desc")
        Assert.Equal("Online", name.Text)
        Assert.Equal({"Connection OK"}, Driving(Function(f) False, Sub() Control(Of Button)(screen, "cmdWebTest").PerformClick()))
        name.Text = "Head office"
        Assert.Empty(Open("Start"))
        Try
            Dim saved As New DBConnections
            DataAccess.LoadClass(networkXml, saved)
            Assert.Equal("Head office", Assert.Single(saved.DBSetting).Name)
            Assert.Equal("WS", saved.DBSetting(0).Method)
            Assert.Equal(crm.GlobalApp.DBsettings.ConnectString, saved.DBSetting(0).ConnectString)
        Finally
            Assert.Empty(Open("SetupNetwork"))
            Control(Of TextBox)(crm.Main.CurrentScreen, "Desc").Text = "Online"
            Assert.Empty(Open("Start"))
        End Try
    End Sub


    ''' <summary>
    ''' Picks a file in the program's open-file dialog as a user types its path (Mono's dialog: its
    ''' file name box and its Open button).
    ''' </summary>
    Private Shared Function ChoosingFile(ByVal f As Form, ByVal fileName As String) As Boolean
        Dim all As List(Of Control) = f.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.Cast(Of Control).Concat({c})).ToList
        Dim label As Label = all.OfType(Of Label).FirstOrDefault(Function(l) l.Text = "File name:")
        Dim open As Button = all.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Open")
        If label Is Nothing OrElse open Is Nothing Then Return False
        Dim nameBox As ComboBox = all.OfType(Of ComboBox).OrderBy(Function(c) Math.Abs(c.Top - label.Top)).First
        nameBox.Text = fileName
        open.PerformClick()
        Return True
    End Function

    ''' <summary>
    ''' The user gives himself the template right on his own
    ''' details (Logins); a file added on the templates screen is saved with the system data and
    ''' listed, also under the name its settings give it.
    ''' </summary>
    <Fact>
    Public Sub LetterTemplateSavedIsListed()
        Assert.Empty(Driving(Of crm.UserDetails)(Sub(f)
                                                     Control(Of CheckBox)(f, "ChkCanAddTemplates").Checked = True
                                                     Control(Of Button)(f, "OK").PerformClick()
                                                 End Sub, Sub() crm.Main.MoveToScreen("Logins")))
        Assert.True(CBool(crm.GlobalApp.CurrentUser.has_Template_Control))
        Assert.Empty(Open("SetupTemplates"))
        Dim templates As crm.Templates = StartTests.Find(Of crm.Templates)(crm.Main.CurrentScreen)

        Dim letter As String = IO.Path.Combine(m_Program.Folder, "Welcome letter.rtf")
        IO.File.WriteAllText(letter, "{\rtf1 Dear client}")
        Assert.Empty(Driving(Function(f)
                                 If TypeOf f Is crm.AddDocument Then
                                     Assert.Equal("Welcome letter", Control(Of TextBox)(f, "Description").Text)
                                     Control(Of Button)(f, "Button1").PerformClick()
                                     Return True
                                 End If
                                 Return ChoosingFile(f, letter)
                             End Function, Sub() Control(Of Button)(templates, "btnNew").PerformClick()))
        Dim grid As DataGridView = Control(Of DataGridView)(templates, "TemplateGrid")
        Dim row As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(DirectCast(r.DataBoundItem, DataRowView)("Description")) = "Welcome letter")
        grid.CurrentCell = row.Cells(0)
        Assert.Empty(Driving(Of crm.TemplateSettings)(Sub(f)
                                                          Control(Of TextBox)(f, "txtName").Text = "Welcome letter (buyers)"
                                                          f.Close()
                                                      End Sub, Sub() Control(Of Button)(templates, "btnProperties").PerformClick()))
        Assert.Contains("Welcome letter (buyers)", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(DirectCast(r.DataBoundItem, DataRowView)("Description"))))
        Assert.Empty(Open("Start"))

        Dim reloaded As New SystemData(crm.GlobalApp.DBsettings, CrmWSServer.UserName, CrmWSServer.Password, "")
        Dim saved As UserData.DocTemplatesRow = reloaded.db.DocTemplates.Cast(Of UserData.DocTemplatesRow).Single(Function(t) t.Description = "Welcome letter (buyers)")
        Assert.Equal("RTF", saved.Ext)
        Assert.True(reloaded.getDoc(saved), reloaded.m_lastError)
    End Sub


    ''' <summary>
    ''' A provider added on the corporate maintenance screen (its dialog: the code,
    ''' name and role, Save) is stored and listed; New Mapping maps a code of one of the sourcing
    ''' systems a new database holds to it. Each dialog, the product's too, is seen whole.
    ''' </summary>
    <Fact>
    Public Sub CorporateProviderAddedIsStoredListedAndMapped()
        Assert.Empty(Open("SetupCorporateMaintenance"))
        Dim screen As crm.CorporateMaintenance = Assert.IsType(Of crm.CorporateMaintenance)(crm.Main.CurrentScreen)
        Dim cut As New List(Of String)
        Dim uncut As Action(Of Form, String()) = Sub(f, names) cut.AddRange(names.Where(Function(n) Not ProgramFixture.SeenWhole(Control(Of Control)(f, n))))
        Assert.Empty(Driving(Of crm.frmCorporateProviderDetailEdit)(Sub(f)
                                                                         Control(Of TextBox)(f, "txtCode").Text = "NWB"
                                                                         Control(Of TextBox)(f, "txtDescription").Text = "Northern Building Society"
                                                                         Control(Of CheckBox)(f, "cbxLender").Checked = True
                                                                         uncut(f, {"cbxGINetwork", "cbxActive", "btnSave", "btnCancel"})
                                                                         Control(Of Button)(f, "btnSave").PerformClick()
                                                                     End Sub, Sub() Control(Of Button)(screen, "NewProvider").PerformClick()))
        Dim list As crm.ViewCorporateProviderList = Control(Of crm.ViewCorporateProviderList)(screen, "ProviderList")
        Assert.Equal("NWB", list.SelectedRow.Code)
        Dim stored As DataTable = DataAccess.GetDataSet("Select * From CorporateProvider", crm.GlobalApp.DBsettings, "").Tables(0)
        Dim row As DataRow = Assert.Single(stored.Rows.Cast(Of DataRow))
        Assert.Equal("Northern Building Society", row("Description"))
        Assert.True(CBool(row("Lender")))
        Assert.Equal(list.SelectedRow.ID, CInt(row("ID")))

        Dim systems As String() = Nothing
        Assert.Empty(Driving(Of crm.frmCorporateProviderMapper)(Sub(f)
                                                                     Dim system As ComboBox = Control(Of ComboBox)(f, "cboSourcingSystem")
                                                                     systems = system.Items.Cast(Of Object).Select(Function(i) system.GetItemText(i)).ToArray
                                                                     system.SelectedIndex = Array.IndexOf(systems, "AssureWeb")
                                                                     Control(Of TextBox)(f, "txtProviderCode").Text = "NBS01"
                                                                     uncut(f, {"cboDescription", "txtProviderCode", "btnSave", "btnCancel"})
                                                                     Control(Of Button)(f, "btnSave").PerformClick()
                                                                     If f.DialogResult <> DialogResult.OK Then f.Close()
                                                                 End Sub, Sub() Control(Of Button)(screen, "NewMapping").PerformClick()))
        Assert.Equal(New String() {"GalnoRix", "AssureWeb", "PaymentShield"}, systems)
        row = Assert.Single(DataAccess.GetDataSet("Select * From SourcingSystemProvider", crm.GlobalApp.DBsettings, "").Tables(0).Rows.Cast(Of DataRow))
        Assert.Equal("NBS01", row("SourcingProviderCode"))
        Assert.Equal(2, CInt(row("SourcingSystemID")))
        Assert.Equal(list.SelectedRow.ID, CInt(row("CorporateProviderID")))

        Assert.Empty(Driving(Of crm.frmCorporateProductDetailEdit)(Sub(f)
                                                                        uncut(f, {"cbxRepaymentType", "btnSave", "btnCancel"})
                                                                        f.Close()
                                                                    End Sub, Sub() Control(Of Button)(screen, "NewProduct").PerformClick()))
        Assert.Empty(cut)
    End Sub


    ''' <summary>
    ''' The VEx link set up on the VEx screen (its instruction test fails where no service answers
    ''' and passes at the service), a mortgage case's valuation instruction made in the instruction
    ''' wizard (applicants and property confirmed, Finish) is sent to VEx, listed as sent and marks
    ''' the case instructed.
    ''' </summary>
    <Fact>
    Public Sub ValuationInstructionIsSentToVExAndListed()
        Using services As New ServicesServer
            IO.Directory.CreateDirectory(IO.Path.Combine(services.Folder, "vex"))
            IO.File.WriteAllText(IO.Path.Combine(services.Folder, "vex", "lenders.txt"), "NWB" & vbTab & "Northern Building Society" & vbLf)
            Assert.Empty(Open("SetupXit2VExInterface"))
            Dim screen As crm.Xit2Interface = Assert.IsType(Of crm.Xit2Interface)(crm.Main.CurrentScreen)
            Dim tabs As TabControl = Control(Of TabControl)(screen, "TabData")
            tabs.SelectedTab = Control(Of TabPage)(screen, "pageSetup")
            Dim setup As crm.ViewVexSetup = Control(Of crm.ViewVexSetup)(screen, "VexSetup")
            Control(Of Button)(setup, "btnEditVExAccess").PerformClick()
            Control(Of TextBox)(setup, "txtInformationURL").Text = services.BaseUrl & "VEx.asmx"
            ' An instruction address where no service answers fails its test, though the information one answers.
            Control(Of TextBox)(setup, "txtInstructionURL").Text = "http://127.0.0.1:1/VEx.asmx"
            Assert.StartsWith("Data could not be retrieved from http://127.0.0.1:1/", Assert.Single(Driving(Function(f) False, Sub() Control(Of Button)(setup, "btnTestInstructionURL").PerformClick())))
            Control(Of TextBox)(setup, "txtInstructionURL").Text = services.BaseUrl & "VEx.asmx"
            Control(Of TextBox)(setup, "txtSourceGUID").Text = "KEYFIRM"
            Dim test As List(Of String) = Driving(Function(f) False, Sub() Control(Of Button)(setup, "btnTestInstructionURL").PerformClick())
            Assert.StartsWith("Data was retrieved successfully from " & services.BaseUrl, Assert.Single(test))
            Assert.Empty(Open("Start"))
            Assert.Equal("KEYFIRM", crm.GlobalApp.User.GetValue("VExInstructionSourceGUID"))

            Dim client As crmDBA.Client = crm.GlobalApp.ClientData
            Dim clientRef As String = client.CreateClient("Mrs", "Ann", "Valuer", "", "", "")
            Dim productID As String = client.CreateProduct("Mortgage")
            ' The mortgage record the case form makes when it opens.
            client.CreateMort(productID)
            Dim mortgage As ClientDataSet.MortgageDetailsRow = client.DB.MortgageDetails.FindByClientRefID(client.ClientRef, productID)
            mortgage.Loan_Amount = 150000
            mortgage.Valuation = 200000
            mortgage.Address_Line1 = "2 Mill Lane"
            mortgage.Address_PostCode = "YO1 2AB"
            Assert.True(crm.GlobalApp.SaveClient(True))
            Assert.True(crm.GlobalApp.LoadClient(clientRef))
            mortgage = client.DB.MortgageDetails.FindByClientRefID(clientRef, productID)
            ' As the case's Valuation Instruction button hands them to the wizard.
            Dim data As New crm.ValuationInstructionWizardData With {.ClientRec = client.DB.Client(0), .ProductRec = client.DB.ClientProducts.FindByClientRefID(client.ClientRef, productID),
                                                                 .MortgageRec = mortgage, .ffPropertyRec = client.PropertyFactFindRow(), .UserRec = crm.GlobalApp.CurrentUser}
            Dim messages As List(Of String) = Nothing
            Using wizard As New crm.ValuationInstructionWizard(data)
                messages = Driving(Function(f)
                                       If f IsNot wizard Then Return False
                                       Dim strip As Control = Control(Of Control)(wizard, "ButtonStrip")
                                       Control(Of CheckBox)(Control(Of Control)(wizard, "InstructionApplicant"), "cbxConfirmed").Checked = True
                                       Control(Of Button)(strip, "NextStep").PerformClick()
                                       Control(Of CheckBox)(Control(Of Control)(wizard, "InstructionProperty"), "cbxConfirmed").Checked = True
                                       Control(Of Button)(strip, "Finish").PerformClick()
                                       Return True
                                   End Function, Sub() wizard.ShowDialog())
                Assert.True(wizard.DialogResult = DialogResult.OK, String.Join("; ", messages))
            End Using
            Assert.Contains("The valuation instruction has been sent (VEx reference VEX000001)", Assert.Single(messages))
            Assert.False(data.ProductRec.IsVExValuationInstructionCreatedNull)
            Dim sent As String = IO.File.ReadAllText(IO.Path.Combine(services.Folder, "vex", "instructions", "VEX000001.xml"))
            Assert.Contains("<FullName>Mrs Ann Valuer</FullName>", sent)
            Assert.Contains("<Street>2 Mill Lane</Street>", sent)

            Assert.Empty(Open("SetupXit2VExInterface"))
            Dim instructions As crm.ViewVexValuationInstructionListFiltered = Control(Of crm.ViewVexValuationInstructionListFiltered)(crm.Main.CurrentScreen, "InstructionList")
            Dim listed As VExDataSet.VExValuationInstructionRow = Assert.Single(Control(Of crm.ViewVexValuationInstructionList)(instructions, "ViewVexValuationInstructionList1").Data.Cast(Of VExDataSet.VExValuationInstructionRow))
            Assert.Equal(productID, listed.ID)
            Assert.Equal("Ann Valuer", listed.Client)
            Assert.Empty(Open("Start"))
        End Using
    End Sub


    ''' <summary>
    ''' Hidden settings: a click on the general screen's title asks for the password; a wrong
    ''' one keeps the advanced settings shut, the right one opens them, and their values (with an
    ''' interface colour set in Appearance's colour picker) are kept on OK.
    ''' </summary>
    <Fact>
    Public Sub AdvancedSettingsOpenWithThePasswordAndKeepTheirValues()
        Assert.Empty(Open("SetupGeneral"))
        Dim screen As crm.SetupGeneral = Assert.IsType(Of crm.SetupGeneral)(crm.Main.CurrentScreen)
        Dim title As Label = Control(Of Label)(Control(Of crm.Header)(screen, "header"), "TitleText")
        Dim clickTitle As Action = Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(title, {EventArgs.Empty})
        Dim password As String = "guess"
        Dim opened As Integer = 0
        Dim answer As Func(Of Form, Boolean) =
            Function(f)
                If TypeOf f Is crm.Password Then
                    Control(Of TextBox)(f, "TxtPassword").Text = password
                    Control(Of Button)(f, "Bok").PerformClick()
                ElseIf TypeOf f Is crm.AdvancedSettings Then
                    opened += 1
                    Control(Of TextBox)(f, "TxtLargeFileWarning").Text = "2048000"
                    Control(Of Button)(f, "ButtonSystemColours").PerformClick()
                    Control(Of Button)(f, "Bok").PerformClick()
                ElseIf TypeOf f Is crm.Appearance Then
                    Control(Of ComboBox)(f, "ComboBoxSettings").Text = "MenuBackColour"
                    Dim picker As crm.RGBColourPicker = Control(Of crm.RGBColourPicker)(f, "RgbColourPicker1")
                    Control(Of NumericUpDown)(picker, "NumRed").Value = 10
                    Control(Of NumericUpDown)(picker, "NumGreen").Value = 20
                    Control(Of NumericUpDown)(picker, "NumBlue").Value = 30
                    Control(Of Button)(f, "ButtonClose").PerformClick()
                Else
                    Return False
                End If
                Return True
            End Function
        Assert.Empty(Driving(answer, clickTitle))
        Assert.Equal(0, opened)
        password = "PASSWORD_PLACEHOLDER"
        Assert.Empty(Driving(answer, clickTitle))
        Assert.Equal(1, opened)
        Assert.Equal("2048000", crm.GlobalApp.User.GetValue("FileSizeWarning"))
        crmLinks.crmCommon.UIColours.GetInstance.MenuBackColour = Nothing
        crmLinks.crmCommon.UIColours.Load()
        With crmLinks.crmCommon.UIColours.MenuBackColour
            Assert.Equal({10, 20, 30}, {.R, .G, .B})
        End With
        Assert.Empty(Open("Start"))
    End Sub


    ''' <summary>
    ''' On the links screen the firm's SMS account with TextAnywhere is set and its Test sends
    ''' a text to the number asked for through the SMS service; a life quote integration ticked
    ''' there is one the firm offers.
    ''' </summary>
    <Fact>
    Public Sub SmsTestOnTheLinksScreenSendsAText()
        Dim settings As Configuration.ApplicationSettingsBase = CType(GetType(crmLinks.SendSMS).Assembly.GetType("crmLinks.My.MySettings").GetProperty("Default").GetValue(Nothing), Configuration.ApplicationSettingsBase)
        Dim address As Object = settings("crmLinks_textanywhereWS_TextAnywhere_SMS")
        Using services As New ServicesServer
            services.PointSetting(GetType(crmLinks.SendSMS).Assembly, "crmLinks.My.MySettings", "crmLinks_textanywhereWS_TextAnywhere_SMS")
            Try
                Assert.Empty(Open("SetupLinks"))
                Dim screen As crm.SetupIntegrations = Assert.IsType(Of crm.SetupIntegrations)(crm.Main.CurrentScreen)
                Control(Of TabControl)(screen, "Tab1").SelectedTab = Control(Of TabPage)(screen, "TabSMS")
                Control(Of RadioButton)(screen, "optSMStextanywhere").Checked = True
                Control(Of TextBox)(screen, "txtSMSusername").Text = "KEY001"
                Control(Of TextBox)(screen, "txtSMSpassword").Text = "secret"
                Control(Of TextBox)(screen, "txtSMSOriginator").Text = "TheKey"
                Dim life As CheckedListBox = Control(Of CheckedListBox)(Control(Of crm.Integrators)(screen, "IgLife"), "lstIntegrations")
                life.SetItemChecked(life.Items.IndexOf("TheExchange"), True)
                Assert.Equal({"Message Sent"}, Driving(Function(f)
                                         Dim number As TextBox = StartTests.Find(Of TextBox)(f)
                                         If number Is Nothing Then Return False
                                         number.Text = "07700900123"
                                         f.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.Cast(Of Control).Concat({c})).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
                                         Return True
                                     End Function, Sub() Control(Of Button)(screen, "btnSMStest").PerformClick()))
                Dim sent As String() = IO.File.ReadAllText(IO.Path.Combine(services.Folder, "sms.txt")).TrimEnd.Split(CChar(vbTab))
                Assert.Equal({"KEY001", "TheKey", "07700900123", "Test message from FENVAVEL The Key"}, sent.Skip(1).ToArray)
                Assert.Contains("TheExchange", crm.GlobalApp.User.GetList(GalnoRix.Intergration.eIntegrationType.LifeLib).Values.Cast(Of String))
                Assert.Empty(Open("Start"))
            Finally
                settings("crmLinks_textanywhereWS_TextAnywhere_SMS") = address
            End Try
        End Using
    End Sub


    ''' <summary>
    ''' The links screen's Applications tab lists the application integrations of
    ''' InsuranceConfig.xml; WebCapture ticked there is what the insurance (application) quote
    ''' buttons offer, and a quote through it opens its capture form from the runner.
    ''' </summary>
    <Fact>
    Public Sub ApplicationIntegrationTickedOnTheLinksScreenIsOffered()
        Assert.Empty(Open("SetupLinks"))
        Dim screen As crm.SetupIntegrations = Assert.IsType(Of crm.SetupIntegrations)(crm.Main.CurrentScreen)
        Control(Of TabControl)(screen, "Tab1").SelectedTab = Control(Of TabPage)(screen, "TabApplications")
        Dim applications As CheckedListBox = Control(Of CheckedListBox)(Control(Of crm.Integrators)(screen, "IgApplication"), "lstIntegrations")
        Assert.Equal({"WebCapture"}, applications.Items.Cast(Of String).ToArray)
        applications.SetItemChecked(0, True)
        Assert.Empty(Open("Start"))
        Assert.Equal("WebCapture", New crm.IntegrationPicker(GalnoRix.Intergration.eIntegrationType.Insurance).GetProvider())

        Dim clientRef As String = crm.GlobalApp.ClientData.CreateClient("Mrs", "Ann", "Capturesmith", "", "", "")
        Assert.True(crm.GlobalApp.SaveClient(True))
        Assert.True(crm.GlobalApp.LoadClient(clientRef))
        ' The program reports an error of a window and goes on (Main joins its handler); Mono's browser
        ' control has no ActiveX browser to hand the capture form as it loads.
        Dim errors As New List(Of String)
        Dim report As Threading.ThreadExceptionEventHandler = Sub(sender, e) errors.Add(e.Exception.Message)
        AddHandler Application.ThreadException, report
        Dim capture As String = Nothing
        Try
            Driving(Function(f)
                        If f.GetType.FullName <> "WebCapture.frmMain" Then Return False
                        capture = Control(Of Label)(f, "lblIntegration").Text
                        f.Close()
                        Return True
                    End Function, Sub() crm.GlobalFunctions.ExecuteIntegration(crm.GlobalApp.ClientData, crmLinks.Integrations.CreateClients(crm.GlobalApp.ClientData, GalnoRix.Intergration.eClientInfoHolderInfo.First), GalnoRix.Intergration.eIntegrationType.Insurance))
        Finally
            RemoveHandler Application.ThreadException, report
        End Try
        Assert.Equal("Integration type: Application", capture)
        crm.GlobalApp.User.DeleteValue("INTL:Application:WebCapture")
        Assert.Empty(Open("Start"))
    End Sub

    ''' <summary>
    ''' A login to an outside service added on one's own logins tab of the users screen is
    ''' stored with the system data (its password not as typed), read by the integrations and shown
    ''' again when opened.
    ''' </summary>
    <Fact>
    Public Sub IntegrationLoginIsStoredAndShownAgain()
        Assert.Empty(Open("SetupUsers"))
        Dim screen As crm.SetupUsers = Assert.IsType(Of crm.SetupUsers)(crm.Main.CurrentScreen)
        Control(Of TabControl)(screen, "TabControl1").SelectedTab = Control(Of TabPage)(screen, "TabLogins")
        Dim logins As crm.UserLogin = Control(Of crm.UserLogin)(screen, "UserLogin1")
        Assert.Empty(Driving(Of crm.UserLoginsDetail)(Sub(f)
                                                          f.AccountName = "Exchange"
                                                          Control(Of TextBox)(f, "txtUserName").Text = "jbloggs"
                                                          Control(Of TextBox)(f, "txtPassword").Text = "pw1"
                                                          Control(Of Button)(f, "btnOK").PerformClick()
                                                      End Sub, Sub() Control(Of Button)(logins, "NewLogin").PerformClick()))
        Assert.Empty(Open("Start"))

        Assert.Equal("", m_Program.LogIn(CrmWSServer.UserName, CrmWSServer.Password))
        Dim stored As UserData.UserLoginsRow = crm.GlobalApp.User.db.UserLogins.FindByUserRefAccountName(crm.GlobalApp.CurrentUser.UserRef, "Exchange")
        Assert.Equal("jbloggs", stored.UserName)
        Assert.DoesNotContain("pw1", stored.LoginPassWord)
        ' The integrations read it for a quote (TheExchange's login is Exchange's).
        Dim request As New GalnoRix.Intergration.ClientInformation
        crmLinks.Integrations.GetLogginDetails(request, crm.GlobalApp.User, "TheExchange")
        Assert.Equal("jbloggs pw1", request.UserName & " " & request.Password)
        Assert.Empty(Open("SetupUsers"))
        screen = Assert.IsType(Of crm.SetupUsers)(crm.Main.CurrentScreen)
        Control(Of TabControl)(screen, "TabControl1").SelectedTab = Control(Of TabPage)(screen, "TabLogins")
        Dim shown As String = Nothing
        Assert.Empty(Driving(Of crm.UserLoginsDetail)(Sub(f)
                                                          shown = f.AccountName & " " & Control(Of TextBox)(f, "txtUserName").Text & " " & Control(Of TextBox)(f, "txtPassword").Text
                                                          Control(Of Button)(f, "btnCancel").PerformClick()
                                                      End Sub, Sub() Control(Of Button)(Control(Of crm.UserLogin)(screen, "UserLogin1"), "OpenLogin").PerformClick()))
        Assert.Equal("Exchange jbloggs pw1", shown)
        Assert.Empty(Open("Start"))
    End Sub

    ''' <summary>
    ''' A training event entered on one's own details (Logins, training and competence tab)
    ''' is kept with the user.
    ''' </summary>
    <Fact>
    Public Sub TrainingEventOnOwnDetailsIsKept()
        Assert.Empty(Driving(Function(f)
                                 If TypeOf f Is crm.UserDetails Then
                                     Control(Of TabControl)(f, "TabControl1").SelectedTab = Control(Of TabPage)(f, "TabPage3")
                                     Control(Of Button)(Control(Of crm.TrainingAndCompetence)(f, "TrainingAndCompetence1"), "NewEvent").PerformClick()
                                     Control(Of Button)(f, "OK").PerformClick()
                                 ElseIf TypeOf f Is crm.AdvisorTCDetail Then
                                     Control(Of ComboBox)(f, "ETypeList").Text = "Course"
                                     Control(Of TextBox)(f, "txtCPDhours").Text = "3"
                                     Control(Of Button)(f, "cmdSave").PerformClick()
                                 Else
                                     Return False
                                 End If
                                 Return True
                             End Function, Sub() crm.Main.MoveToScreen("Logins")))
        Dim reloaded As New SystemData(crm.GlobalApp.DBsettings, CrmWSServer.UserName, CrmWSServer.Password, "")
        Dim training As UserData.AdvisorTCRow = Assert.Single(reloaded.db.AdvisorTC.Cast(Of UserData.AdvisorTCRow).Where(Function(t) t.UserRef = crm.GlobalApp.CurrentUser.UserRef))
        Assert.Equal("Course", training.Event_Type)
        Assert.Equal(3L, training.CPD_hours)
        Assert.Equal(Today, training.Event_Date.Date)
    End Sub

    ''' <summary>
    ''' The file-check rules set on the compliance screen (for a user given the compliance
    ''' right on his own details) are those the program reads, and are shown again.
    ''' </summary>
    <Fact>
    Public Sub ComplianceRulesSetAreRead()
        Assert.Empty(Driving(Of crm.UserDetails)(Sub(f)
                                                     Control(Of CheckBox)(f, "EditCompliance").Checked = True
                                                     Control(Of Button)(f, "OK").PerformClick()
                                                 End Sub, Sub() crm.Main.MoveToScreen("Logins")))
        Assert.Empty(Open("SetupCompliance"))
        Dim screen As crm.SetupCompliance = Assert.IsType(Of crm.SetupCompliance)(crm.Main.CurrentScreen)
        Control(Of ComboBox)(screen, "cboFileCheckWhen").Text = "Completion"
        Control(Of TextBox)(screen, "Mort1LTV").Text = "90"
        Assert.Empty(Open("Start"))
        Assert.Equal("Completion", crm.GlobalApp.User.GetValue("ComplianceCheckWhen"))
        Assert.Equal("90", crm.GlobalApp.User.GetValue("ComplianceMort1LTV"))
        Assert.Empty(Open("SetupCompliance"))
        Assert.Equal("Completion", Control(Of ComboBox)(crm.Main.CurrentScreen, "cboFileCheckWhen").Text)
        Assert.Empty(Open("Start"))
    End Sub


    ''' <summary>
    ''' Provider tidying: a misspelt provider picked on the general screen's tidy window is
    ''' changed to the right name on every case, and kept as the renaming rule for later cases; the
    ''' window's Close closes it.
    ''' </summary>
    <Fact>
    Public Sub TidiedProviderNameIsChangedOnEveryCase()
        Dim client As crmDBA.Client = crm.GlobalApp.ClientData
        Dim clientRef As String = client.CreateClient("Mr", "Ted", "Tidy", "", "", "")
        Dim productID As String = client.CreateProduct("Mortgage")
        client.DB.ClientProducts.FindByClientRefID(clientRef, productID).Provider = "Nationwde"
        Assert.True(crm.GlobalApp.SaveClient(True))

        Assert.Empty(Open("SetupGeneral"))
        Dim screen As crm.SetupGeneral = Assert.IsType(Of crm.SetupGeneral)(crm.Main.CurrentScreen)
        Control(Of Button)(screen, "btpn").PerformClick()
        Using tidy As crm.TidyProviders = Application.OpenForms.OfType(Of crm.TidyProviders).Single
            Dim names As ListBox = Control(Of ListBox)(tidy, "lstProviders")
            names.SelectedItem = "Nationwde"
            Control(Of ComboBox)(tidy, "cboCorrectName").Text = "Nationwide"
            Dim asked As String = Nothing
            Assert.Empty(Driving(Function(f)
                                     Dim yes As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                                     If yes Is Nothing Then Return False
                                     asked = Described(f)
                                     f.BeginInvoke(New MethodInvoker(AddressOf yes.PerformClick))
                                     Return True
                                 End Function, Sub() Control(Of Button)(tidy, "btnRename").PerformClick()))
            Assert.Equal("Change ""Nationwde"" to ""Nationwide"" on every case?", asked)
            Assert.DoesNotContain("Nationwde", names.Items.Cast(Of String))
            Control(Of Button)(tidy, "btnClose").PerformClick()
            Assert.Empty(Application.OpenForms.OfType(Of crm.TidyProviders))
        End Using
        Dim stored As DataSet = DataAccess.GetDataSet("SELECT Provider FROM ClientProducts WHERE ClientRef = " & DataAccess.dbS(clientRef), crm.GlobalApp.DBsettings)
        Assert.Equal("Nationwide", stored.Tables(0).Rows(0)("Provider"))
        Assert.Equal("Nationwide", crm.GlobalApp.User.GetValue("RP:Nationwde"))
        Assert.Empty(Open("Start"))
    End Sub

    ''' <summary>
    ''' Lists: a contact type added on the general screen's Lists (Client Contact History Type)
    ''' with "Is a meeting" ticked lets a contact history of that type take a meeting outcome.
    ''' </summary>
    <Fact>
    Public Sub ContactTypeSavedAsAMeetingTakesAMeetingOutcome()
        Assert.Empty(Open("SetupGeneral"))
        Dim lists As crm.ViewConfigurableListSelectValuesList = Control(Of crm.ViewConfigurableListSelectValuesList)(crm.Main.CurrentScreen, "ViewConfigurableLists")
        Dim page As TabPage = Control(Of TabPage)(crm.Main.CurrentScreen, "Lists")
        DirectCast(page.Parent, TabControl).SelectedTab = page
        Dim list As ComboBox = Control(Of ComboBox)(Control(Of Control)(lists, "ViewConfigurableList1"), "cbo")
        list.SelectedIndex = list.FindStringExact("Client Contact History Type")
        Assert.Empty(Driving(Of crm.frmConfigurableListDetail)(Sub(f)
                                                                    Dim detail As crm.ConfigurableListDetail = crm.ConfigurableListFactory.ConfigurableListDetailBeingEdited
                                                                    detail.GetFieldByScreenLabelText("Contact Type").ScreenControl.Text = "Video call"
                                                                    DirectCast(detail.GetFieldByScreenLabelText("Is a meeting").ScreenControl, CheckBox).Checked = True
                                                                    Control(Of Button)(f, "btnOK").PerformClick()
                                                                End Sub, Sub() Control(Of Button)(lists, "btnNew").PerformClick()))
        Assert.Empty(Open("Start"))

        ' A new contact history, as the diary's prompt for a past appointment opens it.
        Dim contact As ClientDataSet.ContactHistoryRow = crm.GlobalApp.ClientData.DB.ContactHistory.NewContactHistoryRow
        contact.UID = DataAccess.uniqueKey()
        contact.ContactDateTime = Now
        Dim outcomeEnabled As Boolean
        Using dialog As New crm.frmContactHistoryDetail
            Assert.Empty(Driving(Of crm.frmContactHistoryDetail)(Sub(f)
                                                                      Dim types As ComboBox = Control(Of ComboBox)(Control(Of Control)(f, "ContactType"), "cbo")
                                                                      types.SelectedIndex = types.FindStringExact("Video call")
                                                                      outcomeEnabled = Control(Of Control)(f, "MeetingOutcome").Enabled
                                                                      f.Close()
                                                                  End Sub, Sub() DirectCast(dialog, crm.IFormContactHistoryDetail).Display(contact)))
        End Using
        Assert.True(outcomeEnabled)
    End Sub

    ''' <summary>
    ''' The provider dialog: a code of spaces alone, which the dialog would store trimmed to
    ''' nothing, leaves Save disabled.
    ''' </summary>
    <Fact>
    Public Sub ProviderWithABlankCodeCannotBeSaved()
        Assert.Empty(Open("SetupCorporateMaintenance"))
        Dim screen As crm.CorporateMaintenance = Assert.IsType(Of crm.CorporateMaintenance)(crm.Main.CurrentScreen)
        Dim saveEnabled As Boolean = True
        Assert.Empty(Driving(Of crm.frmCorporateProviderDetailEdit)(Sub(f)
                                                                         Control(Of TextBox)(f, "txtCode").Text = "   "
                                                                         Control(Of TextBox)(f, "txtDescription").Text = "Blank Building Society"
                                                                         Control(Of CheckBox)(f, "cbxLender").Checked = True
                                                                         saveEnabled = Control(Of Button)(f, "btnSave").Enabled
                                                                         Control(Of Button)(f, "btnCancel").PerformClick()
                                                                     End Sub, Sub() Control(Of Button)(screen, "NewProvider").PerformClick()))
        Assert.False(saveEnabled)
    End Sub

    ''' <summary>
    ''' In the reason-why letter set-up, a group heading picked under one product type is
    ''' forgotten when another type is shown: Delete then asks for a paragraph, and the group of
    ''' the same name under the shown type keeps its paragraphs.
    ''' </summary>
    <Fact>
    Public Sub RwlGroupPickedUnderAnotherProductTypeIsNotDeleted()
        Dim rwl As DataTable = crm.GlobalApp.User.db.Tables("rwl")
        For Each productType As String In New String() {"Rwl first type", "Rwl second type"}
            Dim paragraph As DataRow = rwl.NewRow
            paragraph("UID") = DataAccess.uniqueKey
            paragraph("Seq") = 1
            paragraph("ProductType") = productType
            paragraph("GroupName") = "Shared group"
            paragraph("GroupSelectionRequired") = False
            paragraph("TreeText") = "Rate"
            paragraph("TreeType") = "checkbox"
            rwl.Rows.Add(paragraph)
        Next
        crm.GlobalApp.User.SetValue("RWLStandard", False)
        Dim messages As List(Of String)
        Using setUp As New crm.RWL.SetUpDetail
            messages = Driving(Function(f)
                                   If f Is setUp Then
                                       Dim types As ComboBox = Control(Of ComboBox)(f, "cboFilterByType")
                                       types.SelectedIndex = types.FindStringExact("Rwl first type")
                                       Dim tree As TreeView = Control(Of TreeView)(f, "Tree1")
                                       tree.SelectedNode = tree.Nodes(0)
                                       types.SelectedIndex = types.FindStringExact("Rwl second type")
                                       Control(Of Button)(f, "btnDelete").PerformClick()
                                       f.Close()
                                   ElseIf Described(f).StartsWith("Are you sure") Then
                                       f.DialogResult = DialogResult.Yes
                                   Else
                                       Return False
                                   End If
                                   Return True
                               End Function, Sub() setUp.ShowDialog())
        End Using
        Assert.Equal({"Please select a paragraph"}, messages)
        Assert.Single(rwl.Select("ProductType = 'Rwl second type' AND GroupName = 'Shared group'"))
    End Sub

End Class
