' Runs the insurance needs screen for this namespace on top of the shared insurance needs
' controller, reusing the base screen's tab control but choosing which tabs appear from twelve
' yes/no questions per applicant. InitilizeScreen empties the tab control and adjusts layout.
' BindData then loads answers, reasons and priorities from ClientData's sales-related values and
' calls ShowInsuranceTabs, which adds or removes tabs, shows a reason box for each question
' answered "No" and turns mandatory validation on or off to match. Every question control's
' ValueChanged event runs ShowInsuranceTabs again, so the tab set follows each answer as it
' changes. SaveData writes the same keys back and copies fields between the two ASU controls
' before each one saves itself.
Namespace FactFindNew.Insurance.Pink
	''' <summary>
	''' Overrides the screen's set-up, binding, saving and ASU handling, and adds the
	''' question-driven tab logic; the base class owns the tab pages, the mandatory extender and
	''' ClientData used throughout.
	''' </summary>
	Public Class InsuranceNeedsController
		Inherits crm.FactFindNew.Insurance.InsuranceNeedsController

		''' <summary>
		''' Only forwards the needs object to the base constructor; event wiring happens later, when
		''' the control properties below are assigned.
		''' </summary>
		Friend Sub New(ByVal pobjInsuranceNeeds As InsuranceNeeds)
			MyBase.New(pobjInsuranceNeeds)
		End Sub

#Region " Windows Form Designer generated code "

		''' <summary>
		''' Unhooks every handler this class attached so the question controls and the ASU2 control
		''' no longer call back into a disposed controller.
		''' </summary>
		Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
			' DisposedValue keeps the unhooking to a single pass if Dispose is called more than
			' once.
			If Not Me.DisposedValue Then
				If disposing Then
					' These 24 removals mirror the AddHandler calls in the App1Q1 to App2Q12
					' property setters; a question control added later needs both lines.
					RemoveHandler Me.App1Q1OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App1Q2OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App1Q3OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App1Q4OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App1Q5OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App1Q6OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App1Q7OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App1Q8OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App1Q9OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App1Q10OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App1Q11OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App1Q12OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App2Q1OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App2Q2OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App2Q3OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App2Q4OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App2Q5OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App2Q6OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App2Q7OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App2Q8OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App2Q9OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App2Q10OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App2Q11OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler
					RemoveHandler Me.App2Q12OptionYesNoControl.ValueChanged, AddressOf AppQOptionYesNoValueChangedHandler

					' Detaches the ASU option handler that is overridden further down from
					' ASU2OptionYesNoControl.
					RemoveHandler Me.ASU2OptionYesNoControl.ValueChanged, AddressOf Me.ASUOptionYesNoValueChangedHandler
					' The ASU2 control may never have been assigned, and RemoveHandler on a
					' Nothing event source would throw, so it is checked first.
					If Not Me._objASU2Control Is Nothing Then
						RemoveHandler Me._objASU2Control.ASURequired, AddressOf Me.ASU2RequiredHandler
					End If

				End If
			End If
			' Called on every path so the base class can release its own resources, even when this
			' level has already run.
			MyBase.Dispose(disposing)
		End Sub

		''' <summary>
		''' Setter stores the control and subscribes its ASURequired event to ASU2RequiredHandler;
		''' this is the only subscription point, and Dispose reverses it through the backing field.
		''' </summary>
		Private Property ASU2Control() As ASU
			Get
				Return _objASU2Control
			End Get
			Set(ByVal Value As ASU)
				_objASU2Control = Value
				' Value is used unchecked, so assigning Nothing here would fail at AddHandler.
				AddHandler Value.ASURequired, AddressOf Me.ASU2RequiredHandler
			End Set
		End Property

		''' <summary>
		''' Tab page shown only while GlobalApp.Pink_chkIP is True; ShowInsuranceTabs adds, sizes
		''' and validates it.
		''' </summary>
		Private Property CR_IPTabPage() As TabPage
			Get
				Return _objCR_IPTabPage
			End Get
			Set(ByVal Value As TabPage)
				_objCR_IPTabPage = Value
			End Set
		End Property

		''' <summary>
		''' Tab page shown only while GlobalApp.Pink_chkGI is True, handled the same way as the IP
		''' tab.
		''' </summary>
		Private Property CR_GITabPage() As TabPage
			Get
				Return _objCR_GITabPage
			End Get
			Set(ByVal Value As TabPage)
				_objCR_GITabPage = Value
			End Set
		End Property

		''' <summary>
		''' Tab page added when question 12 is answered Yes by either applicant and GI is selected;
		''' it hosts the ASU2 control with its income protection part hidden.
		''' </summary>
		Private Property MPPITabPage() As TabPage
			Get
				Return _objMPPITabPage
			End Get
			Set(ByVal Value As TabPage)
				_objMPPITabPage = Value
			End Set
		End Property

		''' <summary>
		''' Label for the buyback question; InitilizeScreen hides it together with its yes/no
		''' control.
		''' </summary>
		Private Property CICBuyBackLabelControl() As Label
			Get
				Return Me._objCICBuyBackLabel
			End Get
			Set(ByVal Value As Label)
				_objCICBuyBackLabel = Value
			End Set
		End Property

		''' <summary>
		''' Repositioned by InitilizeScreen into the row freed by the hidden buyback question.
		''' </summary>
		Protected Property CICChildrenLabelControl() As Label
			Get
				Return Me._objCICChildrenLabel
			End Get
			Set(ByVal Value As Label)
				_objCICChildrenLabel = Value
			End Set
		End Property

		''' <summary>
		''' Second applicant's IP answers; enabled and made mandatory only when ClientData.isJoint
		''' is True.
		''' </summary>
		Private Property IPApp2Panel() As Panel
			Get
				Return Me._objIPApp2Panel
			End Get
			Set(ByVal Value As Panel)
				Me._objIPApp2Panel = Value
			End Set
		End Property

		''' <summary>
		''' Second applicant's GI answers, following the same joint-client rule as the IP panel.
		''' </summary>
		Private Property GIApp2Panel() As Panel
			Get
				Return Me._objGIApp2Panel
			End Get
			Set(ByVal Value As Panel)
				Me._objGIApp2Panel = Value
			End Set
		End Property

		''' <summary>
		''' First of 24 question properties, 12 per applicant; each setter stores the control and
		''' subscribes it to AppQOptionYesNoValueChangedHandler so any answer change re-runs
		''' ShowInsuranceTabs.
		''' </summary>
		Private Property App1Q1OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp1Q1OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp1Q1OptionYesNoControl = Value
				AddHandler Me._objApp1Q1OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App1Q2OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp1Q2OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp1Q2OptionYesNoControl = Value
				AddHandler Me._objApp1Q2OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App1Q3OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp1Q3OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp1Q3OptionYesNoControl = Value
				AddHandler Me._objApp1Q3OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App1Q4OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp1Q4OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp1Q4OptionYesNoControl = Value
				AddHandler Me._objApp1Q4OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App1Q5OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp1Q5OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp1Q5OptionYesNoControl = Value
				AddHandler Me._objApp1Q5OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App1Q6OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp1Q6OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp1Q6OptionYesNoControl = Value
				AddHandler Me._objApp1Q6OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App1Q7OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp1Q7OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp1Q7OptionYesNoControl = Value
				AddHandler Me._objApp1Q7OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App1Q8OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp1Q8OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp1Q8OptionYesNoControl = Value
				AddHandler Me._objApp1Q8OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App1Q9OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp1Q9OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp1Q9OptionYesNoControl = Value
				AddHandler Me._objApp1Q9OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App1Q10OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp1Q10OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp1Q10OptionYesNoControl = Value
				AddHandler Me._objApp1Q10OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App1Q11OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp1Q11OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp1Q11OptionYesNoControl = Value
				AddHandler Me._objApp1Q11OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App1Q12OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp1Q12OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp1Q12OptionYesNoControl = Value
				AddHandler Me._objApp1Q12OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		''' <summary>
		''' Second applicant's questions follow the same pattern; their values are stored under the
		''' "_2-" keys in BindData and SaveData.
		''' </summary>
		Private Property App2Q1OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp2Q1OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp2Q1OptionYesNoControl = Value
				AddHandler Me._objApp2Q1OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App2Q2OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp2Q2OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp2Q2OptionYesNoControl = Value
				AddHandler Me._objApp2Q2OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App2Q3OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp2Q3OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp2Q3OptionYesNoControl = Value
				AddHandler Me._objApp2Q3OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App2Q4OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp2Q4OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp2Q4OptionYesNoControl = Value
				AddHandler Me._objApp2Q4OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App2Q5OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp2Q5OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp2Q5OptionYesNoControl = Value
				AddHandler Me._objApp2Q5OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App2Q6OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp2Q6OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp2Q6OptionYesNoControl = Value
				AddHandler Me._objApp2Q6OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App2Q7OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp2Q7OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp2Q7OptionYesNoControl = Value
				AddHandler Me._objApp2Q7OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App2Q8OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp2Q8OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp2Q8OptionYesNoControl = Value
				AddHandler Me._objApp2Q8OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App2Q9OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp2Q9OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp2Q9OptionYesNoControl = Value
				AddHandler Me._objApp2Q9OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App2Q10OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp2Q10OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp2Q10OptionYesNoControl = Value
				AddHandler Me._objApp2Q10OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App2Q11OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp2Q11OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp2Q11OptionYesNoControl = Value
				AddHandler Me._objApp2Q11OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

		Private Property App2Q12OptionYesNoControl() As OptionYesNo
			Get
				Return Me._objApp2Q12OptionYesNoControl
			End Get
			Set(ByVal Value As OptionYesNo)
				Me._objApp2Q12OptionYesNoControl = Value
				AddHandler Me._objApp2Q12OptionYesNoControl.ValueChanged, AddressOf Me.AppQOptionYesNoValueChangedHandler
			End Set
		End Property

