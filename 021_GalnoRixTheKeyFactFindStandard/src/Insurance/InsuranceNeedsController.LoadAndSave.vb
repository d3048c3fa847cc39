Imports crm.FactFindNew
Imports GalnoRix.Intergration

Namespace Insurance

  Partial Public Class InsuranceNeedsController

#Region "Constructor and Dispose"

    ''' <summary>
    ''' Wires the controller to its screen. The client arrives later through ClientData, which
    ''' InsuranceNeeds.LoadData sets before InitilizeScreen.
    ''' </summary>
    Public Sub New(ByVal pobjInsuranceNeeds As InsuranceNeeds)
      IInsuranceNeedsController_InsuranceNeeds = pobjInsuranceNeeds
    End Sub

    ''' <summary>
    ''' Detaches the handlers the screen's controls call, once.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean) Implements IInsuranceNeedsController.Dispose
      ' The DisposedValue guard makes a second call detach nothing. A call with disposing False
      ' also skips the removals, but it still marks the controller disposed, so a later
      ' Dispose(True) will not detach the handlers either.
      If Not DisposedValue AndAlso disposing Then
        ' Each RemoveHandler here must name the same event and the same AddressOf target as its
        ' AddHandler, so a handler added for a new control needs a matching line in this list.
        RemoveHandler _MandatoryExtender.ControlValidating, AddressOf MandatoryExtender_ControlValidating
        RemoveHandler _objLifeCoverControl.CheckCI, AddressOf CheckCIOption
        RemoveHandler _objASU1Control.ASURequired, AddressOf ASU1RequiredHandler
        RemoveHandler _objIPControl.IncomeProtectionRequired, AddressOf IncomeProtection1RequiredHandler
        ' The two life answers share one handler, the two ASU answers share another, and all four
        ' buildings and contents answers share a third. Those handlers ignore their sender and
        ' reread both answers, so any of the controls can fire them.
        RemoveHandler _objLife1OptionYesNoControl.ValueChanged, AddressOf LifeOptionYesNoValueChangedHandler
        RemoveHandler _objLife2OptionYesNoControl.ValueChanged, AddressOf LifeOptionYesNoValueChangedHandler
        RemoveHandler _objASU1OptionYesNoControl.ValueChanged, AddressOf ASUOptionYesNoValueChangedHandler
        RemoveHandler _objASU2OptionYesNoControl.ValueChanged, AddressOf ASUOptionYesNoValueChangedHandler
        RemoveHandler _objBuild1OptionYesNoControl.ValueChanged, AddressOf BuildContOptionYesNoValueChangedHandler
        RemoveHandler _objBuild2OptionYesNoControl.ValueChanged, AddressOf BuildContOptionYesNoValueChangedHandler
        RemoveHandler _objCont1OptionYesNoControl.ValueChanged, AddressOf BuildContOptionYesNoValueChangedHandler
        RemoveHandler _objCont2OptionYesNoControl.ValueChanged, AddressOf BuildContOptionYesNoValueChangedHandler
      End If
      DisposedValue = True
    End Sub

#End Region

