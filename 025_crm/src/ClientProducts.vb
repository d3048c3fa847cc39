''' <summary>
''' Shows a client's products and lets the user filter them, export client data, and edit monthly
''' costs. On load, it restores the pipeline checkbox from the registry, fills ProductList1 from
''' ClientData, and shows the sales dropdown only when more than one sale exists. Choosing a sale
''' sets ClientData's current sale and limits the list to it. The monthly costs dialog reads values
''' from the first SalesInfo row and writes them back there, creating the row if needed.
''' </summary>
Public Class ClientProducts
    Inherits BaseScreen
    ''' <summary>
    ''' Registry key under the current user where the ShowOnlyPipeLine checkbox state is kept
    ''' between sessions.
    ''' </summary>
    Private Const RegLoc As String = "HKEY_CURRENT_USER\Software\VB and VBA Program Settings\thekey\User"

    <System.ComponentModel.DefaultValue(False)> _
    Overrides Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' Passes the new value on through the property, so ClientSummary1 and the rest of the
            ' screen follow the field just stored.
            ScreenUtils.SetReadOnly([ReadOnly], Me, ClientSummary1)
        End Set
    End Property
    Private mReadOnly As Boolean = False
    ''' <summary>
    ''' Stays False until Load has bound the dropdown, so OnRowSelected does nothing before then and
    ''' cannot change the current sale early.
    ''' </summary>
    Private mSaleRefreshData As Boolean = False

    Private mSalesInfoRow As crmDBA.ClientDataSet.SalesInfoRow = Nothing

    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub btnQuay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuay.Click

        ' Writes an export file from the current client's data for the logged-in user.
        Dim ccd As crmLinks.CCD = New crmLinks.CCD
        ccd.CreateExportFile(ClientData, CurrentUser)
        ccd = Nothing
    End Sub

    Private Sub ClientProducts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' GetValue returns False when the value is absent. If the loaded value differs from the
        ' design-time state, CheckedChanged runs, which updates ProductList1 and writes the value
        ' back.
        chkShowActive.Checked = My.Computer.Registry.GetValue(RegLoc, "ShowOnlyPipeLine", False)

        ProductList1.LoadData(ClientData)

        ' The monthly costs button is only offered for CD version Lanvalor (325).
        MonthlyCosts.Visible = User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor

        ' For example, with the feature enabled and two SalesInfo rows, the dropdown is shown;
        ' with one row, or the feature off, it stays hidden.
        If User.UserSettings.MultpleFactFindEnabled = False OrElse ClientData.DB.SalesInfo.Rows.Count <= 1 Then
            ViewSalesInfoDropdownList1.Visible = False
        Else
            ViewSalesInfoDropdownList1.Data = ClientData.DB.SalesInfo
            ' Set before SelectedRow, so any OnRowSelected raised by this assignment is handled.
            mSaleRefreshData = True
            ViewSalesInfoDropdownList1.SelectedRow = ClientData.CurrentSalesInfoRow
            ViewSalesInfoDropdownList1.Visible = True
        End If

    End Sub

    Private Sub ViewSalesInfoDropdownList1_OnAllSelected() Handles ViewSalesInfoDropdownList1.OnAllSelected
        ' The "all" choice lifts the filter, so products from every sale are listed.
        ProductList1.CurrentSaleOnly = False
    End Sub

    Private Sub ViewSalesInfoDropdownList1_OnRowSelected() Handles ViewSalesInfoDropdownList1.OnRowSelected
        If mSaleRefreshData Then
            mSalesInfoRow = ViewSalesInfoDropdownList1.SelectedRow
            ' A null selection leaves the current sale and the filter unchanged.
            If Not mSalesInfoRow Is Nothing Then
                ClientData.CurrentSalesInfoUID = mSalesInfoRow.UID
                ProductList1.CurrentSaleOnly = True
            End If
        End If
    End Sub

    Private Sub btnEnForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnForm.Click
    End Sub

    Private Sub chkShowActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowActive.CheckedChanged
        ProductList1.ShowAllCurrent = chkShowActive.Checked
        My.Computer.Registry.SetValue(RegLoc, "ShowOnlyPipeLine", chkShowActive.Checked)
    End Sub

    Private Sub ProductList1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductList1.Load

    End Sub

    Private Sub MonthlyCosts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthlyCosts.Click
        Dim oSalesInfoRow As crmDBA.ClientDataSet.SalesInfoRow = Nothing
        ' Only the first SalesInfo row is edited. With none, a new row is built with the client
        ' ref and a fresh UID, but it stays detached.
        If ClientData.DB.SalesInfo.Rows.Count > 0 Then
            oSalesInfoRow = ClientData.DB.SalesInfo(0)
        End If
        If oSalesInfoRow Is Nothing Then
            oSalesInfoRow = ClientData.DB.SalesInfo.NewSalesInfoRow
            oSalesInfoRow.ClientRef = ClientData.ClientRef
            oSalesInfoRow.UID = crmDBA.DataAccess.uniqueKey
        End If
        Dim oFrm As New MonthlyCosts

        ''Populate the dialogue
        If oSalesInfoRow.IsMortgagePaymentNull = False Then
            oFrm.MortgagePayment.Text = oSalesInfoRow.MortgagePayment.ToString
        End If
        If oSalesInfoRow.IsTermAssurance_1Null = False Then
            oFrm.TermAssuranceApp1.Text = oSalesInfoRow.TermAssurance_1.ToString
        End If
        If oSalesInfoRow.IsTermAssurance_2Null = False Then
            oFrm.TermAssuranceApp2.Text = oSalesInfoRow.TermAssurance_2.ToString
        End If
        If oSalesInfoRow.IsASUPremiumNull = False Then
            oFrm.ASUPremium.Text = oSalesInfoRow.ASUPremium.ToString
        End If

        If oSalesInfoRow.IsBCPremiumNull = False Then
            oFrm.BuildingsAndContentsPremium.Text = oSalesInfoRow.BCPremium.ToString
        End If
        ' Requires at least one Client2 row; Item(0) fails on an empty table.
        Dim oC2Row As crmDBA.ClientDataSet.Client2Row = ClientData.DB.Client2.Item(0)
        If oC2Row.IsBudget_NewMortgageNull = False Then
            oFrm.AgreedBudget.Value = CType(oC2Row.Budget_NewMortgage, Double?)
        End If


        ' Any result other than Cancel saves the values.
        If Not oFrm.ShowDialog = DialogResult.Cancel Then
            ''If user clicks save get values back.
            If oFrm.MortgagePayment.HasValue Then
                oSalesInfoRow.MortgagePayment = oFrm.MortgagePayment.ValueAsDouble
            Else
                oSalesInfoRow.SetMortgagePaymentNull()
            End If
            If oFrm.TermAssuranceApp1.HasValue Then
                oSalesInfoRow.TermAssurance_1 = oFrm.TermAssuranceApp1.ValueAsDouble
            Else
                oSalesInfoRow.SetTermAssurance_1Null()
            End If
            If oFrm.TermAssuranceApp2.HasValue Then
                oSalesInfoRow.TermAssurance_2 = oFrm.TermAssuranceApp2.ValueAsDouble
            Else
                oSalesInfoRow.SetTermAssurance_2Null()
            End If
            If oFrm.ASUPremium.HasValue Then
                oSalesInfoRow.ASUPremium = oFrm.ASUPremium.ValueAsDouble
            Else
                oSalesInfoRow.SetASUPremiumNull()
            End If
            If oFrm.BuildingsAndContentsPremium.HasValue Then
                oSalesInfoRow.BCPremium = oFrm.BuildingsAndContentsPremium.ValueAsDouble
            Else
                oSalesInfoRow.SetBCPremiumNull()
            End If

            ' Only a row created above is detached; it joins the table only after a save, so
            ' cancelling discards it.
            If oSalesInfoRow.RowState = DataRowState.Detached Then
                ClientData.DB.SalesInfo.AddSalesInfoRow(oSalesInfoRow)
            End If

        End If
        oFrm.Dispose()
    End Sub
End Class
