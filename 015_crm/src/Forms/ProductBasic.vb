' Edits one client product row in a dialog and writes the user's changes back to that row on
' close. The constructor stores the client data first, because the ProductID setter uses it to
' look up ProductRow, which every later step reads and writes. Load copies the row into the
' controls, fills the pick lists and runs DataIsValid once, and each later change to a watched
' field runs it again. On closing, a new row that was never saved can be discarded after
' confirmation; otherwise closing is blocked while validation fails, and SaveData runs only when
' it passes.
Namespace Forms
Public Class ProductBasic

    ''' <summary>
    ''' Callers pass the product ID, the outgoing and insurance flags, and the client whose products
    ''' table holds the row.
    ''' </summary>
    Public Sub New(ByVal pstrProductID As String, ByVal pblnOutgoing As Boolean, ByVal pblnInsuranceMode As Boolean, ByVal MyClientData As crmDBA.Client)

        ' This call is required by the Win Form Designer.
        InitializeComponent()

        ' Must stay before the ProductID assignment, whose setter reads _objClientData to find the
        ' row.
        _objClientData = MyClientData
        Me.ProductID = pstrProductID
        Me.Outgoing = pblnOutgoing
        Me.InsuranceMode = pblnInsuranceMode

        ' ProductRow is Nothing when no row matches this client reference and ID; a message is
        ' shown and Close is requested.
        If ProductRow Is Nothing Then
            crmDBA.DataAccess.MsgBox(String.Format("Error loading productID {0}", Me.ProductID), MsgBoxStyle.Information, "The Key")
            Me.Close()
        End If
        ' Starting at False means the discard prompt in Closing is offered only after Cancel_Click
        ' sets the flag.
        Me.NoSave = False
    End Sub

    ''' <summary>
    ''' Besides the property, Load and TypeList_SelectedIndexChanged read this field to decide
    ''' whether SubType may be edited.
    ''' </summary>
    Dim mReadOnly As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value

            ' Cancel and cmdClose are excluded so they stay usable on a read-only form.
            ScreenUtils.SetReadOnly(mReadOnly, Me, New Control() {Cancel, cmdClose})
        End Set
    End Property

    Private _strProductID As String
    ''' <summary>
    ''' Each assignment reloads ProductRow, so setting a new ID replaces the row the form edits.
    ''' </summary>
    Private Property ProductID() As String
        Get
            Return _strProductID
        End Get
        Set(ByVal value As String)
            _strProductID = value
            'ProductID used to load row
            ProductRow = _objClientData.DB.ClientProducts.FindByClientRefID(_objClientData.ClientRef, Me.ProductID)
        End Set
    End Property

    Private _blnOutgoing As Boolean
    Private Property Outgoing() As Boolean
        Get
            Return _blnOutgoing
        End Get
        Set(ByVal value As Boolean)
            _blnOutgoing = value
        End Set
    End Property

    Private _blnInsuranceMode As Boolean
    Private Property InsuranceMode() As Boolean
        Get
            Return _blnInsuranceMode
        End Get
        Set(ByVal value As Boolean)
            _blnInsuranceMode = value
        End Set
    End Property

    Private _objProductRow As crmDBA.ClientDataSet.ClientProductsRow

    Private Property ProductRow() As crmDBA.ClientDataSet.ClientProductsRow
        Get
            Return _objProductRow
        End Get
        Set(ByVal value As crmDBA.ClientDataSet.ClientProductsRow)
            _objProductRow = value
        End Set
    End Property


    Private _blnNoSave As Boolean
    ''' <summary>
    ''' Cancel_Click sets this only for a new, never-saved row, and Closing then offers to discard
    ''' that row instead of saving it.
    ''' </summary>
    Private Property NoSave() As Boolean
        Get
            Return _blnNoSave
        End Get
        Set(ByVal value As Boolean)
            _blnNoSave = value
        End Set
    End Property

    Private _objClientData As crmDBA.Client

    ''' <summary>
    ''' Set by the caller; MortgageFound turns on the frequency, premium, sum assured and provider
    ''' checks in DataIsValid for Lanvalor.
    ''' </summary>
    Private _LanvalorFactFindType As FactFindNew.Lanvalor.FactFindType
    Public Property LanvalorFactFindType() As FactFindNew.Lanvalor.FactFindType
        Get
            Return Me._LanvalorFactFindType
        End Get
        Set(ByVal value As FactFindNew.Lanvalor.FactFindType)
            Me._LanvalorFactFindType = value
        End Set
    End Property

    Private Sub ProductBasic_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim blnStopClosing As Boolean = False
        ' Confirming deletes the row, clears the reference and exits, so neither validation nor
        ' SaveData runs and the form closes.
        If Me.NoSave Then
            If crmDBA.DataAccess.MsgBox("Are you sure you wish to exit without saving?", MsgBoxStyle.OkCancel, "The Key") = MsgBoxResult.Ok Then
                ProductRow.Delete()
                ProductRow = Nothing
                Exit Sub
            Else
                ' Declining clears the flag so the next close attempt takes the normal
                ' validate-and-save path; this one is cancelled.
                Me.NoSave = False
                blnStopClosing = True
            End If
        End If

        ' A close that fails validation is cancelled with the error markers left showing.
        If blnStopClosing OrElse Not DataIsValid() Then
            e.Cancel = True
        Else
            SaveData()

            If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor Then
                ' The reminder is shown only after a successful save under Lanvalor, for
                ' Investment products whose replace option is not True.
                If Me.TypeList.Text = "Investment" And Not Me.optReplace.GetValue Then
                    crmDBA.DataAccess.MsgBox("Please ensure that you have advised your client(s) that returns from investment policies are not guaranteed and confirm that they understand that it is their responsibility to repay the mortgage at the end of the term", _
                                             MsgBoxStyle.Information, "The Key")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each check sets or clears its own error, so the markers always reflect the current state.
    ''' Sub-type and holder are required only while their controls are enabled. The extra
    ''' Lanvalor checks apply only to that version.
    ''' </summary>
    Private Function DataIsValid() As Boolean

        ' The function name is the return value: it starts True and any failing check clears it,
        ' but every check still runs so all markers are refreshed.
        DataIsValid = True

        If Me.TypeList.Text = "" Then
            Me.ErrorProv.SetError(TypeList, "Please select a product type")
            DataIsValid = False

        Else
            Me.ErrorProv.SetError(TypeList, String.Empty)

        End If

        If Me.SubType.Text = "" And Me.SubType.Enabled Then
            Me.ErrorProv.SetError(SubType, "Please select a product Sub type")
            DataIsValid = False

        Else
            Me.ErrorProv.SetError(SubType, String.Empty)

        End If

        If Me.optReplace.IsNull Then
            Me.ErrorProv.SetError(optReplace, "Please specify")
            DataIsValid = False

        Else
            Me.ErrorProv.SetError(optReplace, String.Empty)

        End If

        If Me.Holders.Text = "" And Me.Holders.Enabled Then
            Me.ErrorProv.SetError(Holders, "Please select")
            DataIsValid = False

        Else
            Me.ErrorProv.SetError(Holders, String.Empty)

        End If

        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor Then

            ' Under Lanvalor a null option gets "Please complete", overwriting the earlier "Please
            ' specify" on the same control.
            If Me.optReplace.IsNull Then
                Me.ErrorProv.SetError(Me.optReplace, "Please complete")
                DataIsValid = False

            Else
                Me.ErrorProv.SetError(Me.optReplace, String.Empty)

            End If

            If Me.LanvalorFactFindType = FactFindNew.Lanvalor.FactFindType.MortgageFound Then

                If Me.ProductSummary1.Freq.Text = "" Then
                    Me.ErrorProv.SetError(ProductSummary1.Freq, "Please select Frequency")
                    DataIsValid = False

                Else
                    Me.ErrorProv.SetError(ProductSummary1.Freq, String.Empty)

                End If

                If Me.ProductSummary1.Premium.Text = "" Then
                    Me.ErrorProv.SetError(ProductSummary1.Premium, "Please enter Premium")
                    DataIsValid = False

                Else
                    Me.ErrorProv.SetError(ProductSummary1.Premium, String.Empty)

                End If

                ' sumAssured is made visible only in insurance mode, so outside that mode this
                ' check always passes.
                If Me.sumAssured.Visible And Not Me.sumAssured.HasValue Then
                    Me.ErrorProv.SetError(Me.sumAssured, "Please complete")
                    DataIsValid = False

                Else
                    Me.ErrorProv.SetError(Me.sumAssured, String.Empty)

                End If

                If Me.Provider.Text = "" Then
                    Me.ErrorProv.SetError(Provider, "Please select a Provider")
                    DataIsValid = False

                Else
                    Me.ErrorProv.SetError(Provider, String.Empty)

                End If

            End If
        End If

    End Function


    ''' <summary>
    ''' Freq and Premium sit inside ProductSummary1 and were wired with AddHandler in Load, so they
    ''' are unwired here by hand.
    ''' </summary>
    Private Sub ProductBasic_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        RemoveHandler ProductSummary1.Freq.SelectedIndexChanged, AddressOf DropDowns_SelectedIndexChanged
        RemoveHandler ProductSummary1.Premium.TextChanged, AddressOf Data_TextChanged
    End Sub

    Private Sub ProductBasic_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A read-only client or current sale locks everything except cmdClose, including Cancel,
        ' unlike the ReadOnly property which also leaves Cancel usable.
        If _objClientData.ClientReadOnly Or _objClientData.IsCurrentSaleReadOnly Then
            ScreenUtils.SetReadOnly(True, Me, New Control() {cmdClose})
        End If

        TypeList.Items.AddRange(GlobalApp.GlobalVars.ProductTypeArray)

        ' Insurance mode replaces the global list with just two types and defaults to Insurance; a
        ' stored type from the row can still override it just below.
        If Me.InsuranceMode Then
            TypeList.Items.Clear()
            TypeList.Items.Add("Insurance")
            TypeList.Items.Add("Investment")

            TypeList.Text = "Insurance"
            lblIns.Visible = True
            sumAssured.Visible = True
        End If

        ' Only non-null columns are copied, so a null column leaves the control at its default.
        With ProductRow
            If Not .IsTypeNull Then
                TypeList.Text = .Type
            End If

            If Not .IsBasisNull Then
                SubType.Text = .Basis
            End If

            If Not .IsSalesValueNull Then
                sumAssured.Value = .SalesValue
            End If

            If Not .IsReplaceWithNewNull Then
                optReplace.SetValue(.ReplaceWithNew)
            End If
        End With

        Dim strHolder As String
        ' The list shows GetHolders(False) names while the row stores a value from
        ' GetHolders(True); matching by index turns the stored form into the shown one. For
        ' example, a stored holder at index 1 of the True list shows as entry 1 of the False list,
        ' and an unmatched value is shown as its trimmed text.
        Dim astrHolders() As String = _objClientData.GetHolders(False)
        Holders.Items.AddRange(astrHolders)

        strHolder = ProductRow.Holder.Trim
        Dim intHolder As Integer = Array.IndexOf(_objClientData.GetHolders(True), strHolder)

        If intHolder >= 0 Then
            strHolder = astrHolders(intHolder)
        End If

        Holders.Text = strHolder

        'Loads fields in ProductSummary
        GlobalApp.LoadProductSummary(ProductRow, ProductSummary1)

        ' Cancel is offered only for a row added in this session and never saved, since SaveData
        ' stamps Created_Date.
        If ProductRow.RowState = DataRowState.Added AndAlso ProductRow.IsCreated_DateNull Then
            Cancel.Visible = True
        End If

        If Me.Outgoing Then
            'outgoing uses created date only
            Me.ProductSummary1.AllDates.Visible = False
        End If

        ' SubType is editable only when neither the form nor the client or current sale is
        ' read-only, and the type is not Pensions.
        Me.SubType.Enabled = Not mReadOnly And Not _objClientData.ClientReadOnly And Not _objClientData.IsCurrentSaleReadOnly And TypeList.Text <> "Pensions"

        ' Lanvalor hides the provider contact field.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor Then
            Me.ProductSummary1.ProviderContact.Visible = False
        End If

        AddHandler Me.ProductSummary1.Freq.SelectedIndexChanged, AddressOf Me.DropDowns_SelectedIndexChanged
        AddHandler Me.ProductSummary1.Premium.TextChanged, AddressOf Me.Data_TextChanged

        ' Runs once so missing fields are marked as soon as the form opens.
        DataIsValid()
    End Sub

    Private Sub TypeList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TypeList.SelectedIndexChanged
        If TypeList.Text <> "" Then
            ' Pensions has no sub-types: the list is emptied and disabled, and the early exit also
            ' skips the provider refresh below.
            If TypeList.SelectedItem.ToString = "Pensions" Then
                SubType.Items.Clear()
                SubType.Enabled = False
                SubType.CausesValidation = False
                DataIsValid()
                Exit Sub
            Else
                ' Same read-only rule Load applies to SubType, re-applied when the type moves away
                ' from Pensions.
                SubType.Enabled = Not mReadOnly And Not _objClientData.ClientReadOnly And Not _objClientData.IsCurrentSaleReadOnly
                SubType.CausesValidation = True
                ' A return of -1 means the type is not in the global product list, so the sub-type
                ' list keeps its current entries.
                Dim intIndex As Integer = GlobalApp.GlobalVars.FindProductName(TypeList.SelectedItem.ToString)
                If intIndex <> -1 Then
                    SubType.Items.Clear()
                    SubType.Items.AddRange(GlobalApp.GlobalVars.Products(intIndex).SubType)
                Else
                    crmDBA.DataAccess.MsgBox(String.Format("Product {0} not found in globals.xml", TypeList.SelectedItem.ToString), MsgBoxStyle.Information, "The Key")
                End If
            End If
        End If


        ' The provider list is rebuilt on every type change, pre-selecting the row's stored
        ' provider.
        Provider.Items.Clear()


        ' With isSesame, Insurance offers a fixed drop-down of corporate insurance providers;
        ' other types take free text, prefilled from the row.
        If GlobalApp.User.UserSettings.isSesame Then

            If TypeList.Text = "Insurance" Then
                crmDBA.CorporateData.FillProvider(Provider, crmDBA.DataAccess.dbnonull(ProductRow.Provider), crmDBA.ProviderType.Insurance)
                Provider.DropDownStyle = ComboBoxStyle.DropDownList
            Else
                Provider.DropDownStyle = ComboBoxStyle.Simple
                If Not ProductRow.IsProviderNull Then
                    Provider.Text = ProductRow.Provider
                End If
            End If

        Else
            GlobalApp.Commission.FillProviderCombo(Provider, crmDBA.DataAccess.dbnonull(ProductRow.Provider))
        End If

        DataIsValid()
    End Sub

    ''' <summary>
    ''' Only sets the flag; the discard itself happens in the Closing handler.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        If ProductRow.RowState = DataRowState.Added AndAlso ProductRow.IsCreated_DateNull Then
            NoSave = True

        End If

    End Sub

    Private Sub SaveData()

        'only one holder
        If Me.Holders.Text <> ProductRow.Holder Then ProductRow.Holder = Me.Holders.Text

        ' Each column is assigned only when the control's text differs, so unchanged fields are
        ' not rewritten.
        If ProductRow.Type <> TypeList.Text Then ProductRow.Type = TypeList.Text
        If ProductRow.Basis <> SubType.Text Then ProductRow.Basis = SubType.Text

        ' A null option is stored as a database null rather than as False.
        If optReplace.IsNull Then
            ProductRow.SetReplaceWithNewNull()
        Else
            ProductRow.ReplaceWithNew = optReplace.GetValue
        End If

        ' Provider and SalesValue are written by column name through updateString from the
        ' controls' text.
        crmDBA.DataAccess.updateString(CType(ProductRow, System.Data.DataRow), "Provider", Provider.Text)
        crmDBA.DataAccess.updateString(CType(ProductRow, System.Data.DataRow), "SalesValue", sumAssured.ValueAsText)

        ' Read back Fields from ProductSummary
        GlobalApp.SaveProductSummary(ProductRow, ProductSummary1)

        ' The stamp is written on the first save. Once it is set, Cancel stays hidden and the discard
        ' path in Closing is no longer offered for this row.
        If ProductRow.IsCreated_DateNull Then ProductRow.Created_Date = Date.Now

        ' Runs on every save, using the row's ID, after all fields are written.
        _objClientData.CreateffExistingProductsRow(ProductRow.ID)
    End Sub

    Private Sub optReplace_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optReplace.ValueChanged
        ' An empty path, the default when the setting is missing, keeps the discontinued-plans
        ' panel hidden.
        Dim strPath As String = GlobalApp.User.GetValue("DisconPlansTemplate", "")

        If strPath <> "" And optReplace.GetValue Then
            PanelDiscontinued.Visible = True
            ' The template path is kept in the button's Tag for btnDisConPlans_Click, which reads
            ' it only while the panel is visible.
            btnDisConPlans.Tag = strPath
        Else
            PanelDiscontinued.Visible = False
        End If

        Me.DataIsValid()

    End Sub

    Private Sub btnDisConPlans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisConPlans.Click
        GlobalApp.CreateDocFromRef(btnDisConPlans.Tag.ToString)
    End Sub

    ''' <summary>
    ''' Also receives ProductSummary1.Freq changes through the handler added in Load.
    ''' </summary>
    Private Sub DropDowns_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SubType.SelectedIndexChanged, Provider.SelectedIndexChanged, Holders.SelectedIndexChanged
        Me.DataIsValid()
    End Sub

    ''' <summary>
    ''' Premium text changes reach this through AddHandler; sumAssured is wired by the Handles
    ''' clause.
    ''' </summary>
    Private Sub Data_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sumAssured.TextChanged
        Me.DataIsValid()
    End Sub
End Class
End Namespace