#Region "Screen"

    ''' <summary>
    ''' The will question is shown or hidden as a whole.
    ''' </summary>
    Public Overridable WriteOnly Property WillQuestionVisible() As Boolean
      Set(ByVal value As Boolean)
        ' Hiding the question does not clear the answers: SaveData still writes both optWill
        ' values, whatever they hold.
        _objInsuranceNeeds.LabelMadeWill.Visible = value
        _objInsuranceNeeds.optWill1.Visible = value
        _objInsuranceNeeds.optWill2.Visible = value
      End Set
    End Property

    ''' <summary>
    ''' Shows a cover page while either applicant answers Yes; the second applicant counts only while
    ''' his answer can be given (a joint client). Its fields are mandatory only while it shows.
    ''' </summary>
    Friend Overridable Sub TabCheck(ByVal pobjOption1 As OptionYesNo, ByVal pobjOption2 As OptionYesNo, ByRef pobjTabPage As TabPage)
      ' The second answer is read only while its control is enabled. For example, applicant 1 No
      ' and applicant 2 Yes on a disabled control give False, so the page is hidden. Applicant 1
      ' Yes always shows the page.
      Dim blnVisible As Boolean = pobjOption1.GetValue Or (pobjOption2.Enabled AndAlso pobjOption2.GetValue)

      If blnVisible Then
        ' IndexOf returns -1 while the page is absent. Testing it means the mandatory state and
        ' revalidation change only when the page actually appears or disappears. A repeated call
        ' with an unchanged answer does nothing.
        If InsuranceTabControl.TabPages.IndexOf(pobjTabPage) = -1 Then
          InsuranceTabControl.TabPages.Add(pobjTabPage)
          ' The page is added first and then made mandatory. ControlValidating then lets the fact
          ' find recheck completeness with the newly required fields.
          MandatoryExtender.SetAllControls(pobjTabPage, True)
          _objInsuranceNeeds.ControlValidating()
        End If
      ElseIf InsuranceTabControl.TabPages.IndexOf(pobjTabPage) <> -1 Then
        ' Removing the page also releases its fields from the mandatory set, so answers left empty
        ' on a hidden page do not count.
        InsuranceTabControl.TabPages.Remove(pobjTabPage)
        MandatoryExtender.SetAllControls(pobjTabPage, False)
        _objInsuranceNeeds.ControlValidating()
      End If
    End Sub

    ''' <summary>
    ''' The buildings and contents page follows the same rule and is loaded when it first shows.
    ''' </summary>
    Private Sub TabCheckBC()
      ' Buildings and contents are judged separately by the same rule as TabCheck. For example,
      ' Build1 No, Build2 Yes on an enabled control, and both contents answers No give
      ' blnBuildings True and blnContents False, so the page shows with only its buildings part.
      Dim blnBuildings As Boolean = Build1OptionYesNoControl.GetValue Or (Build2OptionYesNoControl.Enabled AndAlso Build2OptionYesNoControl.GetValue)
      Dim blnContents As Boolean = Cont1OptionYesNoControl.GetValue Or (Cont2OptionYesNoControl.Enabled AndAlso Cont2OptionYesNoControl.GetValue)

      If blnBuildings Or blnContents Then
        If InsuranceTabControl.TabPages.IndexOf(BCTabPage) = -1 Then
          InsuranceTabControl.TabPages.Add(BCTabPage)
          ' LoadData runs each time the page is added again after being removed. It does not run
          ' on every answer change while the page stays shown. It reads ClientData, so the client
          ' must already be set.
          BuildingsContentsControl.LoadData(ClientData)
        End If
      ElseIf InsuranceTabControl.TabPages.IndexOf(BCTabPage) <> -1 Then
        InsuranceTabControl.TabPages.Remove(BCTabPage)
      End If

      ' Unlike TabCheck, these steps run on every call, even when the page's presence is
      ' unchanged. A page that stays shown can still switch between buildings, contents, or both.
      ' Its mandatory state is on exactly while the page shows.
      BuildingsContentsControl.ShowBuildings = blnBuildings
      BuildingsContentsControl.ShowContents = blnContents
      MandatoryExtender.SetAllControls(BCTabPage, blnBuildings Or blnContents)
      _objInsuranceNeeds.ControlValidating()
    End Sub

#End Region

