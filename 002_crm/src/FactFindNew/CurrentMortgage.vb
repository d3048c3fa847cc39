' Edits a client's existing mortgages inside a fact-find screen. LoadData must run first: it
' stores the client data, fills cboCurrentMortgage with one KeyTextItem per current mortgage
' product and selects the first. Each later selection change saves the fields into the rows of the
' mortgage shown before, then loads the chosen product row and mortgage-detail row into the
' controls. The flags IsCurrentMortgageLoading, IsFieldBeingReset,
' IsNewCurrentMortgageBeingCreated, mUpdatingCurrentMortgageInList and mLoadingCurrentMortgage
' stop saves, reloads and outgoing events while the code changes controls itself. Behaviour per
' user CD version is chosen at load and save time. Changes are announced through
' FactFindControlValidating and, for the monthly payment, FieldChange.
Imports crm.FactFindNew.Lanvalor
Imports crmDBA.DataAccess

Namespace FactFindNew
Public Class CurrentMortgage
    Implements IFieldBinding

    ''' <summary>
    ''' Raised only from txtMonthlyPay_ValueChanged, so other screens bound to the same field can
    ''' follow the monthly payment.
    ''' </summary>
    Public Event FieldChange As IFieldBinding.FieldChangeEventHandler Implements IFieldBinding.FieldChange

    Public Sub BindField(ByVal sender As Object, ByVal pobjFieldBinding As FieldBinding, ByVal pintApplicant As Integer, ByVal pobjValue As Object, ByVal pobjValueType As Type) Implements IFieldBinding.BindField
    End Sub

    Protected m_ClientData As crmDBA.Client
    ''' <summary>
    ''' ID of the mortgage product shown now. SaveMortgage and LoadCurrMortgage use it as the key
    ''' for their row lookups, and the selection handler reads it before replacing it, so that the
    ''' old mortgage is saved first.
    ''' </summary>
    Protected m_CurrMortgageID As String
    ''' <summary>
    ''' Product row and mortgage-detail row of the displayed mortgage. LoadCurrMortgage sets them
    ''' and SaveMortgage writes the fields back into them.
    ''' </summary>
    Protected m_cProductRec As crmDBA.ClientDataSet.ClientProductsRow
    Protected m_cMortgageRec As crmDBA.ClientDataSet.MortgageDetailsRow
    Protected IsCurrentMortgageLoading As Boolean = False 'This variable is used to let data/events being loaded during construct 
    ''' <summary>
    ''' True while fields are cleared or set by code. SaveMortgage exits and the monthly payment
    ''' handler raises no FieldChange while it is set.
    ''' </summary>
    Protected IsFieldBeingReset As Boolean = False
    ''' <summary>
    ''' Set by btnCreateExistMort_Click so the selection change raised while the new mortgage is
    ''' added does not trigger a save.
    ''' </summary>
    Protected IsNewCurrentMortgageBeingCreated As Boolean = False
    Protected IsFormPainted As Boolean = False 'The paint event fires seveal times - use this flag handle being first called

    Protected mReadOnly As Boolean = False
    ''' <summary>
    ''' Re-entrancy guard for list rebuilding. Clearing or editing cboCurrentMortgage items raises
    ''' SelectedIndexChanged, and this flag makes that handler and the lender/holder handlers return
    ''' at once.
    ''' </summary>
    Protected mUpdatingCurrentMortgageInList As Boolean = False
    ''' <summary>
    ''' True while LoadCurrMortgage fills controls. Handlers check it so that setting lender, holder
    ''' or other values does not save, reload or rename the list entry.
    ''' </summary>
    Protected mLoadingCurrentMortgage As Boolean = False


    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

#Region " Protected Friend Properties "
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            ' The flag is stored before the controls are updated, so
            ' EnableDisableExistingProductButtons and the repayment-type handler see the new
            ' value.
            mReadOnly = Value
            ScreenUtils.SetReadOnly(mReadOnly, Me, AddressDetailsButton)
        End Set
    End Property
    Friend Overridable ReadOnly Property IsComplete() As Boolean
        Get

            ' Runs every mandatory check before reading IsValid, so the result reflects the
            ' current field values rather than the last validation.
            mandatoryExtenderCurrentMortgage.ValidateAll()
            Return mandatoryExtenderCurrentMortgage.IsValid
        End Get
    End Property
