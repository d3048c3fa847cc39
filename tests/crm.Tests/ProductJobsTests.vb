Imports crmDBA
Imports crm.Tests.ProgramFixture

''' <summary>
''' The jobs of a client's case: recording a product sale on the products screen, its commission,
''' case fees (and a card payment through the integration runner), its tasks and closing the work,
''' a quote from a plug-in, and the rules the case form rests on.
''' </summary>
<Collection("program")>
Public Class ProductJobsTests
    Implements IDisposable

    Private ReadOnly m_Program As ProgramFixture
    ''' <summary>The texts of the message boxes shown while a window was answered.</summary>
    Private ReadOnly m_Boxes As New List(Of String)

    Public Sub New(ByVal program As ProgramFixture)
        m_Program = program
        ' As Main.MainLoop joins them after the log-in, for this test.
        RemoveHandler crm.GlobalApp.OpenProductWindowEvent, AddressOf crm.GlobalFunctions.OpenProductWindow
        AddHandler crm.GlobalApp.OpenProductWindowEvent, AddressOf crm.GlobalFunctions.OpenProductWindow
        RemoveHandler crm.GlobalApp.ExecuteIntegrationEvent, AddressOf crm.GlobalFunctions.ExecuteIntegration
        AddHandler crm.GlobalApp.ExecuteIntegrationEvent, AddressOf crm.GlobalFunctions.ExecuteIntegration
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler crm.GlobalApp.OpenProductWindowEvent, AddressOf crm.GlobalFunctions.OpenProductWindow
        RemoveHandler crm.GlobalApp.ExecuteIntegrationEvent, AddressOf crm.GlobalFunctions.ExecuteIntegration
    End Sub

#Region "Helpers"

    ''' <summary>
    ''' A new client, saved and loaded as the current client, as the new-client screen leaves it,
    ''' with the smoker answer the integrations ask for.
    ''' </summary>
    Private Shared Function LoadNewClient(ByVal surname As String) As String
        Dim clientRef As String = crm.GlobalApp.ClientData.CreateClient("Mr", "John", surname, "", "", "")
        With crm.GlobalApp.ClientData.DB.Client(0)
            .DOB_1 = New Date(1975, 4, 1)
            .Smoker_1 = "No"
            .PresentAddress_Line1_1 = "1 High Street"
            .PresentAddress_PostCode_1 = "LS1 1AA"
        End With
        Assert.True(crm.GlobalApp.SaveClient(True))
        Assert.True(crm.GlobalApp.LoadClient(clientRef))
        Return clientRef
    End Function

    ''' <summary>
    ''' Runs body while each window it opens is handed once to answer. A message box is answered
    ''' Yes/OK when its text holds one of yesTo, else closed; its text is kept in m_Boxes.
    ''' </summary>
    Private Sub Answering(ByVal answer As Action(Of Form), ByVal body As Action, ByVal ParamArray yesTo As String())
        ProgramFixture.Answering(Sub(f)
                                     If f.GetType.Name.Contains("MessageBox") Then
                                         Dim text As String = BoxText(f)
                                         m_Boxes.Add(text)
                                         If yesTo.Any(Function(y) text.Contains(y)) Then
                                             Dim yes As Button = f.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Yes" OrElse b.Text = "OK")
                                             f.BeginInvoke(New MethodInvoker(AddressOf yes.PerformClick))
                                         Else
                                             f.Close()
                                         End If
                                     Else
                                         answer(f)
                                     End If
                                 End Sub, body)
    End Sub

    Private Shared Function BoxText(ByVal box As Form) As String
        Dim field As Reflection.FieldInfo = box.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If field Is Nothing Then Return box.Text
        Return CStr(field.GetValue(box))
    End Function

    ''' <summary>
    ''' Opens the case from the products screen's list, lets work fill it (other windows it opens
    ''' go to others), then closes it with its Close button; a close the form refuses fails the test.
    ''' A window still loading behind a message is left to be answered again.
    ''' </summary>
    Private Sub WithCase(ByVal id As String, ByVal work As Action(Of crm.ProductDetail), Optional ByVal others As Action(Of Form) = Nothing, Optional ByVal yesTo As String() = Nothing, Optional ByVal open As Action = Nothing)
        If open Is Nothing Then
            Dim screen As crm.ClientProducts = MoveTo(Of crm.ClientProducts)("ClientProducts")
            Dim grid As DataGridView = screen.ProductList1.ProductGrid
            Dim row As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(CType(r.DataBoundItem, DataRowView)("ID")) = id)
            grid.CurrentCell = row.Cells(0)
            open = AddressOf screen.ProductList1.OpenProduct.PerformClick
        End If
        Dim worked As Boolean = False
        Dim refused As String = Nothing
        Answering(Sub(f)
                      If Not f.Enabled Then Return
                      Dim pd As crm.ProductDetail = TryCast(f, crm.ProductDetail)
                      If pd Is Nothing Then
                          If others IsNot Nothing Then others(f) Else f.Close()
                      ElseIf worked Then
                          ' Still open after its Close: the form refused, the case is left unsaved.
                          refused = String.Join("; ", m_Boxes)
                          pd.Dispose()
                      Else
                          worked = True
                          work(pd)
                          Click(pd, pd.CloseWindow)
                      End If
                  End Sub, open, If(yesTo, New String() {}))
        Assert.True(refused Is Nothing, "The case did not close: " & refused)
    End Sub

    ''' <summary>
    ''' A new mortgage of the client, with its basis, as the products screen's New menu adds it.
    ''' </summary>
    Private Function NewMortgage() As ClientDataSet.ClientProductsRow
        Dim id As String = crm.GlobalApp.ClientData.CreateProduct("Mortgage")
        WithCase(id, Sub(pd) pd.SubType.Text = "Purchase")
        Return crm.GlobalApp.ClientData.DB.ClientProducts.FindByClientRefID(crm.GlobalApp.ClientData.ClientRef, id)
    End Function

    ''' <summary>
    ''' A new client whose mortgage fact find asks for the loan on the price over 25 years, and its mortgage case.
    ''' </summary>
    Private Function NewSourcingCase(ByVal surname As String, ByVal loan As Decimal, ByVal price As Decimal) As ClientDataSet.ClientProductsRow
        LoadNewClient(surname)
        With crm.GlobalApp.ClientData.MortgageFactFindRow
            .Loan_Amount = loan
            .Purchase_Price = price
            .Term = 25
        End With
        Return NewMortgage()
    End Function

    ''' <summary>
    ''' The user may edit case accounts, a right given on the user's details.
    ''' </summary>
    Private Shared Sub AllowCaseAccounts()
        crm.GlobalApp.CurrentUser.CanEditCaseAccounts = True
    End Sub

    Private Shared Sub ShowCaseFees(ByVal pd As crm.ProductDetail)
        pd.tabs.SelectedTab = pd.MortTab
        pd.MortTabCo.SelectedTab = pd.CaseFeesTab
    End Sub

    ''' <summary>
    ''' Closes a window that is still open after its work (a refused entry), so the test ends.
    ''' </summary>
    Private Shared Sub CloseLater(ByVal form As Form)
        Dim check As New Timer With {.Interval = 5000}
        AddHandler check.Tick, Sub()
                                   check.Dispose()
                                   If Not form.IsDisposed AndAlso form.Visible Then form.Close()
                               End Sub
        check.Start()
    End Sub

    Private Shared Sub Click(ByVal form As Form, ByVal button As Button)
        form.BeginInvoke(New MethodInvoker(AddressOf button.PerformClick))
    End Sub

    ''' <summary>
    ''' A copy of the MBL folder stand-in as built (stubs/MBL/bin/MBL), for Links' MBL path. Copied by cp:
    ''' Mono's CopyDirectory leaves its RES empty beside res.
    ''' </summary>
    Private Shared Function CopyOfMblFolder() As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "mbl." & Guid.NewGuid.ToString("N"))
        Process.Start("cp", String.Format("-r ""{0}"" ""{1}""", StubBuild("MBL", "MBL"), folder)).WaitForExit()
        Return folder
    End Function

    ''' <summary>
    ''' A stand-in's build folder, stubs/&lt;stub&gt;/bin/[BUILD_SLOT/]&lt;folder&gt; of the checkout the tests run from.
    ''' </summary>
    Private Shared Function StubBuild(ByVal stub As String, ByVal folder As String) As String
        Dim root As String = IO.Path.GetDirectoryName(GetType(ProductJobsTests).Assembly.Location)
        While Not IO.Directory.Exists(IO.Path.Combine(root, "stubs", stub))
            root = IO.Path.GetDirectoryName(root)
        End While
        Return IO.Path.Combine(root, "stubs", stub, "bin", Environment.GetEnvironmentVariable("BUILD_SLOT") & "", folder)
    End Function