#Region "Load and save"

    ''' <summary>
    ''' Restores the saved cover answers; each answer shows its page through its handler.
    ''' </summary>
    Public Overridable Sub BindData() Implements IInsuranceNeedsController.BindData
      ' Each SetValue below can fire a ValueChanged handler that reads both answers of its pair.
      ' After Life1 is set, TabCheck may briefly see the old Life2 value; the call that follows
      ' Life2 settles the page. The buildings and contents answers can load
      ' BuildingsContentsControl from ClientData here.
      Life1OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Life1"))
      Life2OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Life2"))
      CI1OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("CIC1"))
      CI2OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("CIC2"))
      ASU1OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("ASU1"))
      ASU2OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("ASU2"))
      PMI1OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("PMI1"))
      PMI2OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("PMI2"))
      Build1OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Build1"))
      Build2OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Build2"))
      Cont1OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Cont1"))
      Cont2OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Cont2"))
      ' The will answers sit on the screen itself rather than on a cover page, so they are reached
      ' through _objInsuranceNeeds.
      _objInsuranceNeeds.optWill1.SetValue(ClientData.GetSalesRelatedValue("HaveAwill_1"))
      _objInsuranceNeeds.optWill2.SetValue(ClientData.GetSalesRelatedValue("HaveAwill_2"))
    End Sub

    ''' <summary>
    ''' Loads the cover pages. Smoking and good health are the client's own answers, kept on the
    ''' client record; whether life cover is combined with critical illness, and the critical
    ''' illness sum, are the values the quotes read.
    ''' </summary>
    Public Overridable Sub BindDataCommon() Implements IInsuranceNeedsController.BindDataCommon
      ' Binding is True only while the life and critical illness pages are filled. It is cleared
      ' before ASU1Control and IPControl load and before CheckCIOption runs.
      Binding = True
      With LifeCoverControl
        ' For a single client the saved LifeCoverFor value is ignored. The box is fixed to its
        ' first entry and disabled, and SaveData then stores that first entry back.
        If ClientData.isJoint Then
          .cboProtectFor.Text = ClientData.GetSalesRelatedValue("LifeCoverFor")
        Else
          .cboProtectFor.SelectedIndex = 0
          .cboProtectFor.Enabled = False
        End If
        .cboProtectWhat1.Text = ClientData.GetSalesRelatedValue("LifeProtectWhat1")
        .cboLifeDeath1.Text = ClientData.GetSalesRelatedValue("LifeDeath1")
        .numTermCover1.Text = ClientData.GetSalesRelatedValue("LifeTermCover1")
        ' The cover type goes through Value rather than Text, and SaveData reads it back the same
        ' way.
        .CoverType1.Value = ClientData.GetSalesRelatedValue("LifeCoverType1")
        .numTermTerm1.Text = ClientData.GetSalesRelatedValue("LifeTerm1")
        .cboBasis1.Text = ClientData.GetSalesRelatedValue("LifeBasis1")
        .cboIncrease1.Text = ClientData.GetSalesRelatedValue("LifeIncrease1")
        .optGura1.SetValue(ClientData.GetSalesRelatedValue("LifeGura1"))
        .optPremiumIncrease1.SetValue(ClientData.GetSalesRelatedValue("LifePremiumIncrease1"))
        .optWaiver1.SetValue(ClientData.GetSalesRelatedValue("LifeWaiver1"))
        .optTerminalIllness1.SetValue(ClientData.GetSalesRelatedValue("LifeTerminalIllness1"))
        .CombineCIOptionYesNo1.SetValue(ClientData.GetSalesRelatedValue("CombineCI"))
        .optLifeTrust1.SetValue(ClientData.GetSalesRelatedValue("LifeTrust1"))
        .optMoreMaterialFacts1.SetValue(ClientData.GetSalesRelatedValue("LifeMaterialFacts1"))
        .cboProtectWhat2.Text = ClientData.GetSalesRelatedValue("LifeProtectWhat2")
        .cboLifeDeath2.Text = ClientData.GetSalesRelatedValue("LifeDeath2")
        .numTermCover2.Text = ClientData.GetSalesRelatedValue("LifeTermCover2")
        .CoverType2.Value = ClientData.GetSalesRelatedValue("LifeCoverType2")
        .numTermTerm2.Text = ClientData.GetSalesRelatedValue("LifeTerm2")
        .cboBasis2.Text = ClientData.GetSalesRelatedValue("LifeBasis2")
        .cboIncrease2.Text = ClientData.GetSalesRelatedValue("LifeIncrease2")
        .optGura2.SetValue(ClientData.GetSalesRelatedValue("LifeGura2"))
        .optPremiumIncrease2.SetValue(ClientData.GetSalesRelatedValue("LifePremiumIncrease2"))
        .optWaiver2.SetValue(ClientData.GetSalesRelatedValue("LifeWaiver2"))
        .optTerminalIllness2.SetValue(ClientData.GetSalesRelatedValue("LifeTerminalIllness2"))
        .CombineCIOptionYesNo2.SetValue(ClientData.GetSalesRelatedValue("CombineCI_2"))
        .optLifeTrust2.SetValue(ClientData.GetSalesRelatedValue("LifeTrust2"))
        .optMoreMaterialFacts2.SetValue(ClientData.GetSalesRelatedValue("LifeMaterialFacts2"))
        ' Both applicants' smoking and health answers come from Client1DataRow, distinguished by
        ' the _1 and _2 columns. The critical illness page below loads the same four columns.
        .optMoreSmoking1.SetValue(Client1DataRow.Smoker_1)
        .optMoreHealth1.SetValue(Client1DataRow.GoodHealth_1)
        .optMoreSmoking2.SetValue(Client1DataRow.Smoker_2)
        .optMoreHealth2.SetValue(Client1DataRow.GoodHealth_2)
      End With

      With CICCoverControl
        ' This follows the same single-client rule as the life page, with its own CICoverFor key.
        If ClientData.isJoint Then
          .cboProtectFor.Text = ClientData.GetSalesRelatedValue("CICoverFor")
        Else
          .cboProtectFor.SelectedIndex = 0
          .cboProtectFor.Enabled = False
        End If
        .cboProtectWhat1.Text = ClientData.GetSalesRelatedValue("CIProtectWhat1")
        ' Applicant 1's key here is CITermCover, with no 1 suffix, while applicant 2's is
        ' CITermCover_2. SaveData uses the same two keys, so renaming either key means changing
        ' both methods.
        .numTermCover1.Text = ClientData.GetSalesRelatedValue("CITermCover")
        .numTermTerm1.Text = ClientData.GetSalesRelatedValue("CITerm1")
        .cboBasis1.Text = ClientData.GetSalesRelatedValue("CIBasis1")
        .cboIncrease1.Text = ClientData.GetSalesRelatedValue("CIIncrease1")
        .optGura1.SetValue(ClientData.GetSalesRelatedValue("CIGura1"))
        .optPremiumIncrease1.SetValue(ClientData.GetSalesRelatedValue("CIPremiumIncrease1"))
        .optWaiver1.SetValue(ClientData.GetSalesRelatedValue("CIWaiver1"))
        .optTerminalIllness1.SetValue(ClientData.GetSalesRelatedValue("CITerminalIllness1"))
        .optLimitedBenefits1.SetValue(ClientData.GetSalesRelatedValue("CILimitedBenefit1"))
        .optExtBenefits1.SetValue(ClientData.GetSalesRelatedValue("CIExtBenefit1"))
        .optCICBuyBack1.SetValue(ClientData.GetSalesRelatedValue("CIBuyBack1"))
        .optCICChildren1.SetValue(ClientData.GetSalesRelatedValue("CIchildren1"))
        .optCICPermDis1.SetValue(ClientData.GetSalesRelatedValue("CIPermDis1"))
        .optMoreMaterialFacts1.SetValue(ClientData.GetSalesRelatedValue("CIMaterialFacts1"))
        .cboProtectWhat2.Text = ClientData.GetSalesRelatedValue("CIProtectWhat2")
        .numTermCover2.Text = ClientData.GetSalesRelatedValue("CITermCover_2")
        .numTermTerm2.Text = ClientData.GetSalesRelatedValue("CITerm2")
        .cboBasis2.Text = ClientData.GetSalesRelatedValue("CIBasis2")
        .cboIncrease2.Text = ClientData.GetSalesRelatedValue("CIIncrease2")
        .optGura2.SetValue(ClientData.GetSalesRelatedValue("CIGura2"))
        .optPremiumIncrease2.SetValue(ClientData.GetSalesRelatedValue("CIPremiumIncrease2"))
        .optWaiver2.SetValue(ClientData.GetSalesRelatedValue("CIWaiver2"))
        .optTerminalIllness2.SetValue(ClientData.GetSalesRelatedValue("CITerminalIllness2"))
        .optLimitedBenefits2.SetValue(ClientData.GetSalesRelatedValue("CILimitedBenefit2"))
        .optExtBenefits2.SetValue(ClientData.GetSalesRelatedValue("CIExtBenefit2"))
        .optCICBuyBack2.SetValue(ClientData.GetSalesRelatedValue("CIBuyBack2"))
        .optCICChildren2.SetValue(ClientData.GetSalesRelatedValue("CIchildren2"))
        .optCICPermDis2.SetValue(ClientData.GetSalesRelatedValue("CIPermDis2"))
        .optMoreMaterialFacts2.SetValue(ClientData.GetSalesRelatedValue("CIMaterialFacts2"))
        .optMoreSmoking1.SetValue(Client1DataRow.Smoker_1)
        .optMoreHealth1.SetValue(Client1DataRow.GoodHealth_1)
        .optMoreSmoking2.SetValue(Client1DataRow.Smoker_2)
        .optMoreHealth2.SetValue(Client1DataRow.GoodHealth_2)
      End With
      Binding = False

      ' These two pages load themselves from ClientData rather than being filled field by field
      ' here.
      ASU1Control.LoadData(ClientData)
      IPControl.LoadData(ClientData)
      ' This runs last so the combine-CI answers loaded above can be checked against the CI1 and
      ' CI2 answers, which BindData sets. For example, "1st App" with CI1 No forces
      ' CombineCIOptionYesNo1 to No and disables it, even if CombineCI was saved as Yes.
      CheckCIOption(LifeCoverControl.cboProtectFor.Text)
    End Sub

    Public Overridable Sub SaveData() Implements IInsuranceNeedsController.SaveData
      ' The keys here match BindData's one for one. GetValueString is the text form that SetValue
      ' accepts back when the answer is loaded.
      ClientData.SetSalesRelatedValue("Life1", Life1OptionYesNoControl.GetValueString)
      ClientData.SetSalesRelatedValue("Life2", Life2OptionYesNoControl.GetValueString)
      ClientData.SetSalesRelatedValue("CIC1", CI1OptionYesNoControl.GetValueString)
      ClientData.SetSalesRelatedValue("CIC2", CI2OptionYesNoControl.GetValueString)
      ClientData.SetSalesRelatedValue("ASU1", ASU1OptionYesNoControl.GetValueString)
      ClientData.SetSalesRelatedValue("ASU2", ASU2OptionYesNoControl.GetValueString)
      ClientData.SetSalesRelatedValue("PMI1", PMI1OptionYesNoControl.GetValueString)
      ClientData.SetSalesRelatedValue("PMI2", PMI2OptionYesNoControl.GetValueString)
      ClientData.SetSalesRelatedValue("Build1", Build1OptionYesNoControl.GetValueString)
      ClientData.SetSalesRelatedValue("Build2", Build2OptionYesNoControl.GetValueString)
      ClientData.SetSalesRelatedValue("Cont1", Cont1OptionYesNoControl.GetValueString)
      ClientData.SetSalesRelatedValue("Cont2", Cont2OptionYesNoControl.GetValueString)
      ClientData.SetSalesRelatedValue("HaveAwill_1", _objInsuranceNeeds.optWill1.GetValueString)
      ClientData.SetSalesRelatedValue("HaveAwill_2", _objInsuranceNeeds.optWill2.GetValueString)

      With LifeCoverControl
        ' For a single client this stores the first entry that BindDataCommon forced, not a choice
        ' the user made.
        ClientData.SetSalesRelatedValue("LifeCoverFor", .cboProtectFor.Text)
        ClientData.SetSalesRelatedValue("LifeProtectWhat1", .cboProtectWhat1.Text)
        ClientData.SetSalesRelatedValue("LifeDeath1", .cboLifeDeath1.Text)
        ClientData.SetSalesRelatedValue("LifeTermCover1", .numTermCover1.Text)
        ' CoverType1 is saved from Value, matching the way it is loaded.
        ClientData.SetSalesRelatedValue("LifeCoverType1", .CoverType1.Value)
        ClientData.SetSalesRelatedValue("LifeTerm1", .numTermTerm1.Text)
        ClientData.SetSalesRelatedValue("LifeBasis1", .cboBasis1.Text)
        ClientData.SetSalesRelatedValue("LifeIncrease1", .cboIncrease1.Text)
        ClientData.SetSalesRelatedValue("LifeGura1", .optGura1.GetValueString)
        ClientData.SetSalesRelatedValue("LifePremiumIncrease1", .optPremiumIncrease1.GetValueString)
        ClientData.SetSalesRelatedValue("LifeWaiver1", .optWaiver1.GetValueString)
        ClientData.SetSalesRelatedValue("LifeTerminalIllness1", .optTerminalIllness1.GetValueString)
        ClientData.SetSalesRelatedValue("CombineCI", .CombineCIOptionYesNo1.GetValueString)
        ClientData.SetSalesRelatedValue("LifeTrust1", .optLifeTrust1.GetValueString)
        ClientData.SetSalesRelatedValue("LifeMaterialFacts1", .optMoreMaterialFacts1.GetValueString)
        ClientData.SetSalesRelatedValue("LifeProtectWhat2", .cboProtectWhat2.Text)
        ClientData.SetSalesRelatedValue("LifeDeath2", .cboLifeDeath2.Text)
        ClientData.SetSalesRelatedValue("LifeTermCover2", .numTermCover2.Text)
        ClientData.SetSalesRelatedValue("LifeCoverType2", .CoverType2.Value)
        ClientData.SetSalesRelatedValue("LifeTerm2", .numTermTerm2.Text)
        ClientData.SetSalesRelatedValue("LifeBasis2", .cboBasis2.Text)
        ClientData.SetSalesRelatedValue("LifeIncrease2", .cboIncrease2.Text)
        ClientData.SetSalesRelatedValue("LifeGura2", .optGura2.GetValueString)
        ClientData.SetSalesRelatedValue("LifePremiumIncrease2", .optPremiumIncrease2.GetValueString)
        ClientData.SetSalesRelatedValue("LifeWaiver2", .optWaiver2.GetValueString)
        ClientData.SetSalesRelatedValue("LifeTerminalIllness2", .optTerminalIllness2.GetValueString)
        ClientData.SetSalesRelatedValue("CombineCI_2", .CombineCIOptionYesNo2.GetValueString)
        ClientData.SetSalesRelatedValue("LifeTrust2", .optLifeTrust2.GetValueString)
        ClientData.SetSalesRelatedValue("LifeMaterialFacts2", .optMoreMaterialFacts2.GetValueString)
      End With

      With CICCoverControl
        ' Each key below is the one BindDataCommon reads for the same control. That includes the
        ' unsuffixed CITermCover for applicant 1.
        ClientData.SetSalesRelatedValue("CICoverFor", .cboProtectFor.Text)
        ClientData.SetSalesRelatedValue("CIProtectWhat1", .cboProtectWhat1.Text)
        ClientData.SetSalesRelatedValue("CITermCover", .numTermCover1.Text)
        ClientData.SetSalesRelatedValue("CITerm1", .numTermTerm1.Text)
        ClientData.SetSalesRelatedValue("CIBasis1", .cboBasis1.Text)
        ClientData.SetSalesRelatedValue("CIIncrease1", .cboIncrease1.Text)
        ClientData.SetSalesRelatedValue("CIGura1", .optGura1.GetValueString)
        ClientData.SetSalesRelatedValue("CIPremiumIncrease1", .optPremiumIncrease1.GetValueString)
        ClientData.SetSalesRelatedValue("CIWaiver1", .optWaiver1.GetValueString)
        ClientData.SetSalesRelatedValue("CITerminalIllness1", .optTerminalIllness1.GetValueString)
        ClientData.SetSalesRelatedValue("CILimitedBenefit1", .optLimitedBenefits1.GetValueString)
        ClientData.SetSalesRelatedValue("CIExtBenefit1", .optExtBenefits1.GetValueString)
        ClientData.SetSalesRelatedValue("CIBuyBack1", .optCICBuyBack1.GetValueString)
        ClientData.SetSalesRelatedValue("CIchildren1", .optCICChildren1.GetValueString)
        ClientData.SetSalesRelatedValue("CIPermDis1", .optCICPermDis1.GetValueString)
        ClientData.SetSalesRelatedValue("CIMaterialFacts1", .optMoreMaterialFacts1.GetValueString)
        ClientData.SetSalesRelatedValue("CIProtectWhat2", .cboProtectWhat2.Text)
        ClientData.SetSalesRelatedValue("CITermCover_2", .numTermCover2.Text)
        ClientData.SetSalesRelatedValue("CITerm2", .numTermTerm2.Text)
        ClientData.SetSalesRelatedValue("CIBasis2", .cboBasis2.Text)
        ClientData.SetSalesRelatedValue("CIIncrease2", .cboIncrease2.Text)
        ClientData.SetSalesRelatedValue("CIGura2", .optGura2.GetValueString)
        ClientData.SetSalesRelatedValue("CIPremiumIncrease2", .optPremiumIncrease2.GetValueString)
        ClientData.SetSalesRelatedValue("CIWaiver2", .optWaiver2.GetValueString)
        ClientData.SetSalesRelatedValue("CITerminalIllness2", .optTerminalIllness2.GetValueString)
        ClientData.SetSalesRelatedValue("CILimitedBenefit2", .optLimitedBenefits2.GetValueString)
        ClientData.SetSalesRelatedValue("CIExtBenefit2", .optExtBenefits2.GetValueString)
        ClientData.SetSalesRelatedValue("CIBuyBack2", .optCICBuyBack2.GetValueString)
        ClientData.SetSalesRelatedValue("CIchildren2", .optCICChildren2.GetValueString)
        ClientData.SetSalesRelatedValue("CIPermDis2", .optCICPermDis2.GetValueString)
        ClientData.SetSalesRelatedValue("CIMaterialFacts2", .optMoreMaterialFacts2.GetValueString)
      End With

      ' The two pages keep smoking and good health in step, so either page's answers will do.
      LifeCoverControl.optMoreSmoking1.SaveValue(Client1DataRow, "Smoker_1")
      ' SaveValue writes each answer into the named column of Client1DataRow, the same columns
      ' BindDataCommon loads from.
      LifeCoverControl.optMoreHealth1.SaveValue(Client1DataRow, "GoodHealth_1")
      LifeCoverControl.optMoreSmoking2.SaveValue(Client1DataRow, "Smoker_2")
      LifeCoverControl.optMoreHealth2.SaveValue(Client1DataRow, "GoodHealth_2")

      ' Each of these saves only once it has been loaded.
      ASU1Control.SaveData()
      IPControl.SaveData()
      BuildingsContentsControl.SaveData()
    End Sub

