' Drives the product detail form's response to type and subtype choices, and its links out to the
' external MTE application. A SubType change rebuilds the insurance tab set from a stripped state.
' It inserts the pages that subtype needs, fills them from the shared m_InsuranceRec and
' m_ProductRec rows, then lets the eCDversion setting override the provider and field visibility
' last. Every MTE entry point ends in OpenMTE, which saves the form, launches the external program
' with the stored login, and on success pulls data back for m_ProductID. CheckMTEoptions fills the
' _MTEforms field that the KFI, AIP and FAF buttons read, so those buttons depend on it having
' run.
Option Strict Off

Imports Genesis.TheKey.GUI.Enums
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports GalnoRix.Intergration
Imports Genesis.TheKey
Imports System.Data.SqlClient
Imports Genesis.Util
Imports crmDBA
Imports crmLinks
Imports GalnoRix.TheKey.Client.UI.UserControls
Imports GalnoRix.IntergrationSDK.Common
Imports GalnoRix.IntergrationSDK.Message

Partial Public Class ProductDetail
    Inherits Form

#Region "Declarations"

    ''' <summary>
    ''' Rebuilds the subtype-dependent part of the form on every SubType change. The steps run in
    ''' order: stop on no selection, reset shared visibility, suggest a remembered provider, apply
    ''' the per-type and per-subtype layout and data, then apply the eCDversion overrides last so
    ''' they win over anything set earlier.
    ''' </summary>
    Private Sub SubType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles SubType.SelectedIndexChanged

        Dim proadviser As String

        'ignore combo boxes where notext is selected ie a line
        If SubType.SelectedIndex < 0 Then Exit Sub

        ' Clears validation marks left from the previous subtype, whose fields may now be hidden.
        ErrorProv.Clear()

        ' Both category pickers start hidden on every change; only the Sesame term path and
        ' Load_IncomeProtection turn one back on, so switching to another subtype hides them
        ' again.
        IPCategoryComboBox.Visible = False
        IPCategoryLabel.Visible = False

        CategoryLabel.Visible = False
        CategoryComboBox.Visible = False

        insurancesubtab.Visible = True

        'don't reallocate provide if text has been changed by a adviser
        If SubType.Text <> "" And TypeList.Text <> "" And Provider.Text = "" Then
            'get the provider that they probably want to use based on there existing usage
            proadviser = GlobalApp.User.GetValue("DP:" & TypeList.Text & ":" & SubType.Text, "")
            ' The key joins type and subtype; for example "Insurance" and "Term Assurance" give
            ' "DP:Insurance:Term Assurance". With nothing stored, the default "" leaves Provider
            ' empty.
            If proadviser <> "" Then Provider.Text = proadviser
        End If

        ' Only "Mortgage", "Loan" and "Insurance" have layout rules here; other types go straight
        ' to the eCDversion checks below.
        Select Case TypeList.Text

            Case "Mortgage", "Loan"
                Select Case SubType.Text
                    Case "Un Secured"
                        ' No properties or occupiers for unsecured loans
                        Try
                            MortTabCo.TabPages.Remove(PropTab)
                            MortTabCo.TabPages.Remove(MortContactTab)
                        Catch ex As Exception
                        End Try
                End Select

                'added so people do not add protection products to mortgages
                If (String.Compare(TypeList.Text, "Mortgage", True) = 0) AndAlso (GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor) Then
                    ' String.Compare with True ignores case, so "mortgage" also matches; for
                    ' "Loan" the provider style is left as it was.
                    Provider.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
                End If

                'Sesame: Brand new MTE form..... oh no...give them the correct options....
                Sesame_Establish_eNBS_SubmissionStatus()


            Case "Insurance"
                ' Every insurance page is stripped first, so each subtype branch starts from an
                ' empty strip and its Insert(0, …) puts its own page at the front with no
                ' leftovers from an earlier choice.
                insurancesubtab.TabPages.Remove(TermTab)
                insurancesubtab.TabPages.Remove(houseTab)
                insurancesubtab.TabPages.Remove(MPPItab)
                insurancesubtab.TabPages.Remove(BCProp)
                insurancesubtab.TabPages.Remove(IncomeProtection)
                insurancesubtab.TabPages.Remove(InsuranceMain)
                insurancesubtab.TabPages.Remove(TabInsuranceReplacement)

                'added to prevent manual provide entry by advisers who are adding protection products
                If (GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor) Then
                    ' Disabled for every Lanvalor insurance subtype here; the provider block at
                    ' the end of this method re-enables it for subtypes without a fixed provider.
                    Provider.Enabled = False
                End If

                '"Sum Assured Label" option for CIC Cover (values need to be manually entered)
                Dim isCiCoverVisible As Boolean = SubType.Text.Equals("Combined Term / CIC") Or SubType.Text.Equals("Whole of Life")
                CiSumAssuredLabel.Visible = isCiCoverVisible
                CiSumAssuredNumberBox.Visible = isCiCoverVisible
                ' END MAP ID: 4750

                Select Case SubType.Text

                    Case "Family Income Benefit", "Private Medical", "Death In Service", "Whole of Life", "Combined Term / CIC", "Term Assurance", "Level Term Assurance", "Decreasing Term Assurance", "Standalone Critical Illness", "Life Cover", "Life Cover with Critical Illness", "Critical Illness", "Decreasing Term Assurance with CIC", "Life with CIC"
                        insurancesubtab.TabPages.Insert(0, TermTab)
                        insurancesubtab.SelectedTab = TermTab
                        GbTerm.Text = SubType.Text

                        ' Each value is copied only when its column is non-null, so a control
                        ' otherwise keeps whatever it already shows.
                        If Not m_InsuranceRec.IsSumAssuredNull Then
                            sumAssured.Text = m_InsuranceRec.SumAssured
                        End If

                        If Not m_InsuranceRec.IsCISumAssuredNull Then
                            ' MPB-629
                            'remove condition to check if value not provided on loading, it could have result different value with another user
                            ' any how guys in team care about this value, it will be always provided once insure with L&G or AV. Other use it should be undefined.
                            CiSumAssuredNumberBox.Text = m_InsuranceRec.CISumAssured
                        End If

                        ' Val of empty or non-numeric text is 0, so with no stored sum assured the
                        ' product's SalesValue is shown instead.
                        If Val(sumAssured.Text) = 0 AndAlso Not m_ProductRec.IsSalesValueNull Then
                            sumAssured.Text = m_ProductRec.SalesValue
                        End If

                        If Not m_InsuranceRec.IsTermNull Then
                            InsuranceTerm.Text = m_InsuranceRec.Term
                        End If
                        If Not m_InsuranceRec.IsisPremium_GuaranteedNull Then OptionYesNoGuaranteedPremium.SetValue(m_InsuranceRec.isPremium_Guaranteed)

                        If Not m_InsuranceRec.IshasWaiverNull Then OptionYesNoWaiver.SetValue(m_InsuranceRec.hasWaiver)

                        If Not m_InsuranceRec.IshasTerminal_Illness_BenefitNull Then OptionYesNoterminalIllness.SetValue(m_InsuranceRec.hasTerminal_Illness_Benefit)

                        If Not m_InsuranceRec.IsBenefit_BasisNull Then
                            ' FindStringExact gives -1 when there is no exact match, which leaves
                            ' nothing selected.
                            CmbTermBB.SelectedIndex = CmbTermBB.FindStringExact(m_InsuranceRec.Benefit_Basis)
                        End If

                        If Not m_InsuranceRec.IsBenefit_Increase_ValueNull Then
                            CmbtermBy.SelectedIndex = CmbtermBy.FindStringExact(m_InsuranceRec.Benefit_Increase_Value)
                        End If

                        ' These fixed indices overwrite the benefit basis loaded from the record
                        ' just above, and both subtypes share the "Term Assurance" heading.
                        If SubType.Text = "Level Term Assurance" Then  ' MPB-133 : for new def removed : "Term Assurance"
                            CmbTermBB.SelectedIndex = 2
                            GbTerm.Text = "Term Assurance"
                        ElseIf SubType.Text = "Decreasing Term Assurance" Then
                            CmbTermBB.SelectedIndex = 0
                            GbTerm.Text = "Term Assurance"
                        End If

                        ' The quote button is hidden for three subtypes. Its label is "Quote" for
                        ' Whole of Life, otherwise the user value "ButtonLabelTermLife",
                        ' defaulting to "Life".
                        ButtonInsuranceTermQuote.Visible = Not (SubType.Text.Equals("Family Income Benefit") Or SubType.Text.Equals("Private Medical") Or SubType.Text.Equals("Death In Service"))
                        If SubType.Text.Equals("Whole of Life") Then
                            ButtonInsuranceTermQuote.Text = "Quote"
                        Else
                            ButtonInsuranceTermQuote.Text = GlobalApp.User.GetValue("ButtonLabelTermLife", "Life")
                        End If

                        ' The flag is reused with a new meaning: the term, terminal illness and
                        ' guaranteed premium fields hide only for Whole of Life. For example
                        ' "Whole of Life" gives False here, even though it showed the CI
                        ' sum-assured pair above.
                        isCiCoverVisible = Not SubType.Text.Equals("Whole of Life")
                        Label39.Visible = isCiCoverVisible
                        InsuranceTerm.Visible = isCiCoverVisible
                        LbTerminallIllnessBenefit.Visible = isCiCoverVisible
                        OptionYesNoterminalIllness.Visible = isCiCoverVisible
                        LbGuaranteedPremium.Visible = isCiCoverVisible
                        OptionYesNoGuaranteedPremium.Visible = isCiCoverVisible

                        ' Runs after the lines above, so under Lanvalor the terminal illness
                        ' controls stay hidden even though they were just made visible.
                        If (GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor) Then
                            'no guarantees for premiums so not needed
                            Label20.Visible = False
                            CmbTermBB.Visible = False
                            Label15.Visible = False
                            CmbtermBy.Visible = False
                            LbWaiverOfPremium.Visible = False
                            OptionYesNoWaiver.Visible = False
                            LbTerminallIllnessBenefit.Visible = False
                            OptionYesNoterminalIllness.Visible = False
                        End If

                        If (GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Sesame) Then
                            Select Case SubType.Text
                                Case "Critical Illness", "Combined Term / CIC", "Term Assurance", "Whole of Life"
                                    FillInsuranceProductCategories(CategoryComboBox, SubType.Text)
                                    CategoryLabel.Visible = True
                                    CategoryComboBox.Visible = True

                                    ' Restored only while isloading. When the saved value is not
                                    ' among the filled categories it is added as an item, so the
                                    ' text still shows; a saved "X" missing from the list is
                                    ' added, then selected.
                                    If Not m_ProductRec.IsBasisSubTypeNull AndAlso m_ProductRec.BasisSubType <> String.Empty AndAlso isloading Then
                                        CategoryComboBox.Text = m_ProductRec.BasisSubType

                                        If CategoryComboBox.FindStringExact(m_ProductRec.BasisSubType) = -1 Then
                                            CategoryComboBox.Items.Add(m_ProductRec.BasisSubType)
                                            CategoryComboBox.Text = m_ProductRec.BasisSubType
                                        End If
                                    End If
                            End Select
                        End If

                        ' Main and replacement pages go after the subtype page; the Contains
                        ' checks stop them being added twice.
                        If Not insurancesubtab.TabPages.Contains(InsuranceMain) Then
                            insurancesubtab.TabPages.Add(InsuranceMain)
                        End If
                        If Not insurancesubtab.TabPages.Contains(TabInsuranceReplacement) Then
                            insurancesubtab.TabPages.Add(TabInsuranceReplacement)
                        End If


                    Case "Buildings/Contents"
                        ' The house page goes in first, so it is the page shown (Mono shows no page
                        ' inserted at the selected index); the main page follows the property page.
                        insurancesubtab.TabPages.Insert(0, houseTab)
                        insurancesubtab.TabPages.Insert(1, BCProp)
                        If Not insurancesubtab.TabPages.Contains(InsuranceMain) Then
                            insurancesubtab.TabPages.Add(InsuranceMain)
                        End If
                        insurancesubtab.SelectedTab = houseTab
                        ' These property fields are read by column name through
                        ' DataAccess.dbnonull rather than through the typed null checks used
                        ' elsewhere.
                        InsurePropertyDetails.pAddress.Line1.Text = DataAccess.dbnonull(m_InsuranceRec("Address_Line1"))
                        InsurePropertyDetails.pAddress.Line2.Text = DataAccess.dbnonull(m_InsuranceRec("Address_Line2"))
                        InsurePropertyDetails.pAddress.Line3.Text = DataAccess.dbnonull(m_InsuranceRec("Address_Line3"))
                        InsurePropertyDetails.pAddress.Line4.Text = DataAccess.dbnonull(m_InsuranceRec("Address_Line4"))
                        InsurePropertyDetails.pAddress.PostCode = DataAccess.dbnonull(m_InsuranceRec("Address_PostCode"))
                        InsurePropertyDetails.YearBuilt.Text = DataAccess.dbnonull(m_InsuranceRec("YearHouseBuilt"))
                        InsurePropertyDetails.Bedrooms.Text = DataAccess.dbnonull(m_InsuranceRec("NumberOfBedrooms"))
                        InsurePropertyDetails.PropType.Text = DataAccess.dbnonull(m_InsuranceRec("Property_Type"))

                        ' Changing Checked raises CheckedChanged, so Buildings_CheckedChanged and
                        ' Contents_CheckedChanged below enable the matching cover boxes to match
                        ' the stored flags.
                        Buildings.Checked = m_InsuranceRec.BuildingsCover
                        Contents.Checked = m_InsuranceRec.ContentsCover
                        If Not m_InsuranceRec.IsBuildingsRebuildCostNull Then
                            BuildCover.Text = m_InsuranceRec.BuildingsRebuildCost
                        End If
                        If Not m_InsuranceRec.IsContentsValueNull Then
                            ContentsCover.Text = m_InsuranceRec.ContentsValue
                        End If

                        BuildAD.Checked = m_InsuranceRec.BuildingsAcD
                        ContAD.Checked = m_InsuranceRec.ContentsAcD

                        If Not insurancesubtab.TabPages.Contains(TabInsuranceReplacement) Then
                            insurancesubtab.TabPages.Add(TabInsuranceReplacement)
                        End If
                    ' The three subtypes share one page, titled with the subtype name.
                    Case "MPPI", "PPI", "ASU"
                        GroupBoxPPI.Text = SubType.Text
                        insurancesubtab.TabPages.Insert(0, MPPItab)
                        insurancesubtab.SelectedTab = MPPItab
                        If Not m_InsuranceRec.IsSumAssuredNull Then
                            insMPPITotalCover.Text = m_InsuranceRec.SumAssured
                        End If
                        If Not m_InsuranceRec.IsBenefit_BasisNull Then
                            CboMPPIBenefitBasis.SelectedIndex = CboMPPIBenefitBasis.FindStringExact(m_InsuranceRec.Benefit_Basis)
                        End If
                        If Not m_InsuranceRec.IsBenefit_Increase_ValueNull Then
                            CboMPPIby.SelectedIndex = CboMPPIby.FindStringExact(m_InsuranceRec.Benefit_Increase_Value)
                        End If
                        TextBoxMPPIPayableFor.Text = m_InsuranceRec.Payable_For
                        TextMPPIDefferedperiod.Text = m_InsuranceRec.Deferred_Period
                        ' Under Lanvalor, payable-for is fixed at "12" and the deferred period at
                        ' its first entry, with both locked. This replaces the stored values
                        ' loaded just above.
                        If (GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor) Then
                            LbBenefitType.Visible = False
                            CboMPPIBenefitBasis.Visible = False
                            LbMPPIby.Visible = False
                            CboMPPIby.Visible = False
                            TextBoxMPPIPayableFor.Text = "12"
                            TextBoxMPPIPayableFor.Enabled = False
                            TextMPPIDefferedperiod.SelectedIndex = 0
                            TextMPPIDefferedperiod.Enabled = False
                        End If

                        'Sesame: Brand new MTE form..... oh no...give them the correct options....
                        Sesame_Establish_eNBS_SubmissionStatus()

                        If Not insurancesubtab.TabPages.Contains(InsuranceMain) Then
                            insurancesubtab.TabPages.Add(InsuranceMain)
                        End If
                        If Not insurancesubtab.TabPages.Contains(TabInsuranceReplacement) Then
                            insurancesubtab.TabPages.Add(TabInsuranceReplacement)
                        End If

                    Case "Income Protection"
                        Load_IncomeProtection()

                    ' Any other insurance subtype gets only the main and replacement pages.
                    Case Else
                        If Not insurancesubtab.TabPages.Contains(InsuranceMain) Then
                            insurancesubtab.TabPages.Add(InsuranceMain)
                        End If
                        If Not insurancesubtab.TabPages.Contains(TabInsuranceReplacement) Then
                            insurancesubtab.TabPages.Add(TabInsuranceReplacement)
                        End If
                End Select
        End Select

        ' Runs after the type branches, so it replaces both the remembered provider and the
        ' disable set earlier. For example, Lanvalor with Insurance and "PPI" falls to Case Else:
        ' the provider is cleared and enabled. Any non-insurance type is cleared and enabled too.
        If (GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor) Then
            If (String.Compare(TypeList.Text, "Insurance", True) = 0) Then
                Select Case SubType.Text
                    ' These subtypes get a fixed provider name and the field is locked.
                    Case "Life Cover", "Life Cover with Critical Illness", "Critical Illness"
                        Provider.Text = "Legal & General"
                        Provider.Enabled = False
                    Case "Buildings/Contents"
                        Provider.Text = "Groupama Insurance"
                        Provider.Enabled = False
                    Case "ASU"
                        Provider.Text = "Elmelia"
                        Provider.Enabled = False
                    Case Else
                        Provider.Text = vbNullString
                        Provider.Enabled = True
                End Select
            Else
                Provider.Text = vbNullString
                Provider.Enabled = True
            End If
        End If

        ' Checked through isSesame rather than GetCDversion. In the mortgage/loan and MPPI/PPI/ASU
        ' paths the method has already run, so with isSesame set it runs a second time.
        If (GlobalApp.User.UserSettings().isSesame) Then
            'Sesame: Brand new MTE form..... oh no...give them the correct options....
            Sesame_Establish_eNBS_SubmissionStatus()
        End If
    End Sub

    ''' <summary>
    ''' Lays out Income Protection by inserting its page, the main page and the replacement page at
    ''' positions 0 to 2. This relies on the caller having stripped every insurance page first, then
    ''' fills the page from m_InsuranceRec and m_ProductRec.
    ''' </summary>
    Private Sub Load_IncomeProtection()
        ' Protection Product - Income Protection

        insurancesubtab.TabPages.Insert(0, IncomeProtection)
        insurancesubtab.TabPages.Insert(1, InsuranceMain)
        insurancesubtab.TabPages.Insert(2, TabInsuranceReplacement)
        insurancesubtab.SelectedTab = IncomeProtection

        With m_InsuranceRec
            If Not m_InsuranceRec.IsLevel_Of_IncomeNull Then
                TextIPBoxLevelOfIncome.Text = m_InsuranceRec.Level_Of_Income
            End If
            If Not m_InsuranceRec.IshasGuaranteed_MinimumNull Then OptionYesNoIPGuaranteedMin.SetValue(m_InsuranceRec.hasGuaranteed_Minimum)
            If Not m_InsuranceRec.IshasWaiverNull Then OptionYesNoIPWaiverOfPremium.SetValue(m_InsuranceRec.hasWaiver)

            TextBoxIPPayableFor.Text = m_InsuranceRec.Payable_For

            If Not m_InsuranceRec.IsBenefit_BasisNull Then CboIPBenefitBasis.SelectedIndex = CboIPBenefitBasis.FindStringExact(m_InsuranceRec.Benefit_Basis)
            CboIpBy.SelectedIndex = CboIpBy.FindStringExact(m_InsuranceRec.Benefit_Increase_Value)
            ComboBoxoIPDefferedPeriod.Text = m_InsuranceRec.Deferred_Period

            ' The premium comes from Payment, and the one-letter Payment_Feq is turned into
            ' display text by GlobalApp.GetFrequencyStringFromLetter.
            If Not m_ProductRec.IsPaymentNull Then InsSum.Premium.Text = m_ProductRec.Payment.ToString()
            InsSum.Freq.Text = GlobalApp.GetFrequencyStringFromLetter(m_ProductRec.Payment_Feq)

        End With

        ' Unlike the term path, the saved BasisSubType is restored whether or not isloading is
        ' set, so it is reapplied each time Income Protection is chosen.
        If (GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Sesame) Then
            FillInsuranceProductCategories(IPCategoryComboBox, SubType.Text)
            IPCategoryComboBox.Visible = True
            IPCategoryLabel.Visible = True

            If Not m_ProductRec.IsBasisSubTypeNull AndAlso m_ProductRec.BasisSubType <> String.Empty Then
                IPCategoryComboBox.Text = m_ProductRec.BasisSubType

                If IPCategoryComboBox.FindStringExact(m_ProductRec.BasisSubType) = -1 Then
                    IPCategoryComboBox.Items.Add(m_ProductRec.BasisSubType)
                    IPCategoryComboBox.Text = m_ProductRec.BasisSubType
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' ClientD raises status changes for any product; only the one matching m_ProductID updates
    ''' this form. A status missing from the list gives IndexOf -1, which clears the selection.
    ''' </summary>
    Private Sub ClientD_ProductStatusChange(ByVal productID As String, ByVal newstatus As String) _
        Handles ClientD.ProductStatusChange
        If m_ProductID = productID Then
            StatusList.SelectedIndex = StatusList.Items.IndexOf(newstatus)
        End If

    End Sub


    Private Sub Buildings_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Buildings.CheckedChanged
        ' The rebuild cost box is usable only while buildings cover is ticked.
        BuildBox.Enabled = Buildings.Checked
    End Sub
    Private Sub Contents_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Contents.CheckedChanged
        ' The contents value box is usable only while contents cover is ticked.
        CoverBox.Enabled = Contents.Checked
    End Sub


#Region "MTE"
    ''' <summary>
    ''' Opens a specific existing MTE record by its main ID.
    ''' </summary>
    Private Sub Mte1_OpenForm(ByVal MainID As String) Handles Mte1.OpenForm
        OpenMTE(, MainID)
    End Sub

    ''' <summary>
    ''' Opens MTE in track-all mode, which is also passed on to the data pull-back.
    ''' </summary>
    Private Sub Mte1_TrackAll() Handles Mte1.TrackAll
        OpenMTE(TrackAll:=True)
    End Sub

    ''' <summary>
    ''' Opens MTE with every option at its default.
    ''' </summary>
    Private Sub MTELink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MTELink.Click
        OpenMTE()
    End Sub

    ''' <summary>
    ''' Single route into the external MTE program for every button and event in this region. A
    ''' FormID of 0 and an empty MainID mean no specific form or record.
    ''' </summary>
    Private Sub OpenMTE(Optional ByVal FormID As Integer = 0, _
                        Optional ByVal MainID As String = "", _
                        Optional ByVal TrackAll As Boolean = False,
                        Optional ByVal ImportAIPmainID As String = "")

        ' Saves first, so the external program and the pull-back below work from the stored form
        ' data.
        SaveData()

        ' When the executable is missing under MBL_datapath, a web page opens in the default
        ' browser instead and the method stops; SaveData has already run.
        If Not System.IO.File.Exists(GlobalApp.Links.MBL_datapath & "\IQ2\mbiqu32.exe") Then
            System.Diagnostics.Process.Start("http://www.mtedirect.co.uk/")
            Exit Sub
        End If

        Dim ThisMTE As New crmLinks.MBLapplication.MTE
        ' The applicant option is Joint when the client record is joint, otherwise MainApplicant.
        Dim MBLsourceinfo As New crmLinks.MortgageSourcingInfo(GlobalApp.ClientData) With _
            {.Applicant = If(GlobalApp.ClientData.isJoint, crmLinks.SourcingApplicantOption.Joint, crmLinks.SourcingApplicantOption.MainApplicant)}
        ' The template is built from the client, links and adviser's full name; only its
        ' mblClientID is used below.
        Dim MBLLoanAppTemplate As crmLinks.MBLapplication.AppsTemp = New crmLinks.MBLapplication.AppsTemp( _
                                                                                MBLsourceinfo, GlobalApp.ClientData, _
                                                                                GlobalApp.Links, _
                                                                                GlobalApp.CurrentUser.Firstname & " " & GlobalApp.CurrentUser.Surname, _
                                                                                crmLinks.MBLapplication.Integration.ClientIDOptions.UseExisting)

        Dim mteLogin As String = ""
        Dim mtePassword As String = ""
        ' Both values come from the "MTE" login. A leading "~" marks the stored password as
        ' encrypted, and everything after it is decrypted. Any failure leaves both as empty
        ' strings.
        Try
            mteLogin = GlobalApp.User.GetUserLogin("MTE").UserName
            mtePassword = GlobalApp.User.GetUserLogin("MTE").LoginPassWord
            If mtePassword.IndexOf("~") = 0 Then mtePassword = crmDBA.EncryptionRC2.StringDecrypt(mtePassword.Substring(1, mtePassword.Length - 1))
        Catch ex As Exception
        End Try

        ' The launch is logged before StartMTE, whether or not the launch then succeeds.
        GlobalApp.AddMI(cMI.MiEventTypes.MTELinkLaunch, MBLapplication.MTE.GetBrokerSiteRef)

        ThisMTE.m_mblClientID = MBLLoanAppTemplate.mblClientID
        ' Data is pulled back only when StartMTE reports success, and the fields and views update
        ' only when the pull-back does too.
        If ThisMTE.StartMTE(GlobalApp.Links, mteLogin, mtePassword, FormID, MainID, TrackAll, ImportAIPmainID) Then
            Dim mtesubmissionnumber As String = String.Empty
            If ThisMTE.PullBackMTEdata(GlobalApp.Links, m_ProductID, GlobalApp.ClientData, mtesubmissionnumber, TrackAll) Then

                'We pick up existing AppMethod and SubmisRef textboxes
                'so we dont have to change before saving at pbpr.PBP
                If AppMethod.Text = "" Then
                    AppMethod.Text = "MTE"
                End If
                If SubmisRef.Text = "" Then
                    SubmisRef.Text = mtesubmissionnumber
                End If
                ' Both views refresh so documents and MTE records brought back show at once.
                DocView.RefreshDocs()
                Mte1.RefreshData()
            End If
        End If
        ThisMTE = Nothing
    End Sub

    'call if form changed or shown, check if any forms exist and are we logged on
    Private Sub CheckMTEoptions()
        ' A null lender ID is looked up as 0.
        If Not m_MortgageRec.IsMBL_LenderIDNull Then
            _MTEforms = MBLapplication.MTE.GetMTEforms(GlobalApp.Links.MBL_datapath & "\RES", m_MortgageRec.MBL_LenderID)
        Else
            _MTEforms = MBLapplication.MTE.GetMTEforms(GlobalApp.Links.MBL_datapath & "\RES", 0)
        End If

        ' Each button shows only when its form list is non-empty; the group box is always shown.
        btnMTEKFI.Visible = _MTEforms.KFI.Count > 0
        btnMTEAIP.Visible = _MTEforms.AIP.Count > 0
        btnMTEFAF.Visible = _MTEforms.FAF.Count > 0
        GroupBoxMTE.Visible = True
    End Sub

    'Find an MTE form in the list we have for this lender, if more than 1, ask the adviser which formID
    Private Sub OpenMTEForm(ByVal list As List(Of crmLinks.MBLapplication.MTE.MTEform), Optional ByVal ImportAIPmainID As String = "")
        ' FormID stays 0 when the choice dialog is cancelled.
        Dim FormID As Integer
        ' A single form opens without asking; an empty list also takes the dialog branch.
        If list.Count = 1 Then
            FormID = list(0).FormID

        Else
            Using frm As New FrmSelect(list, "Please choose a form")
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim form As MBLapplication.MTE.MTEform = DirectCast(frm.SelectedOject, MBLapplication.MTE.MTEform)
                    FormID = form.FormID
                End If
            End Using
        End If

        ' A FormID of 0 means nothing was chosen, so MTE is not opened.
        If FormID > 0 Then
            OpenMTE(FormID, , , ImportAIPmainID)
        End If
    End Sub

    Private Sub btnMTEAIP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMTEAIP.Click
        OpenMTEForm(_MTEforms.AIP)
    End Sub

    Private Sub btnMTEKFI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMTEKFI.Click
        OpenMTEForm(_MTEforms.KFI)
    End Sub

    Private Sub btnMTEFAF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMTEFAF.Click
        ' FAF forms are given the AIP main ID held for this product, for import into the new form.
        OpenMTEForm(_MTEforms.FAF, GlobalApp.ClientData.GetMTE_AIP_mainID(m_ProductID))
    End Sub
