' Extends the base insurance needs controller for one fact-find variant. It hides cover questions
' that this variant does not ask, fixes the ASU terms, and stores extra answers and per-applicant
' reasons as sales-related values. Tab visibility depends on the fact-find type: an
' AssistedRemortgage fact-find hides the life, ASU and buildings/contents tabs and disables the
' will question. Reason boxes appear only for MortgageLooking and MortgageFound. Life and CI cover
' boxes are cross-linked, so an empty or zero amount in one makes the other mandatory.
' LanvalorFactFindType and LifeTermControl must be assigned before the screen is initialised or
' bound, because those steps read them.
Namespace FactFindNew.Insurance.Lanvalor
''' <summary>
''' Lanvalor version of the Sesame insurance needs controller. It adds the buildings and contents
''' tab, the will question and per-applicant reason boxes, and it links life and CI cover amounts.
''' </summary>
Public Class InsuranceNeedsController
    Inherits crm.FactFindNew.Insurance.Sesame.InsuranceNeedsController

    Friend Sub New(ByVal pobjInsuranceNeeds As InsuranceNeeds)
        MyBase.New(pobjInsuranceNeeds)
    End Sub

#Region "Dispose event"
    ''' <summary>
    ''' Unhooks the four cover-box TextChanged handlers, but only on the first explicit dispose,
    ''' before the base class releases its own resources.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If Not MyBase.DisposedValue Then
            If disposing Then
                RemoveHandler LifeCoverAmountApp1.TextChanged, AddressOf LifeCoverAmountChanged
                RemoveHandler LifeCoverAmountApp2.TextChanged, AddressOf LifeCoverAmountChanged
                RemoveHandler CICoverAmountApp1.TextChanged, AddressOf CICoverAmountChanged
                RemoveHandler CICoverAmountApp2.TextChanged, AddressOf CICoverAmountChanged

            End If
        End If
        MyBase.Dispose(disposing)

    End Sub
#End Region

#Region "Properties"

    ''' <summary>
    ''' Besides storing the control, the setter gives the buildings/contents and PPI child controls
    ''' a reference to this controller, so their events reach the overridden handlers here rather
    ''' than the base ones.
    ''' </summary>
    Protected Overrides Property InsuranceNeedsControl() As InsuranceNeeds
        Get
            Return MyBase.InsuranceNeedsControl
        End Get
        Set(ByVal Value As InsuranceNeeds)
            MyBase.InsuranceNeedsControl = Value
            MyBase.InsuranceNeedsControl.BuildingsContentsLanvalor.Controller = Me
            MyBase.InsuranceNeedsControl.PPI.Controller = Me
        End Set
    End Property

    ''' <summary>
    ''' Drives which tabs, reason boxes and will controls are offered. It is read in
    ''' InitilizeScreen, BindData, TabCheck, TabCheckBC and the option handlers, so it should be set
    ''' before any of those run.
    ''' </summary>
    Private _objLanvalorFactFindType As crm.FactFindNew.Lanvalor.FactFindType
    Public Property LanvalorFactFindType() As crm.FactFindNew.Lanvalor.FactFindType
        Get
            Return _objLanvalorFactFindType
        End Get
        Set(ByVal Value As crm.FactFindNew.Lanvalor.FactFindType)
            _objLanvalorFactFindType = Value

        End Set
    End Property

    ''' <summary>
    ''' Assigning the life-term control also picks up its two term-cover boxes and two CI-cover
    ''' boxes. Each property setter attaches the change handler, so the life/CI link only starts
    ''' working once this setter has run.
    ''' </summary>
    Public Overrides Property LifeTermControl() As crm.FactFindNew.Insurance.Sesame.LifeTerm
        Get
            Return MyBase.LifeTermControl
        End Get
        Set(ByVal Value As crm.FactFindNew.Insurance.Sesame.LifeTerm)
            MyBase.LifeTermControl = Value
            Me.LifeCoverAmountApp1 = MyBase.LifeTermControl.numTermCover1
            Me.LifeCoverAmountApp2 = MyBase.LifeTermControl.numTermCover2

            Me.CICoverAmountApp1 = MyBase.LifeTermControl.txtCICover1
            Me.CICoverAmountApp2 = MyBase.LifeTermControl.txtCICover2

        End Set

    End Property

    Private WithEvents _LifeCoverAmountApp1 As crm.NumberBox
    ''' <summary>
    ''' The setter attaches LifeCoverAmountChanged each time it is assigned; Dispose removes it
    ''' again through this property.
    ''' </summary>
    Public Property LifeCoverAmountApp1() As crm.NumberBox
        Get
            Return _LifeCoverAmountApp1
        End Get
        Set(ByVal Value As crm.NumberBox)
            _LifeCoverAmountApp1 = Value
            AddHandler _LifeCoverAmountApp1.TextChanged, AddressOf LifeCoverAmountChanged
        End Set
    End Property

    Private WithEvents _LifeCoverAmountApp2 As crm.NumberBox
    Public Property LifeCoverAmountApp2() As crm.NumberBox
        Get
            Return _LifeCoverAmountApp2
        End Get
        Set(ByVal Value As crm.NumberBox)
            _LifeCoverAmountApp2 = Value
            AddHandler _LifeCoverAmountApp2.TextChanged, AddressOf LifeCoverAmountChanged
        End Set
    End Property


    Private WithEvents _CICoverAmountApp1 As crm.NumberBox
    ''' <summary>
    ''' Attaches CICoverAmountChanged on assignment, mirroring the life cover properties so each
    ''' applicant's pair of boxes is linked in both directions.
    ''' </summary>
    Public Property CICoverAmountApp1() As crm.NumberBox
        Get
            Return _CICoverAmountApp1
        End Get
        Set(ByVal Value As crm.NumberBox)
            _CICoverAmountApp1 = Value
            AddHandler _CICoverAmountApp1.TextChanged, AddressOf CICoverAmountChanged
        End Set
    End Property

    Private WithEvents _CICoverAmountApp2 As crm.NumberBox
    Public Property CICoverAmountApp2() As crm.NumberBox
        Get
            Return _CICoverAmountApp2
        End Get
        Set(ByVal Value As crm.NumberBox)
            _CICoverAmountApp2 = Value
            AddHandler _CICoverAmountApp2.TextChanged, AddressOf CICoverAmountChanged
        End Set
    End Property