#End Region

#Region "Validation"

    ''' <summary>
    ''' Each call sends this controller as the sender and a fresh FactFindEventArgs that carries no
    ''' data.
    ''' </summary>
    Public Sub FactFindControlRaiseValidating() Implements IInsuranceNeedsController.FactFindControlRaiseValidating
      RaiseEvent FactFindControlValidating(Me, New FactFindEventArgs)
    End Sub

    ''' <summary>
    ''' A change in the mandatory answers is passed on as the screen's FactFindControlValidating,
    ''' which the fact find listens to.
    ''' </summary>
    Private Sub MandatoryExtender_ControlValidating()
      ' The extender's change is routed through the screen rather than raised here. The fact find
      ' then hears it from the screen.
      _objInsuranceNeeds.ControlValidating()
    End Sub

    ''' <summary>
    ''' A ticked requirement makes the matching group mandatory, and unticking releases it.
    ''' </summary>
    Private Sub ASU1RequiredHandler(ByVal bRequired As Boolean)
      ' The requirement checkbox and every control in grpASU take the same mandatory state.
      ' Revalidation runs after both changes, so the completeness check sees them together.
      ' Ticking chkASUreq gives bRequired True, which makes the whole group required.
      MandatoryExtender.SetMandatoryStatus(ASU1Control.chkASUreq, ASU1Control, bRequired)
      MandatoryExtender.SetAllControls(ASU1Control.grpASU, bRequired)
      _objInsuranceNeeds.ControlValidating()
    End Sub

    Private Sub IncomeProtection1RequiredHandler(ByVal bRequired As Boolean)
      ' This follows the same pattern as ASU1RequiredHandler, for the income protection checkbox
      ' and group.
      MandatoryExtender.SetMandatoryStatus(IPControl.chkIncomeProtReq, IPControl, bRequired)
      MandatoryExtender.SetAllControls(IPControl.grpIncomeProt, bRequired)
      _objInsuranceNeeds.ControlValidating()
    End Sub

#End Region

#Region "Value changed handlers"

    Private Sub LifeOptionYesNoValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
      ' The sender and pblnValue are ignored because TabCheck rereads both life answers, so the
      ' outcome is the same whichever control fired.
      TabCheck(Life1OptionYesNoControl, Life2OptionYesNoControl, LifeTabPage)
    End Sub

    ''' <summary>
    ''' One answer pair drives both the ASU and the income protection pages.
    ''' </summary>
    Private Sub ASUOptionYesNoValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
      ' Both pages are judged on the same pair of answers, so they always show and hide together.
      ' Each page that changes triggers its own revalidation, so one answer change can revalidate
      ' twice.
      TabCheck(ASU1OptionYesNoControl, ASU2OptionYesNoControl, ASUTabPage)
      TabCheck(ASU1OptionYesNoControl, ASU2OptionYesNoControl, IPTabPage)
    End Sub

    Private Sub BuildContOptionYesNoValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
      ' All four buildings and contents answers are reread, so the arguments are not needed.
      TabCheckBC()
    End Sub

    ''' <summary>
    ''' Combining life cover with critical illness is offered only to an applicant who wants
    ''' critical illness cover; "Joint" offers it once if either does.
    ''' </summary>
    Private Sub CheckCIOption(ByVal Applicant As String)
      ' The combine answers are locked if the screen, the client or the current sale is read-only.
      ' The Or operators evaluate all three.
      Dim blnReadOnly As Boolean = _objInsuranceNeeds.ReadOnly Or ClientData.ClientReadOnly Or ClientData.IsCurrentSaleReadOnly
      With LifeCoverControl
        ' "Joint" touches only applicant 1's combine answer. For example, Joint with CI1 No and
        ' CI2 Yes enables CombineCIOptionYesNo1 and makes it mandatory, and applicant 2's answer
        ' is left as it was. "Both" sets each applicant from that applicant's own CI answer. Any
        ' text other than the four handled here changes neither answer, though revalidation still
        ' runs.
        If Applicant.Equals("Joint") Then
          SetCombineCI(.CombineCIOptionYesNo1, .gbxApplicant1, CI1OptionYesNoControl.GetValue Or CI2OptionYesNoControl.GetValue, blnReadOnly)
        Else
          If Applicant.Equals("1st App") Or Applicant.Equals("Both") Then
            SetCombineCI(.CombineCIOptionYesNo1, .gbxApplicant1, CI1OptionYesNoControl.GetValue, blnReadOnly)
          End If
          If Applicant.Equals("2nd App") Or Applicant.Equals("Both") Then
            SetCombineCI(.CombineCIOptionYesNo2, .gbxApplicant2, CI2OptionYesNoControl.GetValue, blnReadOnly)
          End If
        End If
      End With
      _objInsuranceNeeds.ControlValidating()
    End Sub

    Private Sub SetCombineCI(ByVal pobjCombine As OptionYesNo, ByVal pobjContainer As Control, ByVal pblnCI As Boolean, ByVal pblnReadOnly As Boolean)
      If pblnCI Then
        ' When CI is wanted, the existing combine answer is kept and only its enabled state
        ' follows the read-only flag.
        pobjCombine.Enabled = Not pblnReadOnly
      Else
        ' With no critical illness wanted, combining is forced off so a stale Yes is not quoted.
        pobjCombine.SetValue(False)
        pobjCombine.Enabled = False
      End If
      ' The mandatory state follows the CI answer alone, whatever the read-only state, and is
      ' attached to the applicant's group box.
      MandatoryExtender.SetMandatoryStatus(pobjCombine, pobjContainer, pblnCI)
    End Sub