#End Region

    Private Sub RepaymentType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepaymentType.SelectedIndexChanged
        ' The split panel shows only for the exact text "Part and Part".
        If RepaymentType.Text = "Part and Part" Then
            SplitPanel.Visible = True
        Else
            SplitPanel.Visible = False
        End If
    End Sub

    Private Sub LoanAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LoanAmount.TextChanged, ValuationType.SelectedIndexChanged
        ' One handler serves both events. For example, ValuationType at index 0 keeps the button
        ' disabled whatever the amount; index 1 with "150000" enables it.
        EnterValuation.Enabled = ((ValuationType.SelectedIndex > 0) And IsNumeric(LoanAmount.Text))

    End Sub


#Region "Cancel and Terminate"

    ''' <summary>
    ''' On Yes, deletes the product row, any insurance and mortgage rows, and this product's
    ''' commission, then sets m_Quitnosave. On No nothing is deleted.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        'delete if exit without save

        If GlobalFunctions.MsgBox("Are you sure you wish to exit without saving?", MsgBoxStyle.YesNo, "The Key", False) = MsgBoxResult.Yes Then

            m_ProductRec.Delete()
            If Not m_InsuranceRec Is Nothing Then
                m_InsuranceRec.Delete()
            End If

            If Not m_MortgageRec Is Nothing Then
                m_MortgageRec.Delete()
            End If

            GlobalApp.ClientData.DeleteCommission(m_ProductID)

            m_Quitnosave = True
        End If
        ' The window closes once the question is answered, so its closing checks find the rows
        ' already deleted.
        Me.DialogResult = DialogResult.Cancel
    End Sub

#End Region

    'open a frm to create a new casefee
    Private Sub btnNewCaseFee_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNewCaseFee.Click
        ' After the case fee window, the grid is rebound to fresh case accounts for m_ProductID
        ' under "ClientProductAcc", so the new fee shows.
        OpenCaseFeeItem(True)
        ' Refresh the case acc grid
        CaseAccGrid.SetDataBinding(GlobalApp.ClientData.GetMortgageCaseAccounts(m_ProductID), "ClientProductAcc")
    End Sub

#End Region

End Class