#End Region


		''' <summary>
		''' Raised by the ASU2 control when its required checkbox changes; bRequired drives both the
		''' checkbox's own mandatory flag and every control inside grpASU.
		''' </summary>
		Protected Sub ASU2RequiredHandler(ByVal bRequired As Boolean)

			' The checkbox is flagged against the whole ASU2 control so the validation result is
			' reported at that level.
			Me.MandatoryExtender.SetMandatoryStatus(Me._objASU2Control.chkASUreq, Me._objASU2Control, bRequired)
			' Turning bRequired off clears mandatory status on every field in the group, so an
			' unticked ASU section never blocks completion.
			Me.MandatoryExtender.SetAllControls(Me._objASU2Control.grpASU, bRequired)

			' The frequency label and combo are hidden again after each change, which keeps them
			' out of view even if the ASU control shows them while handling its own event.
			Me.ASU2Control.Label6.Visible = False
			Me.ASU2Control.cboASUfeq.Visible = False
			Me.ASU2Control.cboASUfeq.Enabled = False

			' Re-runs validation so the screen's completeness reflects the new mandatory set
			' straight away.
			Me.InsuranceNeedsControl.ControlValidating()
		End Sub

		''' <summary>
		''' Prepares layout once, before BindData; every tab is removed here and ShowInsuranceTabs
		''' later adds back only the ones the answers call for.
		''' </summary>
		Public Overrides Sub InitilizeScreen()
			' PHI controls are made non-mandatory before the page is removed, so hidden fields
			' cannot fail validation.
			Me.MandatoryExtender.SetAllControls(Me.PHITabPage, False)
			' Clear empties whatever the base screen added; AddInsuranceTab relies on pages being
			' absent so it can add them again.
			Me.InsuranceTabControl.TabPages.Remove(Me.PHITabPage)
			Me.InsuranceTabControl.TabPages.Clear()

			' Enlarged to hold the 850-high IP and GI pages set in ShowInsuranceTabs.
			Me.InsuranceTabControl.Size = New Size(672, 900)

			' Single-client cases leave the second applicant's questions disabled, which
			' ShowInsuranceTabs also uses to keep them non-mandatory.
			Me.IPApp2Panel.Enabled = ClientData.isJoint
			Me.GIApp2Panel.Enabled = ClientData.isJoint

			' Hidden and disabled together so the buyback answer is neither seen nor validated.
			Me.CICBuyBackLabelControl.Visible = False		'Buyback not applicable
			Me.CICBuyBackOptionYesNoControl.Visible = False
			Me.CICBuyBackOptionYesNoControl.Enabled = False

			' Moves the children question up to the 48 row left empty by the hidden buyback
			' question, label at x 0 and its yes/no control at x 200.
			Me.CICChildrenLabelControl.Location = New Point(0, 48)
			Me.CICChildrenOptionYesNoControl.Location = New Point(200, 48)

			' The reused ASU tab page is relabelled for this screen.
			Me.ASUTabPage.Text = "Income Protection"

			' The global flag makes the layout shift happen once per run; without it, every new
			' screen would move the same controls up another 64 pixels.
			If GlobalApp.PinkMoveBuild = False Then

				For Each DecControl As Control In Me.BuildingsContentsControl.TabBuild.Controls
					' Each control below the 48 line moves up by 64, so one at Y 112 ends at Y 48
					' and one at Y 200 ends at Y 136; controls at or above 48 keep their place.
					If DecControl.Location.Y > 48 Then DecControl.Location = New Point(DecControl.Location.X, DecControl.Location.Y - 64)

				Next
				' The explanatory label is placed absolutely at (16, 325), independent of the
				' shift above.
				Me.BuildingsContentsControl.lblPinkExplanatory.Location = New Point(16, 325)
				' Set after the loop so a later screen skips the shift.
				GlobalApp.PinkMoveBuild = True
			End If

		End Sub

		''' <summary>
		''' Loads every stored answer into the controls, then recomputes the tabs; the SetValue
		''' calls raise no callbacks that this method depends on, since ShowInsuranceTabs runs
		''' explicitly afterwards.
		''' </summary>
		Public Overrides Sub BindData()
			'Area 1
			Me.App1Q1OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_IP_1-1"))
			' Questions 1 to 9 of each applicant use "Pink_IP_<applicant>-<n>" keys, so App1Q2
			' reads "Pink_IP_1-2".
			Me.App1Q2OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_IP_1-2"))
			Me.App1Q3OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_IP_1-3"))
			Me.App1Q4OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_IP_1-4"))
			Me.App1Q5OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_IP_1-5"))
			Me.App1Q6OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_IP_1-6"))
			Me.App1Q7OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_IP_1-7"))
			Me.App1Q8OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_IP_1-8"))
			Me.App1Q9OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_IP_1-9"))

			' Questions 10 to 12 switch to GI keys and restart at 1, so App1Q10 reads
			' "Pink_GI_1-1" and App1Q12 reads "Pink_GI_1-3".
			Me.App1Q10OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_GI_1-1"))
			Me.App1Q11OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_GI_1-2"))
			Me.App1Q12OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_GI_1-3"))

			'Area 2
			Me.App2Q1OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_IP_2-1"))
			' The second applicant uses the same numbering with 2 in the key, for example App2Q5
			' reads "Pink_IP_2-5".
			Me.App2Q2OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_IP_2-2"))
			Me.App2Q3OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_IP_2-3"))
			Me.App2Q4OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_IP_2-4"))
			Me.App2Q5OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_IP_2-5"))
			Me.App2Q6OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_IP_2-6"))
			Me.App2Q7OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_IP_2-7"))
			Me.App2Q8OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_IP_2-8"))
			Me.App2Q9OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_IP_2-9"))

			' App2Q10 to App2Q12 map to "Pink_GI_2-1" through "Pink_GI_2-3".
			Me.App2Q10OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_GI_2-1"))
			Me.App2Q11OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_GI_2-2"))
			Me.App2Q12OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Pink_GI_2-3"))

			'-------------------------------------------------------------------------
			' Additional textboxes

			'"Reasons Required" texbox
			Me.InsuranceNeedsControl.txtReason1.Text = ClientData.GetSalesRelatedValue("Pink_IP_Reason_1")
			' Reason boxes are shared between both applicants: one box per question number, not
			' per applicant.
			Me.InsuranceNeedsControl.txtReason2.Text = ClientData.GetSalesRelatedValue("Pink_IP_Reason_2")
			Me.InsuranceNeedsControl.txtReason3.Text = ClientData.GetSalesRelatedValue("Pink_IP_Reason_3")
			Me.InsuranceNeedsControl.txtReason4.Text = ClientData.GetSalesRelatedValue("Pink_IP_Reason_4")
			Me.InsuranceNeedsControl.txtReason5.Text = ClientData.GetSalesRelatedValue("Pink_IP_Reason_5")
			Me.InsuranceNeedsControl.txtReason6.Text = ClientData.GetSalesRelatedValue("Pink_IP_Reason_6")
			Me.InsuranceNeedsControl.txtReason7.Text = ClientData.GetSalesRelatedValue("Pink_IP_Reason_7")
			Me.InsuranceNeedsControl.txtReason8.Text = ClientData.GetSalesRelatedValue("Pink_IP_Reason_8")
			Me.InsuranceNeedsControl.txtReason9.Text = ClientData.GetSalesRelatedValue("Pink_IP_Reason_9")
			' Reason boxes 10 to 12 use GI keys numbered 1 to 3, matching the question mapping
			' above.
			Me.InsuranceNeedsControl.txtReason10.Text = ClientData.GetSalesRelatedValue("Pink_GI_Reason_1")
			Me.InsuranceNeedsControl.txtReason11.Text = ClientData.GetSalesRelatedValue("Pink_GI_Reason_2")
			Me.InsuranceNeedsControl.txtReason12.Text = ClientData.GetSalesRelatedValue("Pink_GI_Reason_3")

			'Priority Boxes
			Me.InsuranceNeedsControl.cmbPriority1.Text = ClientData.GetSalesRelatedValue("Pink_IP_Priority_1")
			' Priority combos are filled through Text, so a stored value not in the list still
			' appears as typed.
			Me.InsuranceNeedsControl.cmbPriority2.Text = ClientData.GetSalesRelatedValue("Pink_IP_Priority_2")
			Me.InsuranceNeedsControl.cmbPriority3.Text = ClientData.GetSalesRelatedValue("Pink_IP_Priority_3")
			Me.InsuranceNeedsControl.cmbPriority4.Text = ClientData.GetSalesRelatedValue("Pink_IP_Priority_4")
			Me.InsuranceNeedsControl.cmbPriority5.Text = ClientData.GetSalesRelatedValue("Pink_IP_Priority_5")
			Me.InsuranceNeedsControl.cmbPriority6.Text = ClientData.GetSalesRelatedValue("Pink_IP_Priority_6")
			Me.InsuranceNeedsControl.cmbPriority7.Text = ClientData.GetSalesRelatedValue("Pink_IP_Priority_7")
			Me.InsuranceNeedsControl.cmbPriority8.Text = ClientData.GetSalesRelatedValue("Pink_IP_Priority_8")
			Me.InsuranceNeedsControl.cmbPriority9.Text = ClientData.GetSalesRelatedValue("Pink_IP_Priority_9")

			' Priorities 10 to 12 follow the same GI renumbering as reasons and answers.
			Me.InsuranceNeedsControl.cmbPriority10.Text = ClientData.GetSalesRelatedValue("Pink_GI_Priority_1")
			Me.InsuranceNeedsControl.cmbPriority11.Text = ClientData.GetSalesRelatedValue("Pink_GI_Priority_2")
			Me.InsuranceNeedsControl.cmbPriority12.Text = ClientData.GetSalesRelatedValue("Pink_GI_Priority_3")

			'-------------------------------------------------------------------------
			ShowInsuranceTabs()

			' ASU2 loads after the tabs are computed, so ShowInsuranceTabs' earlier settings on
			' its controls are followed by the stored data.
			Me.ASU2Control.LoadData(ClientData)

			' LoadData may show the frequency controls again, so they are hidden once more after
			' it.
			Me.ASU2Control.Label6.Visible = False
			Me.ASU2Control.cboASUfeq.Visible = False
			Me.ASU2Control.cboASUfeq.Enabled = False

		End Sub


		''' <summary>
		''' Writes every answer back under the keys used by BindData, then syncs and saves both ASU
		''' controls; changing a key in one method without the other would lose data on reload.
		''' </summary>
		Public Overrides Sub SaveData()
			' Base data is saved first, so any value this method also writes ends up with this
			' class's value.
			MyBase.SaveData()
			'------------------------------------------
			'Area 1
			ClientData.SetSalesRelatedValue("Pink_IP_1-1", Me.App1Q1OptionYesNoControl.GetValueString)
			' GetValueString gives the text form of each answer, the same form ShowInsuranceTabs
			' compares with "Yes" and "No".
			ClientData.SetSalesRelatedValue("Pink_IP_1-2", Me.App1Q2OptionYesNoControl.GetValueString)
			ClientData.SetSalesRelatedValue("Pink_IP_1-3", Me.App1Q3OptionYesNoControl.GetValueString)
			ClientData.SetSalesRelatedValue("Pink_IP_1-4", Me.App1Q4OptionYesNoControl.GetValueString)
			ClientData.SetSalesRelatedValue("Pink_IP_1-5", Me.App1Q5OptionYesNoControl.GetValueString)
			ClientData.SetSalesRelatedValue("Pink_IP_1-6", Me.App1Q6OptionYesNoControl.GetValueString)
			ClientData.SetSalesRelatedValue("Pink_IP_1-7", Me.App1Q7OptionYesNoControl.GetValueString)
			ClientData.SetSalesRelatedValue("Pink_IP_1-8", Me.App1Q8OptionYesNoControl.GetValueString)
			ClientData.SetSalesRelatedValue("Pink_IP_1-9", Me.App1Q9OptionYesNoControl.GetValueString)

			' Questions 10 to 12 go to "Pink_GI_1-1" to "Pink_GI_1-3", mirroring BindData.
			ClientData.SetSalesRelatedValue("Pink_GI_1-1", Me.App1Q10OptionYesNoControl.GetValueString)
			ClientData.SetSalesRelatedValue("Pink_GI_1-2", Me.App1Q11OptionYesNoControl.GetValueString)
			ClientData.SetSalesRelatedValue("Pink_GI_1-3", Me.App1Q12OptionYesNoControl.GetValueString)

			'Area 2
			ClientData.SetSalesRelatedValue("Pink_IP_2-1", Me.App2Q1OptionYesNoControl.GetValueString)
			' Second applicant's answers are saved even when the panel is disabled, storing
			' whatever the controls hold.
			ClientData.SetSalesRelatedValue("Pink_IP_2-2", Me.App2Q2OptionYesNoControl.GetValueString)
			ClientData.SetSalesRelatedValue("Pink_IP_2-3", Me.App2Q3OptionYesNoControl.GetValueString)
			ClientData.SetSalesRelatedValue("Pink_IP_2-4", Me.App2Q4OptionYesNoControl.GetValueString)
			ClientData.SetSalesRelatedValue("Pink_IP_2-5", Me.App2Q5OptionYesNoControl.GetValueString)
			ClientData.SetSalesRelatedValue("Pink_IP_2-6", Me.App2Q6OptionYesNoControl.GetValueString)
			ClientData.SetSalesRelatedValue("Pink_IP_2-7", Me.App2Q7OptionYesNoControl.GetValueString)
			ClientData.SetSalesRelatedValue("Pink_IP_2-8", Me.App2Q8OptionYesNoControl.GetValueString)
			ClientData.SetSalesRelatedValue("Pink_IP_2-9", Me.App2Q9OptionYesNoControl.GetValueString)

			' Second applicant's GI answers use the "Pink_GI_2-" keys.
			ClientData.SetSalesRelatedValue("Pink_GI_2-1", Me.App2Q10OptionYesNoControl.GetValueString)
			ClientData.SetSalesRelatedValue("Pink_GI_2-2", Me.App2Q11OptionYesNoControl.GetValueString)
			ClientData.SetSalesRelatedValue("Pink_GI_2-3", Me.App2Q12OptionYesNoControl.GetValueString)

			'---------------------------------
			'"Reasons Required" texbox
			ClientData.SetSalesRelatedValue("Pink_IP_Reason_1", Me.InsuranceNeedsControl.txtReason1.Text)
			' Reason text is saved whether or not its box is visible, so a hidden reason keeps its
			' last text.
			ClientData.SetSalesRelatedValue("Pink_IP_Reason_2", Me.InsuranceNeedsControl.txtReason2.Text)
			ClientData.SetSalesRelatedValue("Pink_IP_Reason_3", Me.InsuranceNeedsControl.txtReason3.Text)
			ClientData.SetSalesRelatedValue("Pink_IP_Reason_4", Me.InsuranceNeedsControl.txtReason4.Text)
			ClientData.SetSalesRelatedValue("Pink_IP_Reason_5", Me.InsuranceNeedsControl.txtReason5.Text)
			ClientData.SetSalesRelatedValue("Pink_IP_Reason_6", Me.InsuranceNeedsControl.txtReason6.Text)
			ClientData.SetSalesRelatedValue("Pink_IP_Reason_7", Me.InsuranceNeedsControl.txtReason7.Text)
			ClientData.SetSalesRelatedValue("Pink_IP_Reason_8", Me.InsuranceNeedsControl.txtReason8.Text)
			ClientData.SetSalesRelatedValue("Pink_IP_Reason_9", Me.InsuranceNeedsControl.txtReason9.Text)
			' Reason boxes 10 to 12 go to the GI reason keys 1 to 3.
			ClientData.SetSalesRelatedValue("Pink_GI_Reason_1", Me.InsuranceNeedsControl.txtReason10.Text)
			ClientData.SetSalesRelatedValue("Pink_GI_Reason_2", Me.InsuranceNeedsControl.txtReason11.Text)
			ClientData.SetSalesRelatedValue("Pink_GI_Reason_3", Me.InsuranceNeedsControl.txtReason12.Text)

			'Priority Boxes
			ClientData.SetSalesRelatedValue("Pink_IP_Priority_1", Me.InsuranceNeedsControl.cmbPriority1.Text)
			' Priority text is saved exactly as shown in each combo.
			ClientData.SetSalesRelatedValue("Pink_IP_Priority_2", Me.InsuranceNeedsControl.cmbPriority2.Text)
			ClientData.SetSalesRelatedValue("Pink_IP_Priority_3", Me.InsuranceNeedsControl.cmbPriority3.Text)
			ClientData.SetSalesRelatedValue("Pink_IP_Priority_4", Me.InsuranceNeedsControl.cmbPriority4.Text)
			ClientData.SetSalesRelatedValue("Pink_IP_Priority_5", Me.InsuranceNeedsControl.cmbPriority5.Text)
			ClientData.SetSalesRelatedValue("Pink_IP_Priority_6", Me.InsuranceNeedsControl.cmbPriority6.Text)
			ClientData.SetSalesRelatedValue("Pink_IP_Priority_7", Me.InsuranceNeedsControl.cmbPriority7.Text)
			ClientData.SetSalesRelatedValue("Pink_IP_Priority_8", Me.InsuranceNeedsControl.cmbPriority8.Text)
			ClientData.SetSalesRelatedValue("Pink_IP_Priority_9", Me.InsuranceNeedsControl.cmbPriority9.Text)
			' Priorities 10 to 12 go to the GI priority keys 1 to 3.
			ClientData.SetSalesRelatedValue("Pink_GI_Priority_1", Me.InsuranceNeedsControl.cmbPriority10.Text)
			ClientData.SetSalesRelatedValue("Pink_GI_Priority_2", Me.InsuranceNeedsControl.cmbPriority11.Text)
			ClientData.SetSalesRelatedValue("Pink_GI_Priority_3", Me.InsuranceNeedsControl.cmbPriority12.Text)

			'---------------------------------

			'Grab values from CP tab into asu1's hidden controls
			Me.ASU1Control.chkASUreq.Checked = Me.ASU2Control.chkASUreq.Checked
			' ASU fields entered on the ASU2 control are copied into ASU1, whose ASU group
			' ShowInsuranceTabs hides, so both controls hold the same ASU values before either
			' saves.
			Me.ASU1Control.cboASUtype.Text = Me.ASU2Control.cboASUtype.Text
			Me.ASU1Control.numASUbenefit.Text = Me.ASU2Control.numASUbenefit.Text
			Me.ASU1Control.numApp1Percent.Text = Me.ASU2Control.numApp1Percent.Text
			Me.ASU1Control.cboASUfeq.Text = Me.ASU2Control.cboASUfeq.Text
			Me.ASU1Control.numASUterm.Text = Me.ASU2Control.numASUterm.Text

			' The opposite direction: income protection fields entered on ASU1 are copied into
			' ASU2, whose income protection group is hidden on the MPPI tab.
			Me.ASU2Control.chkIncomeProtReq.Checked = Me.ASU1Control.chkIncomeProtReq.Checked
			Me.ASU2Control.cboIPfor.Text = Me.ASU1Control.cboIPfor.Text
			' The yes/no control takes the other control's Text, so both must share the same text
			' form of the answer.
			Me.ASU2Control.optIPrecIncome.SetValue(Me.ASU1Control.optIPrecIncome.Text)
			Me.ASU2Control.txtIPHowLong.Text = Me.ASU1Control.txtIPHowLong.Text
			Me.ASU2Control.txtIPSource.Text = Me.ASU1Control.txtIPSource.Text
			Me.ASU2Control.numIPPercReq.Text = Me.ASU1Control.numIPPercReq.Text
			Me.ASU2Control.numIPYears.Text = Me.ASU1Control.numIPYears.Text

			' Saving comes after both copy blocks; saving either control first would store values
			' before the sync.
			Me.ASU1Control.SaveData()
			Me.ASU2Control.SaveData()

		End Sub

		''' <summary>
		''' Rebuilds the tab set from the current answers: IP and GI tabs follow the global
		''' selections, the Life, CIC, ASU, MPPI and buildings/contents tabs follow particular Yes
		''' answers, and each tab's mandatory status is set together with its visibility.
		''' </summary>
		Private Sub ShowInsuranceTabs()
			' Stays True in this method, so every flag below reduces to the matching Pink_chkIP or
			' Pink_chkGI selection.
			Dim LifeValid As Boolean = True
			Dim showCIC As Boolean = False
			Dim showGI1 As Boolean = False
			Dim showASU As Boolean = False

			' bLife is driven by questions 1 and 3; bGI is driven by question 12 only.
			Dim bLife As Boolean = False
			Dim bGI As Boolean = False  ' GI2

			' Left False by default and set only from questions 10 and 11 below.
			Dim bBuildings As Boolean
			Dim bContents As Boolean

			' The IP page is made mandatory as a whole, then the second-applicant panel is
			' narrowed to joint clients only.
			If GlobalApp.Pink_chkIP = True Then
				Me.AddInsuranceTab(Me.CR_IPTabPage)
				Me.CR_IPTabPage.Size = New Size(664, 850)
				Me.MandatoryExtender.SetAllControls(Me.CR_IPTabPage, True)
				' Runs after the page-wide call so a single client's disabled panel ends up
				' non-mandatory.
				Me.MandatoryExtender.SetAllControls(Me.IPApp2Panel, ClientData.isJoint)
			Else
				Me.MandatoryExtender.SetAllControls(Me.CR_IPTabPage, False)
				Me.RemoveInsuranceTab(Me.CR_IPTabPage)
			End If

			' Same rule for the GI page and its second-applicant panel.
			If GlobalApp.Pink_chkGI = True Then
				Me.AddInsuranceTab(Me.CR_GITabPage)
				Me.CR_GITabPage.Size = New Size(664, 850)
				Me.MandatoryExtender.SetAllControls(Me.CR_GITabPage, True)
				Me.MandatoryExtender.SetAllControls(Me.GIApp2Panel, ClientData.isJoint)
			Else
				Me.MandatoryExtender.SetAllControls(Me.CR_GITabPage, False)
				Me.RemoveInsuranceTab(Me.CR_GITabPage)
			End If

			'Show life insurance if any life questions == yes
			If Me.InsuranceNeedsControl.optApp1Q1.GetValueString = "Yes" Or Me.InsuranceNeedsControl.optApp2Q1.GetValueString = "Yes" Then
				' Either applicant answering Yes is enough; with IP not selected the flag stays
				' False and the Life tab is removed.
				bLife = GlobalApp.Pink_chkIP And LifeValid
			End If

			' A reason box is shown whenever either applicant says No, even if the other says Yes;
			' with App1 Yes and App2 No the Life flag is set and reason 1 is shown.
			If Me.InsuranceNeedsControl.optApp1Q1.GetValueString = "No" Or Me.InsuranceNeedsControl.optApp2Q1.GetValueString = "No" Then
				Me.InsuranceNeedsControl.txtReason1.Visible = True
				Me.InsuranceNeedsControl.lblReason1.Visible = True
				Me.InsuranceNeedsControl.txtReason1.Enabled = True
			Else
				Me.InsuranceNeedsControl.txtReason1.Visible = False
				Me.InsuranceNeedsControl.lblReason1.Visible = False
				Me.InsuranceNeedsControl.txtReason1.Enabled = False
			End If

			If Me.InsuranceNeedsControl.optApp1Q2.GetValueString = "Yes" Or Me.InsuranceNeedsControl.optApp2Q2.GetValueString = "Yes" Then
			End If

			If Me.InsuranceNeedsControl.optApp1Q2.GetValueString = "No" Or Me.InsuranceNeedsControl.optApp2Q2.GetValueString = "No" Then
				Me.InsuranceNeedsControl.txtReason2.Visible = True
				Me.InsuranceNeedsControl.lblReason2.Visible = True
				Me.InsuranceNeedsControl.txtReason2.Enabled = True
			Else
				Me.InsuranceNeedsControl.txtReason2.Visible = False
				Me.InsuranceNeedsControl.lblReason2.Visible = False
				Me.InsuranceNeedsControl.txtReason2.Enabled = False
			End If

			' Question 3 sets the same Life flag as question 1; since both assign the same value,
			' the result is the same as an OR of the two.
			If Me.InsuranceNeedsControl.optApp1Q3.GetValueString = "Yes" Or Me.InsuranceNeedsControl.optApp2Q3.GetValueString = "Yes" Then
				bLife = GlobalApp.Pink_chkIP And LifeValid
			End If

			If Me.InsuranceNeedsControl.optApp1Q3.GetValueString = "No" Or Me.InsuranceNeedsControl.optApp2Q3.GetValueString = "No" Then
				Me.InsuranceNeedsControl.txtReason3.Visible = True
				Me.InsuranceNeedsControl.lblReason3.Visible = True
				Me.InsuranceNeedsControl.txtReason3.Enabled = True
			Else
				Me.InsuranceNeedsControl.txtReason3.Visible = False
				Me.InsuranceNeedsControl.lblReason3.Visible = False
				Me.InsuranceNeedsControl.txtReason3.Enabled = False
			End If

			'Show CIC if any CIC questions == yes
			If Me.InsuranceNeedsControl.optApp1Q4.GetValueString = "Yes" Or Me.InsuranceNeedsControl.optApp2Q4.GetValueString = "Yes" Then
				' Questions 4 and 8 both drive the CIC tab.
				showCIC = GlobalApp.Pink_chkIP And LifeValid
			End If

			If Me.InsuranceNeedsControl.optApp1Q4.GetValueString = "No" Or Me.InsuranceNeedsControl.optApp2Q4.GetValueString = "No" Then
				Me.InsuranceNeedsControl.txtReason4.Visible = True
				Me.InsuranceNeedsControl.lblReason4.Visible = True
				Me.InsuranceNeedsControl.txtReason4.Enabled = True
			Else
				Me.InsuranceNeedsControl.txtReason4.Visible = False
				Me.InsuranceNeedsControl.lblReason4.Visible = False
				Me.InsuranceNeedsControl.txtReason4.Enabled = False
			End If

			'Show ASU if any ASU questions == yes
			If Me.InsuranceNeedsControl.optApp1Q5.GetValueString = "Yes" Or Me.InsuranceNeedsControl.optApp2Q5.GetValueString = "Yes" Then
				' Questions 5, 6 and 7 all drive the ASU tab; any Yes among them shows it.
				showASU = GlobalApp.Pink_chkIP And LifeValid
			End If

			If Me.InsuranceNeedsControl.optApp1Q5.GetValueString = "No" Or Me.InsuranceNeedsControl.optApp2Q5.GetValueString = "No" Then
				Me.InsuranceNeedsControl.txtReason5.Visible = True
				Me.InsuranceNeedsControl.lblReason5.Visible = True
				Me.InsuranceNeedsControl.txtReason5.Enabled = True
			Else
				Me.InsuranceNeedsControl.txtReason5.Visible = False
				Me.InsuranceNeedsControl.lblReason5.Visible = False
				Me.InsuranceNeedsControl.txtReason5.Enabled = False
			End If

			If Me.InsuranceNeedsControl.optApp1Q6.GetValueString = "Yes" Or Me.InsuranceNeedsControl.optApp2Q6.GetValueString = "Yes" Then
				' Assigning the same expression again keeps the flag True once an earlier question
				' set it.
				showASU = GlobalApp.Pink_chkIP And LifeValid
			End If

			If Me.InsuranceNeedsControl.optApp1Q6.GetValueString = "No" Or Me.InsuranceNeedsControl.optApp2Q6.GetValueString = "No" Then
				Me.InsuranceNeedsControl.txtReason6.Visible = True
				Me.InsuranceNeedsControl.lblReason6.Visible = True
				Me.InsuranceNeedsControl.txtReason6.Enabled = True
			Else
				Me.InsuranceNeedsControl.txtReason6.Visible = False
				Me.InsuranceNeedsControl.lblReason6.Visible = False
				Me.InsuranceNeedsControl.txtReason6.Enabled = False
			End If

			'Show ASU if any ASU questions == yes
			If Me.InsuranceNeedsControl.optApp1Q7.GetValueString = "Yes" Or Me.InsuranceNeedsControl.optApp2Q7.GetValueString = "Yes" Then
				showASU = GlobalApp.Pink_chkIP And LifeValid
			End If

			If Me.InsuranceNeedsControl.optApp1Q7.GetValueString = "No" Or Me.InsuranceNeedsControl.optApp2Q7.GetValueString = "No" Then
				Me.InsuranceNeedsControl.txtReason7.Visible = True
				Me.InsuranceNeedsControl.lblReason7.Visible = True
				Me.InsuranceNeedsControl.txtReason7.Enabled = True
			Else
				Me.InsuranceNeedsControl.txtReason7.Visible = False
				Me.InsuranceNeedsControl.lblReason7.Visible = False
				Me.InsuranceNeedsControl.txtReason7.Enabled = False
			End If

			'Show CIC if any CIC questions == yes
			If Me.InsuranceNeedsControl.optApp1Q8.GetValueString = "Yes" Or Me.InsuranceNeedsControl.optApp2Q8.GetValueString = "Yes" Then
				' Second CIC trigger; its assignment gives the same value as question 4's.
				showCIC = GlobalApp.Pink_chkIP And LifeValid
			End If

			If Me.InsuranceNeedsControl.optApp1Q8.GetValueString = "No" Or Me.InsuranceNeedsControl.optApp2Q8.GetValueString = "No" Then
				Me.InsuranceNeedsControl.txtReason8.Visible = True
				Me.InsuranceNeedsControl.lblReason8.Visible = True
				Me.InsuranceNeedsControl.txtReason8.Enabled = True
			Else
				Me.InsuranceNeedsControl.txtReason8.Visible = False
				Me.InsuranceNeedsControl.lblReason8.Visible = False
				Me.InsuranceNeedsControl.txtReason8.Enabled = False
			End If

			If Me.InsuranceNeedsControl.optApp1Q9.GetValueString = "Yes" Or Me.InsuranceNeedsControl.optApp2Q9.GetValueString = "Yes" Then
			End If

			' Question 9 only controls its reason box; no tab depends on it.
			If Me.InsuranceNeedsControl.optApp1Q9.GetValueString = "No" Or Me.InsuranceNeedsControl.optApp2Q9.GetValueString = "No" Then
				Me.InsuranceNeedsControl.txtReason9.Visible = True
				Me.InsuranceNeedsControl.lblReason9.Visible = True
				Me.InsuranceNeedsControl.txtReason9.Enabled = True
			Else
				Me.InsuranceNeedsControl.txtReason9.Visible = False
				Me.InsuranceNeedsControl.lblReason9.Visible = False
				Me.InsuranceNeedsControl.txtReason9.Enabled = False
			End If

			' Questions 10 and 11 drive the buildings/contents tab, based on the GI selection
			' rather than IP.
			If Me.InsuranceNeedsControl.optApp1Q10.GetValueString = "Yes" Or Me.InsuranceNeedsControl.optApp2Q10.GetValueString = "Yes" Then
				showGI1 = GlobalApp.Pink_chkGI And LifeValid
			End If

			If Me.InsuranceNeedsControl.optApp1Q10.GetValueString = "No" Or Me.InsuranceNeedsControl.optApp2Q10.GetValueString = "No" Then
				Me.InsuranceNeedsControl.txtReason10.Visible = True
				Me.InsuranceNeedsControl.lblReason10.Visible = True
				Me.InsuranceNeedsControl.txtReason10.Enabled = True
			Else
				Me.InsuranceNeedsControl.txtReason10.Visible = False
				Me.InsuranceNeedsControl.lblReason10.Visible = False
				Me.InsuranceNeedsControl.txtReason10.Enabled = False
			End If

			If Me.InsuranceNeedsControl.optApp1Q11.GetValueString = "Yes" Or Me.InsuranceNeedsControl.optApp2Q11.GetValueString = "Yes" Then
				showGI1 = GlobalApp.Pink_chkGI And LifeValid
			End If
			If Me.InsuranceNeedsControl.optApp1Q11.GetValueString = "No" Or Me.InsuranceNeedsControl.optApp2Q11.GetValueString = "No" Then
				Me.InsuranceNeedsControl.txtReason11.Visible = True
				Me.InsuranceNeedsControl.lblReason11.Visible = True
				Me.InsuranceNeedsControl.txtReason11.Enabled = True
			Else
				Me.InsuranceNeedsControl.txtReason11.Visible = False
				Me.InsuranceNeedsControl.lblReason11.Visible = False
				Me.InsuranceNeedsControl.txtReason11.Enabled = False
			End If

			If Me.InsuranceNeedsControl.optApp1Q12.GetValueString = "Yes" Or Me.InsuranceNeedsControl.optApp2Q12.GetValueString = "Yes" Then
				' Question 12 is the only source for the MPPI tab.
				bGI = GlobalApp.Pink_chkGI And LifeValid
			End If

			If Me.InsuranceNeedsControl.optApp1Q12.GetValueString = "No" Or Me.InsuranceNeedsControl.optApp2Q12.GetValueString = "No" Then
				Me.InsuranceNeedsControl.txtReason12.Visible = True
				Me.InsuranceNeedsControl.lblReason12.Visible = True
				Me.InsuranceNeedsControl.txtReason12.Enabled = True
			Else
				Me.InsuranceNeedsControl.txtReason12.Visible = False
				Me.InsuranceNeedsControl.lblReason12.Visible = False
				Me.InsuranceNeedsControl.txtReason12.Enabled = False
			End If

			' Visibility and mandatory status are switched together so a removed tab never leaves
			' required fields behind.
			If bLife Then
				Me.AddInsuranceTab(Me.LifeTabPage)
				Me.MandatoryExtender.SetAllControls(Me.LifeTabPage, True)
			Else
				Me.RemoveInsuranceTab(Me.LifeTabPage)
				Me.MandatoryExtender.SetAllControls(Me.LifeTabPage, False)
			End If

			' CIC sets mandatory status before adding the tab, the reverse of the Life block; the
			' end state is the same.
			If showCIC Then
				Me.MandatoryExtender.SetAllControls(Me.CICTabPage, True)
				Me.AddInsuranceTab(Me.CICTabPage)
			Else
				Me.MandatoryExtender.SetAllControls(Me.CICTabPage, False)
				Me.RemoveInsuranceTab(Me.CICTabPage)
			End If

			' The ASU tab shows only ASU1's income protection part; its ASU group and required
			' checkbox are hidden, and their values come from ASU2 in SaveData.
			If showASU Then
				Me.AddInsuranceTab(ASUTabPage)

				' Hidden before LoadData so loaded ASU values do not appear here.
				Me.ASU1Control.grpASU.Visible = False
				Me.ASU1Control.grpASU.Enabled = False
				Me.ASU1Control.chkASUreq.Enabled = False
				Me.ASU1Control.chkASUreq.Visible = False

				' Reloads ASU1 from ClientData each time this method runs, which includes every
				' answer change.
				Me.ASU1Control.LoadData(ClientData)
				Me.MandatoryExtender.SetAllControls(Me.ASUTabPage, True)

				' Income protection is mandatory only while its checkbox is ticked, even though
				' the whole page was just made mandatory.
				Me.MandatoryExtender.SetMandatoryStatus(Me.ASU1Control.chkIncomeProtReq, Me.ASU1Control, Me.ASU1Control.chkIncomeProtReq.Checked)
				Me.MandatoryExtender.SetMandatoryStatus(Me.ASU1Control.cboASUfeq, Me.ASU1Control.grpASU, False)    ' removes validation on this control

			Else
				Me.RemoveInsuranceTab(Me.ASUTabPage)
				Me.MandatoryExtender.SetAllControls(Me.ASUTabPage, False)
			End If

			' Pink_chkGI is already part of bGI, so this condition matches bGI alone.
			If bGI And GlobalApp.Pink_chkGI Then
				Me.AddInsuranceTab(Me.MPPITabPage)

				' On the MPPI tab the ASU2 control shows only its ASU part; income protection is
				' unticked and hidden so it is neither saved as required nor validated there.
				Me.ASU2Control.chkIncomeProtReq.Checked = False
				Me.ASU2Control.chkIncomeProtReq.Visible = False
				Me.ASU2Control.chkIncomeProtReq.Enabled = False

				Me.ASU2Control.grpIncomeProt.Visible = False
				Me.ASU2Control.grpIncomeProt.Enabled = False

				' Makes the page mandatory, then narrows the ASU group to the current state of its
				' required checkbox.
				Me.MandatoryExtender.SetAllControls(Me.MPPITabPage, True)
				Me.MandatoryExtender.SetMandatoryStatus(Me._objASU2Control.chkASUreq, Me._objASU2Control, Me._objASU2Control.chkASUreq.Checked)
			Else
				Me.RemoveInsuranceTab(Me.MPPITabPage)
				Me.MandatoryExtender.SetAllControls(Me.MPPITabPage, False)
			End If

			' ------------------------------------------------------------------
			' Buildings Contents tab - is displayed if any of bldg/content/pinkGI
			' questions are YES.
			' ------------------------------------------------------------------
			bBuildings = Me.InsuranceNeedsControl.optApp1Q10.GetValue
			' Contents is taken from the first applicant's question 11 answer; buildings from
			' question 10 on the line above.
			If Me.InsuranceNeedsControl.optApp1Q11.GetValue Then
				bContents = True
			End If
			' The second applicant counts only when that control is enabled and answered, so an
			' unanswered or single-client case leaves the first applicant's result unchanged.
			If Me.InsuranceNeedsControl.optApp2Q10.Enabled And Not Me.InsuranceNeedsControl.optApp2Q10.IsNull Then
				If Me.InsuranceNeedsControl.optApp2Q10.GetValue Then
					bBuildings = True
				End If
			End If
			If Me.InsuranceNeedsControl.optApp2Q11.Enabled And Not Me.InsuranceNeedsControl.optApp2Q11.IsNull Then
				If Me.InsuranceNeedsControl.optApp2Q11.GetValue Then
					bContents = True
				End If
			End If

			' Dont display bldg/content tab if top level GI questions not answered
			If GlobalApp.Pink_chkGI = False Then
				' With GI not selected, all three flags are cleared no matter what was answered.
				showGI1 = False
				bBuildings = False
				bContents = False
			End If

			' The tab follows showGI1, while the buildings and contents sections below follow the
			' raw answers, so the tab can be removed while its sections keep their flags.
			If showGI1 Then
				Me.AddInsuranceTab(Me.BCTabPage)
			Else
				Me.RemoveInsuranceTab(Me.BCTabPage)
			End If

			' Data is reloaded each time either section is wanted.
			If bBuildings Or bContents Then
				Me.BuildingsContentsControl.LoadData(ClientData)
				' Removing before adding keeps exactly one subscription, since this method runs on
				' every answer change.
				RemoveHandler Me.BuildingsContentsControl.FactFindControlValidating, AddressOf BCControlValidating
				AddHandler Me.BuildingsContentsControl.FactFindControlValidating, AddressOf BCControlValidating
			Else
				' Removing a handler that was never added has no effect, so this is harmless when
				' nothing is attached.
				RemoveHandler Me.BuildingsContentsControl.FactFindControlValidating, AddressOf BCControlValidating
			End If

			' Each section is shown independently: with buildings Yes and contents No only the
			' buildings section appears.
			Me.BuildingsContentsControl.ShowBuildings = bBuildings
			Me.BuildingsContentsControl.ShowContents = bContents

			' Validation covers the whole control when either section is shown, and none of it
			' otherwise.
			Me.MandatoryExtender.SetAllControls(Me.BuildingsContentsControl, bBuildings Or bContents)

			' Re-validates after all mandatory changes so the screen state matches the new tab
			' set.
			Me.InsuranceNeedsControl.ControlValidating()

		End Sub

		Private Sub AddInsuranceTab(ByVal pobjInsuranceTabPage As TabPage)
			'IF the page is not in the Tab Pages collection then we need to add it.
			If Me.InsuranceTabControl.TabPages.IndexOf(pobjInsuranceTabPage) = -1 Then
				' Checking the index first means repeated calls never add the same page twice; new
				' pages go to the end, so tab order follows the order of the calls.
				Me.InsuranceTabControl.TabPages.Add(pobjInsuranceTabPage)
			End If
		End Sub

		Private Sub RemoveInsuranceTab(ByVal pobjInsuranceTabPage As TabPage)
			' If the page is in the Tab Pages collection then we need to remove it.
			If Me.InsuranceTabControl.TabPages.IndexOf(pobjInsuranceTabPage) <> -1 Then
				' Removal is skipped when the page is absent, so it can be called for tabs never
				' shown.
				Me.InsuranceTabControl.TabPages.Remove(pobjInsuranceTabPage)
			End If
		End Sub

		''' <summary>
		''' Replaces the base reaction to the ASU yes/no answer: the PHI page stays hidden and
		''' ASU2's required checkbox decides whether its fields are mandatory.
		''' </summary>
		Friend Overrides Sub ASUOptionYesNoValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
			' PHI page was removed in InitilizeScreen; hiding it keeps it from showing if the base
			' class touches it.
			MyBase.PHITabPage.Visible = False
			' Mandatory status follows the checkbox's current state, the same rule as in
			' ShowInsuranceTabs and ASU2RequiredHandler.
			Me.MandatoryExtender.SetMandatoryStatus(Me._objASU2Control.chkASUreq, Me._objASU2Control, Me._objASU2Control.chkASUreq.Checked)

			Me.ASU2Control.Label6.Visible = False
			Me.ASU2Control.cboASUfeq.Visible = False
			Me.ASU2Control.cboASUfeq.Enabled = False

			' Re-validates so the new mandatory state counts at once.
			Me.InsuranceNeedsControl.ControlValidating()
		End Sub

		''' <summary>
		''' Shared by all 24 question controls; the sender and value are unused because
		''' ShowInsuranceTabs re-reads every answer.
		''' </summary>
		Private Sub AppQOptionYesNoValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
			ShowInsuranceTabs()
		End Sub

		''' <summary>
		''' Completeness is left to the base class, which relies on the mandatory flags set in this
		''' class.
		''' </summary>
		Friend Overrides Function IsComplete() As Boolean
			Return MyBase.IsComplete

		End Function

	End Class

End Namespace
