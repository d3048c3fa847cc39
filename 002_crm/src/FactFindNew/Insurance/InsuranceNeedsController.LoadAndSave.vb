Imports System.Windows.Forms

Namespace FactFindNew.Insurance
Partial Public Class InsuranceNeedsController

#Region " Constructor "

    ''' <summary>
    ''' Wires the controller to its screen. The client arrives later through ClientData, which
    ''' InsuranceNeeds.LoadData sets before InitilizeScreen.
    ''' </summary>
    Public Sub New(ByVal pobjInsuranceNeeds As InsuranceNeeds)
        Me.InsuranceNeedsControl = pobjInsuranceNeeds
    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' The base shows or hides the will question as a whole; a variant may only enable it.
    ''' </summary>
    Public Overridable WriteOnly Property WillQuestionVisible() As Boolean
        Set(ByVal Value As Boolean)
            InsuranceNeedsControl.LabelMadeWill.Visible = Value
            InsuranceNeedsControl.optWill1.Visible = Value
            InsuranceNeedsControl.optWill2.Visible = Value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Loads the life and critical illness cover pages (the answers BindData sets show the pages
    ''' through the ValueChanged handlers), under the keys the quotes read
    ''' (FactFindStandardIntegrationController). Overridable so that a variant can load its own tabs.
    ''' </summary>
    Public Overridable Sub BindDataCommon() Implements IInsuranceNeedsController.BindDataCommon
        LoadCover(Me.LifeCoverControl, "Life")
        LoadCover(Me.CICCoverControl, "CI")
        Me.InsuranceNeedsControl.CombineCIOptionYesNo.SetValue(ClientData.GetSalesRelatedValue("CombineCI"))
        Me.LifeDeathComboBox.Text = ClientData.GetSalesRelatedValue("LifeDeath")
        Me.LifeTrustOptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("LifeTrust"))
        Me.LimitedBenefitsOptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("CILimitedBenefit"))
        Me.ExtraBenefitsOptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("CIExtBenefit"))
        Me.CICBuyBackOptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("CIBuyBack"))
        Me.CICChildrenOptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("CIchildren"))
        Me.PermanentDisabilityOptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("CIPermDis"))
    End Sub

    ''' <summary>
    ''' One cover page's answers, each under the page's prefix ("Life" or "CI").
    ''' </summary>
    Private Sub LoadCover(ByVal pobjCover As TermCICShared, ByVal pstrPrefix As String)
        pobjCover.ClientData = ClientData
        pobjCover.cboProtectFor.Text = ClientData.GetSalesRelatedValue(pstrPrefix & "CoverFor")
        pobjCover.cboProtectWhat.Text = ClientData.GetSalesRelatedValue(pstrPrefix & "ProtectWhat")
        pobjCover.numTermCover.Text = ClientData.GetSalesRelatedValue(pstrPrefix & "TermCover")
        pobjCover.numTermTerm.Text = ClientData.GetSalesRelatedValue(pstrPrefix & "Term")
        pobjCover.cboBasis.Text = ClientData.GetSalesRelatedValue(pstrPrefix & "Basis")
        pobjCover.cboIncrease.Text = ClientData.GetSalesRelatedValue(pstrPrefix & "Increase")
        pobjCover.optGura.SetValue(ClientData.GetSalesRelatedValue(pstrPrefix & "Gura"))
        pobjCover.optPremiumIncrease.SetValue(ClientData.GetSalesRelatedValue(pstrPrefix & "PremiumIncrease"))
        pobjCover.optWaiver.SetValue(ClientData.GetSalesRelatedValue(pstrPrefix & "Waiver"))
        pobjCover.optTerminalIllness.SetValue(ClientData.GetSalesRelatedValue(pstrPrefix & "TerminalIllness"))
    End Sub

    Private Sub SaveCover(ByVal pobjCover As TermCICShared, ByVal pstrPrefix As String)
        ClientData.SetSalesRelatedValue(pstrPrefix & "CoverFor", pobjCover.cboProtectFor.Text)
        ClientData.SetSalesRelatedValue(pstrPrefix & "ProtectWhat", pobjCover.cboProtectWhat.Text)
        ClientData.SetSalesRelatedValue(pstrPrefix & "TermCover", pobjCover.numTermCover.Text)
        ClientData.SetSalesRelatedValue(pstrPrefix & "Term", pobjCover.numTermTerm.Text)
        ClientData.SetSalesRelatedValue(pstrPrefix & "Basis", pobjCover.cboBasis.Text)
        ClientData.SetSalesRelatedValue(pstrPrefix & "Increase", pobjCover.cboIncrease.Text)
        ClientData.SetSalesRelatedValue(pstrPrefix & "Gura", pobjCover.optGura.GetValueString)
        ClientData.SetSalesRelatedValue(pstrPrefix & "PremiumIncrease", pobjCover.optPremiumIncrease.GetValueString)
        ClientData.SetSalesRelatedValue(pstrPrefix & "Waiver", pobjCover.optWaiver.GetValueString)
        ClientData.SetSalesRelatedValue(pstrPrefix & "TerminalIllness", pobjCover.optTerminalIllness.GetValueString)
    End Sub

    ''' <summary>
    ''' Writes the answers under the keys BindData reads, then the detail controls that were loaded.
    ''' </summary>
    Public Overridable Sub SaveData() Implements IInsuranceNeedsController.SaveData
        ClientData.SetSalesRelatedValue("Life1", Me.Life1OptionYesNoControl.GetValueString)
        ClientData.SetSalesRelatedValue("Life2", Me.Life2OptionYesNoControl.GetValueString)
        ClientData.SetSalesRelatedValue("CIC1", Me.CI1OptionYesNoControl.GetValueString)
        ClientData.SetSalesRelatedValue("CIC2", Me.CI2OptionYesNoControl.GetValueString)
        ClientData.SetSalesRelatedValue("ASU1", Me.ASU1OptionYesNoControl.GetValueString)
        ClientData.SetSalesRelatedValue("ASU2", Me.ASU2OptionYesNoControl.GetValueString)
        ClientData.SetSalesRelatedValue("PMI1", Me.PMI1OptionYesNoControl.GetValueString)
        ClientData.SetSalesRelatedValue("PMI2", Me.PMI2OptionYesNoControl.GetValueString)
        ClientData.SetSalesRelatedValue("Build1", Me.Build1OptionYesNoControl.GetValueString)
        ClientData.SetSalesRelatedValue("Build2", Me.Build2OptionYesNoControl.GetValueString)
        ClientData.SetSalesRelatedValue("Cont1", Me.Cont1OptionYesNoControl.GetValueString)
        ClientData.SetSalesRelatedValue("Cont2", Me.Cont2OptionYesNoControl.GetValueString)
        SaveCover(Me.LifeCoverControl, "Life")
        SaveCover(Me.CICCoverControl, "CI")
        ClientData.SetSalesRelatedValue("CombineCI", Me.InsuranceNeedsControl.CombineCIOptionYesNo.GetValueString)
        ClientData.SetSalesRelatedValue("LifeDeath", Me.LifeDeathComboBox.Text)
        ClientData.SetSalesRelatedValue("LifeTrust", Me.LifeTrustOptionYesNoControl.GetValueString)
        ClientData.SetSalesRelatedValue("CILimitedBenefit", Me.LimitedBenefitsOptionYesNoControl.GetValueString)
        ClientData.SetSalesRelatedValue("CIExtBenefit", Me.ExtraBenefitsOptionYesNoControl.GetValueString)
        ClientData.SetSalesRelatedValue("CIBuyBack", Me.CICBuyBackOptionYesNoControl.GetValueString)
        ClientData.SetSalesRelatedValue("CIchildren", Me.CICChildrenOptionYesNoControl.GetValueString)
        ClientData.SetSalesRelatedValue("CIPermDis", Me.PermanentDisabilityOptionYesNoControl.GetValueString)
        ' Each of these saves only once it has been loaded.
        Me.ASU1Control.SaveData()
        Me.PHIControl.SaveData()
        Me.BuildingsContentsControl.SaveData()
    End Sub

    Public Sub FactFindControlRaiseValidating() Implements IInsuranceNeedsController.FactFindControlRaiseValidating
        RaiseEvent FactFindControlValidating()
    End Sub

    ''' <summary>
    ''' Shows a cover page while either applicant answers Yes; the second applicant counts only
    ''' while his answer can be given (a joint client). Its fields are mandatory only while shown.
    ''' </summary>
    Friend Overridable Sub TabCheck(ByVal pobjOption1 As crm.OptionYesNo, ByVal pobjOption2 As crm.OptionYesNo, ByRef pobjTabPage As TabPage)
        Dim pblnVisible As Boolean = pobjOption1.GetValue Or (pobjOption2.Enabled AndAlso pobjOption2.GetValue)

        If pblnVisible Then
            If Me.InsuranceTabControl.TabPages.IndexOf(pobjTabPage) = -1 Then
                Me.InsuranceTabControl.TabPages.Add(pobjTabPage)
                MandatoryExtender.SetAllControls(pobjTabPage, True)
                InsuranceNeedsControl.ControlValidating()
            End If
        ElseIf Me.InsuranceTabControl.TabPages.IndexOf(pobjTabPage) <> -1 Then
            Me.InsuranceTabControl.TabPages.Remove(pobjTabPage)
            MandatoryExtender.SetAllControls(pobjTabPage, False)
            InsuranceNeedsControl.ControlValidating()
        End If
    End Sub

    ''' <summary>
    ''' The same rule for the buildings and contents page, which is loaded when it first shows.
    ''' </summary>
    Public Overridable Sub TabCheckBC()
        Dim pblnBuildings As Boolean = Me.Build1OptionYesNoControl.GetValue Or (Me.Build2OptionYesNoControl.Enabled AndAlso Me.Build2OptionYesNoControl.GetValue)
        Dim pblnContents As Boolean = Me.Cont1OptionYesNoControl.GetValue Or (Me.Cont2OptionYesNoControl.Enabled AndAlso Me.Cont2OptionYesNoControl.GetValue)

        If pblnBuildings Or pblnContents Then
            If Me.InsuranceTabControl.TabPages.IndexOf(Me.BCTabPage) = -1 Then
                Me.InsuranceTabControl.TabPages.Add(Me.BCTabPage)
                Me.BuildingsContentsControl.LoadData(Me.ClientData)
                AddHandler Me.BuildingsContentsControl.FactFindControlValidating, AddressOf BCControlValidating
            End If
        ElseIf Me.InsuranceTabControl.TabPages.IndexOf(Me.BCTabPage) <> -1 Then
            RemoveHandler Me.BuildingsContentsControl.FactFindControlValidating, AddressOf BCControlValidating
            Me.InsuranceTabControl.TabPages.Remove(Me.BCTabPage)
        End If

        Me.BuildingsContentsControl.ShowBuildings = pblnBuildings
        Me.BuildingsContentsControl.ShowContents = pblnContents
        Me.MandatoryExtender.SetAllControls(Me.BCTabPage, pblnBuildings Or pblnContents)
        Me.InsuranceNeedsControl.ControlValidating()
    End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' A change in a cover page or in the mandatory answers is passed on as the screen's
    ''' FactFindControlValidating, which the fact find listens to.
    ''' </summary>
    Protected Sub LifeCoverControlValidating()
        Me.InsuranceNeedsControl.ControlValidating()
    End Sub

    Protected Sub BCControlValidating()
        Me.InsuranceNeedsControl.ControlValidating()
    End Sub

    Protected Sub MandatoryExtender_ControlValidating()
        Me.InsuranceNeedsControl.ControlValidating()
    End Sub

    ''' <summary>
    ''' A ticked requirement makes the matching group mandatory, and unticking releases it.
    ''' </summary>
    Protected Sub ASU1RequiredHandler(ByVal bRequired As Boolean)
        Me.MandatoryExtender.SetMandatoryStatus(Me.ASU1Control.chkASUreq, Me.ASU1Control, bRequired)
        Me.MandatoryExtender.SetAllControls(Me.ASU1Control.grpASU, bRequired)
        Me.InsuranceNeedsControl.ControlValidating()
    End Sub

    Protected Sub IncomeProtection1RequiredHandler(ByVal bRequired As Boolean)
        Me.MandatoryExtender.SetMandatoryStatus(Me.ASU1Control.chkIncomeProtReq, Me.ASU1Control, bRequired)
        Me.MandatoryExtender.SetAllControls(Me.ASU1Control.grpIncomeProt, bRequired)
        Me.InsuranceNeedsControl.ControlValidating()
    End Sub

    Protected Sub PHIRequiredHandler(ByVal bRequired As Boolean)
        Me.MandatoryExtender.SetMandatoryStatus(Me.PHIControl.chkPHIRequired, Me.PHIControl, bRequired)
        Me.MandatoryExtender.SetAllControls(Me.PHIControl.GroupBox1, bRequired)
        Me.InsuranceNeedsControl.ControlValidating()
    End Sub

#End Region

End Class
End Namespace