#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' One handler serves both applicants' life boxes, and sender decides which applicant's CI box
    ''' is updated. A blank or zero life amount makes that applicant's CI cover mandatory. For
    ''' example, "0" gives Val = 0, so CI is required; "150000" gives a non-zero value, so the CI
    ''' requirement is cleared. The validation event is raised whichever box changed.
    ''' </summary>
    Private Sub LifeCoverAmountChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sender Is LifeCoverAmountApp1 Then
            If LifeCoverAmountApp1.ValueAsText = String.Empty OrElse Val(LifeCoverAmountApp1.ValueAsText) = 0.0 Then
                ' The group box passed in is the applicant's panel on the life-term control where
                ' the mandatory marker is shown.
                MandatoryExtender.SetMandatoryStatus(CICoverAmountApp1, InsuranceNeedsControl.LifeTerm.gbxApplicant1, True)
            Else
                MandatoryExtender.SetMandatoryStatus(CICoverAmountApp1, InsuranceNeedsControl.LifeTerm.gbxApplicant1, False)
            End If
        End If

        If sender Is LifeCoverAmountApp2 Then
            If LifeCoverAmountApp2.ValueAsText = String.Empty OrElse Val(LifeCoverAmountApp2.ValueAsText) = 0.0 Then
                MandatoryExtender.SetMandatoryStatus(CICoverAmountApp2, InsuranceNeedsControl.LifeTerm.gbxApplicant2, True)
            Else
                MandatoryExtender.SetMandatoryStatus(CICoverAmountApp2, InsuranceNeedsControl.LifeTerm.gbxApplicant2, False)
            End If
        End If
        FactFindControlRaiseValidating()
    End Sub
    ''' <summary>
    ''' Mirror of LifeCoverAmountChanged: a blank or zero CI amount makes the same applicant's life
    ''' cover mandatory, so at least one of the two amounts has to be entered.
    ''' </summary>
    Private Sub CICoverAmountChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sender Is CICoverAmountApp1 Then
            If CICoverAmountApp1.ValueAsText = String.Empty OrElse Val(CICoverAmountApp1.ValueAsText) = 0.0 Then
                MandatoryExtender.SetMandatoryStatus(LifeCoverAmountApp1, InsuranceNeedsControl.LifeTerm.gbxApplicant1, True)
            Else
                MandatoryExtender.SetMandatoryStatus(LifeCoverAmountApp1, InsuranceNeedsControl.LifeTerm.gbxApplicant1, False)
            End If
        End If

        If sender Is CICoverAmountApp2 Then
            If CICoverAmountApp2.ValueAsText = String.Empty OrElse Val(CICoverAmountApp2.ValueAsText) = 0.0 Then
                MandatoryExtender.SetMandatoryStatus(LifeCoverAmountApp2, InsuranceNeedsControl.LifeTerm.gbxApplicant2, True)
            Else
                MandatoryExtender.SetMandatoryStatus(LifeCoverAmountApp2, InsuranceNeedsControl.LifeTerm.gbxApplicant2, False)
            End If
        End If
        FactFindControlRaiseValidating()
    End Sub