#End Region

#Region "Quote buttons"

    ''' <summary>
    ''' Each quote saves the whole fact find first, so the request is built from the stored client.
    ''' </summary>
    Private Sub Quote(ByVal pobjClientInfo As Func(Of ClientInformation), ByVal pobjType As eIntegrationType)
      ' The builder is passed as a delegate and called only after this line. The ClientInformation
      ' is therefore built after the whole fact find has been saved through the screen's
      ' FactFindController, not just this page.
      _objInsuranceNeeds.FactFindController.SaveData()
      GlobalApp.ExecuteIntegration(ClientData, pobjClientInfo(), pobjType)
    End Sub

    Private Sub LifeTermQuote1ClickHandler(ByVal sender As Object, ByVal e As EventArgs)
      ' Each button pairs one applicant's builder with an integration type. Life term goes to
      ' Meerkat, critical illness to CRITICALILLNESS, ASU to Insurance and income protection to
      ' Protection.
      Quote(AddressOf GetClientInfoLifeTerm1, eIntegrationType.Meerkat)
    End Sub

    Private Sub LifeTermQuote2ClickHandler(ByVal sender As Object, ByVal e As EventArgs)
      Quote(AddressOf GetClientInfoLifeTerm2, eIntegrationType.Meerkat)
    End Sub

    Private Sub CriticalIllnessQuote1ClickHandler(ByVal sender As Object, ByVal e As EventArgs)
      Quote(AddressOf GetClientInfoCriticalIllness1, eIntegrationType.CRITICALILLNESS)
    End Sub

    Private Sub CriticalIllnessQuote2ClickHandler(ByVal sender As Object, ByVal e As EventArgs)
      Quote(AddressOf GetClientInfoCriticalIllness2, eIntegrationType.CRITICALILLNESS)
    End Sub

    Private Sub ASUQuote1ClickHandler(ByVal sender As Object, ByVal e As EventArgs)
      ' ASU and income protection share one tab trigger but are quoted under different integration
      ' types.
      Quote(AddressOf GetClientInfoASU1, eIntegrationType.Insurance)
    End Sub

    Private Sub ASUQuote2ClickHandler(ByVal sender As Object, ByVal e As EventArgs)
      Quote(AddressOf GetClientInfoASU2, eIntegrationType.Insurance)
    End Sub

    Private Sub IPQuote1ClickHandler(ByVal sender As Object, ByVal e As EventArgs)
      Quote(AddressOf GetClientInfoIP1, eIntegrationType.Protection)
    End Sub

    Private Sub IPQuote2ClickHandler(ByVal sender As Object, ByVal e As EventArgs)
      Quote(AddressOf GetClientInfoIP2, eIntegrationType.Protection)
    End Sub

#End Region

  End Class
End Namespace