#End Region

    Public Overridable Sub LoadData(ByRef ClientData As crmDBA.Client)
        ' While this flag is set, the selection handler skips SaveMortgage. Without it, reloading
        ' (for example after RefreshCurrentMortgages) would write the fields into the mortgage
        ' whose ID is still held from before.
        IsCurrentMortgageLoading = True

        m_ClientData = ClientData

        txtPenaltiesAmountLanvalor.Visible = False
        txtPenaltiesAmountLanvalor.Enabled = False

        ' Rebuilding the list ends by selecting the last item, which already loads that mortgage.
        ' Setting index 0 afterwards switches to the first one. With a single item the index does
        ' not change and the earlier load stands.
        PopulateCurrentMortgageList()
        If cboCurrentMortgage.Items.Count > 0 Then
            ExistMortPanel.Visible = True
            cboCurrentMortgage.SelectedIndex = 0
        Else
            ' With no current mortgages the whole details panel stays hidden until the user
            ' creates one.
            ExistMortPanel.Visible = False
        End If
        InitializeMandatoryStatus()
        IsCurrentMortgageLoading = False

        ' On the first load this overrides the LANVALOR setting made in LoadCurrMortgage. On later
        ' switches between mortgages, that setting applies instead.
        PanelPinkText.Visible = Not m_ClientData.ClientMode

        ' Runs after the list is filled, because the add and remove buttons depend on which
        ' products are already current mortgages.
        EnableDisableExistingProductButtons()

    End Sub

    Public Overridable Sub LoadData(ByRef pobjClientData As crmDBA.Client, ByVal pobjLanvalorFactFindType As Lanvalor.FactFindType)
    End Sub

    Protected Overridable Sub InitializeMandatoryStatus()
        ' Overridable so derived screens can show the LANVALOR three-way options.
        optPayPenaltiesLanvalor.Visible = False
        optPenaltiesLanvalor.Visible = False

    End Sub

    ''' <summary>
    ''' Combo item that pairs a product ID (Key) with display text. The combo shows ToString, which
    ''' returns the text. The private parameterless constructor means every item is built with both
    ''' values.
    ''' </summary>
    Protected Class KeyTextItem
        Private mKey As String
        Private mText As String

        Private Sub New()
        End Sub

        Public Sub New(ByVal Key As String, ByVal Text As String)
            mKey = Key
            mText = Text
        End Sub

        Public Property Key() As String
            Get
                Return mKey
            End Get
            Set(ByVal Value As String)
                mKey = Value
            End Set
        End Property

        Public Property Text() As String
            Get
                Return mText
            End Get
            Set(ByVal Value As String)
                mText = Value
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return mText
        End Function
    End Class

    Public Sub PopulateCurrentMortgageList()
        ' Stops nested rebuilds, since clearing the items below raises SelectedIndexChanged on the
        ' combo.
        If Me.mUpdatingCurrentMortgageInList Then Return
        Me.mUpdatingCurrentMortgageInList = True

        Dim CurrentMortgages() As crmDBA.ClientDataSet.ClientProductsRow = m_ClientData.GetCurrentMort()

        With cboCurrentMortgage

            .Items.Clear()
            ' An empty client leaves the combo hidden and disabled. LoadData then hides the panel.
            .Visible = CurrentMortgages.Length > 0
            .Enabled = CurrentMortgages.Length > 0

            If CurrentMortgages.Length > 0 Then

                Dim aProduct As crmDBA.ClientDataSet.ClientProductsRow

                For Each aProduct In m_ClientData.GetCurrentMort()
                    .Items.Add(New KeyTextItem(aProduct.ID, GetProductDescription(aProduct)))
                Next
            End If
        End With

        ' The flag is cleared before the last item is selected, so the selection is handled
        ' normally: the previous mortgage is saved (unless a loading or creation flag blocks it)
        ' and the newest entry is loaded.
        mUpdatingCurrentMortgageInList = False

        If cboCurrentMortgage.Items.Count > 0 Then cboCurrentMortgage.SelectedIndex = cboCurrentMortgage.Items.Count - 1

    End Sub

    ''' <summary>
    ''' Renames the list entry of the displayed mortgage after its lender or holder is edited, so
    ''' the combo keeps matching the form.
    ''' </summary>
    Private Sub UpdateCurrentMortgageInList()
        If Me.mUpdatingCurrentMortgageInList Then Return

        Me.mUpdatingCurrentMortgageInList = True

        'Re-load description of Current mortgage in cbo list
        If Not (m_CurrMortgageID = String.Empty) And (Not m_cProductRec Is Nothing) Then
            For Each aKTI As KeyTextItem In cboCurrentMortgage.Items
                If aKTI.Key = m_CurrMortgageID Then

                    ' Built from the lender and holder controls plus the literal "Mortgage".
                    ' Lender L and holder H give "L, H, Mortgage". Unlike the row-based overload,
                    ' no "BTL" prefix is added.
                    aKTI.Text = GetProductDescription(cboLender.Text, Holders.Text, "Mortgage")
                    ' Changing Text on the item alone does not refresh the combo display, so the
                    ' item is assigned back into its own slot to make the combo redraw it.
                    cboCurrentMortgage.Items(cboCurrentMortgage.Items.IndexOf(aKTI)) = aKTI
                    Exit For
                End If
            Next
        End If

        Me.mUpdatingCurrentMortgageInList = False

    End Sub

    ''' <summary>
    ''' Builds the list caption from the product row. "BTL" comes first when the linked
    ''' mortgage-detail row is flagged buy-to-let, followed by provider, holder and type, skipping
    ''' null or empty parts. For example BTL true, empty provider, holder "Joint" and type
    ''' "Mortgage" give "BTL, Joint, Mortgage". With nothing set, the result is an empty string.
    ''' </summary>
    Private Function GetProductDescription(ByVal mort As crmDBA.ClientDataSet.ClientProductsRow) As String

        Dim Description As New ArrayList
        Dim cMortgageRec As crmDBA.ClientDataSet.MortgageDetailsRow
        'Getting the Mortgage Details Record through the Client Products Record
        cMortgageRec = m_ClientData.DB.MortgageDetails.FindByClientRefID(m_ClientData.ClientRef, mort.ID)

        If Not IsNothing(cMortgageRec) Then

            If Not cMortgageRec.IsBTLNull AndAlso cMortgageRec.BTL = True Then
                Description.Add("BTL")
            End If
        End If

        If Not mort.IsProviderNull AndAlso mort.Provider <> String.Empty Then
            Description.Add(mort.Provider)
        End If

        If Not mort.IsHolderNull AndAlso mort.Holder <> String.Empty Then
            Description.Add(mort.Holder)
        End If

        If Not mort.IsTypeNull AndAlso mort.Type <> String.Empty Then
            Description.Add(mort.Type)
        End If

        Return String.Join(", ", DirectCast(Description.ToArray(GetType(String)), String()))
    End Function

    ''' <summary>
    ''' Same joining rule as the row overload, taking the values directly and skipping empty ones.
    ''' </summary>
    Private Function GetProductDescription(ByVal Provider As String, ByVal Holder As String, ByVal Type As String) As String
        Dim Description As New ArrayList

        If Provider <> String.Empty Then
            Description.Add(Provider)
        End If

        If Holder <> String.Empty Then
            Description.Add(Holder)
        End If

        If Type <> String.Empty Then
            Description.Add(Type)
        End If

        Return String.Join(", ", DirectCast(Description.ToArray(GetType(String)), String()))
    End Function

    ''' <summary>
    ''' Clears every editable field before another mortgage is loaded, so values from the previous
    ''' mortgage cannot stay in fields the new record leaves null.
    ''' </summary>
    Private Sub ResetDataFields()
        'Reset fields to null
        Me.IsFieldBeingReset = True

        txtInterrestOnly.Value = Nothing
        txtMonthlyPay.Value = Nothing
        txtOutstandLoan.Value = Nothing
        txtRate.Value = Nothing
        txtPrice.Value = Nothing
        txtRateEndDate.Clear()
        txtTerm.Value = Nothing
        RateType.Text = ""
        optPayPenalties.Reset()
        txtPenaltiesAmount.Value = Nothing
        txtPenaltiesAmountLanvalor.Value = Nothing
        optKeepRepayVech.Reset()
        ' The penalties panel is hidden here. LoadCurrMortgage shows it again only if the penalty
        ' option becomes Yes through optPenalties_ValueChanged.
        pnlPenalties.Visible = False
        dteERCEndDate.Clear()

        cboRepayVehicle.SelectedIndex = -1

        optPenalties.Reset()
        Me.IsFieldBeingReset = False

    End Sub

    ''' <summary>
    ''' Loads the mortgage named by m_CurrMortgageID into the controls, creating its mortgage-detail
    ''' row if none exists.
    ''' </summary>
    Protected Sub LoadCurrMortgage()
        Dim Holder As String
        Dim n As Integer
        Dim holderNames() As String
        Dim HoldersCDVers() As String

        ' Guards against re-entry, because setting controls below can raise handlers that lead
        ' back here.
        If mLoadingCurrentMortgage Then Return

        If ExistMortPanel.Visible = False Then ExistMortPanel.Visible = True

        Dim RepayVehicles() As crmDBA.UserData.ListsRow

        RepayVehicles = GlobalApp.User.GetListRowsByGroupName("factfindrepaymenttype")
        ' The vehicle list is rebuilt only when the user list has entries, with a blank first
        ' entry so that "no vehicle" can be chosen. If the list is empty, the existing items are
        ' kept.
        If RepayVehicles.Length > 0 Then
            cboRepayVehicle.Items.Clear()
            cboRepayVehicle.Items.Add(String.Empty)
            For Each RepayVehRow As crmDBA.UserData.ListsRow In RepayVehicles
                cboRepayVehicle.Items.Add(RepayVehRow.ItemValue)
            Next
        End If


        Me.mLoadingCurrentMortgage = True

        m_cProductRec = m_ClientData.DB.ClientProducts.FindByClientRefID(m_ClientData.ClientRef, m_CurrMortgageID)
        m_cMortgageRec = m_ClientData.DB.MortgageDetails.FindByClientRefID(m_ClientData.ClientRef, m_CurrMortgageID)
        ' Every product is given a mortgage-detail row, so all the reads below and SaveMortgage
        ' can assume one exists.
        If m_cMortgageRec Is Nothing Then
            m_ClientData.CreateMort(m_CurrMortgageID) 'this will create an empty record in db so it can be updated on save 
            m_cMortgageRec = m_ClientData.DB.MortgageDetails.FindByClientRefID(m_ClientData.ClientRef, m_CurrMortgageID)
        End If

        ' Clearing comes after the rows are found but before the values are set, so only the
        ' fields this record holds are shown.
        ResetDataFields()

        cboLender.Items.Clear()

        'Lender field for these users has DropDownStyle set as DropDownList. 
        If GlobalApp.User.UserSettings.isSesame() Then
            ' In this branch the lender combo lists only providers and cannot take free text. The
            ' stored provider is handed to FillProvider, presumably to keep it selectable.
            crmDBA.CorporateData.FillProvider(cboLender, dbnonull(m_cProductRec.Provider), crmDBA.ProviderType.Mortgage)
            cboLender.DropDownStyle = ComboBoxStyle.DropDownList
        Else
            GlobalApp.Commission.FillProviderCombo(cboLender)
            'if the previous lender of a policy 
            'is no longer on the list then add it for continuity 
            cboLender.Text = dbnonull(m_cProductRec.Provider)
        End If

        If Not m_cMortgageRec.IsInterestOnly_AmountNull Then txtInterrestOnly.Value = m_cMortgageRec.InterestOnly_Amount
        ' Setting the payment here would otherwise raise FieldChange on every switch between
        ' mortgages, because IsCurrentMortgageLoading is only set inside LoadData.
        Me.IsFieldBeingReset = True
        If Not m_cProductRec.IsPaymentNull Then txtMonthlyPay.Value = m_cProductRec.Payment
        Me.IsFieldBeingReset = False

        If Not m_cMortgageRec.IsLoan_AmountNull Then txtOutstandLoan.Value = m_cMortgageRec.Loan_Amount
        If Not m_cMortgageRec.IsValuationNull Then txtPrice.Value = m_cMortgageRec.Valuation
        If Not m_cMortgageRec.IsCurrentRateNull Then txtRate.Value = m_cMortgageRec.CurrentRate
        If Not m_cProductRec.IsBenefitEndDateNull Then txtRateEndDate.DateValue = m_cProductRec.BenefitEndDate
        If Not m_cMortgageRec.IsTermNull Then txtTerm.Value = m_cMortgageRec.Term

        RepaymentType.Text = dbnonull(m_cMortgageRec.Repayment_Method)
        RateType.Text = dbnonull(m_cMortgageRec.RateType)
        Portable.Text = m_cMortgageRec.Portable


        'from RET onwards - fill up the holders combo with holders (text not codes) 
        holderNames = m_ClientData.GetHolders(False)
        Holders.Items.Clear()
        Holders.Items.AddRange(holderNames)

        ' The row may hold a holder code rather than a name. The code array and the name array
        ' share positions, so a code found at position 1 is shown as holderNames(1). A value not
        ' found among the codes is shown as stored.
        Holder = Trim(m_cProductRec.Holder)
        HoldersCDVers = m_ClientData.GetHolders(True)
        n = Array.IndexOf(HoldersCDVers, Holder)

        If n >= 0 Then
            Holder = holderNames(n)
        End If
        Holders.Text = Holder

        'late change request changes behaviour for OBSARIX as per email dated 13-nov-2003

        If GlobalApp.User.UserSettings.GetCDversion <> crmDBA.SystemInfo.UserSettings.eCDversion.OBSARIX Then
            ' Older records may have penalty details but no Yes/No answer. Details of exactly
            ' "None" are read as No, and any other non-empty details as Yes.
            If m_cMortgageRec.ERP_Applicable.Length = 0 And m_cMortgageRec.ERP_Details.Length > 0 Then
                If m_cMortgageRec.ERP_Details = "None" Then
                    optPenalties.SetValue("No")
                Else
                    optPenalties.SetValue("Yes")
                End If
            Else
                optPenalties.SetValue(m_cMortgageRec.ERP_Applicable)
            End If

            optPayPenalties.SetValue(m_cMortgageRec.ERP_Prepared_To_Pay)

            'Try and parse the amount and display accordingly.
            Dim amount As Double

            ' Commas are removed before parsing, so "1,250" shows as 1250. Text that is not a
            ' number, such as "None", leaves the amount field empty, because ResetDataFields
            ' already cleared it.
            If Double.TryParse(m_cMortgageRec.ERP_Details.Replace(",", ""), amount) Then
                txtPenaltiesAmount.Value = amount
            End If
        End If

        If Not m_cMortgageRec.IsTieInEndDateNull() Then
            dteERCEndDate.Text = m_cMortgageRec.TieInEndDate.ToShortDateString
        End If

        ' Assigned as text, so a stored vehicle that is not in the list just shows that text.
        cboRepayVehicle.Text = m_cMortgageRec.Repayment_Vehicle
        optKeepRepayVech.SetValue(m_cMortgageRec.KeepRepayVehicleOnNewMort)

        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.RET Then
            If Not m_cMortgageRec.IsBTLNull() Then
                optBuyToLet.SetValue(m_cMortgageRec.BTL)
            Else
                optBuyToLet.Reset()
            End If
        End If

        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.LANVALOR Then
            PanelPinkText.Visible = True
            lba.Visible = True
            lbb.Visible = False
        End If

        ' The repayment figure is recalculated after both amounts are loaded, because their
        ' TextChanged events fire while the loading flag is set.
        CalcRepaymentAmount()

        Me.mLoadingCurrentMortgage = False

    End Sub

    ''' <summary>
    ''' Writes the controls back into the product, mortgage-detail and fact-find mortgage rows of
    ''' the mortgage shown. It is called before any switch, create or remove, so that edits are not
    ''' lost.
    ''' </summary>
    Public Overridable Sub SaveMortgage()

        'Ignore Null entry
        If m_CurrMortgageID Is Nothing Then Exit Sub

        If IsFieldBeingReset Then Exit Sub

        ' Both rows must exist because the fields are split across them. Without them the save is
        ' logged and skipped, not partly applied.
        If m_cProductRec Is Nothing Or m_cMortgageRec Is Nothing Then
            LogError("Error - Unable to save existing mortgage details")
            Exit Sub
        End If

        UpdateString(m_cProductRec, "Provider", cboLender.Text)
        'provider list needs to be updated earlier and in a different way (mainly due to anexo/link based code).
        GlobalApp.Commission.UpdateProviderList(cboLender.Text)

        ' The fact-find mortgage row holds one lender. It takes whichever mortgage was saved last,
        ' and it requires that table to have at least one row.
        UpdateString(m_ClientData.DB.ffMortgage.Rows(0), "Exist_Lender", cboLender.Text)

        UpdateNumeric(m_cMortgageRec, "InterestOnly_Amount", txtInterrestOnly.ValueAsText)
        UpdateNumeric(m_cProductRec, "Payment", txtMonthlyPay.ValueAsText)
        UpdateNumeric(m_cMortgageRec, "Loan_Amount", txtOutstandLoan.ValueAsText)
        UpdateNumeric(m_cMortgageRec, "Valuation", txtPrice.ValueAsText)
        UpdateNumeric(m_cMortgageRec, "CurrentRate", txtRate.ValueAsText)

        ' A rate end date that does not parse is sent as an empty string rather than as the typed
        ' text.
        If IsDate(txtRateEndDate.Text) Then
            UpdateDate(m_cProductRec, "BenefitEndDate", txtRateEndDate.Text)
        Else
            UpdateDate(m_cProductRec, "BenefitEndDate", "")
        End If

        UpdateNumeric(m_cMortgageRec, "Term", txtTerm.ValueAsText)
        UpdateString(m_cMortgageRec, "Repayment_Method", RepaymentType.Text)
        UpdateString(m_cMortgageRec, "RateType", RateType.Text)
        UpdateString(m_cProductRec, "Holder", Holders.Text)
        ' Payment frequency is always written as monthly, and Basis defaults to "Purchase" only
        ' when it has never been set.
        UpdateString(m_cProductRec, "Payment_Feq", "M")
        If m_cProductRec.IsBasisNull Then UpdateString(m_cProductRec, "Basis", "Purchase")
        UpdateString(m_cMortgageRec, "Portable", Portable.Text)
        optKeepRepayVech.SaveValue(m_cMortgageRec, "KeepRepayVehicleOnNewMort")
        UpdateString(m_cMortgageRec, "Repayment_Vehicle", cboRepayVehicle.Text)

        'late change request changes behaviour for OBSARIX as per email dated 13-nov-2003

        If GlobalApp.User.UserSettings.GetCDversion <> crmDBA.SystemInfo.UserSettings.eCDversion.OBSARIX Then

            'Creating the Change History for Penalties if any 
            'for a particular Current Mortgage property upon saving

            Dim objSalesInfo As crmDBA.ClientDataSet.SalesInfoRow
            objSalesInfo = m_ClientData.CurrentSalesInfoRow

            If Not objSalesInfo Is Nothing Then

                ' Change history must be written before the penalty values are saved below,
                ' because it compares the new control values with the stored ones. This branch
                ' covers only a stored Yes (case-insensitive) turned into No.
                If Not m_cMortgageRec.IsERP_ApplicableNull AndAlso String.Compare(m_cMortgageRec.ERP_Applicable, optPenalties.GetYesString, True) = 0 AndAlso optPenalties.GetValue = False Then

                    Dim strOwner As String

                    ' A joint client is recorded as Joint, and any other client as applicant 1.
                    If m_ClientData.isJoint() Then
                        strOwner = crmDBA.Applicant.Joint.ToString
                    Else
                        strOwner = crmDBA.Applicant.App1.ToString
                    End If
                    m_ClientData.CreateFactFindChangeHistory(objSalesInfo.UID, "Current Mortgage", Me.Label20.Text, m_cMortgageRec.ERP_Applicable, optPenalties.GetValueString, strOwner)
                End If

                ' Logs an edit to the penalty amount or details. A stored value that is empty is
                ' not logged, and the text comparison ignores case.
                If Not m_cMortgageRec.IsERP_DetailsNull AndAlso m_cMortgageRec.ERP_Details.Length() > 0 AndAlso String.Compare(txtPenaltiesAmount.Text, m_cMortgageRec.ERP_Details, True) <> 0 Then
                    Dim strOwner As String

                    If m_ClientData.isJoint() Then
                        strOwner = crmDBA.Applicant.Joint.ToString
                    Else
                        strOwner = crmDBA.Applicant.App1.ToString
                    End If
                    m_ClientData.CreateFactFindChangeHistory(objSalesInfo.UID, "Current Mortgage", Me.Label21.Text, m_cMortgageRec.ERP_Details, txtPenaltiesAmount.Text, strOwner)

                End If

            End If

            optPenalties.SaveValue(m_cMortgageRec, "ERP_Applicable")
            optPayPenalties.SaveValue(m_cMortgageRec, "ERP_Prepared_To_Pay")
            UpdateString(m_cMortgageRec, "ERP_Details", txtPenaltiesAmount.Text)

        End If

        'Currently only used by RET
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.RET Then
            ' A null BTL column is assigned directly. Otherwise it goes through UpdateBoolean.
            ' Clearing the option nulls the column again, so "not answered" survives a save.
            If Not optBuyToLet.IsNull() Then
                If m_cMortgageRec.IsBTLNull Then
                    m_cMortgageRec.BTL = optBuyToLet.GetValue
                Else
                    UpdateBoolean(m_cMortgageRec, "BTL", optBuyToLet.GetValue)
                End If
            Else
                If Not m_cMortgageRec.IsBTLNull Then
                    m_cMortgageRec.SetBTLNull()
                End If
            End If
        End If


        ' Written for every version, outside the OBSARIX check.
        UpdateDate(m_cMortgageRec, "TieInEndDate", dteERCEndDate.Text)

    End Sub
    ''' <summary>
    ''' Saves the outgoing mortgage, which is still named by m_CurrMortgageID, before replacing the
    ''' ID and loading the selected one.
    ''' </summary>
    Protected Overridable Sub cboCurrentMortgage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCurrentMortgage.SelectedIndexChanged
        If Me.mUpdatingCurrentMortgageInList Then Return

        If Not (cboCurrentMortgage.SelectedIndex = -1) And Not (m_CurrMortgageID = "") AndAlso Not IsNewCurrentMortgageBeingCreated And Not IsCurrentMortgageLoading Then
            SaveMortgage()
        End If

        ' Reached when a control change during LoadCurrMortgage moves the selection. The ID must
        ' not change then, or the load in progress would mix two records.
        If Me.mLoadingCurrentMortgage Then Return

        m_CurrMortgageID = CType(cboCurrentMortgage.SelectedItem, KeyTextItem).Key

        LoadCurrMortgage()

        ' Tells the host that mandatory status may have changed now that different values are
        ' shown.
        RaiseEvent_FactFindControlValidating()

    End Sub

    Protected Overridable Sub optPenalties_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPenalties.ValueChanged
        'Late change order to remove questions: for OBSARIX
        If GlobalApp.User.UserSettings.GetCDversion <> crmDBA.SystemInfo.UserSettings.eCDversion.OBSARIX Then


            ' Yes opens and enables the penalty detail controls, and No hides and disables them.
            ' The stored values stay untouched until the next save.
            If value Then
                pnlPenalties.Visible = True
                optPayPenalties.Enabled = True
                txtPenaltiesAmount.Enabled = True
                dteERCEndDate.Enabled = True

                'Mandatory message when no ERC cost has been entered
                If Me.Visible AndAlso GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.LANVALOR AndAlso optPenalties.GetValue = True Then
                    If Not txtPenaltiesAmount.Value.HasValue OrElse txtPenaltiesAmount.Value.Value = 0 Then
                        MessageBox.Show("Please enter ERC cost.", "ERC Cost", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If

            Else
                pnlPenalties.Visible = False
                optPayPenalties.Enabled = False
                txtPenaltiesAmount.Enabled = False
                dteERCEndDate.Enabled = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Adds a new existing-mortgage product and switches the form to it. A confirmation is asked
    ''' only when the client already has at least one current mortgage.
    ''' </summary>
    Protected Overridable Sub btnCreateExistMort_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateExistMort.Click

        'Check if there is any current mortgage exists
        If m_ClientData.GetCurrentMort().Length > 0 Then
            If crmDBA.DataAccess.MsgBox("Are you sure you wish to add an additional existing mortgage?", MsgBoxStyle.YesNo, "Confirm Add Mortgage") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        Me.IsNewCurrentMortgageBeingCreated = True
        Dim NewCurrID As String

        cboCurrentMortgage.Visible = True
        cboCurrentMortgage.Enabled = True
        ExistMortPanel.Visible = True

        ' The mortgage shown now is saved before the list is rebuilt, because the flag set above
        ' stops the selection handler from saving it.
        SaveMortgage()

        'Create New Current Mortgage record in db.
        NewCurrID = m_ClientData.CreateProduct("Mortgage", True, True, "Enquiry")
        m_ClientData.CreateffExistingProductsRow(NewCurrID)

        'Reload current mortgages (As new mortgage record is created)
        PopulateCurrentMortgageList()

        'Reset fields on client screen (which will be matched with new mort details record in db)
        ResetDataFields()

        'Populate the client screen with details of new current mortgage
        cboCurrentMortgage.SelectedIndex = cboCurrentMortgage.Items.Count - 1
        optBuyToLet.Reset()
        RaiseEvent_FactFindControlValidating()

        'give the control back to normal, selected index calls current mortgage seleted index changed event and could save the 
        ' InstanceOf value in ClientProduct table wrongly
        Me.IsNewCurrentMortgageBeingCreated = False
        EnableDisableExistingProductButtons()
    End Sub


    ''' <summary>
    ''' Any method other than "Repayment" (and not blank) counts as interest-only or part-and-part,
    ''' which shows the interest-only amount and the repayment vehicle controls.
    ''' </summary>
    Protected Sub RepaymentType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepaymentType.SelectedIndexChanged
        'Interest only amount / for IDL a loan amount for interest only mortgage
        If RepaymentType.Text <> "Repayment" And RepaymentType.Text <> "" Then
            GroupInterestOnly.Visible = True
            GroupInterestOnly.Enabled = True
            txtInterrestOnly.Enabled = True
            ' The vehicle combo stays locked if the screen, the client or the current sale is
            ' read-only, even when the group is shown.
            cboRepayVehicle.Enabled = Not Me.mReadOnly And Not m_ClientData.ClientReadOnly And Not m_ClientData.IsCurrentSaleReadOnly
            optKeepRepayVech.Enabled = True
        Else
            GroupInterestOnly.Visible = False
            GroupInterestOnly.Enabled = False
            txtInterrestOnly.Enabled = False
            cboRepayVehicle.Enabled = False
            optKeepRepayVech.Enabled = False
        End If

    End Sub

    Protected Sub txtInterrestOnly_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInterrestOnly.TextChanged, txtOutstandLoan.TextChanged

        CalcRepaymentAmount()

    End Sub

    ''' <summary>
    ''' Repayment part = outstanding loan minus interest-only amount. Outstanding 150000 with
    ''' interest-only 50000 shows "£ 100,000". The label is blank only when both boxes are empty.
    ''' </summary>
    Protected Sub CalcRepaymentAmount()
        If txtInterrestOnly.HasValue Or txtOutstandLoan.HasValue Then
            lblRepaymentAmount.Text = (txtOutstandLoan.ValueAsDouble - txtInterrestOnly.ValueAsDouble).ToString("£ ###,###,##0")
        Else
            lblRepaymentAmount.Text = String.Empty
        End If
    End Sub

    Protected Overridable Sub txtMonthlyPay_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMonthlyPay.ValueChanged

        ' No FieldChange is raised while data is loaded or fields are cleared, so only user edits
        ' reach other screens.
        If IsCurrentMortgageLoading = False And IsFieldBeingReset = False Then
            ' Applicant 1 and FieldBinding.CurrentMortgageAmount let other screens bound to that field
            ' pick up the new payment.
            RaiseEvent FieldChange(Me, 1, FieldBinding.CurrentMortgageAmount, txtMonthlyPay.ValueAsDouble, Type.GetType("Double"))
        End If

    End Sub

    Protected Overridable Sub optPayPenalties_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPayPenalties.ValueChanged
    End Sub

    Protected Overridable Sub optPayPenaltiesLanvalor_ValueStringChanged(ByVal sender As Object, ByVal value As String) Handles optPayPenaltiesLanvalor.ValueStringChanged

    End Sub

    Protected Overridable Sub optPenaltiesLanvalor_ValueStringChanged(ByVal sender As Object, ByVal sValue As String) Handles optPenaltiesLanvalor.ValueStringChanged

    End Sub

    Protected Overridable Sub InitialiseCurrentMortgageControl()

    End Sub
    Protected Overridable Sub mandatoryExtenderCurrentMortgage_ControlValidating() Handles mandatoryExtenderCurrentMortgage.ControlValidating
        RaiseEvent_FactFindControlValidating()
    End Sub

    Public Event FactFindControlValidating()

    Protected Sub RaiseEvent_FactFindControlValidating()
        RaiseEvent FactFindControlValidating()
    End Sub

    ''' <summary>
    ''' Sets up one control in the mandatory extender: an alert icon to the right, applied to all CD
    ''' versions, grouped under the given container, and marked mandatory or not.
    ''' </summary>
    Private Sub SetMandatoryStatus(ByVal pobjControl As Control, ByVal pobjContainer As Control, ByVal pblnMandatory As Boolean)
        mandatoryExtenderCurrentMortgage.SetAlertStyle(pobjControl, MandatoryExtender.AlertStyle.IconRight)
        mandatoryExtenderCurrentMortgage.SetClients(pobjControl, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.ALL})
        mandatoryExtenderCurrentMortgage.SetContainer(pobjControl, pobjContainer)
        mandatoryExtenderCurrentMortgage.SetMandatory(pobjControl, pblnMandatory)
    End Sub

    ''' <summary>
    ''' Lender edits rename the matching list entry. Both guards stop this while the list is being
    ''' rebuilt or a mortgage is being loaded.
    ''' </summary>
    Private Sub cboLender_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLender.SelectedIndexChanged
        'update the form list with this new name
        If Me.mUpdatingCurrentMortgageInList Then Exit Sub

        If Me.mLoadingCurrentMortgage Then Exit Sub

        UpdateCurrentMortgageInList()
        RaiseEvent_FactFindControlValidating()
    End Sub

    Private Sub Holders_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Holders.SelectedIndexChanged
        If Me.mUpdatingCurrentMortgageInList Then Exit Sub

        If Me.mLoadingCurrentMortgage Then Exit Sub

        'update the form list with this new name
        UpdateCurrentMortgageInList()
        RaiseEvent_FactFindControlValidating()
    End Sub

    ''' <summary>
    ''' Cancelling keeps focus in the box. With outstanding 100000 and interest-only 120000, the
    ''' user is warned and cannot leave until the figures are fixed.
    ''' </summary>
    Private Sub txtInterrestOnly_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtOutstandLoan.Validating, txtInterrestOnly.Validating
        e.Cancel = Not InterrestOnlyAndOutstandingLoanCombinationIsValid()
    End Sub

    Private Function InterrestOnlyAndOutstandingLoanCombinationIsValid() As Boolean
        ' The check applies only when the interest-only group is shown and both amounts are filled
        ' in. Otherwise the combination is accepted.
        If GroupInterestOnly.Visible AndAlso _
          txtOutstandLoan.HasValue AndAlso txtInterrestOnly.HasValue AndAlso _
          txtInterrestOnly.ValueAsDouble > txtOutstandLoan.ValueAsDouble Then
            MessageBox.Show("Please check your input. The interest only figure should not exceed the outstanding loan amount", "The Key", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Return True
    End Function


    Private Sub CurrentMortgage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load can run before LoadData has supplied client data, so the version-based layout is
        ' skipped then.
        If m_ClientData Is Nothing Then Exit Sub

        If Not GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.RET Then
            BTLPanel.Visible = False
        End If

    End Sub

    Private Sub AddressDetailsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddressDetailsButton.Click
        Dim result As DialogResult

        ' The dialog receives the mortgage-detail row and the read-only flag. Its values are
        ' copied back into the same row only when the user presses OK.
        Dim addressForm As New PropertyAddressForm(False, Me.ReadOnly, m_cMortgageRec)

        result = addressForm.ShowDialog()

        If result = DialogResult.OK Then
            'Save the address information
            UpdateString(m_cMortgageRec, "Address_Line1", addressForm.MortPropAddressControl.pAddress.Line1.Text)
            UpdateString(m_cMortgageRec, "Address_Line2", addressForm.MortPropAddressControl.pAddress.Line2.Text)
            UpdateString(m_cMortgageRec, "Address_Line3", addressForm.MortPropAddressControl.pAddress.Line3.Text)
            UpdateString(m_cMortgageRec, "Address_Line4", addressForm.MortPropAddressControl.pAddress.Line4.Text)
            UpdateString(m_cMortgageRec, "Address_PostCode", addressForm.MortPropAddressControl.pAddress.PostCode)
            UpdateNumeric(m_cMortgageRec, "YearHouseBuilt", addressForm.MortPropAddressControl.YearBuilt.ValueAsText)
            UpdateNumeric(m_cMortgageRec, "NumberOfBedrooms", addressForm.MortPropAddressControl.Bedrooms.ValueAsText)
            UpdateString(m_cMortgageRec, "Property_Type", addressForm.MortPropAddressControl.PropType.Text)
        End If
    End Sub

    ''' <summary>
    ''' Adds the products chosen in the dialog as existing mortgages and reloads the screen. Nothing
    ''' changes on cancel or when nothing is selected.
    ''' </summary>
    Private Sub AddExistingProductButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddExistingProductButton.Click
        'The button will add selected products to the ffExistingProduct table

        Dim frm As New AddRemoveExistingProduct(AddRemoveExistingProduct.DisplayMode.Add, AddRemoveExistingProduct.ExistingProductMode.Mortgage, m_ClientData)
        Dim mhr As DialogResult

        mhr = frm.ShowDialog
        If mhr = DialogResult.OK AndAlso frm.SelectedProducts.Count > 0 Then
            RefreshCurrentMortgages(AddRemoveExistingProduct.DisplayMode.Add, frm.SelectedProducts.ToArray(GetType(String)))
        End If
        frm.Dispose()

    End Sub
    Private Sub RemoveExistingProductButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoveExistingProductButton.Click
        'the button will remove current mortgage from check box list and update database

        'Allow us to update any existing changes to the current record
        SaveMortgage()

        Dim mhr As DialogResult


        Dim frm As New AddRemoveExistingProduct(AddRemoveExistingProduct.DisplayMode.Remove, AddRemoveExistingProduct.ExistingProductMode.Mortgage, m_ClientData)

        mhr = frm.ShowDialog

        If mhr = DialogResult.OK AndAlso frm.SelectedProducts.Count > 0 Then
            RefreshCurrentMortgages(AddRemoveExistingProduct.DisplayMode.Remove, frm.SelectedProducts.ToArray(GetType(String)))
        End If
        frm.Dispose()

    End Sub

    ''' <summary>
    ''' Adds or deletes one existing-product row per product ID, then rebuilds the whole screen
    ''' through LoadData, which also refreshes the button states.
    ''' </summary>
    Private Sub RefreshCurrentMortgages(ByVal Mode As AddRemoveExistingProduct.DisplayMode, ByVal ProductList As String())
        Dim prdct As String
        For Each prdct In ProductList
            Select Case Mode
                Case AddRemoveExistingProduct.DisplayMode.Add
                    'Add
                    m_ClientData.CreateffExistingProductsRow(prdct)
                Case AddRemoveExistingProduct.DisplayMode.Remove
                    'Remove
                    m_ClientData.DeleteffExistingProductsRow(prdct)
            End Select
        Next

        'reload the data again
        LoadData(m_ClientData)

        RaiseEvent_FactFindControlValidating()

    End Sub

    ''' <summary>
    ''' In client mode the add and remove buttons are hidden. Read-only disables both. Otherwise
    ''' each is enabled only if there is at least one product it could act on.
    ''' </summary>
    Protected Sub EnableDisableExistingProductButtons()
        If m_ClientData.ClientMode Then
            AddExistingProductButton.Visible = False
            RemoveExistingProductButton.Visible = False
        Else
            If Me.ReadOnly Then
                AddExistingProductButton.Enabled = False
                RemoveExistingProductButton.Enabled = False
            Else
                AddExistingProductButton.Enabled = m_ClientData.GetProductsToAddToCurrentMortgages().Tables(0).Rows.Count > 0
                RemoveExistingProductButton.Enabled = GlobalApp.ClientData.GetProductsToRemoveFromCurrentMortgages().Tables(0).Rows.Count > 0

                'Removing products is not allowed when working offline
                If GlobalApp.WorkingOffline Then
                    RemoveExistingProductButton.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub CurrentMortgage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If Not m_ClientData Is Nothing Then
            ' Paint fires many times. The flag limits the button refresh to the first paint after
            ' client data is set.
            If Me.IsFormPainted = False Then
                EnableDisableExistingProductButtons()
                IsFormPainted = True
            End If
        End If
    End Sub
End Class
End Namespace