#End Region

#Region "Initialise screen"
    ''' <summary>
    ''' Runs the base initialisation first, so that every visibility, enabled state and caption set
    ''' afterwards overrides the base layout instead of being reset by it.
    ''' </summary>
    Public Overrides Sub InitilizeScreen()
        MyBase.InitilizeScreen()
        InsuranceNeedsControl.LabelLifeRequiredCover.Text = "Is it important to you that you could repay your mortgage and have your dependents stay in the property should you (or your partner) die or contract a critical illness?"
        InsuranceNeedsControl.LabelCICoverRequired.Visible = False
        ' The separate CI and PMI yes/no questions are hidden and disabled here; BindData then
        ' forces their answers to No, so they never decide whether a tab is shown.
        CI1OptionYesNoControl.Visible = False
        CI1OptionYesNoControl.Enabled = False
        CI2OptionYesNoControl.Visible = False
        CI2OptionYesNoControl.Enabled = False
        CICCoverControl.Enabled = False
        InsuranceNeedsControl.LabelASUcoverRequired.Text = "Is it important to you that you can continue to make your monthly mortgage payment and thereby avoid your home being repossessed should you (or your partner) be unable to work due to accident, sickness or unemployment?"

        PMILabel.Visible = False
        PMILabel.Enabled = False
        PMI1OptionYesNoControl.Visible = False
        PMI2OptionYesNoControl.Visible = False
        PMI1OptionYesNoControl.Enabled = False
        PMI2OptionYesNoControl.Enabled = False
        InsuranceNeedsControl.lblBuildings.Text = "Is it important to you that your new home and its contents are adequately insured against flood, fire, theft and other such events?"
        InsuranceNeedsControl.lblContents.Text = "Is it important to you that all your valuables (cameras, mobile phones, sports equipment etc) are protected against all risks (theft, damage etc) when they are outside the home?"
        ' For AssistedRemortgage the will question stays visible but is disabled; any other type
        ' enables it.
        WillQuestionVisible = Not (LanvalorFactFindType = crm.FactFindNew.Lanvalor.FactFindType.AssistedRemortgage)

        LifeTabPage.Text = "Life and Critical Illness"

        With InsuranceNeedsControl.LifeTerm
            .Label14.Text = "What level of life cover would be required £"


            .lblCriticalIllnessCover.Visible = True
            .txtCICover1.Enabled = True
            .txtCICover1.Visible = True

            ' The second applicant's CI box is shown only for joint clients; the first applicant's
            ' box is always shown and enabled.
            If ClientData.isJoint Then
                .txtCICover2.Visible = True
                .txtCICover2.Enabled = True
            End If
            ' Hides the protect-what, life-or-death, cover type, basis, waiver, terminal illness
            ' and trust fields on both applicants' sides, while the existing-life-cover question
            ' stays available.
            .Label13.Visible = False
            .cboProtectWhat1.Visible = False
            .cboProtectWhat2.Visible = False
            .cboProtectWhat1.Enabled = False
            .cboProtectWhat2.Enabled = False


            .Label17.Visible = False
            .cboLifeDeath1.Visible = False
            .cboLifeDeath2.Visible = False
            .cboLifeDeath1.Enabled = False
            .cboLifeDeath2.Enabled = False


            .Label11.Visible = False
            .CoverType1.Visible = False
            .CoverType2.Visible = False
            .cboBasis1.Visible = False
            .cboBasis2.Visible = False
            .optWaiver1.Visible = False
            .optWaiver2.Visible = False
            .CoverType1.Enabled = False
            .CoverType2.Enabled = False
            .cboBasis1.Enabled = False
            .cboBasis2.Enabled = False
            .optWaiver1.Enabled = False
            .optWaiver2.Enabled = False
            .LabelWaiver.Visible = False

            .Label21.Visible = False
            .optTerminalIllness1.Visible = False
            .optTerminalIllness1.Enabled = False
            .optTerminalIllness2.Visible = False
            .optTerminalIllness2.Enabled = False

            .Label8.Visible = False
            .optLifeTrust1.Visible = False
            .optLifeTrust1.Enabled = False
            .optLifeTrust2.Visible = False
            .optLifeTrust2.Enabled = False

            .LabelExistLife.Visible = True
            .optExistLife.Visible = True
            .optExistLife.Enabled = True

        End With
        ASUTabPage.Text = "ASU"

        ' On the PPI control the cover-term inputs are hidden, because BindDataCommon fixes the
        ' ASU term to one year, and the don't-know option is offered on the work-income questions.
        With InsuranceNeedsControl.PPI
            .Label23.Visible = False
            .numCoverTerm1.Visible = False
            .numCoverTerm2.Visible = False
            .numCoverTerm1.Enabled = False
            .numCoverTerm2.Enabled = False
            .LabelCoverYears1.Visible = False
            .LabelCoverYears2.Visible = False

            .optWorkIncome1.HideDontKnowOption = False
            .optWorkIncome2.HideDontKnowOption = False

            .LabelExistingASU.Visible = True
            .optExistingASU.Enabled = True
            .optExistingASU.Visible = True
            .LanvalorExplanationLabel.Visible = True
        End With

        ' Quote buttons are hidden, so this screen only records needs and does not request quotes.
        LifeTermQuote1Button.Visible = False
        LifeTermQuote2Button.Visible = False

        PPIQuote1Button.Visible = False
        PPIQuote2Button.Visible = False

    End Sub