#End Region

    ''' <summary>
    ''' On the products screen a new mortgage is added through the product list's New menu;
    ''' the amounts entered on the case are saved with it, and after the client is saved and loaded
    ''' again the case opens (as from the case search) with its values and LTV.
    ''' </summary>
    <Fact>
    Public Sub ProductCreatedForAClientIsListedAndReopenedWithItsValues()
        LoadNewClient("Productsmith")
        Dim screen As crm.ClientProducts = MoveTo(Of crm.ClientProducts)("ClientProducts")
        Dim list As crm.ProductList = screen.ProductList1

        Answering(Sub(f)
                      Dim pd As crm.ProductDetail = TryCast(f, crm.ProductDetail)
                      If pd Is Nothing Then f.Close() : Return
                      If Not pd.Enabled Then Return
                      pd.SubType.Text = "Purchase"
                      pd.HouseAmount.Text = "200000"
                      pd.LoanAmount.Text = "150000"
                      pd.Term.Text = "25"
                      ' The user leaves the boxes.
                      pd.ValidateChildren()
                      Click(pd, pd.CloseWindow)
                  End Sub,
                  Sub()
                      list.NewProduct.PerformClick()
                      list.NewProductMenu.Items.Cast(Of ToolStripItem).First(Function(i) i.Text = "Mortgage").PerformClick()
                  End Sub)

        Dim product As ClientDataSet.ClientProductsRow = crm.GlobalApp.ClientData.DB.ClientProducts(0)
        Dim clientRef As String = product.ClientRef
        Dim id As String = product.ID
        Assert.True(crm.GlobalApp.SaveClient(True))
        Assert.True(crm.GlobalApp.LoadClient(clientRef))

        Dim listed As DataGridView = MoveTo(Of crm.ClientProducts)("ClientProducts").ProductList1.ProductGrid
        Assert.Contains(listed.Rows.Cast(Of DataGridViewRow), Function(r) CStr(CType(r.DataBoundItem, DataRowView)("ID")) = id)
        ' Opened as the case search and the diary open a case (GlobalApp.OpenProductWindow).
        Dim shown As New Dictionary(Of String, String)
        WithCase(id, Sub(pd)
                         shown("Type") = pd.TypeList.Text
                         shown("Basis") = pd.SubType.Text
                         shown("Loan") = pd.LoanAmount.Text
                         shown("LTV") = pd.LTV.Text
                     End Sub, open:=Sub() crm.GlobalApp.OpenProductWindow(id))
        Assert.Equal("Mortgage", shown("Type"))
        Assert.Equal("Purchase", shown("Basis"))
        Assert.Equal(150000D, CDec(shown("Loan")))
        Assert.Equal(75D, CDec(shown("LTV")))
    End Sub

    ''' <summary>
    ''' Delete on a new case added from the New menu asks once and deletes it; it is not
    ''' listed, nor stored when the client is saved.
    ''' </summary>
    <Fact>
    Public Sub DeleteOnANewCaseAsksOnceAndRemovesIt()
        Dim clientRef As String = LoadNewClient("Deletesmith")
        Dim list As crm.ProductList = MoveTo(Of crm.ClientProducts)("ClientProducts").ProductList1
        Dim stayed As Boolean = False
        Answering(Sub(f)
                      Dim pd As crm.ProductDetail = TryCast(f, crm.ProductDetail)
                      If pd Is Nothing Then f.Close() : Return
                      If Not pd.Enabled Then Return
                      If pd.DescriptionTextBox.Text <> "" Then
                          ' Still open after its Delete.
                          stayed = True
                          pd.Dispose()
                          Return
                      End If
                      pd.DescriptionTextBox.Text = "Second home"
                      Click(pd, pd.cmdCancel)
                  End Sub,
                  Sub()
                      list.NewProduct.PerformClick()
                      list.NewProductMenu.Items.Cast(Of ToolStripItem).First(Function(i) i.Text = "Mortgage").PerformClick()
                  End Sub, "exit without saving")

        Assert.False(stayed)
        Assert.Single(m_Boxes, Function(b) b.Contains("exit without saving"))
        Assert.Equal(0, crm.GlobalApp.ClientData.DB.ClientProducts.Count)
        Assert.Equal(0, list.ProductGrid.Rows.Count)
        Assert.True(crm.GlobalApp.SaveClient(True))
        Assert.True(crm.GlobalApp.LoadClient(clientRef))
        Assert.Equal(0, crm.GlobalApp.ClientData.DB.ClientProducts.Count)
    End Sub

    ''' <summary>
    ''' A commission of 1000 with a network split of 10% of the gross nets 900; the advisor's
    ''' 50% and the introducer's fixed 100 leave the firm 350, stored on the case with the totals.
    ''' </summary>
    <Fact>
    Public Sub CommissionSplitsAreComputedFromTheEnteredAmounts()
        LoadNewClient("Commissionsmith")
        Dim product As ClientDataSet.ClientProductsRow = NewMortgage()
        Dim net As Decimal
        WithCase(product.ID,
                 Sub(pd)
                     pd.tabs.SelectedTab = pd.ComisTab
                     pd.NewCom.PerformClick()
                     pd.AdvisorSplit.Text = "50"
                     pd.txtIntroAmount.Text = "100"
                 End Sub,
                 Sub(f)
                     Dim com As crm.ComsDetail = TryCast(f, crm.ComsDetail)
                     If com Is Nothing Then f.Close() : Return
                     com.cboBasis.Text = "Procuration Fee"
                     com.TextBoxGrossAmount.Text = "1000"
                     com.chkProcessSplits.Checked = True
                     com.btnAddSplit.PerformClick()
                     Dim split As crm.CommissionSplitDetail = com.PanelSplits.Controls.OfType(Of crm.CommissionSplitDetail).Single()
                     split.ComboBoxType.Text = "Network"
                     split.ComboBoxSplitType.Text = "Gross Fee"
                     split.TextboxPercentage.Text = "10"
                     com.ValidateChildren()
                     net = com.NetAmount.GetDecimal
                     Click(com, com.btnOK)
                 End Sub)

        Assert.Equal(900D, net)
        Assert.Equal(900D, CDec(product.CommissionAmount))
        Assert.Equal(1000D, product.GrossCommission)
        Assert.Equal(350D, CDec(product.Commission_Retained))
    End Sub

    ''' <summary>
    ''' A case fee entered on the case accounts is saved with the client; edited, its new
    ''' amount is kept; deleted (confirmed), it is gone after the next save.
    ''' </summary>
    <Fact>
    Public Sub CaseFeeIsSavedEditedAndDeleted()
        Dim clientRef As String = LoadNewClient("Feesmith")
        AllowCaseAccounts()
        crm.GlobalApp.CurrentUser.Delete_Data = True
        Dim product As ClientDataSet.ClientProductsRow = NewMortgage()
        Dim id As String = product.ID
        Dim fee As Action(Of Form, String) = Sub(f, amount)
                                                  Dim frm As crm.CaseFees = TryCast(f, crm.CaseFees)
                                                  If frm Is Nothing Then f.Close() : Return
                                                  frm.PaidIn.Checked = True
                                                  frm.cboType.Text = "Valuation Fee"
                                                  frm.cboMethod.Text = "Cash"
                                                  frm.txtAmount.Text = amount
                                                  Click(frm, frm.btnOK)
                                              End Sub
        WithCase(id, Sub(pd)
                              ShowCaseFees(pd)
                              pd.btnNewCaseFee.PerformClick()
                          End Sub, Sub(f) fee(f, "300"))
        Assert.True(crm.GlobalApp.SaveClient(True))
        Assert.True(crm.GlobalApp.LoadClient(clientRef))
        Assert.Equal(1, crm.GlobalApp.ClientData.DB.ClientProductAcc.Count)
        Dim saved As ClientDataSet.ClientProductAccRow = CType(crm.GlobalApp.ClientData.DB.ClientProductAcc.Rows(0), ClientDataSet.ClientProductAccRow)
        Assert.Equal("Valuation Fee", saved.TransType)
        Assert.Equal(300D, CDec(saved.CreditAmount))

        WithCase(id, Sub(pd)
                         ShowCaseFees(pd)
                         pd.CaseAccGrid.CurrentCell = New DataGridCell(0, 1)
                         pd.btnEditCaseFee.PerformClick()
                     End Sub, Sub(f) fee(f, "350"))
        Assert.Equal(350D, CDec(CType(crm.GlobalApp.ClientData.DB.ClientProductAcc.Rows(0), ClientDataSet.ClientProductAccRow).CreditAmount))

        WithCase(id, Sub(pd)
                         ShowCaseFees(pd)
                         pd.CaseAccGrid.CurrentCell = New DataGridCell(0, 1)
                         pd.btnDeleteCaseFee.PerformClick()
                     End Sub, yesTo:={"Delete this case fee"})
        Assert.True(crm.GlobalApp.SaveClient(True))
        Assert.True(crm.GlobalApp.LoadClient(clientRef))
        Assert.Equal(0, crm.GlobalApp.ClientData.DB.ClientProductAcc.Count)
    End Sub

    ''' <summary>
    ''' Take Card Payment on a case fee runs the card payment plug-in through the
    ''' integration runner; the gateway (through the MI service) takes the payment and the fee shows
    ''' the amount paid and the authorisation.
    ''' </summary>
    <Fact>
    Public Sub CardPaymentThroughTheRunnerFillsTheCaseFee()
        LoadNewClient("Cardsmith")
        AllowCaseAccounts()
        Dim product As ClientDataSet.ClientProductsRow = NewMortgage()
        Using services As New ServicesServer
            services.PointSetting(GetType(DalreFen.Main).Assembly, "DalreFen.My.MySettings", "GatewayTestSite")
            services.PointSetting(GetType(DalreFen.Main).Assembly, "DalreFen.My.MySettings", "GatewaySite")
            services.PointSetting(GetType(DataAccess).Assembly, "crmDBA.My.MySettings", "crmDBA_sollaVik_MI")
            OfferIntegration(GalnoRix.Intergration.eIntegrationType.CardPayment, "DalreFen")
            crm.GlobalApp.User.SetValue("MerchantNumber", "M100")
            Dim notes As String = Nothing, amount As String = Nothing
            WithCase(product.ID, Sub(pd)
                              ShowCaseFees(pd)
                              pd.btnNewCaseFee.PerformClick()
                          End Sub,
                     Sub(f)
                         Dim frm As crm.CaseFees = TryCast(f, crm.CaseFees)
                         If frm IsNot Nothing Then
                             frm.cboType.Text = "Valuation Fee"
                             frm.cboMethod.Text = "Credit Card"
                             frm.txtAmount.Text = "250"
                             frm.PaidIn.Checked = True
                             frm.ButtonTakeCardPayment.PerformClick()
                             notes = frm.txtNotes.Text
                             amount = frm.txtAmount.Text
                             frm.Close()
                         ElseIf f.GetType Is GetType(DalreFen.CardDetailsForm) Then
                             CType(f.Controls.Find("TextBoxCardNumber", True)(0), TextBox).Text = "4111 1111 1111 1111"
                             CType(f.Controls.Find("TextBoxSecurityCode", True)(0), TextBox).Text = "123"
                             CType(f.Controls.Find("ComboBoxExpMonth", True)(0), ComboBox).Text = "06"
                             CType(f.Controls.Find("ComboBoxExpYear", True)(0), ComboBox).Text = (Today.Year + 2).ToString
                             Click(f, CType(f.Controls.Find("ButtonMakePayment", True)(0), Button))
                             CloseLater(f)
                         Else
                             f.Close()
                         End If
                     End Sub)
            Assert.True(notes IsNot Nothing, String.Join("; ", m_Boxes))
            Assert.StartsWith("AUTH", notes)
            Assert.Contains("PaymentValue=250", notes)
            Assert.Equal("250", amount)
        End Using
    End Sub

    ''' <summary>
    ''' A task added on the case's task list is completed in the task window; closing the work
    ''' marks the case's new business complete and the task still outstanding as not required.
    ''' </summary>
    <Fact>
    Public Sub TaskIsCompletedAndTheWorkClosed()
        LoadNewClient("Tasksmith")
        Dim product As ClientDataSet.ClientProductsRow = NewMortgage()
        Dim descriptions As New Queue(Of String)({"Order valuation", "Chase offer"})
        WithCase(product.ID,
                 Sub(pd)
                     pd.tabs.SelectedTab = pd.TasksTab
                     pd.ViewTaskListAdmin1.ViewEditStrip1.btnNew.PerformClick()
                     pd.ViewTaskListAdmin1.ViewEditStrip1.btnNew.PerformClick()
                     pd.tabs.SelectedTab = pd.AdminTab
                     pd.WorkList.Complete.PerformClick()
                 End Sub,
                 Sub(f)
                     Dim task As crm.TaskDetail = TryCast(f, crm.TaskDetail)
                     If task Is Nothing Then f.Close() : Return
                     Dim description As String = descriptions.Dequeue()
                     task.Description.Text = description
                     If description = "Order valuation" Then task.StatusList.Text = "Complete"
                     task.ValidateChildren()
                     Click(task, task.CloseButton)
                 End Sub, {"close this piece of work"})

        Dim tasks As ClientDataSet.ClientTasksRow() = crm.GlobalApp.ClientData.DB.ClientTasks.Select("ProductID = " & DataAccess.dbS(product.ID), "Created_Date")
        Assert.Equal(2, tasks.Length)
        Dim done As ClientDataSet.ClientTasksRow = tasks.Single(Function(t) t.Description = "Order valuation")
        Assert.Equal("Complete", done.Status)
        Assert.Equal(Today, done.Complete.Date)
        Assert.Equal("Not Required", tasks.Single(Function(t) t.Description = "Chase offer").Status)
        Assert.False(product.IsNewBusinessCompleteNull)
    End Sub

    ''' <summary>
    ''' A task not found for the client (as one deleted since its work item was made) is reported,
    ''' and its window closes as it opens.
    ''' </summary>
    <Fact>
    Public Sub TaskNotFoundIsReportedAndItsWindowCloses()
        LoadNewClient("Losttasksmith")
        Answering(Sub(f)
                      m_Boxes.Add(f.Text)
                      f.Close()
                  End Sub, Sub()
                               Using task As New crm.TaskDetail(crm.GlobalApp.ClientData.CreateProduct("Mortgage"), "NoSuchTask")
                                   Assert.Equal(DialogResult.Cancel, task.ShowDialog())
                               End Using
                           End Sub)
        Assert.Equal({"Error opening taskID NoSuchTask"}, m_Boxes)
    End Sub

    ''' <summary>
    ''' From the case: the household quote button, on the page that the sub type
    ''' Buildings/Contents shows first, runs the Elmelia plug-in against its service; the quote comes
    ''' back as an insurance product of the client with its premium and insurer, and the case made
    ''' only to launch it is removed.
    ''' </summary>
    <Fact>
    Public Sub QuoteFromAPlugInIsStoredOnTheClient()
        LoadNewClient("Quotesmith")
        Dim id As String = crm.GlobalApp.ClientData.CreateProduct("Insurance")
        Using services As New ServicesServer
            services.PointSetting(GetType(GalnoRix.Integration.Elmelia.Main).Assembly, "GalnoRix.Integration.Elmelia.My.MySettings", "ElmeliaUrl")
            OfferIntegration(GalnoRix.Intergration.eIntegrationType.Home, "Elmelia")
            WithCase(id, AddressOf QuoteHousehold)
        End Using

        Assert.Contains(m_Boxes, Function(b) b.Contains("1 Quote(s) imported"))
        Dim products As ClientDataSet.ClientProductsRow() = crm.GlobalApp.ClientData.DB.ClientProducts.Select()
        Dim quote As ClientDataSet.ClientProductsRow = Assert.Single(products)
        Assert.NotEqual(id, quote.ID)
        Assert.Equal("Insurance", quote.Type)
        Assert.Equal("Proposed", quote.Status)
        Assert.Equal("Buildings/Contents", quote.Basis)
        Assert.True(quote.Payment > 0)
        Assert.NotEqual("", quote.Provider)
    End Sub

    ''' <summary>
    ''' From a mortgage case: its household quote is for the case's property, whose address
    ''' the quote and the imported product carry; the quote opens at its status "Proposed", and the
    ''' mortgage case, not saved yet, stays and takes a status of the submission ("Ready for
    ''' submission") from its list.
    ''' </summary>
    <Fact>
    Public Sub QuoteFromAMortgageCaseIsForItsPropertyAndKeepsTheCase()
        LoadNewClient("Homesmith")
        Dim mortgage As ClientDataSet.ClientProductsRow = NewMortgage()
        Dim quoteStatus As String = Nothing
        Using services As New ServicesServer
            services.PointSetting(GetType(GalnoRix.Integration.Elmelia.Main).Assembly, "GalnoRix.Integration.Elmelia.My.MySettings", "ElmeliaUrl")
            OfferIntegration(GalnoRix.Intergration.eIntegrationType.Home, "Elmelia")
            WithCase(mortgage.ID, Sub(pd)
                                      pd.MortProperty.pAddress.Line1.Text = "1 Abbey Road"
                                      pd.MortProperty.pAddress.PostCode = "NW8 9AY"
                                      pd.ButtonMortgageBCQuote.PerformClick()
                                      pd.StatusList.Text = "Ready for submission"
                                  End Sub)
        End Using

        Assert.Contains(m_Boxes, Function(b) b.Contains("1 Quote(s) imported"))
        Assert.Equal(DataRowState.Added, mortgage.RowState)
        Assert.Equal("Ready for submission", mortgage.Status)
        Dim quote As ClientDataSet.ClientProductsRow = Assert.Single(crm.GlobalApp.ClientData.DB.ClientProducts.Select("Type = 'Insurance'"))
        Assert.EndsWith(" for 1 Abbey Road, NW8 9AY", quote.Description)
        Assert.Equal("NW8 9AY", crm.GlobalApp.ClientData.DB.InsuranceDetails.FindByClientRefID(quote.ClientRef, quote.ID).Address_PostCode)
        WithCase(quote.ID, Sub(pd) quoteStatus = pd.StatusList.Text)
        Assert.Equal("Proposed", quoteStatus)
    End Sub

    ''' <summary>
    ''' With Exchange from a mortgage case: its Life quote opens the portal's page in the
    ''' browser and waits; the user closes the page window by its close box while the wait dialog
    ''' is up (pressing Cancel if it stays open), and the portal's quotes come back onto the client.
    ''' </summary>
    <Fact>
    Public Sub ExchangeQuoteFromAMortgageCaseReturnsWhenThePageIsClosed()
        LoadNewClient("Exchangesmith")
        Dim mortgage As ClientDataSet.ClientProductsRow = NewMortgage()
        Dim login As UserData.UserLoginsRow = AddLogin("Exchange", "broker", "secret")
        Using services As New ServicesServer
            For Each setting As String In {"thekeywebService_QuotePersist", "ExchangeUrl", "errorws_MI"}
                services.PointSetting(GetType(ExchangeIntegration).Assembly, "My.MySettings", setting)
            Next
            OfferIntegration(GalnoRix.Intergration.eIntegrationType.Life, "Exchange")
            Try
                WithCase(mortgage.ID, Sub(pd)
                                          pd.LoanAmount.Text = "150000"
                                          pd.Term.Text = "25"
                                          pd.ValidateChildren()
                                          pd.ButtonMortgageProtection.PerformClick()
                                      End Sub,
                         Sub(f)
                             If TypeOf f IsNot FrmWaitFormExchange Then Choose("Exchange", f) : Return
                             Desktop.CloseWindows(services.BaseUrl)
                             Dim cancel As New Timer With {.Interval = 10000, .Enabled = True}
                             AddHandler cancel.Tick, Sub()
                                                         cancel.Dispose()
                                                         If Not f.IsDisposed Then Click(f, CType(f.Controls.Find("ButtonCancel", True)(0), Button))
                                                     End Sub
                         End Sub)
            Finally
                login.Delete()
                OfferIntegration(GalnoRix.Intergration.eIntegrationType.Life, "Exchange", False)
            End Try
        End Using

        Assert.Contains(m_Boxes, Function(b) b.Contains("3 Quote(s) imported"))
        Assert.Equal(3, crm.GlobalApp.ClientData.DB.ClientProducts.Select("Type = 'Insurance' AND Payment > 0").Length)
    End Sub

    ''' <summary>
    ''' The compliance file check when the application date is entered (ComplianceCheckWhen
    ''' "Application"): with high-risk cases checked, an LTV over the set limit flags the case for
    ''' audit with the reasons; a case under the limit is not flagged.
    ''' </summary>
    <Fact>
    Public Sub ApplicationDateRunsTheComplianceFileCheck()
        Dim settings As String() = {"ComplianceCheckWhen", "ComplianceMort1", "ComplianceMort1LTV", "ComplianceCheckAllHighRisk"}
        crm.GlobalApp.User.SetValue("ComplianceCheckWhen", "Application")
        crm.GlobalApp.User.SetValue("ComplianceMort1", "True")
        crm.GlobalApp.User.SetValue("ComplianceMort1LTV", "80")
        crm.GlobalApp.User.SetValue("ComplianceCheckAllHighRisk", "True")
        Try
            LoadNewClient("Compliancesmith")
            Dim risky As ClientDataSet.ClientProductsRow = NewMortgage()
            Dim safe As ClientDataSet.ClientProductsRow = NewMortgage()
            Dim notes As String = Nothing
            For Each product As ClientDataSet.ClientProductsRow In {risky, safe}
                Dim loan As String = If(product Is risky, "90000", "70000")
                WithCase(product.ID, Sub(pd)
                                         pd.HouseAmount.Text = "100000"
                                         pd.LoanAmount.Text = loan
                                         pd.ValidateChildren()
                                         pd.AppDate.DateValue = Today
                                         If notes Is Nothing Then notes = pd.txtComplianceNotes.Text
                                     End Sub)
            Next

            Assert.True(risky.Compliance_Flagged)
            Assert.True(risky.HighRisk)
            Assert.Contains("LTV over 80%", notes)
            Assert.Contains("All High Risk cases must be checked", notes)
            Assert.False(safe.Compliance_Flagged)
            Assert.False(safe.HighRisk)
        Finally
            For Each name As String In settings
                crm.GlobalApp.User.SetValue(name, "")
            Next
        End Try
    End Sub

    ''' <summary>
    ''' The eNBS name and birth date panel loaded with a client of no birth date, after a client
    ''' with one, holds no date, so it is not valid and saves no earlier client's date.
    ''' </summary>
    <Fact>
    Public Sub ENbsPanelLoadedWithAClientOfNoBirthDateHoldsNoEarlierDate()
        LoadNewClient("Datedsmith")
        Dim dated As ClientDataSet.ClientRow = crm.GlobalApp.ClientData.DB.Client(0)
        crm.GlobalApp.ClientData.CreateClient("Mr", "Ned", "Undatedsmith", "", "", "")
        Using panel As New crm.eNBSClientsNameAndDOB With {.DateBusinessWritten = Today}
            panel.LoadData(dated)
            Assert.True(panel.isValid())
            panel.LoadData(crm.GlobalApp.ClientData.DB.Client(0))
            Assert.False(panel.isValid())
        End Using
    End Sub

    ''' <summary>
    ''' With Setup > General's "Close all other products of same type when entering application
    ''' date" (ticked on a new install), the application date entered on one of the sale's two
    ''' mortgages offers the other in CloseProducts, and OK closes it with an NPW status of the new
    ''' database and the reason chosen.
    ''' </summary>
    <Fact>
    Public Sub ApplicationDateOffersTheSalesOtherCaseForClosing()
        LoadNewClient("Closesmith")
        Dim applied As ClientDataSet.ClientProductsRow = NewMortgage()
        Dim other As ClientDataSet.ClientProductsRow = NewMortgage()
        Dim offered As String() = Nothing
        WithCase(applied.ID, Sub(pd) pd.AppDate.DateValue = Today,
                 Sub(f)
                     Dim closing As crm.CloseProducts = TryCast(f, crm.CloseProducts)
                     If closing Is Nothing Then f.Close() : Return
                     offered = closing.ProductsView.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(closing.ProductsView_ID.Name).Value)).ToArray
                     closing.Status.Text = "Declined"
                     closing.Reason.Text = "Went with the other lender"
                     Click(closing, closing.Ok)
                 End Sub, yesTo:={"close the selected product"})

        Assert.Equal({other.ID}, offered)
        Assert.Equal("Declined", other.Status)
        Assert.Equal("Went with the other lender", other.ReasonForClosing)
        Assert.False(other.IsNotTakenUpDateNull)
    End Sub

    ''' <summary>
    ''' The status and access rules of the case: a held mortgage at "Current" keeps its ERC read-only
    ''' until its status changes; without the case-accounts right the fee buttons are off; a client
    ''' opened read-only keeps what is typed on its case out of the data.
    ''' </summary>
    <Fact>
    Public Sub StatusAndReadOnlyRulesOfTheCase()
        LoadNewClient("Rulesmith")
        Dim held As String = crm.GlobalApp.ClientData.CreateProduct("Mortgage", True)
        crm.GlobalApp.CurrentUser.CanEditCaseAccounts = False
        Dim ercAtCurrent, ercAfterwards, feesAllowed As Boolean
        WithCase(held, Sub(pd)
                           pd.SubType.Text = "Remortgage"
                           ercAtCurrent = pd.ERC.ReadOnly
                           pd.StatusList.Text = "Redeemed"
                           ercAfterwards = pd.ERC.ReadOnly
                           feesAllowed = pd.btnNewCaseFee.Enabled
                       End Sub)
        Assert.True(ercAtCurrent)
        Assert.False(ercAfterwards)
        Assert.False(feesAllowed)

        Dim product As ClientDataSet.ClientProductsRow = crm.GlobalApp.ClientData.DB.ClientProducts.FindByClientRefID(crm.GlobalApp.ClientData.ClientRef, held)
        crm.GlobalApp.ClientData.ClientReadOnly = True
        Try
            Dim statusEnabled As Boolean = True
            WithCase(held, Sub(pd)
                               statusEnabled = pd.StatusList.Enabled
                               pd.LoanAmount.Text = "123456"
                           End Sub)
            Assert.False(statusEnabled)
            Dim mortgage As ClientDataSet.MortgageDetailsRow = crm.GlobalApp.ClientData.DB.MortgageDetails.FindByClientRefID(product.ClientRef, held)
            Assert.NotEqual(123456D, CDec(mortgage.Loan_Amount))
            Assert.Equal("Redeemed", product.Status)
        Finally
            crm.GlobalApp.ClientData.ClientReadOnly = False
        End Try
    End Sub

    ''' <summary>
    ''' A case not found for the current client says so, and the case form does not open on it.
    ''' </summary>
    <Fact>
    Public Sub CaseNotFoundForTheClientSaysSoAndDoesNotOpen()
        LoadNewClient("Missingsmith")
        Dim opened As Boolean = False
        Answering(Sub(f)
                      opened = opened OrElse TypeOf f Is crm.ProductDetail
                      f.Close()
                  End Sub, Sub() crm.GlobalFunctions.OpenProductWindow("no such case"))
        Assert.Contains(m_Boxes, Function(b) b.StartsWith("Error loading productID"))
        Assert.False(opened)
    End Sub

    ''' <summary>
    ''' With the broker toolbox installed in the MBL folder (Links; the stand-in built from
    ''' stubs/MBL), mortgage sourcing from the case hands the client's fact find to the broker program,
    ''' waits for it to end and brings each quote it filed in the archive back as a mortgage case of
    ''' the client with its KFI.
    ''' </summary>
    <Fact>
    Public Sub MortgageSourcingFromTheCaseBringsTheBrokersQuotesBackAsCases()
        Dim product As ClientDataSet.ClientProductsRow = NewSourcingCase("Sourcesmith", 150000, 200000)
        Dim folder As String = CopyOfMblFolder()
        Dim mblPath As String = crm.GlobalApp.Links.MBL_datapath
        crm.GlobalApp.Links.MBL_datapath = folder
        Try
            Dim enabled As Boolean
            WithCase(product.ID, Sub(pd)
                                     enabled = pd.BMortgageSourcing.Enabled
                                     pd.BMortgageSourcing.PerformClick()
                                 End Sub,
                     Sub(f)
                         ' The wait for the broker ends with the program.
                         If f.GetType.Name <> "FormWait" Then f.Close()
                     End Sub)
            Assert.True(enabled)
            Assert.DoesNotContain(m_Boxes, Function(b) b.Contains("did not start") OrElse b.Contains("not installed"))
            Dim client As crmDBA.Client = crm.GlobalApp.ClientData
            Dim quotes As List(Of ClientDataSet.ClientProductsRow) = client.DB.ClientProducts.Cast(Of ClientDataSet.ClientProductsRow).Where(Function(p) p.ID <> product.ID AndAlso p.Type = "Mortgage").ToList
            Assert.Equal({"Fenwick Mutual", "Harbour Bank", "Northgate Building Society"}, quotes.Select(Function(p) p.Provider).OrderBy(Function(p) p))
            For Each quote As ClientDataSet.ClientProductsRow In quotes
                Assert.True(quote.Payment > 0)
                Assert.Equal(150000D, CDec(client.DB.MortgageDetails.FindByClientRefID(client.ClientRef, quote.ID).Loan_Amount))
                Assert.Contains(client.DB.Documents.Cast(Of ClientDataSet.DocumentsRow), Function(d) d.ProductID = quote.ID AndAlso d.Description.StartsWith("KFI " & quote.Provider))
            Next
        Finally
            crm.GlobalApp.Links.MBL_datapath = mblPath
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    ''' <summary>
    ''' MTE: with MTE in the MBL folder (the stand-in layout, stubs/MBL) and the user's MTE login, the
    ''' case's MTE link sends the lender's form for the case; when MTE ends the case holds the form's
    ''' PDF, lists the form with its status, reads AppMethod "MTE" and the lender's reference. Track All
    ''' brings the lender's acknowledgement, and Open Form sends the listed form again.
    ''' </summary>
    <Fact>
    Public Sub MteLinkSendsTheCaseFormAndBringsItBack()
        LoadNewClient("Mtesmith")
        Dim product As ClientDataSet.ClientProductsRow = NewMortgage()
        Dim folder As String = CopyOfMblFolder()
        Dim login As UserData.UserLoginsRow = AddLogin("MTE", "broker", "secret")
        Dim mblPath As String = crm.GlobalApp.Links.MBL_datapath
        crm.GlobalApp.Links.MBL_datapath = folder
        Dim offered As Boolean, method As String = "", reference As String = ""
        ' The case's MTE forms, as its MTE list shows them: form, name, application, transmission, lender.
        Dim listed As Func(Of String()) = Function() crm.GlobalApp.ClientData.DB.MTE.Select("ProductID = '" & product.ID & "'").Cast(Of ClientDataSet.MTERow) _
            .SelectMany(Function(r) {r.FormType, r.FormName, r.ApplicationStatus, r.TransmissionStatus, r.LenderStatus}).ToArray
        Dim sent, tracked, again As String()
        Try
            WithCase(product.ID, Sub(pd)
                                     pd.tabs.SelectedTab = pd.MortTab
                                     pd.MortTabCo.SelectedTab = pd.TabMortApplication
                                     offered = pd.btnMTEKFI.Visible AndAlso pd.btnMTEAIP.Visible AndAlso pd.btnMTEFAF.Visible
                                     pd.MortTabCo.SelectedTab = pd.MortMaintab
                                     pd.MTELink.PerformClick()
                                     method = pd.AppMethod.Text
                                     reference = pd.SubmisRef.Text
                                     sent = listed()
                                     pd.MortTabCo.SelectedTab = pd.TabPage1
                                     pd.Mte1.TrackAll1.PerformClick()
                                     tracked = listed()
                                     pd.Mte1.OpenForm1.PerformClick()
                                     again = listed()
                                 End Sub,
                     Sub(f)
                         ' The wait for MTE ends with the program.
                         If f.GetType.Name <> "FormWait" Then f.Close()
                     End Sub)
        Finally
            login.Delete()
            crm.GlobalApp.Links.MBL_datapath = mblPath
            IO.Directory.Delete(folder, True)
        End Try

        Assert.True(offered)
        Assert.Equal("MTE", method)
        Assert.Equal("MTE000001", reference)
        Assert.Equal({"KFI", "Northgate Building Society", "Complete", "Sent", "KFI sent to Northgate Building Society"}, sent)
        Assert.Equal({"KFI", "Northgate Building Society", "Complete", "Delivered", "KFI received by Northgate Building Society"}, tracked)
        Assert.Equal(sent, again)
        ' The form's PDF, from the link and again from Open Form.
        Assert.Equal(2, crm.GlobalApp.ClientData.DB.Documents.Select("ProductID = '" & product.ID & "' AND ext = 'PDF' AND Description = 'KFI sent to Northgate Building Society'").Length)
        Assert.DoesNotContain(m_Boxes, Function(b) b.Contains("MTE"))
    End Sub

    ''' <summary>
    ''' Each plug-in of InsuranceConfig.xml offered in Setup runs from beside the program
    ''' through the runner when chosen at a case's quote button: with their services down the two
    ''' Exchange plug-ins answer with their own errors, and Inertia writes the case for INERTIA.
    ''' </summary>
    <Fact>
    Public Sub PlugInsChosenAtTheQuoteButtonsRunFromBesideTheProgram()
        LoadNewClient("Pluginsmith")
        Dim down As String = ServicesServer.Nowhere()
        For Each setting As String In {"thekeywebService_QuotePersist", "errorws_MI"}
            ServicesServer.PointSetting(GetType(ExchangeIntegration).Assembly, "My.MySettings", setting, down)
        Next
        ServicesServer.PointSetting(GetType(Exchange.Integration).Assembly, "My.MySettings", "GalnoRix_Integration_Exchange2_Quotepersist2_QuotePersist2", down)
        Dim offers As New Dictionary(Of String, GalnoRix.Intergration.eIntegrationType) From {
            {"Exchange", GalnoRix.Intergration.eIntegrationType.Life}, {"TheExchange", GalnoRix.Intergration.eIntegrationType.Life},
            {"Inertia", GalnoRix.Intergration.eIntegrationType.Home}, {"Elmelia", GalnoRix.Intergration.eIntegrationType.Home}}
        For Each offer As KeyValuePair(Of String, GalnoRix.Intergration.eIntegrationType) In offers
            OfferIntegration(offer.Value, offer.Key)
        Next
        Dim interfaceFile As String = IO.Path.Combine(IO.Path.GetTempPath, "i2.xml")
        If IO.File.Exists(interfaceFile) Then IO.File.Delete(interfaceFile)

        Dim id As String = crm.GlobalApp.ClientData.CreateProduct("Insurance")
        For Each provider As String In {"Exchange", "TheExchange", "Inertia"}
            WithCase(id, Sub(pd)
                             If provider = "Inertia" Then
                                 QuoteHousehold(pd)
                             Else
                                 pd.SubType.Text = "Level Term Assurance"
                                 pd.sumAssured.Text = "100000"
                                 pd.InsuranceTerm.Text = "25"
                                 pd.ValidateChildren()
                                 pd.ButtonInsuranceTermQuote.PerformClick()
                             End If
                         End Sub, Sub(f) Choose(provider, f))
        Next
        For Each offer As KeyValuePair(Of String, GalnoRix.Intergration.eIntegrationType) In offers
            OfferIntegration(offer.Value, offer.Key, False)
        Next

        Assert.Contains(m_Boxes, Function(b) b.StartsWith("Exchange: web service not running"))
        Assert.Contains(m_Boxes, Function(b) b.StartsWith("TheExchange: The WebService isnt avaliable"))
        Assert.True(IO.File.Exists(interfaceFile), String.Join("; ", m_Boxes))
        Assert.DoesNotContain(m_Boxes, Function(b) b.Contains("Invalid Image") OrElse b.Contains("IntegratorStartup"))
    End Sub

    ''' <summary>
    ''' With L&amp;G: Legal &amp; General chosen at a household quote goes to its quote engine
    ''' (LG2) with the adviser's agency login; the case it quotes holds the quote, so its L and G
    ''' Apply (on its Other Details page) applies with it, and a second Apply transmits the
    ''' completed application.
    ''' </summary>
    <Fact>
    Public Sub LegalAndGeneralQuoteIsAppliedForAndTransmittedFromItsCase()
        LoadNewClient("Landgsmith")
        OfferIntegration(GalnoRix.Intergration.eIntegrationType.Home, "Elmelia")
        OfferIntegration(GalnoRix.Intergration.eIntegrationType.Home, "Legal & General")
        Dim login As UserData.UserLoginsRow = AddLogin("Legal & General", "LIFE100", "GI200")
        Try
            Dim id As String = crm.GlobalApp.ClientData.CreateProduct("Insurance")
            WithCase(id, AddressOf QuoteHousehold, Sub(f) Choose("Legal & General", f))
            Assert.Contains("1 Product(s) added to client file", m_Boxes)
            Dim quoted As ClientDataSet.ClientProductsRow = crm.GlobalApp.ClientData.DB.ClientProducts.Select("Provider = 'Legal & General'").Cast(Of ClientDataSet.ClientProductsRow).Single()
            Assert.True(quoted.Payment > 0)
            Assert.NotNull(crm.GlobalApp.ClientData.GetDocRec(quoted.ID, "LG_QAT_QUOTE"))

            Dim shown As Boolean
            For Each apply As Integer In {1, 2}
                WithCase(quoted.ID, Sub(pd)
                                        pd.StatusList.Text = "Enquiry"
                                        pd.insurancesubtab.SelectedTab = pd.InsuranceMain
                                        shown = pd.button_LandG_InsuanceApply.Visible
                                        pd.button_LandG_InsuanceApply.PerformClick()
                                    End Sub, yesTo:={"transmit this business"})
                Assert.True(shown)
            Next
            Assert.NotNull(crm.GlobalApp.ClientData.GetDocRec(quoted.ID, "LG_QAT_APPLYSDF"))
            Assert.NotNull(crm.GlobalApp.ClientData.GetDocRec(quoted.ID, "LG_QAT_APPLYNBM"))
            Assert.Contains("The transmission was successful", m_Boxes)
        Finally
            login.Delete()
            OfferIntegration(GalnoRix.Intergration.eIntegrationType.Home, "Elmelia", False)
            OfferIntegration(GalnoRix.Intergration.eIntegrationType.Home, "Legal & General", False)
        End Try
    End Sub

    ''' <summary>
    ''' A case quoted through a plug-in records the plug-in and the insurer's quote number, so
    ''' it offers Apply and Review, and Review runs the plug-in again from the case as an enquiry
    ''' about that quote: the same quote comes back, not a new one.
    ''' </summary>
    <Fact>
    Public Sub CaseQuotedThroughAPlugInOffersApplyAndReviewThroughIt()
        LoadNewClient("Reviewsmith")
        Dim id As String = crm.GlobalApp.ClientData.CreateProduct("Insurance")
        Using services As New ServicesServer
            services.PointSetting(GetType(GalnoRix.Integration.Elmelia.Main).Assembly, "GalnoRix.Integration.Elmelia.My.MySettings", "ElmeliaUrl")
            OfferIntegration(GalnoRix.Intergration.eIntegrationType.Home, "Elmelia")
            WithCase(id, AddressOf QuoteHousehold, Sub(f) Choose("Elmelia", f))
            Dim quoted As ClientDataSet.ClientProductsRow = crm.GlobalApp.ClientData.DB.ClientProducts.Select("Provider = 'Elmelia'").Cast(Of ClientDataSet.ClientProductsRow).Single()
            Assert.Equal("Elmelia", quoted.ApplicationData_Integration)

            Dim offered As Boolean
            WithCase(quoted.ID, Sub(pd)
                                    pd.StatusList.Text = "Enquiry"
                                    offered = pd.ButtonApply.Visible AndAlso pd.ButtonReview.Visible
                                    pd.ButtonReview.PerformClick()
                                End Sub)
        Assert.True(offered)
            OfferIntegration(GalnoRix.Intergration.eIntegrationType.Home, "Elmelia", False)
            Assert.NotEqual("", quoted.ApplicationData_QuoteRef)
            Assert.All(crm.GlobalApp.ClientData.DB.ClientProducts.Select("Provider = 'Elmelia'").Cast(Of ClientDataSet.ClientProductsRow),
                       Sub(p) Assert.Equal(quoted.ApplicationData_QuoteRef, p.ApplicationData_QuoteRef))
        End Using
        Assert.Equal(2, m_Boxes.Where(Function(b) b.Contains("1 Quote(s) imported")).Count)
    End Sub

    ''' <summary>
    ''' Mortgage sourcing from the case, with Trigold's Prospector installed (HKLM\SOFTWARE\Trigold\Prospector:
    ''' the stand-in, stubs/Trigold, put back afterwards).
    ''' </summary>
    Private Sub SourceWithTrigold(ByVal id As String)
        Dim data As String = IO.Path.Combine(IO.Path.GetTempPath(), "trigold." & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(data, "thekey"))
        Dim wasInstalled As Boolean = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Trigold\Prospector") IsNot Nothing
        Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Trigold\Prospector")
        Dim names As String() = {"ProgramDataPath", "ProgramFilesPath"}
        Dim installed As Object() = names.Select(Function(name) key.GetValue(name)).ToArray
        key.SetValue(names(0), data)
        key.SetValue(names(1), StubBuild("Trigold", "Debug"))
        key.Flush()
        ' Setup > Links finds Prospector by the registry (auto-configuration): its data folder.
        Dim trigoldPath As String = crm.GlobalApp.Links.TRIGOLD_datapath
        crm.GlobalApp.Links.TRIGOLD_datapath = data
        Try
            ' The wait for Prospector ends when it has written its quotes.
            WithCase(id, Sub(pd) pd.BMortgageSourcing.PerformClick(), Sub(f) If f.GetType.Name <> "FormWait" Then f.Close())
        Finally
            crm.GlobalApp.Links.TRIGOLD_datapath = trigoldPath
            For i As Integer = 0 To names.Length - 1
                If installed(i) IsNot Nothing Then key.SetValue(names(i), installed(i)) Else key.DeleteValue(names(i))
            Next
            key.Close()
            If Not wasInstalled Then Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Trigold\Prospector")
            IO.Directory.Delete(data, True)
        End Try
    End Sub

    ''' <summary>
    ''' With Trigold's Prospector installed: mortgage sourcing from the case hands Prospector the
    ''' client's fact find, and each product it prices becomes a mortgage case of the sale with its KFI.
    ''' </summary>
    <Fact>
    Public Sub MortgageSourcingWithTrigoldBringsTheQuotesBackAsCases()
        Dim product As ClientDataSet.ClientProductsRow = NewSourcingCase("Trigoldsmith", 180000, 240000)
        SourceWithTrigold(product.ID)
        Assert.Equal(4, crm.GlobalApp.ClientData.DB.ClientProducts.Select("Type = 'Mortgage'").Length)
        Dim quoted As ClientDataSet.ClientProductsRow = Assert.Single(crm.GlobalApp.ClientData.DB.ClientProducts.Select("Provider = 'Harbour Bank'").Cast(Of ClientDataSet.ClientProductsRow))
        Assert.Equal("5 Year Fixed", quoted.Description)
        ' 180,000 over 25 years at 4.49% (up to 75% of the value).
        Assert.Equal(999.48, quoted.Payment)
        Dim mortgage As ClientDataSet.MortgageDetailsRow = crm.GlobalApp.ClientData.DB.MortgageDetails.FindByClientRefID(quoted.ClientRef, quoted.ID)
        Assert.Equal({180000, 25}, {mortgage.Loan_Amount, mortgage.Term})
        Assert.Equal("Fixed", mortgage.RateType)
        Assert.Equal(4.49F, mortgage.CurrentRate)
        Assert.Equal("Yes", mortgage.Portable)
        Assert.Contains(crm.GlobalApp.ClientData.DB.Documents.Cast(Of ClientDataSet.DocumentsRow), Function(d) d.ProductID = quoted.ID AndAlso d.Description = "KFI Harbour Bank 5 Year Fixed")
    End Sub

    ''' <summary>
    ''' With Trigold: a fact find with no loan or term brings no product back from Prospector,
    ''' and the sourcing says why instead of ending with no word.
    ''' </summary>
    <Fact>
    Public Sub MortgageSourcingWithTrigoldThatBringsNoQuoteSaysWhy()
        LoadNewClient("Noquotesmith")
        SourceWithTrigold(NewMortgage().ID)
        Assert.Single(crm.GlobalApp.ClientData.DB.ClientProducts.Select("Type = 'Mortgage'"))
        Assert.Contains(m_Boxes, Function(b) b.Contains("No illustration found"))
    End Sub

    ''' <summary>
    ''' The wait for the broker's program, cancelled while the program runs, returns Cancel to
    ''' its caller; the program's exit afterwards, handed to the closed dialog from a worker thread
    ''' as the process's Exited event hands it, throws nothing (it would end the program).
    ''' </summary>
    <Fact>
    Public Sub WaitCancelledWhileItsProgramRunsIgnoresTheProgramsExit()
        Using program As Process = Process.Start("sleep", "2")
            Dim wait As New crmLinks.FormWait("Waiting for Mortgage Broker to finish", program)
            ' Handed below instead, where an exception is caught rather than ending the test run.
            RemoveHandler program.Exited, AddressOf wait.ProcessExit
            Dim result As DialogResult
            Answering(Sub(f) If f Is wait Then Find(Of Button)(f, "Bclose").PerformClick() Else f.Close(), Sub() result = wait.ShowDialog())
            Assert.Equal(DialogResult.Cancel, result)
            Assert.False(program.HasExited)
            program.WaitForExit()
            Assert.Null(Record.Exception(Sub() Threading.Tasks.Task.Run(Sub() wait.ProcessExit(program, EventArgs.Empty)).GetAwaiter().GetResult()))
        End Using
    End Sub

    ''' <summary>
    ''' The wait for a program whose start gave no process (MTE's Process.Start) shows its text,
    ''' and its Cancel button ends the wait.
    ''' </summary>
    <Fact>
    Public Sub WaitWithNoProcessShowsItsTextAndCancels()
        Dim wait As New crmLinks.FormWait("Waiting for MTE to finish", CType(Nothing, Process))
        Dim result As DialogResult
        Answering(Sub(f) If f Is wait AndAlso f.CancelButton IsNot Nothing Then f.CancelButton.PerformClick() Else f.Close(), Sub() result = wait.ShowDialog())
        Assert.Equal(DialogResult.Cancel, result)
        Assert.Contains(wait.Controls.OfType(Of Label), Function(l) l.Text = "Waiting for MTE to finish")
    End Sub

    ''' <summary>
    ''' The wait for a file (Trigold's quotes) that is written before the wait's window is shown
    ''' ends as the window opens, with OK, as when the file comes while it shows; it does not wait
    ''' for Cancel.
    ''' </summary>
    <Fact>
    Public Sub WaitForAFileWrittenBeforeItsWindowShowsEndsWithOk()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "wait." & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Try
            Dim wait As New crmLinks.FormWait("Please be patient", IO.Path.Combine(folder, "quotes.xml"), crmLinks.WaitMode.FileWritenTo)
            IO.File.WriteAllText(IO.Path.Combine(folder, "quotes.xml"), "<quotes/>")
            ' The watcher's event comes on its own thread, before the window is shown.
            Dim until As Date = Now.AddSeconds(10)
            While wait.DialogResult <> DialogResult.OK AndAlso Now < until
                Threading.Thread.Sleep(50)
            End While
            Assert.Equal(DialogResult.OK, wait.DialogResult)
            Dim result As DialogResult
            ' A window left open is cancelled, as a user ends a wait that does not end.
            Answering(Sub(f) If f Is wait Then Find(Of Button)(f, "Bclose").PerformClick() Else f.Close(), Sub() result = wait.ShowDialog())
            Assert.Equal(DialogResult.OK, result)
        Finally
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    ''' <summary>
    ''' The household quote of a buildings and contents case, from the page the sub type shows
    ''' (a hidden button does not click).
    ''' </summary>
    Private Shared Sub QuoteHousehold(ByVal pd As crm.ProductDetail)
        pd.SubType.Text = "Buildings/Contents"
        pd.ButtonInsuranceHouseHoldQuote.PerformClick()
    End Sub

    ''' <summary>
    ''' Answers a quote button's provider picker with the provider named; other windows are closed.
    ''' </summary>
    Private Shared Sub Choose(ByVal provider As String, ByVal f As Form)
        Dim picker As crm.InsurancePicker = TryCast(f, crm.InsurancePicker)
        If picker Is Nothing Then f.Close() : Return
        picker.lstProvider.SelectedItem = provider
        Click(picker, picker.btnOK)
    End Sub

    ''' <summary>
    ''' The user's login to an outside service (Setup, My Logins), as the user's data holds it.
    ''' </summary>
    Private Shared Function AddLogin(ByVal accountName As String, ByVal userName As String, ByVal password As String) As UserData.UserLoginsRow
        Dim login As UserData.UserLoginsRow = crm.GlobalApp.User.db.UserLogins.NewUserLoginsRow
        login.UID = DataAccess.uniqueKey
        login.UserRef = crm.GlobalApp.CurrentUser.UserRef
        login.AccountName = accountName
        login.UserName = userName
        login.LoginPassWord = password
        crm.GlobalApp.User.db.UserLogins.AddUserLoginsRow(login)
        Return login
    End Function

    ''' <summary>
    ''' The firm offers the integration (Setup, links: the integrations ticked for a type).
    ''' </summary>
    Private Shared Sub OfferIntegration(ByVal type As GalnoRix.Intergration.eIntegrationType, ByVal name As String, Optional ByVal offered As Boolean = True)
        Dim setup As New crm.Integrators
        setup.SetUpList(type)
        setup.lstIntegrations.SetItemChecked(setup.lstIntegrations.Items.IndexOf(name), offered)
        setup.Save()
    End Sub

End Class
