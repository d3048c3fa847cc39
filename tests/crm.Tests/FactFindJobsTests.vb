Imports System.IO
Imports crmDBA
Imports crm.Tests.ProgramFixture

''' <summary>
''' The fact-find jobs run from a client after the start: the sales of a client and the fact
''' find of a sale, in crmFactFind and in the Standard fact find the setting FactFindDllName
''' names.
''' </summary>
<Collection("program")>
Public Class FactFindJobsTests

    Private ReadOnly m_Program As ProgramFixture

    Public Sub New(ByVal program As ProgramFixture)
        m_Program = program
        ' Joined at the start (Main), as the quote buttons need them.
        RemoveHandler crm.GlobalApp.ExecuteIntegrationEvent, AddressOf crm.GlobalFunctions.ExecuteIntegration
        AddHandler crm.GlobalApp.ExecuteIntegrationEvent, AddressOf crm.GlobalFunctions.ExecuteIntegration
    End Sub

    ''' <summary>
    ''' Runs body, answering each window the program opens on its way with answer; returns the
    ''' titles of the windows it answered.
    ''' </summary>
    Private Shared Function Answered(ByVal answer As Action(Of Form), ByVal body As Action) As List(Of String)
        Dim titles As New List(Of String)
        ProgramFixture.Answering(Sub(f)
                                     ' The program's own "please wait" windows close by themselves.
                                     If TypeOf f Is SaveLoad Then Exit Sub
                                     titles.Add(f.Text)
                                     answer(f)
                                 End Sub, body)
        Return titles
    End Function

    Private Shared Sub Ok(ByVal f As Form)
        f.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' A Word template of the firm (one paragraph a line) under its description; returns its ref.
    ''' </summary>
    Private Function AddTemplate(ByVal description As String, ByVal ParamArray lines As String()) As String
        Dim doc As String = Path.Combine(m_Program.Folder, description & ".doc")
        Dim body As String = String.Concat(lines.Select(Function(l) "<w:p><w:r><w:t>" & Security.SecurityElement.Escape(l) & "</w:t></w:r></w:p>"))
        File.WriteAllText(doc, "<?xml version=""1.0""?><w:wordDocument xmlns:w=""http://schemas.microsoft.com/office/word/2003/wordml""><w:body>" & body & "</w:body></w:wordDocument>")
        Assert.True(crm.GlobalApp.User.ImportDoc(doc, description, False))
        Return crm.GlobalApp.User.FindDocByDescription(description).DocRef
    End Function

    ''' <summary>
    ''' A client added on the new-client screen, as the client jobs add one.
    ''' </summary>
    Private Shared Function AddClient(ByVal firstName As String, ByVal surname As String, Optional ByVal secondFirstName As String = "") As String
        Dim screen As crm.NewClient = MoveTo(Of crm.NewClient)("NewClient")
        screen.Title1.Text = "Mr"
        screen.FirstName1.Text = firstName
        screen.Surname1.Text = surname
        If secondFirstName <> "" Then
            screen.Title2.Text = "Mrs"
            screen.FirstName2.Text = secondFirstName
            screen.Surname2.Text = surname
        End If
        screen.btnCreate.PerformClick()
        Application.DoEvents()
        Return crm.GlobalApp.ClientData.ClientRef
    End Function

    ''' <summary>
    ''' The client's sales (fact-find selector), then its Next: the fact find of the current sale.
    ''' </summary>
    Private Shared Function OpenFactFind() As crm.FactFindNew.ClientFactFind
        Dim selector As crm.ClientFactFindSelector = MoveTo(Of crm.ClientFactFindSelector)("ClientFactfind")
        Assert.Empty(Answered(AddressOf Ok, Sub() selector.cmdNext.PerformClick()))
        Application.DoEvents()
        Return Assert.IsType(Of crm.FactFindNew.ClientFactFind)(crm.Main.CurrentScreen)
    End Function

    ''' <summary>
    ''' The fact find's Print Preview: the text of the merged document the Word viewer shows.
    ''' </summary>
    Private Shared Function PrintPreview(ByVal screen As crm.FactFindNew.ClientFactFind) As String
        Dim merged As String = Nothing
        Answered(Sub(f)
                     Dim view As crm.WordView = TryCast(f, crm.WordView)
                     If view IsNot Nothing Then merged = view.TXTextControl1.Text
                     f.Close()
                 End Sub, Sub() screen.btnPrintPreview.PerformClick())
        Return merged
    End Function

    ''' <summary>
    ''' Shows a tab of the fact find, as a click on it does (its buttons work only once shown).
    ''' </summary>
    Private Shared Sub ShowTab(ByVal factFind As Control, ByVal page As String)
        Dim tabs As TabControl = Find(Of TabControl)(factFind, "TabControl1")
        tabs.SelectedTab = tabs.TabPages(page)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The client as another session loads it from the database, once the program has saved it.
    ''' </summary>
    Private Shared Function Reloaded(ByVal clientRef As String) As Client
        Assert.True(crm.GlobalApp.SaveClient(), crm.GlobalApp.ClientData.m_lastError)
        Dim other As New Client(crm.GlobalApp.DBsettings, crm.GlobalApp.CurrentUser.UserRef)
        other.UserDataDS = crm.GlobalApp.User.db
        Dim message As String = ""
        Assert.True(other.Load(clientRef, message), message)
        Return other
    End Function

    ''' <summary>
    ''' From a client, the fact find opens on its sale; with a mortgage and insurance ticked each
    ''' tab shows, and an income on Financials and a life-cover answer on Insurance are saved to the
    ''' client as the tabs change, and read back from the database.
    ''' </summary>
    <Fact>
    Public Sub FactFindOpensFromTheClientAndSavesItsTabs()
        Dim clientRef As String = AddClient("Fred", "Factsmith")
        Dim screen As crm.FactFindNew.ClientFactFind = OpenFactFind()
        Dim factFind As Control = Assert.IsType(Of crm.FactFindNew.FactFind)(screen.FactFindPanel.Controls(0))
        Dim tabs As TabControl = Find(Of TabControl)(factFind, "TabControl1")
        Find(Of CheckBox)(factFind, "chkMortgage").Checked = True
        Find(Of CheckBox)(factFind, "chkGI").Checked = True
        Dim names As New List(Of String)
        For Each page As TabPage In tabs.TabPages
            names.Add(page.Name)
        Next
        Assert.Equal(New String() {"TabClient1", "TabFinancials", "TabEmploy", "TabCurMort", "TabNewMort", "TabMortPref", "TabInsure", "TabPlans", "TabNotes"}, names)

        ShowTab(factFind, "TabFinancials")
        Find(Of crm.NumberBox)(tabs.SelectedTab, "numGrossIncome1").Text = "45000"
        ShowTab(factFind, "TabInsure")
        Find(Of crm.OptionYesNo)(tabs.SelectedTab, "optLife1").SetValue(True)
        ShowTab(factFind, "TabNotes")

        Dim saved As Client = Reloaded(clientRef)
        Assert.Equal("MortgageGI", saved.DB.Client2(0).FactFindType)
        Assert.Equal(45000, saved.DB.Client2(0).TotalIncomePA)
        Assert.Equal("Yes", saved.GetSalesRelatedValue("Life1"))
    End Sub

    ''' <summary>
    ''' Chooses the fact find on the advanced settings window (behind its password) and saves it.
    ''' </summary>
    Private Shared Sub ChooseFactFind(ByVal dllName As String)
        Using settings As New crm.AdvancedSettings
            Answered(Sub(f)
                         If TypeOf f Is crm.Password Then
                             DirectCast(f, crm.Password).TxtPassword.Text = "PASSWORD_PLACEHOLDER"
                             DirectCast(f, crm.Password).Bok.PerformClick()
                         ElseIf f Is settings Then
                             settings.ComboBoxfactFind.SelectedIndex = settings.ComboBoxfactFind.FindStringExact(dllName)
                             settings.Bok.PerformClick()
                         Else
                             Ok(f)
                         End If
                     End Sub, Sub() settings.ShowDialog())
        End Using
        Assert.Equal(dllName, crm.GlobalApp.User.GetValue("FactFindDllName", ""))
    End Sub

    ''' <summary>
    ''' The Standard fact find: chosen in the settings, it is the fact find the client's sale
    ''' opens; an income and an insurance answer entered on its tabs are saved to the client.
    ''' </summary>
    <Fact>
    Public Sub StandardFactFindChosenInTheSettingsOpensAndSavesItsTabs()
        Dim clientRef As String = AddClient("Stan", "Standardsmith")
        ChooseFactFind("GalnoRix.TheKey.FactFind.Standard.dll")
        Try
            Dim screen As crm.FactFindNew.ClientFactFind = OpenFactFind()
            Dim factFind As Control = Assert.IsType(Of GalnoRix.TheKey.FactFind.Standard.FactFind)(screen.FactFindPanel.Controls(0))
            Dim tabs As TabControl = Find(Of TabControl)(factFind, "TabControl1")
            Find(Of CheckBox)(factFind, "chkMortgage").Checked = True
            Find(Of CheckBox)(factFind, "chkGI").Checked = True
            Assert.True(tabs.TabPages.ContainsKey("TabInsure"))

            ShowTab(factFind, "TabFinancials")
            Find(Of crm.NumberBox)(tabs.SelectedTab, "numGrossIncome1").Text = "38000"
            ShowTab(factFind, "TabInsure")
            Find(Of crm.OptionYesNo)(tabs.SelectedTab, "optCI1").SetValue(True)
            ShowTab(factFind, "TabNotes")

            Dim saved As Client = Reloaded(clientRef)
            Assert.Equal(38000, saved.DB.Client2(0).TotalIncomePA)
            Assert.Equal("Yes", saved.GetSalesRelatedValue("CIC1"))
        Finally
            ChooseFactFind("crmFactFind.dll")
        End Try
    End Sub

    ''' <summary>
    ''' The firm offers the integration (Setup, links: the integrations ticked for a type), or
    ''' stops offering it.
    ''' </summary>
    Private Shared Sub OfferIntegration(ByVal type As GalnoRix.Intergration.eIntegrationType, ByVal name As String, ByVal offered As Boolean)
        Dim setup As New crm.Integrators
        setup.SetUpList(type)
        setup.lstIntegrations.SetItemChecked(setup.lstIntegrations.Items.IndexOf(name), offered)
        setup.Save()
    End Sub

    ''' <summary>
    ''' The print preview merges the fact find into the firm's mortgage fact-find template, and
    ''' the previous versions show a snapshot of the fact find as it was when it was taken.
    ''' </summary>
    <Fact>
    Public Sub PrintPreviewMergesTheFactFindAndPreviousVersionsShowASnapshot()
        AddTemplate("Mortgage fact find", "Income <<CLIENT2.TOTALINCOMEPA>>")
        crm.GlobalApp.User.SetValue("FFMortTemplate", "Mortgage fact find")
        crm.GlobalApp.User.SetValue("FFsnapChanges", "True")
        crm.GlobalApp.SaveSystemData()
        Try
            AddClient("Vera", "Versionsmith")
            Dim screen As crm.FactFindNew.ClientFactFind = OpenFactFind()
            Dim factFind As Control = screen.FactFindPanel.Controls(0)
            Find(Of CheckBox)(factFind, "chkMortgage").Checked = True
            Find(Of crm.NumberBox)(factFind, "numGrossIncome1").Text = "30000"
            ' Leaving the fact find saves it, with a snapshot of the changes.
            MoveTo(Of crm.ClientFactFindSelector)("ClientFactfind")
            screen = OpenFactFind()
            factFind = screen.FactFindPanel.Controls(0)
            Find(Of crm.NumberBox)(factFind, "numGrossIncome1").Text = "40000"

            Dim merged As String = PrintPreview(screen)
            Assert.Contains("Income 40000", merged)

            Dim snapshot As String = Nothing
            Dim listed As Integer = 0
            Answered(Sub(f)
                         Dim versions As crm.VersionViewer = TryCast(f, crm.VersionViewer)
                         Dim viewer As crm.SnapShotViewer = TryCast(f, crm.SnapShotViewer)
                         If versions IsNot Nothing AndAlso listed = 0 AndAlso versions.lstDocs.Items.Count > 1 Then
                             ' The current fact find, then the snapshots, newest first, on the second tab.
                             listed = versions.lstDocs.Items.Count
                             versions.lstDocs.SetItemChecked(1, True)
                             versions.TabControl1.SelectedTab = versions.TabPage2
                             versions.btnView.PerformClick()
                         ElseIf viewer IsNot Nothing Then
                             snapshot = Find(Of crm.NumberBox)(viewer, "numGrossIncome1").Text
                             viewer.Close()
                         Else
                             f.Close()
                         End If
                     End Sub, Sub() ClickLink(screen.lnkPrevoius))
            Assert.Equal(2, listed)
            Assert.Equal("30,000", snapshot)
        Finally
            crm.GlobalApp.User.SetValue("FFMortTemplate", "")
            crm.GlobalApp.User.SetValue("FFsnapChanges", "")
        End Try
    End Sub

    ''' <summary>
    ''' With the standard templates (Setup > General's "Use Standard paragraphs", ticked on a
    ''' new install), the print preview of a mortgage fact find merges the client's names and
    ''' figures into the mortgage template shipped in the Config folder.
    ''' </summary>
    <Fact>
    Public Sub PrintPreviewWithTheStandardTemplatesShowsTheClientsFactFind()
        crm.GlobalApp.User.SetValue("FactFindStandard", "True")
        Try
            AddClient("Stella", "Standards")
            Dim screen As crm.FactFindNew.ClientFactFind = OpenFactFind()
            Dim factFind As Control = screen.FactFindPanel.Controls(0)
            Find(Of CheckBox)(factFind, "chkMortgage").Checked = True
            Find(Of crm.NumberBox)(factFind, "numGrossIncome1").Text = "52000"
            ShowTab(factFind, "TabNewMort")
            Find(Of crm.NumberBox)(factFind, "numLoanAmount").Text = "180000"

            Dim merged As String = PrintPreview(screen)
            Assert.Contains("Applicant 1: Mr Stella Standards", merged)
            Assert.Contains("Gross annual income: 52000", merged)
            Assert.Contains("Loan amount: 180000", merged)
        Finally
            crm.GlobalApp.User.SetValue("FactFindStandard", "")
        End Try
    End Sub

    ''' <summary>
    ''' A click on the link, as the link label raises it.
    ''' </summary>
    Private Shared Sub ClickLink(ByVal link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(link, New Object() {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    ''' <summary>
    ''' The life-cover quote on the Insurance tab, once the firm offers a life quote
    ''' integration, saves the fact find and hands the integration runner a life request; the
    ''' mortgage sourcing button saves a snapshot of the fact find and hands it to the sourcing
    ''' runner, which finds no sourcing application installed here.
    ''' </summary>
    <Fact>
    Public Sub LifeQuoteReachesTheIntegrationRunner()
        AddClient("Quentin", "Quotesmith")
        OfferIntegration(GalnoRix.Intergration.eIntegrationType.LifeInsurance, "TheExchange", True)
        Dim request As GalnoRix.Intergration.ClientInformation = Nothing
        Dim type As GalnoRix.Intergration.eIntegrationType
        Dim probe As crm.GlobalApp.ExecuteIntegrationEventEventHandler = Sub(ByRef c As Client, ByRef info As GalnoRix.Intergration.ClientInformation, t As GalnoRix.Intergration.eIntegrationType)
                                                                               request = info
                                                                               type = t
                                                                           End Sub
        AddHandler crm.GlobalApp.ExecuteIntegrationEvent, probe
        ' The firm offers mortgage sourcing at any time (Setup, General), not only once the
        ' mortgage tab is complete.
        Dim sourcing As SystemInfo.UserSettings.eFFsourcingOption = crm.GlobalApp.User.UserSettings.FactFindMortgageSourcingAvailable
        crm.GlobalApp.User.UserSettings.FactFindMortgageSourcingAvailable = SystemInfo.UserSettings.eFFsourcingOption.Always
        Try
            Dim screen As crm.FactFindNew.ClientFactFind = OpenFactFind()
            Dim factFind As Control = screen.FactFindPanel.Controls(0)
            Find(Of CheckBox)(factFind, "chkMortgage").Checked = True
            Find(Of CheckBox)(factFind, "chkGI").Checked = True
            ShowTab(factFind, "TabInsure")
            Find(Of crm.OptionYesNo)(factFind, "optLife1").SetValue(True)
            Dim insurance As TabControl = Find(Of TabControl)(factFind, "tabControlIns")
            insurance.SelectedTab = insurance.TabPages("TabLife")
            Application.DoEvents()
            Dim cover As Control = Find(Of Control)(factFind, "LifeCover1")
            Find(Of ComboBox)(cover, "cboProtectFor").Text = "1st App"
            Find(Of crm.NumberBox)(cover, "numTermCover").Text = "150000"
            Find(Of crm.NumberBox)(cover, "numTermTerm").Text = "25"
            Find(Of ComboBox)(cover, "cboBasis").Text = "Level"
            ' The quote needs the applicant's smoker answer (Client Cont. tab).
            Find(Of crm.OptionYesNo)(factFind, "optMoreSmoking1").SetValue(False)
            Dim qb As Button = Find(Of Button)(factFind, "ButtonLifeQuote")
            ' The runner itself (its provider and plug-in) answers on its own windows.
            Answered(Sub(f) f.Close(), Sub() qb.PerformClick())
            Assert.NotNull(request)
            Assert.Equal(GalnoRix.Intergration.eIntegrationType.LifeInsurance, type)
            Assert.Equal(150000D, request.InsuranceRequest.BenefitAmount)
            Assert.Equal(25, request.InsuranceRequest.Term)
            Assert.Equal("150000", crm.GlobalApp.ClientData.GetSalesRelatedValue("LifeTermCover").Replace(",", ""))

            Assert.Equal(New String() {"The Key"}, Answered(AddressOf Ok, Sub() screen.btnMortgageLinks.PerformClick()))
            Assert.Contains(crm.GlobalApp.ClientData.DB.Documents.Cast(Of ClientDataSet.DocumentsRow), Function(d) d.Description = "Fact Find Snapshot Mortgage sourcing launched")
        Finally
            RemoveHandler crm.GlobalApp.ExecuteIntegrationEvent, probe
            crm.GlobalApp.User.UserSettings.FactFindMortgageSourcingAvailable = sourcing
            OfferIntegration(GalnoRix.Intergration.eIntegrationType.LifeInsurance, "TheExchange", False)
        End Try
    End Sub

    ''' <summary>
    ''' On a new install (Standard, which hides the loan purpose; the sourcing button
    ''' waits for a complete mortgage tab): once the New Mortgage tab and its Property page are
    ''' filled, leaving the tab enables "Mortgage Sourcing &gt;&gt;".
    ''' </summary>
    <Fact>
    Public Sub FilledMortgageTabOfANewInstallEnablesMortgageSourcing()
        Assert.Equal(SystemInfo.UserSettings.eCDversion.Standard, crm.GlobalApp.User.UserSettings.GetCDversion)
        Assert.Equal(SystemInfo.UserSettings.eFFsourcingOption.MortgageTabComplete, crm.GlobalApp.User.UserSettings.FactFindMortgageSourcingAvailable)
        AddClient("Simon", "Sourcesmith")
        Dim screen As crm.FactFindNew.ClientFactFind = OpenFactFind()
        Dim factFind As Control = screen.FactFindPanel.Controls(0)
        Find(Of CheckBox)(factFind, "chkMortgage").Checked = True
        Assert.False(screen.btnMortgageLinks.Enabled)
        ShowTab(factFind, "TabNewMort")
        Dim mortgage As Control = Find(Of Control)(factFind, "NewProperty1")
        ' The Mortgage page, then the Property page (address, year built, bedrooms, type, tenure).
        Dim fields As New Dictionary(Of String, String) From {
            {"numHouseAmount", "240000"}, {"numLoanAmount", "180000"}, {"numTerm", "25"}, {"numDeposit", "60000"}, {"txtDepsitSource", "Savings"},
            {"Line1", "2 Mill Lane"}, {"Line2", "Leeds"}, {"TxtPostCode", "LS2 2BB"}, {"YearBuilt", "1990"}, {"Bedrooms", "3"},
            {"PropType", "House Detached"}, {"cboTenure", "Freehold"}}
        For Each field As KeyValuePair(Of String, String) In fields
            Find(Of Control)(mortgage, field.Key).Text = field.Value
        Next
        For Each answer As String In {"optAddBorrow", "OptPropNonStd", "optSharedOwner"}
            Find(Of crm.OptionYesNo)(mortgage, answer).SetValue(False)
        Next
        Find(Of crm.OptionYesNo)(mortgage, "optOnlyProp").SetValue(True)
        ShowTab(factFind, "TabMortPref")
        Assert.True(screen.btnMortgageLinks.Enabled)
    End Sub

    ''' <summary>
    ''' Clicks a button of the sales screen (the action strip's buttons are its own).
    ''' </summary>
    Private Shared Function ClickSale(ByVal selector As crm.ClientFactFindSelector, ByVal button As String, ByVal answer As Action(Of Form)) As List(Of String)
        Return Answered(answer, Sub() Find(Of Button)(selector, button).PerformClick())
    End Function

    ''' <summary>
    ''' A sale with no new-business product is closed (confirmed, as abandoned) and re-opened;
    ''' a new sale closes the open one first; a sale is deleted after the fact find was opened, and
    ''' the sales list moves on to the sale left; a copy of that sale is a new open sale with its
    ''' fact-find type and property details. Each of the six buttons of the sales strip, Copy and
    ''' Re-open as a new database allows them, is seen whole.
    ''' </summary>
    <Fact>
    Public Sub SalesAreClosedReopenedStartedAndDeleted()
        AddClient("Sam", "Salesmith")
        crm.GlobalApp.CurrentUser.Delete_Data = True
        Try
            Dim selector As crm.ClientFactFindSelector = MoveTo(Of crm.ClientFactFindSelector)("ClientFactfind")
            Assert.Empty(selector.ViewSalesActionStrip1.SaleActionsFlowLayoutPanel.Controls.Cast(Of Button).Where(Function(b) Not b.Visible OrElse Not SeenWhole(b)).Select(Function(b) b.Text))
            Dim first As ClientDataSet.SalesInfoRow = crm.GlobalApp.ClientData.CurrentSalesInfoRow
            Assert.Equal(New String() {"Close Sale New Sale 1"}, ClickSale(selector, "btnClose", AddressOf Ok))
            Assert.Equal("Abandoned", first.Status)
            Assert.True(crm.GlobalApp.ClientData.IsCurrentSaleReadOnly)

            ClickSale(selector, "btnReOpen", AddressOf Ok)
            Assert.Equal("Open", first.Status)
            Dim factFind As Control = Assert.IsType(Of crm.FactFindNew.ClientFactFind)(crm.Main.CurrentScreen).FactFindPanel.Controls(0)
            Find(Of CheckBox)(factFind, "chkMortgage").Checked = True
            ShowTab(factFind, "TabNewMort")
            Find(Of ComboBox)(factFind, "cboTenure").SelectedItem = "Freehold"

            selector = MoveTo(Of crm.ClientFactFindSelector)("ClientFactfind")
            Assert.Equal(New String() {"Start New Sale", "Close Sale New Sale 1"}, ClickSale(selector, "btnNew", Sub(f) f.DialogResult = If(f.Text = "Start New Sale", DialogResult.Yes, DialogResult.OK)))
            Assert.Equal("Abandoned", first.Status)
            Assert.Equal("New Sale 2", crm.GlobalApp.ClientData.CurrentSalesInfoRow.Description)
            Assert.Equal("New Sale 2", selector.ViewSalesInfoList1.SelectedRow.Description)

            OpenFactFind()
            selector = MoveTo(Of crm.ClientFactFindSelector)("ClientFactfind")
            ClickSale(selector, "btnDelete", Sub(f) f.DialogResult = DialogResult.Yes)
            Assert.Equal(1, crm.GlobalApp.ClientData.DB.SalesInfo.Select().Length)
            Assert.Same(first, selector.ViewSalesInfoList1.SelectedRow)
            Assert.Same(first, crm.GlobalApp.ClientData.CurrentSalesInfoRow)

            Assert.Empty(ClickSale(selector, "btnCopy", AddressOf Ok))
            Dim copy As ClientDataSet.SalesInfoRow = crm.GlobalApp.ClientData.CurrentSalesInfoRow
            Assert.NotSame(first, copy)
            Assert.Same(copy, selector.ViewSalesInfoList1.SelectedRow)
            Assert.Equal("Open", copy.Status)
            Assert.Equal("Abandoned", first.Status)
            Assert.Equal("Mortgage", copy.FactFindType)
            Assert.Equal("Freehold", crm.GlobalApp.ClientData.PropertyFactFindRow.Tenure)
        Finally
            crm.GlobalApp.CurrentUser.Delete_Data = False
        End Try
    End Sub

    ''' <summary>
    ''' A sale whose new-business product is not yet closed cannot be closed: the products to
    ''' close are listed, and cancelling leaves the sale open.
    ''' </summary>
    <Fact>
    Public Sub SaleWithAnOpenNewBusinessProductIsNotClosed()
        AddClient("Olive", "Opensalesmith")
        Dim id As String = crm.GlobalApp.ClientData.CreateProduct("Mortgage")
        Dim product As ClientDataSet.ClientProductsRow = crm.GlobalApp.ClientData.GetProductByProductId(id)
        product.NewBusiness = True
        product.SalesInfoUID = crm.GlobalApp.ClientData.CurrentSalesInfoUID
        Dim selector As crm.ClientFactFindSelector = MoveTo(Of crm.ClientFactFindSelector)("ClientFactfind")
        Dim listed As Integer = -1
        ClickSale(selector, "btnClose", Sub(f)
                                            Dim prerequisites As crm.CloseSalePrerequisites = TryCast(f, crm.CloseSalePrerequisites)
                                            If prerequisites IsNot Nothing Then listed = prerequisites.ProductGrid.Rows.Count
                                            f.DialogResult = DialogResult.Cancel
                                        End Sub)
        Assert.Equal(1, listed)
        Assert.Equal("Open", crm.GlobalApp.ClientData.CurrentSalesInfoRow.Status)
    End Sub

    ''' <summary>
    ''' The notes of an open sale can be written on the sales screen, and not once the screen is
    ''' read-only.
    ''' </summary>
    <Fact>
    Public Sub NotesOfAnOpenSaleAreReadOnlyOnAReadOnlySalesScreen()
        AddClient("Rita", "Readsmith")
        Dim selector As crm.ClientFactFindSelector = MoveTo(Of crm.ClientFactFindSelector)("ClientFactfind")
        Assert.False(selector.FFNotes.ReadOnly)
        selector.ReadOnly = True
        Assert.True(selector.FFNotes.ReadOnly)
    End Sub

    ''' <summary>
    ''' In the Sesame edition a sale whose IDD was not issued keeps its IDD date locked, also once
    ''' the sales screen is made editable again.
    ''' </summary>
    <Fact>
    Public Sub SesameSaleWhoseIddWasNotIssuedKeepsItsIddDateLocked()
        Dim user As SystemData = crm.GlobalApp.User
        AddClient("Ivy", "Iddsmith")
        Dim edition As String = user.GetValue("CDversion", "")
        user.SetValue("CDversion", CStr(CInt(SystemInfo.UserSettings.eCDversion.Sesame)))
        Try
            Dim selector As crm.ClientFactFindSelector = MoveTo(Of crm.ClientFactFindSelector)("ClientFactfind")
            Answered(AddressOf Ok, Sub() Find(Of crm.OptionYesNo)(selector, "HasIssuedIDD").SetValue(False))
            selector.ReadOnly = False
            Assert.True(Find(Of crm.DateLookup)(selector, "dtlProduceIDD").ReadOnly)
        Finally
            user.SetValue("CDversion", edition)
        End Try
    End Sub

    ''' <summary>
    ''' The Insurance tab shows a cover page while an applicant wants that cover; the second
    ''' applicant's answer counts only for a joint client.
    ''' </summary>
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub SecondApplicantsCoverShowsThePageOnlyForAJointClient(ByVal joint As Boolean)
        AddClient("Tom", "Tabsmith", If(joint, "Tina", ""))
        Dim factFind As Control = OpenFactFind().FactFindPanel.Controls(0)
        Find(Of CheckBox)(factFind, "chkGI").Checked = True
        Dim insurance As TabControl = Find(Of TabControl)(factFind, "tabControlIns")
        Find(Of crm.OptionYesNo)(factFind, "optLife2").SetValue(True)
        Assert.Equal(joint, insurance.TabPages.ContainsKey("TabLife"))
        Find(Of crm.OptionYesNo)(factFind, "optLife1").SetValue(True)
        Assert.True(insurance.TabPages.ContainsKey("TabLife"))
    End Sub

    ''' <summary>
    ''' Financials is complete only when an applicant who reports credit problems has answered the
    ''' credit history questions.
    ''' </summary>
    <Fact>
    Public Sub FinancialsNeedTheCreditHistoryOfAnApplicantWithCreditProblems()
        AddClient("Carl", "Creditsmith")
        Dim factFind As Control = OpenFactFind().FactFindPanel.Controls(0)
        Find(Of CheckBox)(factFind, "chkMortgage").Checked = True
        ShowTab(factFind, "TabFinancials")
        Dim financials As crm.FactFindNew.Financials = Find(Of crm.FactFindNew.Financials)(factFind, "Financials1")
        Find(Of crm.NumberBox)(financials, "numGrossIncome1").Text = "30000"
        Find(Of crm.NumberBox)(financials, "numTotalNetIncome1").Text = "1900"
        Find(Of crm.OptionYesNo)(financials, "optProveIncome1").SetValue(True)
        Find(Of crm.OptionYesNo)(financials, "optAdverse1").SetValue(False)
        Assert.True(financials.IsComplete)

        Find(Of crm.OptionYesNo)(financials, "optAdverse1").SetValue(True)
        Assert.False(financials.IsComplete)
        Answered(Sub(f)
                     Find(Of crm.OptionYesNo)(f, "optCCJ1").SetValue(True)
                     f.Close()
                 End Sub, Sub() Find(Of Button)(financials, "btnAdverse").PerformClick())
        Assert.Equal("Yes", crm.GlobalApp.ClientData.DB.Client2(0).Prev_CCJ_1)
        Assert.True(financials.IsComplete)
    End Sub

    ''' <summary>
    ''' In the Lanvalor edition, a client page whose short address history the setup makes
    ''' optional is still incomplete while its other mandatory answers are empty.
    ''' </summary>
    <Fact>
    Public Sub LanvalorClientPageWithOptionalAddressHistoryNeedsItsOtherAnswers()
        AddClient("Olive", "Optionsmith")
        Dim user As SystemData = crm.GlobalApp.User
        Dim edition As String = user.GetValue("CDversion", "")
        user.SetValue("CDversion", CStr(CInt(SystemInfo.UserSettings.eCDversion.Lanvalor)))
        user.SetValue("MAN:mortpanel.btnprevaddr1", "False")
        user.SetValue("MAN:panelapp2mort.btnprevaddr2", "False")
        Try
            Using form As New Form, page As New crm.FactFindNew.Lanvalor.ClientAdditional
                form.Controls.Add(page)
                form.Show()
                page.LoadData(crm.GlobalApp.ClientData, crm.FactFindNew.Lanvalor.FactFindType.MortgageFound)
                Find(Of crm.DateLookup)(page, "dteMoved1").DateValue = Date.Today.AddYears(-1)
                Assert.True(Find(Of Button)(page, "btnPrevAddr1").Enabled)
                Assert.False(CBool(page.GetType.GetProperty("IsComplete", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(page)))
            End Using
        Finally
            user.SetValue("MAN:mortpanel.btnprevaddr1", "True")
            user.SetValue("MAN:panelapp2mort.btnprevaddr2", "True")
            user.SetValue("CDversion", edition)
        End Try
    End Sub

    ''' <summary>
    ''' With no user signed in, the fact finds load, and the buildings and contents page shows its
    ''' contents tab again.
    ''' </summary>
    <Fact>
    Public Sub FactFindPagesWorkWithNoUserSignedIn()
        Dim user As SystemData = crm.GlobalApp.User
        crm.GlobalApp.User = Nothing
        Try
            Using form As New Form, factFind As New crm.FactFindNew.FactFind, standard As New GalnoRix.TheKey.FactFind.Standard.FactFind, page As New crm.BuildingsContentsCtl
                form.Show()
                Assert.Empty(Answered(AddressOf Ok, Sub()
                                                        form.Controls.AddRange({factFind, standard})
                                                        Application.DoEvents()
                                                    End Sub))
                page.ShowContents = False
                page.ShowContents = True
                Assert.True(Find(Of TabControl)(page, "TabControl1").TabPages.ContainsKey("TabContents"))
            End Using
        Finally
            crm.GlobalApp.User = user
        End Try
    End Sub

    ''' <summary>
    ''' The new mortgage page loads, and takes a secured loan fact find, before its client data is
    ''' given.
    ''' </summary>
    <Fact>
    Public Sub NewMortgagePageLoadsBeforeItsClientData()
        Using form As New Form, page As New crm.FactFindNew.NewMortgage
            form.Show()
            Assert.Empty(Answered(AddressOf Ok, Sub()
                                                    form.Controls.Add(page)
                                                    Application.DoEvents()
                                                End Sub))
            page.FactFindType = "Secured Loan"
            Assert.Equal("Loan", Find(Of TabPage)(page, "TabPage1").Text)
        End Using
    End Sub

    ''' <summary>
    ''' A loan amount bound into the affordability page and then blanked: the repayment shown is
    ''' worked out again from no loan.
    ''' </summary>
    <Fact>
    Public Sub AffordabilityRepaymentFollowsABlankedLoanAmount()
        Dim rate As String = crm.GlobalApp.User.GetValue("Mortgage25YrPer1000", "-99")
        crm.GlobalApp.User.SetValue("Mortgage25YrPer1000", "5")
        Try
            Using page As New crm.FactFindNew.Affordability
                Dim repayment As crm.NumberBox = Find(Of crm.NumberBox)(page, "txtMortgageRepayment")
                page.Controller.BindField(Nothing, crm.FactFindNew.FieldBinding.LoanTerm, 1, "25", GetType(Integer))
                page.Controller.BindField(Nothing, crm.FactFindNew.FieldBinding.LoanAmount, 1, "100000", GetType(Double))
                Assert.Equal(500.0, repayment.ValueAsDouble)
                page.Controller.BindField(Nothing, crm.FactFindNew.FieldBinding.LoanAmount, 1, "", GetType(Double))
                Assert.Equal(0.0, repayment.ValueAsDouble)
            End Using
        Finally
            crm.GlobalApp.User.SetValue("Mortgage25YrPer1000", rate)
        End Try
    End Sub

    ''' <summary>
    ''' The monthly commitments of each applicant, as the Commitments screen adds them: an
    ''' applicant's own in full, a joint one half each, one repaid with the mortgage not at all.
    ''' </summary>
    <Fact>
    Public Sub CommitmentTotalsSplitJointOnesAndLeaveOutThoseRepaidWithTheMortgage()
        AddClient("Connie", "Commitsmith", "Colin")
        Dim factFind As Control = OpenFactFind().FactFindPanel.Controls(0)
        Find(Of CheckBox)(factFind, "chkMortgage").Checked = True
        ShowTab(factFind, "TabFinancials")
        Dim financials As Control = Find(Of Control)(factFind, "Financials1")
        Dim holders As String() = crm.GlobalApp.ClientData.GetHolders(False)
        Dim entries As New Queue(Of Object())({New Object() {holders(0), "200", False}, New Object() {holders(2), "100", False}, New Object() {holders(0), "300", True}})
        Answered(Sub(f)
                     Dim list As crm.FactFindNew.Commitments = TryCast(f, crm.FactFindNew.Commitments)
                     Dim entry As crm.FactFindNew.Commitment = TryCast(f, crm.FactFindNew.Commitment)
                     If entry IsNot Nothing Then
                         Dim values As Object() = entries.Dequeue()
                         Find(Of ComboBox)(f, "cboComType").Text = "Loan Agreement"
                         Find(Of TextBox)(f, "txtCompany").Text = "Lender"
                         Find(Of ComboBox)(f, "cboComHolder").Text = CStr(values(0))
                         Find(Of crm.NumberBox)(f, "numPayment").Text = CStr(values(1))
                         Find(Of crm.NumberBox)(f, "numBalance").Text = "5000"
                         Find(Of crm.NumberBox)(f, "numMonthsLeft").Text = "24"
                         Find(Of crm.OptionYesNo)(f, "optComToBeRepaid").SetValue(CBool(values(2)))
                         Find(Of Button)(f, "btnOK").PerformClick()
                     ElseIf list IsNot Nothing Then
                         If entries.Count > 0 Then Find(Of Button)(f, "btnAdd").PerformClick() Else f.Close()
                     Else
                         Ok(f)
                     End If
                 End Sub, Sub() Find(Of Button)(financials, "btnCommits").PerformClick())
        Assert.Equal(3, crm.GlobalApp.ClientData.DB.ffCommitments.Rows.Count)
        Assert.Equal("250", Find(Of crm.NumberBox)(financials, "numCommits1").Text)
        Assert.Equal("50", Find(Of crm.NumberBox)(financials, "numCommits2").Text)
    End Sub

    ''' <summary>
    ''' In the previous employment dialog, a first job that started within the year opens the third
    ''' row, and what is typed there is kept even when the dialog opened with no third job.
    ''' </summary>
    <Fact>
    Public Sub PreviousEmploymentKeepsAThirdJobOpenedByARecentFirstJob()
        Dim first As New crm.PreviousEmploymentRecord("Baker", "Bakery", Date.Today.AddMonths(-6), Date.Today.AddMonths(-1))
        Dim second As New crm.PreviousEmploymentRecord("Cook", "Cafe", Date.Today.AddYears(-3), Date.Today.AddMonths(-7))
        Using dialog As New crm.PreviousEmployment("(App 1)", first, second, Nothing, False)
            Find(Of crm.DateLookup)(dialog, "dteMorePrevEmpStart1").DateValue = Date.Today.AddMonths(-8)
            Find(Of TextBox)(dialog, "txtMorePrevOcc3").Text = "Porter"
            Assert.Equal("Porter", dialog.PrevEmp3.Occupation)
        End Using
    End Sub

    ''' <summary>
    ''' In the previous addresses dialog of applicant 2, linking to one of applicant 1's several
    ''' addresses and then closing the picker links none: the new address stays blank.
    ''' </summary>
    <Fact>
    Public Sub PreviousAddressLinkClosedUnchosenLinksNone()
        AddClient("Adam", "Linksmith")
        With crm.GlobalApp.ClientData
            .DB.Client(0).PresentAddress_Line1_1 = "1 Old Road"
            .UpdatePresentAddress("2 Mid Road", "", "", "", "MR1 1AA")
            .UpdatePresentAddress("3 New Road", "", "", "", "NR1 1AA")
        End With
        Using dialog As New crm.AddressForm(AddressTypes.Previous_Address, Applicant.App2, False, crm.GlobalApp.ClientData)
            Dim detail As crm.AddressDetail = Find(Of crm.AddressDetail)(dialog)
            Answered(Sub(f) f.Close(), Sub() detail.Addresses.SelectedItem = crm.AddressDetail.COPY_ADDRESS)
            Assert.Equal("", detail.Address.getAddress.Street)
        End Using
    End Sub

    ''' <summary>
    ''' In the previous addresses dialog, a new address that the applicant already has is refused
    ''' with a message, and what the user typed (address and moved-in date) stays on screen.
    ''' </summary>
    <Fact>
    Public Sub PreviousAddressRefusedAsADuplicateKeepsWhatWasTyped()
        AddClient("Dora", "Dupesmith")
        Using dialog As New crm.AddressForm(AddressTypes.Previous_Address, Applicant.App1, False, crm.GlobalApp.ClientData)
            Dim detail As crm.AddressDetail = Find(Of crm.AddressDetail)(dialog)
            Dim street As TextBox = Find(Of TextBox)(detail.Address, "Street")
            street.Text = "4 Elm Road"
            detail.Address.PostCode = "EL1 4AA"
            detail.DateMovedIn.Text = "01/02/2010"
            Assert.Empty(Answered(Sub(f) f.Close(), Sub() Assert.True(detail.Save(AddressTypes.Previous_Address))))
            ' The same address typed again, as a new one.
            street.Text = "4 Elm Road"
            detail.Address.PostCode = "EL1 4AA"
            detail.DateMovedIn.Text = "01/02/2010"
            Assert.Single(Answered(Sub(f) f.Close(), Sub() Assert.False(detail.Save(AddressTypes.Previous_Address))))
            Assert.Equal("4 Elm Road", street.Text)
            Assert.Equal("EL1 4AA", detail.Address.PostCode)
            Assert.Equal("01/02/2010", detail.DateMovedIn.Text)
            Assert.True(detail.IsNewAddress)
        End Using
    End Sub

    ''' <summary>
    ''' The Standard fact find offers to combine life cover with critical illness only to an
    ''' applicant who wants critical illness cover; otherwise the answer is set back to No.
    ''' </summary>
    <Fact>
    Public Sub StandardLifeCoverCombinesCriticalIllnessOnlyWhenItIsWanted()
        AddClient("Cyril", "Combinesmith")
        ChooseFactFind("GalnoRix.TheKey.FactFind.Standard.dll")
        Try
            Dim factFind As Control = OpenFactFind().FactFindPanel.Controls(0)
            Find(Of CheckBox)(factFind, "chkGI").Checked = True
            Find(Of crm.OptionYesNo)(factFind, "optLife1").SetValue(True)
            Dim life As Control = Find(Of Control)(factFind, "LifeProtectionTerm")
            Find(Of ComboBox)(life, "cboProtectFor").Text = "1st App"
            Dim combine As crm.OptionYesNo = Find(Of crm.OptionYesNo)(life, "CombineCIOptionYesNo1")

            Find(Of crm.OptionYesNo)(factFind, "optCI1").SetValue(True)
            Assert.True(combine.Enabled)
            combine.SetValue(True)
            Find(Of crm.OptionYesNo)(factFind, "optCI1").SetValue(False)
            Assert.False(combine.Enabled)
            Assert.False(combine.GetValue)
        Finally
            ChooseFactFind("crmFactFind.dll")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the document the program's Word window shows to the client, and closes it; returns its text.
    ''' </summary>
    Private Shared Function SaveDocument(ByVal view As crm.WordView) As String
        Dim text As String = view.TXTextControl1.Text
        view.SaveDoc.PerformClick()
        view.CloseBtn.PerformClick()
        Return text
    End Function

    ''' <summary>
    ''' The reason-why letter for a sale: the sale's new-business product is associated with a
    ''' paragraph set, and the letter of its paragraphs, merged for the client and the product, is
    ''' saved to the client's documents and stamped on the sale.
    ''' </summary>
    <Fact>
    Public Sub ReasonWhyLetterForASaleIsSavedToTheClient()
        Dim user As SystemData = crm.GlobalApp.User
        user.SetValue("RWLTemplate", AddTemplate("Sale reason why", "Dear <<CLIENT.SURNAME_1>>", "<<RWL>>"))
        ' The firm shows the letter's button on its sales (Setup, General).
        user.SetValue("RWLShow", "True")
        Dim paragraph As DataRow = user.db.Tables("rwl").NewRow
        paragraph("UID") = DataAccess.uniqueKey
        paragraph("Seq") = 1
        paragraph("ProductType") = "House purchase"
        paragraph("GroupName") = "Lender"
        paragraph("GroupSelectionRequired") = False
        paragraph("TreeText") = "Lender"
        paragraph("TreeType") = "print only"
        paragraph("OutputText") = "We recommend <<PRODUCT.PROVIDER>>."
        user.db.Tables("rwl").Rows.Add(paragraph)
        Assert.True(crm.GlobalApp.SaveSystemData())
        AddClient("Rita", "Rwlsmith")
        Dim product As ClientDataSet.ClientProductsRow = crm.GlobalApp.ClientData.GetProductByProductId(crm.GlobalApp.ClientData.CreateProduct("Mortgage"))
        product.NewBusiness = True
        product.Provider = "Lender plc"
        product.SalesInfoUID = crm.GlobalApp.ClientData.CurrentSalesInfoUID
        Dim selector As crm.ClientFactFindSelector = MoveTo(Of crm.ClientFactFindSelector)("ClientFactfind")

        Dim letter As String = Nothing
        ClickSale(selector, "btnCreateReasonWhyLetter", Sub(f)
                                                            Dim associate As crm.RWL.AssociateProductsWithRWL = TryCast(f, crm.RWL.AssociateProductsWithRWL)
                                                            Dim sale As crm.RWL.CreateRWLForSale = TryCast(f, crm.RWL.CreateRWLForSale)
                                                            Dim view As crm.WordView = TryCast(f, crm.WordView)
                                                            If associate IsNot Nothing Then
                                                                associate.SelectAll.PerformClick()
                                                                If associate.Ok.Enabled Then associate.Ok.PerformClick() Else associate.Cancel.PerformClick()
                                                            ElseIf sale IsNot Nothing Then
                                                                f.BeginInvoke(New Action(Sub()
                                                                                             sale.btnPreview.PerformClick()
                                                                                             sale.Close()
                                                                                         End Sub))
                                                            ElseIf view IsNot Nothing Then
                                                                letter = SaveDocument(view)
                                                            Else
                                                                f.Close()
                                                            End If
                                                        End Sub)
        Assert.Contains("Dear Rwlsmith", letter)
        Assert.Contains("We recommend Lender plc.", letter)
        Assert.Contains(crm.GlobalApp.ClientData.DB.Documents.Cast(Of ClientDataSet.DocumentsRow), Function(d) d.Description = "Reason Why Letter (House purchase, Lender plc)")
        Assert.False(crm.GlobalApp.ClientData.CurrentSalesInfoRow.IsRWLcompletedNull)
        user.SetValue("RWLShow", "False")
    End Sub

    ''' <summary>
    ''' In the Lanvalor edition: a sale's fact find opens only once its client interview document
    ''' (CID) is created; the CID is saved to the client's documents and stamped on the sale, and the
    ''' edition's fact find then opens and closes.
    ''' </summary>
    <Fact>
    Public Sub LanvalorSaleOpensItsFactFindOnlyOnceItsCidIsCreated()
        Dim user As SystemData = crm.GlobalApp.User
        user.SetValue("CIDTemplate", AddTemplate("Client interview", "Interview with <<CLIENT.SURNAME_1>>"))
        AddClient("Cindy", "Cidsmith")
        Dim edition As String = user.GetValue("CDversion", "")
        user.SetValue("CDversion", CStr(CInt(SystemInfo.UserSettings.eCDversion.Lanvalor)))
        Try
            Dim selector As crm.ClientFactFindSelector = MoveTo(Of crm.ClientFactFindSelector)("ClientFactfind")
            Assert.Equal(New String() {"You must address the following before you can view the fact find"}, ClickSale(selector, "cmdNext", AddressOf Ok))
            Assert.IsType(Of crm.ClientFactFindSelector)(crm.Main.CurrentScreen)

            Dim cid As String = Nothing
            ClickSale(selector, "btnCreateCID", Sub(f)
                                                    If TypeOf f Is crm.WordView Then cid = SaveDocument(DirectCast(f, crm.WordView)) Else f.Close()
                                                End Sub)
            Assert.Contains("Interview with Cidsmith", cid)
            Assert.Contains(crm.GlobalApp.ClientData.DB.Documents.Cast(Of ClientDataSet.DocumentsRow), Function(d) d.Description = "Client interview")
            Assert.False(crm.GlobalApp.ClientData.CurrentSalesInfoRow.IsCIDProducedNull)
            OpenFactFind()
            ' Leaving the edition's fact find, not yet complete, reminds of a follow-up meeting and closes it.
            Assert.Equal(New String() {"The Key"}, Answered(AddressOf Ok, Sub() MoveTo(Of crm.ClientFactFindSelector)("ClientFactfind")))
        Finally
            user.SetValue("CDversion", edition)
        End Try
    End Sub

    ''' <summary>
    ''' In the Standard fact find the income protection of a single client is for the first
    ''' applicant, and is saved so, whatever the sale held from when the client was joint.
    ''' </summary>
    <Fact>
    Public Sub StandardIncomeProtectionOfASingleClientIsForTheFirstApplicant()
        Dim clientRef As String = AddClient("Ivan", "Incomesmith")
        crm.GlobalApp.ClientData.SetSalesRelatedValue("IPcoverFor", "2nd App")
        ChooseFactFind("GalnoRix.TheKey.FactFind.Standard.dll")
        Try
            Dim factFind As Control = OpenFactFind().FactFindPanel.Controls(0)
            Find(Of CheckBox)(factFind, "chkGI").Checked = True
            ShowTab(factFind, "TabInsure")
            Find(Of crm.OptionYesNo)(factFind, "optASU1").SetValue(True)
            Dim insurance As TabControl = Find(Of TabControl)(factFind, "tabControlIns")
            insurance.SelectedTab = insurance.TabPages("TabIP")
            Application.DoEvents()
            Assert.Equal("1st App", Find(Of ComboBox)(factFind, "cboIPfor").Text)
            Assert.False(Find(Of Control)(factFind, "App2IPGroupBox").Visible)
            ShowTab(factFind, "TabNotes")
            Assert.Equal("1st App", Reloaded(clientRef).GetSalesRelatedValue("IPcoverFor"))
        Finally
            ChooseFactFind("crmFactFind.dll")
        End Try
    End Sub

    ''' <summary>
    ''' The previous versions compare the current fact find with a snapshot taken before, the
    ''' snapshot's value as the old one and the current value as the new.
    ''' </summary>
    <Fact>
    Public Sub PreviousVersionsCompareShowsTheSnapshotsValueAsTheOldOne()
        crm.GlobalApp.User.SetValue("FFsnapChanges", "True")
        Try
            AddClient("Colin", "Comparesmith")
            Dim screen As crm.FactFindNew.ClientFactFind = OpenFactFind()
            Find(Of CheckBox)(screen.FactFindPanel.Controls(0), "chkMortgage").Checked = True
            For Each income As String In {"30000", "40000"}
                Find(Of crm.NumberBox)(screen.FactFindPanel.Controls(0), "numGrossIncome1").Text = income
                MoveTo(Of crm.ClientFactFindSelector)("ClientFactfind")
                screen = OpenFactFind()
            Next
            Dim changes As DataTable = Nothing
            Answered(Sub(f)
                         Dim versions As crm.VersionViewer = TryCast(f, crm.VersionViewer)
                         If versions IsNot Nothing AndAlso changes Is Nothing Then
                             ' The current fact find and the oldest snapshot, on the second tab.
                             versions.TabControl1.SelectedTab = versions.TabPage2
                             versions.lstDocs.SetItemChecked(0, True)
                             versions.lstDocs.SetItemChecked(versions.lstDocs.Items.Count - 1, True)
                             versions.btnCompare.PerformClick()
                             changes = DirectCast(versions.DataGrid1.DataSource, DataSet).Tables("Changes")
                         End If
                         f.Close()
                     End Sub, Sub() ClickLink(screen.lnkPrevoius))
            Dim changed As DataRow = changes.Select("Data = 'TotalIncomePA'").Single
            Assert.Equal({"30000", "40000"}, {CStr(changed("Old Value")), CStr(changed("New Value"))})
        Finally
            crm.GlobalApp.User.SetValue("FFsnapChanges", "")
        End Try
    End Sub

End Class