#End Region

#Region "BindData"

    ''' <summary>
    ''' Loads the base data first and then overlays the variant's own answers from the sales-related
    ''' store, using the same keys that SaveData writes.
    ''' </summary>
    Public Overrides Sub BindData()
        MyBase.BindData()

        ' The hidden CI and PMI questions are reset to No on every bind, whatever value was stored
        ' before.
        Me.CI1OptionYesNoControl.SetValue(False)
        Me.CI2OptionYesNoControl.SetValue(False)
        Me.PMI1OptionYesNoControl.SetValue(False)
        Me.PMI2OptionYesNoControl.SetValue(False)

        Me.InsuranceNeedsControl.optWill1.SetValue(ClientData.GetSalesRelatedValue("HaveAwill_1"))
        Me.InsuranceNeedsControl.optWill2.SetValue(ClientData.GetSalesRelatedValue("HaveAwill_2"))


        Me.InsuranceNeedsControl.PPI.optExistingASU.SetValue(ClientData.GetSalesRelatedValue("ExistingASU"))
        Me.InsuranceNeedsControl.LifeTerm.optExistLife.SetValue(ClientData.GetSalesRelatedValue("ExistingLife"))
        ' A CI amount is loaded only when one was stored, so a blank value leaves the box as it
        ' is. Val converts the text, for example "150000" becomes 150000.
        If ClientData.GetSalesRelatedValue("CICover_1") <> String.Empty Then Me.InsuranceNeedsControl.LifeTerm.txtCICover1.Value = Val(ClientData.GetSalesRelatedValue("CICover_1"))
        If ClientData.GetSalesRelatedValue("CICover_2") <> String.Empty Then Me.InsuranceNeedsControl.LifeTerm.txtCICover2.Value = Val(ClientData.GetSalesRelatedValue("CICover_2"))

        Me.InsuranceNeedsControl.BuildingsContentsLanvalor.optBCcoverExists.SetValue(ClientData.GetSalesRelatedValue("ExistingBCCover"))
        Me.InsuranceNeedsControl.BuildingsContentsLanvalor.cboExcess.Text = ClientData.GetSalesRelatedValue("ViewAboutPolicyExcesses")

        Me.InsuranceNeedsControl.BuildingsContentsLanvalor.numCcover.Text = ClientData.GetSalesRelatedValue("ContCoverRequired")
        Me.InsuranceNeedsControl.BuildingsContentsLanvalor.optCexcess.SetValue(ClientData.GetSalesRelatedValue("ContExcessesRequired"))
        Me.InsuranceNeedsControl.BuildingsContentsLanvalor.optCfacts.SetValue(ClientData.GetSalesRelatedValue("ContFacts"))

        Me.InsuranceNeedsControl.txtLife1.Text = ClientData.GetSalesRelatedValue("CoverLifeReasonApp1")
        Me.InsuranceNeedsControl.txtLife2.Text = ClientData.GetSalesRelatedValue("CoverLifeReasonApp2")

        Me.InsuranceNeedsControl.txtASU1.Text = ClientData.GetSalesRelatedValue("CoverASUReasonApp1")
        Me.InsuranceNeedsControl.txtASU2.Text = ClientData.GetSalesRelatedValue("CoverASUReasonApp2")


        Me.InsuranceNeedsControl.txtBuild1.Text = ClientData.GetSalesRelatedValue("CoverBuildingsReasonApp1")
        Me.InsuranceNeedsControl.txtBuild2.Text = ClientData.GetSalesRelatedValue("CoverBuildingsReasonApp2")

        Me.InsuranceNeedsControl.txtContents1.Text = ClientData.GetSalesRelatedValue("CoverContentsReasonApp1")
        Me.InsuranceNeedsControl.txtContents2.Text = ClientData.GetSalesRelatedValue("CoverContentsReasonApp2")

        ' ASU frequency, deferred period and type are fixed to "Monthly", "30" and "ASU" and
        ' locked, so the adviser cannot change them on this screen.
        With PPIControl.cboASUFrequency1
            .Text = "Monthly"
            .Enabled = False
        End With

        With PPIControl.cboASUFrequency2
            .Text = "Monthly"
            .Enabled = False
        End With

        With PPIControl.cboDeferred1
            .Text = "30"
            .Enabled = False
        End With

        With PPIControl.cboDeferred2
            .Text = "30"
            .Enabled = False

        End With
        With PPIControl.cboASUType1
            .SelectedItem = "ASU"
            .Enabled = False
        End With


        With PPIControl.cboASUType2
            .SelectedItem = "ASU"
            .Enabled = False
        End With

        ' Tab checks run only for non-AssistedRemortgage types. For AssistedRemortgage this method
        ' adds or removes no tabs, so the tab set stays as the base bind left it.
        If Me.LanvalorFactFindType <> crm.FactFindNew.Lanvalor.FactFindType.AssistedRemortgage Then TabCheck(Life1OptionYesNoControl, Life2OptionYesNoControl, LifeTabPage)
        If Me.LanvalorFactFindType <> crm.FactFindNew.Lanvalor.FactFindType.AssistedRemortgage Then TabCheck(ASU1OptionYesNoControl, ASU2OptionYesNoControl, ASUTabPage)
        If Me.LanvalorFactFindType <> crm.FactFindNew.Lanvalor.FactFindType.AssistedRemortgage Then TabCheckBC()

    End Sub
