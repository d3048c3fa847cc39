Partial Class ProductDetail
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SubType As System.Windows.Forms.ComboBox
    Friend WithEvents StatusList As System.Windows.Forms.ComboBox
    Friend WithEvents CloseWindow As System.Windows.Forms.Button
    Friend WithEvents MortTab As System.Windows.Forms.TabPage
    Friend WithEvents AdminTab As System.Windows.Forms.TabPage
    Friend WithEvents TasksTab As System.Windows.Forms.TabPage
    Friend WithEvents NotesTab As System.Windows.Forms.TabPage
    Friend WithEvents ComisTab As System.Windows.Forms.TabPage
    Friend WithEvents ErrorProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Private WithEvents CbReplace As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxMTE As System.Windows.Forms.GroupBox
    Friend WithEvents btnMTEAIP As System.Windows.Forms.Button
    Friend WithEvents btnMTEFAF As System.Windows.Forms.Button
    Friend WithEvents btnMTEKFI As System.Windows.Forms.Button
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Mte1 As MTE
    Friend WithEvents btnEditCaseFee As Button
    Friend WithEvents btnDeleteCaseFee As Button
    Friend WithEvents TabMortApplication As TabPage
    Friend WithEvents dteTargetOffered As DateLookup
    Friend WithEvents Label64 As Label
    Friend WithEvents dteTargetCompletion As DateLookup
    Friend WithEvents Label65 As Label
    Friend WithEvents Label66 As Label
    Friend WithEvents BusinessType As ComboBox
    Friend WithEvents ButtonInsuranceTermQuote As Button
    Friend WithEvents ButtonInsuranceHouseHoldQuote As Button
    Friend WithEvents ButtonInsuranceMPPIQuote As Button
    Friend WithEvents LbTerminallIllnessBenefit As Label
    Friend WithEvents LbWaiverOfPremium As Label
    Friend WithEvents LbGuaranteedPremium As Label
    Friend WithEvents OptionYesNoterminalIllness As OptionYesNo
    Friend WithEvents OptionYesNoWaiver As OptionYesNo
    Friend WithEvents OptionYesNoGuaranteedPremium As OptionYesNo
    Friend WithEvents IncomeProtection As TabPage
    Public WithEvents GbTerm As GroupBox
    Friend WithEvents GrpBoxIncomeprotection As GroupBox
    Friend WithEvents LbIPLevelOfIncome As Label
    Friend WithEvents TextIPBoxLevelOfIncome As NumberBox
    Friend WithEvents LbIPWaiverOfPremium As Label
    Friend WithEvents lbIPGuaranteedMin As Label
    Friend WithEvents LbIPDefferedPeriodWeeks As Label
    Friend WithEvents LbIpBy As Label
    Friend WithEvents LbIPBenefitBasis As Label
    Friend WithEvents LbIPPayablefor As Label
    Friend WithEvents OptionYesNoIPWaiverOfPremium As OptionYesNo
    Friend WithEvents OptionYesNoIPGuaranteedMin As OptionYesNo
    Friend WithEvents CboIpBy As ComboBox
    Friend WithEvents CboIPBenefitBasis As ComboBox
    Friend WithEvents LbBenefitType As Label
    Friend WithEvents CboMPPIBenefitBasis As ComboBox
    Friend WithEvents LbDefferedperiodDays As Label
    Friend WithEvents TextBoxIPPayableFor As NumberBox
    Friend WithEvents TextMPPIDefferedperiod As ComboBox
    Friend WithEvents LbMPPIby As Label
    Friend WithEvents CboMPPIby As ComboBox
    Friend WithEvents GroupBoxPPI As GroupBox
    Friend WithEvents TextBoxMPPIPayableFor As NumberBox
    Friend WithEvents Label15 As Label
    Friend WithEvents CmbtermBy As ComboBox
    Friend WithEvents CmbTermBB As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents btnSesame_eNBS As Button
    Friend WithEvents ButtonInsuranceIncomeProtectionQuote As Button
    Friend WithEvents ComboBoxoIPDefferedPeriod As ComboBox
    Friend WithEvents EnterValuation As Button
    Friend WithEvents ValuationType As ComboBox
    Friend WithEvents LabelValuationType As Label
    Friend WithEvents btnValuationInstruction As Button
    Friend WithEvents DescriptionTextBox As TextBox
    Friend WithEvents DescriptionLabel As Label
    Friend WithEvents CreateDocBox As CreateDocBox
    Friend WithEvents BMortgageSourcing As Button
    Friend WithEvents ViewTaskListAdmin1 As ViewTaskListAdmin
End Class
