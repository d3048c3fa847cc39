Imports System.Windows.Forms

Namespace FactFindNew.Insurance.Pink
	Partial Public Class InsuranceNeedsController

#Region " Fields "

		''' <summary>
		''' Backing fields for the properties the InsuranceNeedsControl setter fills. Each stays
		''' Nothing until a screen is assigned, so nothing should read them before the controller is
		''' wired to its screen.
		''' </summary>
		Private _objASU2Control As ASU
		Private _objCR_IPTabPage As TabPage
		Private _objCR_GITabPage As TabPage
		Private _objMPPITabPage As TabPage
		''' <summary>
		''' Labels held beside the CIC buy back and children answers, which the base loads and
		''' saves.
		''' </summary>
		Private _objCICBuyBackLabel As Label
		Private _objCICChildrenLabel As Label
		Private _objIPApp2Panel As Panel
		Private _objGIApp2Panel As Panel
		''' <summary>
		''' Twelve Yes/No questions for the first applicant. The second applicant has a matching set
		''' numbered the same way, and the two sets pair only by number.
		''' </summary>
		Private _objApp1Q1OptionYesNoControl As OptionYesNo
		Private _objApp1Q2OptionYesNoControl As OptionYesNo
		Private _objApp1Q3OptionYesNoControl As OptionYesNo
		Private _objApp1Q4OptionYesNoControl As OptionYesNo
		Private _objApp1Q5OptionYesNoControl As OptionYesNo
		Private _objApp1Q6OptionYesNoControl As OptionYesNo
		Private _objApp1Q7OptionYesNoControl As OptionYesNo
		Private _objApp1Q8OptionYesNoControl As OptionYesNo
		Private _objApp1Q9OptionYesNoControl As OptionYesNo
		Private _objApp1Q10OptionYesNoControl As OptionYesNo
		Private _objApp1Q11OptionYesNoControl As OptionYesNo
		Private _objApp1Q12OptionYesNoControl As OptionYesNo
		Private _objApp2Q1OptionYesNoControl As OptionYesNo
		Private _objApp2Q2OptionYesNoControl As OptionYesNo
		Private _objApp2Q3OptionYesNoControl As OptionYesNo
		Private _objApp2Q4OptionYesNoControl As OptionYesNo
		Private _objApp2Q5OptionYesNoControl As OptionYesNo
		Private _objApp2Q6OptionYesNoControl As OptionYesNo
		Private _objApp2Q7OptionYesNoControl As OptionYesNo
		Private _objApp2Q8OptionYesNoControl As OptionYesNo
		Private _objApp2Q9OptionYesNoControl As OptionYesNo
		Private _objApp2Q10OptionYesNoControl As OptionYesNo
		Private _objApp2Q11OptionYesNoControl As OptionYesNo
		Private _objApp2Q12OptionYesNoControl As OptionYesNo

#End Region

		''' <summary>
		''' After the base wiring, this variant's own pages, panels and questions are taken from the
		''' screen; each question setter attaches its handler.
		''' </summary>
		Protected Overrides Property InsuranceNeedsControl() As InsuranceNeeds
			Get
				' There is no field here: the getter returns the screen the base setter stored.
				Return MyBase.InsuranceNeedsControl
			End Get
			Set(ByVal Value As InsuranceNeeds)
				' The base setter runs first, so its wiring of the shared controls is finished
				' before any of this variant's property setters run.
				MyBase.InsuranceNeedsControl = Value
				' Assigning through the properties rather than the _obj fields is what makes each
				' setter's work happen. Writing a field directly would leave that control without
				' it.
				Me.ASU2Control = Value.Asu2
				Me.CR_IPTabPage = Value.TabCR_IP
				Me.CR_GITabPage = Value.TabCR_GI
				Me.MPPITabPage = Value.TabMPPI
				Me.CICBuyBackLabelControl = Value.lblCICBuyBack
				Me.CICChildrenLabelControl = Value.lblCICChildren
				Me.IPApp2Panel = Value.pnlIPApp2
				Me.GIApp2Panel = Value.pnlGIApp2
				' Twenty-four assignments, Q1 to Q12 for the first applicant and then the second,
				' each taking the screen control with the same number.
				Me.App1Q1OptionYesNoControl = Value.optApp1Q1
				Me.App1Q2OptionYesNoControl = Value.optApp1Q2
				Me.App1Q3OptionYesNoControl = Value.optApp1Q3
				Me.App1Q4OptionYesNoControl = Value.optApp1Q4
				Me.App1Q5OptionYesNoControl = Value.optApp1Q5
				Me.App1Q6OptionYesNoControl = Value.optApp1Q6
				Me.App1Q7OptionYesNoControl = Value.optApp1Q7
				Me.App1Q8OptionYesNoControl = Value.optApp1Q8
				Me.App1Q9OptionYesNoControl = Value.optApp1Q9
				Me.App1Q10OptionYesNoControl = Value.optApp1Q10
				Me.App1Q11OptionYesNoControl = Value.optApp1Q11
				Me.App1Q12OptionYesNoControl = Value.optApp1Q12
				Me.App2Q1OptionYesNoControl = Value.optApp2Q1
				Me.App2Q2OptionYesNoControl = Value.optApp2Q2
				Me.App2Q3OptionYesNoControl = Value.optApp2Q3
				Me.App2Q4OptionYesNoControl = Value.optApp2Q4
				Me.App2Q5OptionYesNoControl = Value.optApp2Q5
				Me.App2Q6OptionYesNoControl = Value.optApp2Q6
				Me.App2Q7OptionYesNoControl = Value.optApp2Q7
				Me.App2Q8OptionYesNoControl = Value.optApp2Q8
				Me.App2Q9OptionYesNoControl = Value.optApp2Q9
				Me.App2Q10OptionYesNoControl = Value.optApp2Q10
				Me.App2Q11OptionYesNoControl = Value.optApp2Q11
				Me.App2Q12OptionYesNoControl = Value.optApp2Q12
			End Set
		End Property

	End Class
End Namespace