#End Region

#Region "Bind data common"
    ''' <summary>
    ''' After the base common binding, the ASU term for each applicant is set to 1 and disabled, and
    ''' the term labels are changed to the singular "Year" to match.
    ''' </summary>
    Public Overrides Sub BindDataCommon()
        MyBase.BindDataCommon()

        'ASu for both applicants should be just 1 year, text for both ASu terms

        With PPIControl.numASUTerm1
            .Text = "1"
            .Enabled = False
        End With
        With PPIControl.numASUTerm2
            .Text = "1"
            .Enabled = False
        End With
        With PPIControl.Label11
            .Text = "Year"
        End With
        With PPIControl.Label5
            .Text = "Year"
        End With

    End Sub
#End Region

#Region "SaveData"
    ''' <summary>
    ''' Saves the base data first, then writes each value under the same key that BindData reads.
    ''' Reason texts are trimmed before storage, so whitespace-only input is saved as an empty
    ''' value.
    ''' </summary>
    Public Overrides Sub SaveData()
        MyBase.SaveData()
        ClientData.SetSalesRelatedValue("HaveAwill_2", Me.InsuranceNeedsControl.optWill2.GetValueString)
        ClientData.SetSalesRelatedValue("HaveAwill_1", Me.InsuranceNeedsControl.optWill1.GetValueString)


        ClientData.SetSalesRelatedValue("HaveAwill_2", Me.InsuranceNeedsControl.optWill2.GetValueString)

        ClientData.SetSalesRelatedValue("ExistingASU", Me.InsuranceNeedsControl.PPI.optExistingASU.GetValueString)
        ClientData.SetSalesRelatedValue("ExistingLife", Me.InsuranceNeedsControl.LifeTerm.optExistLife.GetValueString)
        ' The CI amount is saved as the text of the box's Value, which BindData turns back into a
        ' number with Val.
        ClientData.SetSalesRelatedValue("CICover_1", Me.InsuranceNeedsControl.LifeTerm.txtCICover1.Value.ToString)
        ClientData.SetSalesRelatedValue("CICover_2", Me.InsuranceNeedsControl.LifeTerm.txtCICover2.Value.ToString)
        ClientData.SetSalesRelatedValue("ExistingBCCover", Me.InsuranceNeedsControl.BuildingsContentsLanvalor.optBCcoverExists.GetValueString)
        ClientData.SetSalesRelatedValue("ViewAboutPolicyExcesses", Me.InsuranceNeedsControl.BuildingsContentsLanvalor.cboExcess.Text)
        ClientData.SetSalesRelatedValue("ContCoverRequired", Me.InsuranceNeedsControl.BuildingsContentsLanvalor.numCcover.Text)
        ClientData.SetSalesRelatedValue("ContExcessesRequired", Me.InsuranceNeedsControl.BuildingsContentsLanvalor.optCexcess.GetValueString)
        ClientData.SetSalesRelatedValue("ContFacts", Me.InsuranceNeedsControl.BuildingsContentsLanvalor.optCfacts.GetValueString)

        ClientData.SetSalesRelatedValue("CoverLifeReasonApp1", Me.InsuranceNeedsControl.txtLife1.Text.Trim)
        ClientData.SetSalesRelatedValue("CoverLifeReasonApp2", Me.InsuranceNeedsControl.txtLife2.Text.Trim)
        ClientData.SetSalesRelatedValue("CoverASUReasonApp1", Me.InsuranceNeedsControl.txtASU1.Text.Trim)
        ClientData.SetSalesRelatedValue("CoverASUReasonApp2", Me.InsuranceNeedsControl.txtASU2.Text.Trim)
        ClientData.SetSalesRelatedValue("CoverBuildingsReasonApp1", Me.InsuranceNeedsControl.txtBuild1.Text.Trim)
        ClientData.SetSalesRelatedValue("CoverBuildingsReasonApp2", Me.InsuranceNeedsControl.txtBuild2.Text.Trim)
        ClientData.SetSalesRelatedValue("CoverContentsReasonApp1", Me.InsuranceNeedsControl.txtContents1.Text.Trim)
        ClientData.SetSalesRelatedValue("CoverContentsReasonApp2", Me.InsuranceNeedsControl.txtContents2.Text.Trim)
    End Sub
#End Region

#Region "Check/uncheck tab"

    ''' <summary>
    ''' Checks to see if both Buildings and Contents tabs on the Lanvalor tab should be visible
    ''' </summary>
    Public Overrides Sub TabCheckBC()
        ' The buildings/contents tab is shown for every type except AssistedRemortgage. Unlike
        ' TabCheck, the yes/no answers play no part in this decision.
        Dim pblnVisible As Boolean = False

        If LanvalorFactFindType = crm.FactFindNew.Lanvalor.FactFindType.AssistedRemortgage Then
            pblnVisible = False
        Else
            pblnVisible = True
        End If

        If pblnVisible Then
            ' An IndexOf of -1 means the tab is missing, so the tab is added only once, however
            ' often this runs.
            If Me.InsuranceTabControl.TabPages.IndexOf(Me.InsuranceNeedsControl.TabLanvalorBC) = -1 Then

                With InsuranceNeedsControl.BuildingsContentsLanvalor
                    ' The buildings and contents groups are marked mandatory before the tab is
                    ' added, so its required fields are checked as soon as it appears.
                    .MandatoryExtender.SetAllControls(.grpBuildings, True)
                    .MandatoryExtender.SetAllControls(.grpContents, True)
                End With

                Me.InsuranceTabControl.TabPages.Add(Me.InsuranceNeedsControl.TabLanvalorBC)
                InsuranceNeedsControl.ControlValidating()
            End If
        Else
            ' Removing the tab does not clear the child extender's mandatory flags; IsComplete
            ' skips that extender whenever the tab is absent, so the hidden fields do not block
            ' completion.
            If Me.InsuranceTabControl.TabPages.IndexOf(Me.InsuranceNeedsControl.TabLanvalorBC) <> -1 Then
                Me.InsuranceTabControl.TabPages.Remove(Me.InsuranceNeedsControl.TabLanvalorBC)
                InsuranceNeedsControl.ControlValidating()
            End If
        End If
    End Sub
#End Region

#Region "Is Complete"

    ''' <summary>
    ''' Validates the buildings/contents extender only while its tab is present, and always
    ''' validates this controller's own extender. Both ValidateAll calls always run, so the markers
    ''' on both are refreshed even when the first check has already failed. The result is True only
    ''' when every checked extender is valid.
    ''' </summary>
    Friend Overrides Function IsComplete() As Boolean
        IsComplete = True
        If InsuranceTabControl.TabPages.IndexOf(InsuranceNeedsControl.TabLanvalorBC) <> -1 Then
            InsuranceNeedsControl.BuildingsContentsLanvalor.MandatoryExtender.ValidateAll()
            If Not InsuranceNeedsControl.BuildingsContentsLanvalor.MandatoryExtender.IsValid() Then
                IsComplete = False
            End If
        End If

        MandatoryExtender.ValidateAll()
        If Not MandatoryExtender.IsValid() Then
            IsComplete = False
        End If

    End Function
#End Region

#Region "Option yes no handlers"
    Friend Overrides Sub LifeOptionYesNoValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
        ' The reason boxes are shown, enabled and mandatory only for MortgageLooking and
        ' MortgageFound fact-finds. The yes/no answer in pblnValue does not affect this; only the
        ' fact-find type does.
        Dim pblnVisible As Boolean = (Me.LanvalorFactFindType = crm.FactFindNew.Lanvalor.FactFindType.MortgageLooking Or Me.LanvalorFactFindType = crm.FactFindNew.Lanvalor.FactFindType.MortgageFound)

        If sender Is Me.Life1OptionYesNoControl Then
            Me.InsuranceNeedsControl.txtLife1.Visible = pblnVisible
            Me.InsuranceNeedsControl.txtLife1.Enabled = pblnVisible
            Me.MandatoryExtender.SetMandatoryStatus(Me.InsuranceNeedsControl.txtLife1, Me.InsuranceNeedsControl.pnlApp1Dock, pblnVisible)
        End If

        If sender Is Me.Life2OptionYesNoControl Then
            Me.InsuranceNeedsControl.txtLife2.Visible = pblnVisible
            Me.InsuranceNeedsControl.txtLife2.Enabled = pblnVisible
            Me.MandatoryExtender.SetMandatoryStatus(Me.InsuranceNeedsControl.txtLife2, Me.InsuranceNeedsControl.PanelJoint, pblnVisible)
        End If

        TabCheck(Life1OptionYesNoControl, Life2OptionYesNoControl, LifeTabPage)

        Me.MandatoryExtender.ValidateAll()
    End Sub
    ''' <summary>
    ''' Same reason-box rule as the life handler, applied to the ASU reasons. A change to either ASU
    ''' answer also re-checks the ASU tab.
    ''' </summary>
    Friend Overrides Sub ASUOptionYesNoValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
        Dim pblnVisible As Boolean = (Me.LanvalorFactFindType = crm.FactFindNew.Lanvalor.FactFindType.MortgageLooking Or Me.LanvalorFactFindType = crm.FactFindNew.Lanvalor.FactFindType.MortgageFound)

        If sender Is Me.ASU1OptionYesNoControl Then
            Me.InsuranceNeedsControl.txtASU1.Visible = pblnVisible
            Me.InsuranceNeedsControl.txtASU1.Enabled = pblnVisible
            Me.MandatoryExtender.SetMandatoryStatus(Me.InsuranceNeedsControl.txtASU1, Me.InsuranceNeedsControl.pnlApp1Dock, pblnVisible)
        End If

        If sender Is Me.ASU2OptionYesNoControl Then
            Me.InsuranceNeedsControl.txtASU2.Visible = pblnVisible
            Me.InsuranceNeedsControl.txtASU2.Enabled = pblnVisible
            Me.MandatoryExtender.SetMandatoryStatus(Me.InsuranceNeedsControl.txtASU2, Me.InsuranceNeedsControl.PanelJoint, pblnVisible)
        End If

        TabCheck(ASU1OptionYesNoControl, ASU2OptionYesNoControl, ASUTabPage)

        ' When the PHI tab is present, the first ASU control reloads from ClientData, so it
        ' reflects the changed answer.
        If Me.InsuranceTabControl.TabPages.IndexOf(PHITabPage) <> -1 Then
            ASU1Control.LoadData(ClientData)

        End If

        Me.MandatoryExtender.ValidateAll()
    End Sub
    ''' <summary>
    ''' Handles all four buildings and contents answers: sender selects the reason box and its
    ''' panel, with applicant 1 in pnlApp1Dock and applicant 2 in PanelJoint. The tab is then
    ''' re-checked through TabCheckBC, which depends only on the fact-find type.
    ''' </summary>
    Friend Overrides Sub BuildContOptionYesNoValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
        Dim pblnVisible As Boolean = (Me.LanvalorFactFindType = crm.FactFindNew.Lanvalor.FactFindType.MortgageLooking Or Me.LanvalorFactFindType = crm.FactFindNew.Lanvalor.FactFindType.MortgageFound)

        If sender Is Me.Build1OptionYesNoControl Then
            Me.InsuranceNeedsControl.txtBuild1.Visible = pblnVisible
            Me.InsuranceNeedsControl.txtBuild1.Enabled = pblnVisible
            Me.MandatoryExtender.SetMandatoryStatus(Me.InsuranceNeedsControl.txtBuild1, Me.InsuranceNeedsControl.pnlApp1Dock, pblnVisible)
        End If

        If sender Is Me.Build2OptionYesNoControl Then
            Me.InsuranceNeedsControl.txtBuild2.Visible = pblnVisible
            Me.InsuranceNeedsControl.txtBuild2.Enabled = pblnVisible
            Me.MandatoryExtender.SetMandatoryStatus(Me.InsuranceNeedsControl.txtBuild2, Me.InsuranceNeedsControl.PanelJoint, pblnVisible)
        End If

        If sender Is Me.Cont1OptionYesNoControl Then
            Me.InsuranceNeedsControl.txtContents1.Visible = pblnVisible
            Me.InsuranceNeedsControl.txtContents1.Enabled = pblnVisible
            Me.MandatoryExtender.SetMandatoryStatus(Me.InsuranceNeedsControl.txtContents1, Me.InsuranceNeedsControl.pnlApp1Dock, pblnVisible)

        End If

        If sender Is Me.Cont2OptionYesNoControl Then
            Me.InsuranceNeedsControl.txtContents2.Visible = pblnVisible
            Me.InsuranceNeedsControl.txtContents2.Enabled = pblnVisible
            Me.MandatoryExtender.SetMandatoryStatus(Me.InsuranceNeedsControl.txtContents2, Me.InsuranceNeedsControl.PanelJoint, pblnVisible)

        End If

        TabCheckBC()

        Me.MandatoryExtender.ValidateAll()
    End Sub

#End Region

#Region "Overriden Tab Check"
    ''' <summary>
    ''' Overrides the base rule: a tab is shown when either applicant's yes/no control is enabled,
    ''' not when it is answered Yes. For example, a single client with only the first control
    ''' enabled still gets the tab. AssistedRemortgage hides the tab in every case.
    ''' </summary>
    Friend Overrides Sub TabCheck(ByVal pobjOption1 As crm.OptionYesNo, ByVal pobjOption2 As crm.OptionYesNo, ByRef pobjTabPage As System.Windows.Forms.TabPage)
        Dim pblnVisible As Boolean = False
        If LanvalorFactFindType = crm.FactFindNew.Lanvalor.FactFindType.AssistedRemortgage Then
            pblnVisible = False
        Else
            pblnVisible = (pobjOption1.Enabled Or pobjOption2.Enabled)
        End If

        If pblnVisible Then
            If Me.InsuranceTabControl.TabPages.IndexOf(pobjTabPage) = -1 Then
                Me.InsuranceTabControl.TabPages.Add(pobjTabPage)
                ' Fields on a newly added tab are made mandatory and validated at once, so missing
                ' answers show straight away.
                MandatoryExtender.SetAllControls(pobjTabPage, True)
                MandatoryExtender.ValidateAll()
                InsuranceNeedsControl.ControlValidating()
            End If
        Else
            If Me.InsuranceTabControl.TabPages.IndexOf(pobjTabPage) <> -1 Then
                Me.InsuranceTabControl.TabPages.Remove(pobjTabPage)
                ' Fields on a removed tab are made non-mandatory, so hidden inputs cannot make
                ' IsComplete return False.
                MandatoryExtender.SetAllControls(pobjTabPage, False)
                InsuranceNeedsControl.ControlValidating()
            End If

        End If
    End Sub
#End Region

#Region "Property handling makers will"
    ''' <summary>
    ''' The will label and both applicants' will answers are always visible; the value passed in
    ''' only sets whether they are enabled, so a disabled will question is still shown.
    ''' </summary>
    Public Overrides WriteOnly Property WillQuestionVisible() As Boolean
        Set(ByVal Value As Boolean)

            InsuranceNeedsControl.LabelMadeWill.Visible = True
            InsuranceNeedsControl.LabelMadeWill.Enabled = Value
            InsuranceNeedsControl.optWill1.Visible = True
            InsuranceNeedsControl.optWill1.Enabled = Value

            InsuranceNeedsControl.optWill2.Visible = True
            InsuranceNeedsControl.optWill2.Enabled = Value

        End Set
    End Property
#End Region


End Class
End Namespace
