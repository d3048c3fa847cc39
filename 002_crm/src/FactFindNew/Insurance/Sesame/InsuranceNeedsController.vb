' Drives the insurance-needs screen of a fact find for one or two applicants. It wires the life
' term, critical illness, income protection, PPI and buildings-and-contents controls to this
' controller, and fills them from ClientData sales-related values and Client1DataRow in BindData
' and BindDataCommon. SaveData writes them back under the same keys. Health and smoker answers
' appear on both the life and critical illness controls. Their ValueChanged handlers call
' ForceFieldChange, and BindField copies the value to the other copy while Binding mutes the
' handlers. Each quote button saves data, builds a ClientInformation request and passes it to
' GlobalApp.ExecuteIntegration.
Imports System.Windows.Forms
Imports GalnoRix.Intergration
Imports crmLinks


Namespace FactFindNew.Insurance.Sesame

    ''' <summary>
    ''' Overrides the base insurance-needs controller with its own product controls, storage keys
    ''' and quote requests. The base class supplies ClientData, the top-level yes/no controls,
    ''' TabCheck, ForceFieldChange, MandatoryExtender and the GetClientInfo helpers used throughout.
    ''' All product-control properties must be assigned before InitilizeScreen, the bind methods or
    ''' SaveData run, since those dereference them without checks.
    ''' </summary>
    Public Class InsuranceNeedsController
        Inherits crm.FactFindNew.Insurance.InsuranceNeedsController

        ''' <summary>
        ''' Last loan term received through BindField with FieldBinding.LoanTerm. It stays
        ''' String.Empty until such a call arrives, and GetNewMortgageTerm hands the current value
        ''' to whoever raises InsuranceNeedsControl.GetNewMortgageTerm.
        ''' </summary>
        Private mNewMortgageTerm As String = String.Empty
        ''' <summary>
        ''' Passes the insurance-needs object to the base constructor and starts with Binding off,
        ''' so the first user change to a health or smoker option is forwarded through
        ''' ForceFieldChange.
        ''' </summary>
        Friend Sub New(ByVal pobjInsuranceNeeds As InsuranceNeeds)
            MyBase.New(pobjInsuranceNeeds)
            Binding = False
        End Sub

        ''' <summary>
        ''' Calls the base Dispose first. Then, while DisposedValue is False and disposing is True,
        ''' it detaches the handlers that the property setters attached, naming the same handler
        ''' methods so each RemoveHandler matches its AddHandler and the child controls stop
        ''' referencing this controller.
        ''' </summary>
        Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
            MyBase.Dispose(disposing)
            If Not Me.DisposedValue Then
                If disposing Then
                    ' The OptMore fields are cast to OptionYesNo because ValueChanged is reached
                    ' through that type, exactly as in the setters that subscribed them.
                    RemoveHandler CType(Me._objCIGoodHealth1OptionMoreControl, OptionYesNo).ValueChanged, AddressOf CIGoodHealthOptionMoreControlValueChangedHandler
                    RemoveHandler CType(Me._objCIGoodHealth2OptionMoreControl, OptionYesNo).ValueChanged, AddressOf CIGoodHealthOptionMoreControlValueChangedHandler
                    RemoveHandler CType(Me._objCISmoker1OptionMoreControl, OptionYesNo).ValueChanged, AddressOf CISmokerOptionMoreControlValueChangedHandler
                    RemoveHandler CType(Me._objCISmoker2OptionMoreControl, OptionYesNo).ValueChanged, AddressOf CISmokerOptionMoreControlValueChangedHandler
                    RemoveHandler CType(Me._objLifeGoodHealth1OptionMoreControl, OptionYesNo).ValueChanged, AddressOf LifeGoodHealthOptionMoreControlValueChangedHandler
                    RemoveHandler CType(Me._objLifeGoodHealth2OptionMoreControl, OptionYesNo).ValueChanged, AddressOf LifeGoodHealthOptionMoreControlValueChangedHandler
                    RemoveHandler CType(Me._objLifeSmoker1OptionMoreControl, OptionYesNo).ValueChanged, AddressOf LifeSmokerOptionMoreControlValueChangedHandler
                    RemoveHandler CType(Me._objLifeSmoker2OptionMoreControl, OptionYesNo).ValueChanged, AddressOf LifeSmokerOptionMoreControlValueChangedHandler
                    ' Matches the CheckCI subscription made in the LifeTermControl setter and the
                    ' click subscriptions made by the life and PPI quote button setters.
                    RemoveHandler _objLifeTermControl.CheckCI, AddressOf CheckCIOption
                    RemoveHandler _ButtonLifeTermQuote1.Click, AddressOf LifeTermQuote1ClickHandler
                    RemoveHandler _ButtonLifeTermQuote2.Click, AddressOf LifeTermQuote2ClickHandler
                    RemoveHandler _ButtonPPIQuote1.Click, AddressOf PPIQuote1ClickHandler
                    RemoveHandler _ButtonPPIQuote2.Click, AddressOf PPIQuote2ClickHandler

                    ' Matches the click subscriptions made when the income protection and critical
                    ' illness controls handed over their quote buttons.
                    RemoveHandler _ButtonIncomeProtectionQuote1.Click, AddressOf IncomeProtectionQuote1ClickHandler
                    RemoveHandler _ButtonIncomeProtectionQuote2.Click, AddressOf IncomeProtectionQuote2ClickHandler
                    RemoveHandler _ButtonCriticalIllnessQuote1.Click, AddressOf CriticalIllnessQuote1ClickHandler
                    RemoveHandler _ButtonCriticalIllnessQuote2.Click, AddressOf CriticalIllnessQuote2ClickHandler
                    ' BuildingsContentsControl is checked for Nothing before use. Its validating
                    ' handler is attached only by TabCheckBC when the tab is added, and removing a
                    ' handler that is not attached does nothing in Visual Basic.
                    If Not BuildingsContentsControl Is Nothing Then
                        RemoveHandler BuildingsContentsControl.FactFindControlValidating, AddressOf BCControlValidating
                    End If
                    ' Matches the subscription made in the CriticalIllnessControl setter.
                    ' InsuranceNeedsControl is dereferenced without a check, so it must still be
                    ' set at this point.
                    RemoveHandler InsuranceNeedsControl.GetNewMortgageTerm, AddressOf GetNewMortgageTerm
                End If
            End If
        End Sub

#Region " Property "
        ''' <summary>
        ''' Is data being bound
        ''' </summary>
        ''' <remarks></remarks>
        Private _objBinding As Boolean

        ''' <summary>
        ''' True only while BindField is copying a value between the life and critical illness
        ''' copies of a field. The four health and smoker ValueChanged handlers test it, so the
        ''' SetValue calls BindField makes do not start another ForceFieldChange while one is being
        ''' applied.
        ''' </summary>
        Private Property Binding As Boolean
            Get
                Return Me._objBinding
            End Get
            Set(value As Boolean)
                Me._objBinding = value
            End Set
        End Property

        ''' <summary>
        ''' Assigning the LifeTerm control also points its Controller at this object. It pulls out
        ''' the control's four health and smoker options and two quote buttons, whose own setters
        ''' attach the handlers. The field must be stored first because every following line reads
        ''' from it. Each assignment adds another CheckCI subscription, so the property is meant to
        ''' be set once per control.
        ''' </summary>
        Public Overridable Property LifeTermControl() As LifeTerm
            Get
                Return _objLifeTermControl
            End Get
            Set(ByVal Value As LifeTerm)
                _objLifeTermControl = Value
                _objLifeTermControl.Controller = Me
                Me.LifeGoodHealth1OptionMoreControl = _objLifeTermControl.optMoreHealth1
                Me.LifeGoodHealth2OptionMoreControl = _objLifeTermControl.optMoreHealth2
                Me.LifeSmoker1OptionMoreControl = _objLifeTermControl.optMoreSmoking1
                Me.LifeSmoker2OptionMoreControl = _objLifeTermControl.optMoreSmoking2
                Me.LifeTermQuote1Button = _objLifeTermControl.BInsuranceQuote1
                Me.LifeTermQuote2Button = _objLifeTermControl.BInsuranceQuote2

                ' CheckCI raised by the LifeTerm control is handled by CheckCIOption, which
                ' enables or clears the combine-with-CI answers for each applicant.
                AddHandler _objLifeTermControl.CheckCI, AddressOf CheckCIOption
            End Set
        End Property
#End Region

#Region " Change in 3.2.0 "

#Region " Property "

#Region " Critical Illness "

        ''' <summary>
        ''' Stores the critical illness control, points its Controller here, and routes its health
        ''' and smoker options and quote buttons through the setters that attach handlers. It also
        ''' subscribes GetNewMortgageTerm to InsuranceNeedsControl. That property must therefore be
        ''' set before this one, and the mortgage term is only served once a critical illness
        ''' control has been assigned.
        ''' </summary>
        Private Property CriticalIllnessControl() As CriticalIllness
            Get
                Return Me._objCriticalIllnessControl
            End Get
            Set(ByVal Value As CriticalIllness)
                Me._objCriticalIllnessControl = Value
                Me._objCriticalIllnessControl.Controller = Me
                Me.CIGoodHealth1OptionMoreControl = _objCriticalIllnessControl.optMoreHealth1
                Me.CIGoodHealth2OptionMoreControl = _objCriticalIllnessControl.optMoreHealth2
                Me.CISmoker1OptionMoreControl = Me._objCriticalIllnessControl.optMoreSmoking1
                Me.CISmoker2OptionMoreControl = Me._objCriticalIllnessControl.optMoreSmoking2
                Me.CriticalIllnessQuote1Button = _objCriticalIllnessControl.ButtonQuote1
                Me.CriticalIllnessQuote2Button = _objCriticalIllnessControl.ButtonQuote2
                AddHandler InsuranceNeedsControl.GetNewMortgageTerm, AddressOf GetNewMortgageTerm
            End Set
        End Property
        ''' <summary>
        ''' Answers the GetNewMortgageTerm event by writing into the caller's ByRef variable. For
        ''' example, after BindField received LoanTerm with the Integer 25, the caller's Term
        ''' becomes "25". Before any such call it becomes String.Empty.
        ''' </summary>
        Private Sub GetNewMortgageTerm(ByRef Term As String)
            Term = mNewMortgageTerm
        End Sub
#End Region

#Region " Income Protection "

        ''' <summary>
        ''' Hands the control the same ClientData object this controller uses before wiring its two
        ''' quote buttons, so ClientData must already be available when the property is set.
        ''' </summary>
        Private Property IncomeProtectionControl() As IncomeProtection
            Get
                Return _objIncomeProtectionControl
            End Get
            Set(ByVal Value As IncomeProtection)
                _objIncomeProtectionControl = Value
                _objIncomeProtectionControl.ClientData = Me.ClientData
                Me.IncomeProtectionQuote1Button = _objIncomeProtectionControl.ButtonQuote1
                Me.IncomeProtectionQuote2Button = _objIncomeProtectionControl.ButtonQuote2
            End Set
        End Property

#End Region

#Region " PPI "

        ''' <summary>
        ''' Protected, unlike the other product properties. The PPI request builders read the
        ''' backing field _objPPIControl directly, which is the same object this getter returns.
        ''' </summary>
        Protected Property PPIControl() As PPI
            Get
                Return Me._objPPIControl
            End Get
            Set(ByVal Value As PPI)
                _objPPIControl = Value
                Me.PPIQuote1Button = _objPPIControl.ButtonQuote1
                Me.PPIQuote2Button = _objPPIControl.ButtonQuote2
            End Set
        End Property

#End Region

#Region " Buildings Contents "

        ''' <summary>
        ''' Gives the control ClientData and wires its single quote button. Its
        ''' FactFindControlValidating handler is not attached here; TabCheckBC attaches it when the
        ''' tab is added.
        ''' </summary>
        Private Property BuildingsContentsControl() As BuildingsContents
            Get
                Return Me._objBuildingsContentsControl
            End Get
            Set(ByVal Value As BuildingsContents)
                Me._objBuildingsContentsControl = Value
                _objBuildingsContentsControl.ClientData = Me.ClientData
                ButtonBuildingsContentsQuote = _objBuildingsContentsControl.ButtonQuote
            End Set
        End Property

#End Region

#End Region

#End Region

#Region " property - as required by baseclass "

        ''' <summary>
        ''' The tab page overrides only store the pages. CICTabPage is handed to TabCheck by the CI
        ''' answer handler, and BCTabPage is added to or removed from InsuranceTabControl by
        ''' TabCheckBC.
        ''' </summary>
        Protected Overrides Property PHITabPage() As System.Windows.Forms.TabPage
            Get
                Return Me._objPHITabPage
            End Get
            Set(ByVal Value As System.Windows.Forms.TabPage)
                Me._objPHITabPage = Value
            End Set
        End Property
        Protected Overrides Property ASUTabPage() As System.Windows.Forms.TabPage
            Get
                Return Me._objASUTabPage
            End Get
            Set(ByVal Value As System.Windows.Forms.TabPage)
                Me._objASUTabPage = Value
            End Set
        End Property

        Protected Overrides Property LifeTabPage() As System.Windows.Forms.TabPage
            Get
                Return Me._objLifeTabPage
            End Get
            Set(ByVal Value As System.Windows.Forms.TabPage)
                Me._objLifeTabPage = Value
            End Set
        End Property

        Protected Overrides Property CICTabPage() As System.Windows.Forms.TabPage
            Get
                Return Me._objCICTabPage
            End Get
            Set(ByVal Value As System.Windows.Forms.TabPage)
                Me._objCICTabPage = Value
            End Set
        End Property

        Protected Overrides Property BCTabPage() As System.Windows.Forms.TabPage
            Get
                Return Me._objBCTabPage
            End Get
            Set(ByVal Value As System.Windows.Forms.TabPage)
                Me._objBCTabPage = Value
            End Set
        End Property

        Private Property BuildingsLabel() As System.Windows.Forms.Label
            Get
                Return Me._objBuildingsLabel
            End Get
            Set(ByVal Value As System.Windows.Forms.Label)
                Me._objBuildingsLabel = Value
            End Set
        End Property

        Private Property ContentsLabel() As System.Windows.Forms.Label
            Get
                Return Me._objContentsLabel
            End Get
            Set(ByVal Value As System.Windows.Forms.Label)
                Me._objContentsLabel = Value
            End Set
        End Property

#End Region

#Region " Control properties "

        ''' <summary>
        ''' Each health or smoker option setter stores the control and attaches the shared
        ''' ValueChanged handler for its kind. Applicants 1 and 2 share one handler, which tells
        ''' them apart by comparing sender with these properties. The value must not be Nothing,
        ''' because the AddHandler line dereferences it.
        ''' </summary>
        Private Property CIGoodHealth1OptionMoreControl() As OptMore
            Get
                Return Me._objCIGoodHealth1OptionMoreControl
            End Get
            Set(ByVal Value As OptMore)
                Me._objCIGoodHealth1OptionMoreControl = Value
                AddHandler CType(Me._objCIGoodHealth1OptionMoreControl, OptionYesNo).ValueChanged, AddressOf CIGoodHealthOptionMoreControlValueChangedHandler
            End Set
        End Property

        Private Property CIGoodHealth2OptionMoreControl() As OptMore
            Get
                Return Me._objCIGoodHealth2OptionMoreControl
            End Get
            Set(ByVal Value As OptMore)
                Me._objCIGoodHealth2OptionMoreControl = Value
                AddHandler CType(Me._objCIGoodHealth2OptionMoreControl, OptionYesNo).ValueChanged, AddressOf CIGoodHealthOptionMoreControlValueChangedHandler
            End Set
        End Property

        ''' <summary>
        ''' Smoker options follow the same pattern, feeding
        ''' CISmokerOptionMoreControlValueChangedHandler, which reports FieldBinding.Smoking instead
        ''' of GoodHealth.
        ''' </summary>
        Private Property CISmoker1OptionMoreControl() As OptMore
            Get
                Return Me._objCISmoker1OptionMoreControl
            End Get
            Set(ByVal Value As OptMore)
                Me._objCISmoker1OptionMoreControl = Value
                AddHandler CType(Me._objCISmoker1OptionMoreControl, OptionYesNo).ValueChanged, AddressOf CISmokerOptionMoreControlValueChangedHandler
            End Set
        End Property

        Private Property CISmoker2OptionMoreControl() As OptMore
            Get
                Return Me._objCISmoker2OptionMoreControl
            End Get
            Set(ByVal Value As OptMore)
                Me._objCISmoker2OptionMoreControl = Value
                AddHandler CType(Me._objCISmoker2OptionMoreControl, OptionYesNo).ValueChanged, AddressOf CISmokerOptionMoreControlValueChangedHandler
            End Set
        End Property

        ''' <summary>
        ''' Life-term copies of the health and smoker options. They hold the same per-applicant
        ''' answers as the critical illness copies above, and BindField keeps each pair in step.
        ''' </summary>
        Private Property LifeGoodHealth1OptionMoreControl() As OptMore
            Get
                Return Me._objLifeGoodHealth1OptionMoreControl
            End Get
            Set(ByVal Value As OptMore)
                Me._objLifeGoodHealth1OptionMoreControl = Value
                AddHandler CType(Me._objLifeGoodHealth1OptionMoreControl, OptionYesNo).ValueChanged, AddressOf LifeGoodHealthOptionMoreControlValueChangedHandler
            End Set
        End Property

        Private Property LifeGoodHealth2OptionMoreControl() As OptMore
            Get
                Return Me._objLifeGoodHealth2OptionMoreControl
            End Get
            Set(ByVal Value As OptMore)
                Me._objLifeGoodHealth2OptionMoreControl = Value
                AddHandler CType(Me._objLifeGoodHealth2OptionMoreControl, OptionYesNo).ValueChanged, AddressOf LifeGoodHealthOptionMoreControlValueChangedHandler
            End Set
        End Property

        Private Property LifeSmoker1OptionMoreControl() As OptMore
            Get
                Return Me._objLifeSmoker1OptionMoreControl
            End Get
            Set(ByVal Value As OptMore)
                Me._objLifeSmoker1OptionMoreControl = Value
                AddHandler CType(Me._objLifeSmoker1OptionMoreControl, OptionYesNo).ValueChanged, AddressOf LifeSmokerOptionMoreControlValueChangedHandler
            End Set
        End Property

        Private Property LifeSmoker2OptionMoreControl() As OptMore
            Get
                Return Me._objLifeSmoker2OptionMoreControl
            End Get
            Set(ByVal Value As OptMore)
                Me._objLifeSmoker2OptionMoreControl = Value
                AddHandler CType(Me._objLifeSmoker2OptionMoreControl, OptionYesNo).ValueChanged, AddressOf LifeSmokerOptionMoreControlValueChangedHandler
            End Set
        End Property

        ''' <summary>
        ''' Each quote button setter attaches a click handler that saves data and starts the
        ''' matching integration. Assigning the same button twice would attach the handler twice and
        ''' run two integrations per click.
        ''' </summary>
        Public Property LifeTermQuote1Button() As System.Windows.Forms.Button
            Get
                Return _ButtonLifeTermQuote1
            End Get
            Set(ByVal Value As System.Windows.Forms.Button)
                _ButtonLifeTermQuote1 = Value
                AddHandler _ButtonLifeTermQuote1.Click, AddressOf LifeTermQuote1ClickHandler
            End Set
        End Property

        Public Property LifeTermQuote2Button() As System.Windows.Forms.Button
            Get
                Return _ButtonLifeTermQuote2
            End Get
            Set(ByVal Value As System.Windows.Forms.Button)
                _ButtonLifeTermQuote2 = Value
                AddHandler _ButtonLifeTermQuote2.Click, AddressOf LifeTermQuote2ClickHandler
            End Set
        End Property

        Public Property PPIQuote1Button() As System.Windows.Forms.Button
            Get
                Return _ButtonPPIQuote1
            End Get
            Set(ByVal Value As System.Windows.Forms.Button)
                _ButtonPPIQuote1 = Value
                AddHandler _ButtonPPIQuote1.Click, AddressOf PPIQuote1ClickHandler
            End Set
        End Property

        Public Property PPIQuote2Button() As System.Windows.Forms.Button
            Get
                Return _ButtonPPIQuote2
            End Get
            Set(ByVal Value As System.Windows.Forms.Button)
                _ButtonPPIQuote2 = Value
                AddHandler _ButtonPPIQuote2.Click, AddressOf PPIQuote2ClickHandler
            End Set
        End Property

        Public Property IncomeProtectionQuote1Button() As System.Windows.Forms.Button
            Get
                Return _ButtonIncomeProtectionQuote1
            End Get
            Set(ByVal Value As System.Windows.Forms.Button)
                _ButtonIncomeProtectionQuote1 = Value
                AddHandler _ButtonIncomeProtectionQuote1.Click, AddressOf IncomeProtectionQuote1ClickHandler
            End Set
        End Property

        Public Property IncomeProtectionQuote2Button() As System.Windows.Forms.Button
            Get
                Return _ButtonIncomeProtectionQuote2
            End Get
            Set(ByVal Value As System.Windows.Forms.Button)
                _ButtonIncomeProtectionQuote2 = Value
                AddHandler _ButtonIncomeProtectionQuote2.Click, AddressOf IncomeProtectionQuote2ClickHandler
            End Set
        End Property

        Public Property CriticalIllnessQuote1Button() As System.Windows.Forms.Button
            Get
                Return _ButtonCriticalIllnessQuote1
            End Get
            Set(ByVal Value As System.Windows.Forms.Button)
                _ButtonCriticalIllnessQuote1 = Value
                AddHandler _ButtonCriticalIllnessQuote1.Click, AddressOf CriticalIllnessQuote1ClickHandler
            End Set
        End Property

        Public Property CriticalIllnessQuote2Button() As System.Windows.Forms.Button
            Get
                Return _ButtonCriticalIllnessQuote2
            End Get
            Set(ByVal Value As System.Windows.Forms.Button)
                _ButtonCriticalIllnessQuote2 = Value
                AddHandler _ButtonCriticalIllnessQuote2.Click, AddressOf CriticalIllnessQuote2ClickHandler
            End Set
        End Property

        ''' <summary>
        ''' Unlike the other quote buttons, this one's click handler saves only this controller's
        ''' data through Me.SaveData, not the whole fact find.
        ''' </summary>
        Public Property ButtonBuildingsContentsQuote() As System.Windows.Forms.Button
            Get
                Return _ButtonBuildingsContentsQuote
            End Get
            Set(ByVal Value As System.Windows.Forms.Button)
                _ButtonBuildingsContentsQuote = Value
                AddHandler _ButtonBuildingsContentsQuote.Click, AddressOf BuildingsandContentsQuoteClickHandler
            End Set
        End Property

        ''' <summary>
        ''' Both CI answer controls share CIOptionYesNoValueChangedHandler, so a change by either
        ''' applicant re-evaluates the CI tab and the combine-with-CI options together.
        ''' </summary>
        Protected Overrides Property CI1OptionYesNoControl() As OptionYesNo
            Get
                Return _objCI1OptionYesNoControl
            End Get
            Set(ByVal Value As OptionYesNo)
                _objCI1OptionYesNoControl = Value
                AddHandler _objCI1OptionYesNoControl.ValueChanged, AddressOf CIOptionYesNoValueChangedHandler
            End Set
        End Property

        Protected Overrides Property CI2OptionYesNoControl() As OptionYesNo
            Get
                Return _objCI2OptionYesNoControl
            End Get
            Set(ByVal Value As OptionYesNo)
                _objCI2OptionYesNoControl = Value
                AddHandler _objCI2OptionYesNoControl.ValueChanged, AddressOf CIOptionYesNoValueChangedHandler
            End Set
        End Property

#End Region

#Region " Common Interface "

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' OptionYesNo property delegate
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="pblnValue"></param>
        ''' -----------------------------------------------------------------------------
        Protected Overrides Sub CIOptionYesNoValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)

            ' TabCheck is given both CI answers and the CI tab page. Afterwards the LifeTerm
            ' control is asked to raise CheckCI, and CheckCIOption reads the same two answers to
            ' enable or clear the combine-with-CI options.
            MyBase.TabCheck(Me.CI1OptionYesNoControl, Me.CI2OptionYesNoControl, Me.CICTabPage)
            LifeTermControl.RaiseCheckCIEvent()
        End Sub


#End Region

#Region " Members "

        ''' <summary>
        ''' Runs the base initialisation, then hides and disables the PMI label and both PMI answers
        ''' so they neither show nor take input on this screen. PPIControl must already be assigned
        ''' because the last line dereferences it.
        ''' </summary>
        Public Overrides Sub InitilizeScreen()


            MyBase.InitilizeScreen()
            Me.PMILabel.Visible = False
            Me.PMI1OptionYesNoControl.Visible = False
            Me.PMI2OptionYesNoControl.Visible = False
            Me.PMILabel.Enabled = False
            Me.PMI1OptionYesNoControl.Enabled = False
            Me.PMI2OptionYesNoControl.Enabled = False

            Me.PPIControl.optWorkIncome1.GetValue()

        End Sub


        ''' <summary>
        ''' Loads the ten top-level yes/no answers from ClientData sales-related values. Each key
        ''' here must equal the one SaveData writes; for example, the CI controls read and write
        ''' "CIC1" and "CIC2". If the keys differ, the answer will not round-trip.
        ''' </summary>
        Public Overrides Sub BindData()

            Me.Life1OptionYesNoControl.SetValue(Me.ClientData.GetSalesRelatedValue("Life1")) ' Done
            Me.Life2OptionYesNoControl.SetValue(Me.ClientData.GetSalesRelatedValue("Life2")) ' Done
            Me.CI1OptionYesNoControl.SetValue(Me.ClientData.GetSalesRelatedValue("CIC1")) ' Done
            Me.CI2OptionYesNoControl.SetValue(Me.ClientData.GetSalesRelatedValue("CIC2")) ' Done
            Me.ASU1OptionYesNoControl.SetValue(Me.ClientData.GetSalesRelatedValue("ASU1")) ' Done
            Me.ASU2OptionYesNoControl.SetValue(Me.ClientData.GetSalesRelatedValue("ASU2")) ' Done
            Me.Build1OptionYesNoControl.SetValue(Me.ClientData.GetSalesRelatedValue("Build1")) ' Done
            Me.Build2OptionYesNoControl.SetValue(Me.ClientData.GetSalesRelatedValue("Build2")) ' Done
            Me.Cont1OptionYesNoControl.SetValue(Me.ClientData.GetSalesRelatedValue("Cont1")) ' Done
            Me.Cont2OptionYesNoControl.SetValue(Me.ClientData.GetSalesRelatedValue("Cont2")) ' Done
        End Sub

        ''' <summary>
        ''' Fills every product control from stored data. Text and numeric boxes take the raw stored
        ''' string, and yes/no options go through SetValue. Health and smoker options come from the
        ''' Smoker_ and GoodHealth_ columns of Client1DataRow rather than from sales-related values.
        ''' Binding is not set here, so any ValueChanged raised by these SetValue calls reaches the
        ''' handlers below with Binding False.
        ''' </summary>
        Public Overrides Sub BindDataCommon()


            ' A joint case restores the stored life cover-for choice, defaulting to "both" when
            ' nothing is stored. A single case selects the first list item and locks the box, so
            ' SaveData later writes that item's text under "LifeCoverFor".
            If Me.ClientData.isJoint Then
                Me.LifeTermControl.cboProtectFor.Text = Me.ClientData.GetSalesRelatedValue("LifeCoverFor") ' Done
                If Me.LifeTermControl.cboProtectFor.Text = String.Empty Then
                    Me.LifeTermControl.cboProtectFor.Text = "both"
                End If
            Else
                Me.LifeTermControl.cboProtectFor.SelectedIndex = 0
                Me.LifeTermControl.cboProtectFor.Enabled = False
            End If
            Me.LifeTermControl.cboProtectWhat1.Text = Me.ClientData.GetSalesRelatedValue("LifeProtectWhat1") ' Done
            Me.LifeTermControl.cboLifeDeath1.Text = Me.ClientData.GetSalesRelatedValue("LifeDeath1") ' Done
            Me.LifeTermControl.numTermCover1.Text = Me.ClientData.GetSalesRelatedValue("LifeTermCover1") ' Done
            Me.LifeTermControl.CoverType1.Value = Me.ClientData.GetSalesRelatedValue("LifeCoverType1") ' Done
            Me.LifeTermControl.numTermTerm1.Text = Me.ClientData.GetSalesRelatedValue("LifeTerm1") ' Done

            ' Both applicants' smoker and health answers come from columns _1 and _2 of
            ' Client1DataRow. The critical illness control reads the same columns below, so the
            ' two copies start out agreeing.
            Me.LifeTermControl.optMoreSmoking1.SetValue(Me.Client1DataRow.Smoker_1)
            Me.LifeTermControl.optMoreHealth1.SetValue(Me.Client1DataRow.GoodHealth_1)

            Me.LifeTermControl.cboBasis1.Text = Me.ClientData.GetSalesRelatedValue("LifeBasis1") ' Done
            Me.LifeTermControl.cboIncrease1.Text = Me.ClientData.GetSalesRelatedValue("LifeIncrease1") ' Done
            Me.LifeTermControl.optGura1.SetValue(Me.ClientData.GetSalesRelatedValue("LifeGura1")) ' Done
            Me.LifeTermControl.optPremiumIncrease1.SetValue(Me.ClientData.GetSalesRelatedValue("LifePremiumIncrease1")) ' Done
            Me.LifeTermControl.optWaiver1.SetValue(Me.ClientData.GetSalesRelatedValue("LifeWaiver1")) ' Done
            Me.LifeTermControl.optTerminalIllness1.SetValue(Me.ClientData.GetSalesRelatedValue("LifeTerminalIllness1")) ' Done
            Me.LifeTermControl.CombineCIOptionYesNo1.SetValue(Me.ClientData.GetSalesRelatedValue("LifeCombineCI1")) ' Done
            Me.LifeTermControl.optLifeTrust1.SetValue(Me.ClientData.GetSalesRelatedValue("LifeTrust1")) ' Done
            Me.LifeTermControl.optMoreMaterialFacts1.SetValue(Me.ClientData.GetSalesRelatedValue("LifeMaterialFacts1")) ' Done

            ' Applicant-2 life fields are loaded even for a single case; only the cover-for list
            ' and the critical illness group box are locked by this method.
            Me.LifeTermControl.cboProtectWhat2.Text = Me.ClientData.GetSalesRelatedValue("LifeProtectWhat2")
            Me.LifeTermControl.cboLifeDeath2.Text = Me.ClientData.GetSalesRelatedValue("LifeDeath2")
            Me.LifeTermControl.numTermCover2.Text = Me.ClientData.GetSalesRelatedValue("LifeTermCover2")
            Me.LifeTermControl.CoverType2.Value = Me.ClientData.GetSalesRelatedValue("LifeCoverType2") ' Done

            Me.LifeTermControl.numTermTerm2.Text = Me.ClientData.GetSalesRelatedValue("LifeTerm2")

            Me.LifeTermControl.optMoreSmoking2.SetValue(Me.Client1DataRow.Smoker_2)
            Me.LifeTermControl.optMoreHealth2.SetValue(Me.Client1DataRow.GoodHealth_2)

            Me.LifeTermControl.cboBasis2.Text = Me.ClientData.GetSalesRelatedValue("LifeBasis2") ' Done
            Me.LifeTermControl.cboIncrease2.Text = Me.ClientData.GetSalesRelatedValue("LifeIncrease2") ' Done
            Me.LifeTermControl.optGura2.SetValue(Me.ClientData.GetSalesRelatedValue("LifeGura2")) ' Done
            Me.LifeTermControl.optPremiumIncrease2.SetValue(Me.ClientData.GetSalesRelatedValue("LifePremiumIncrease2")) ' Done
            Me.LifeTermControl.optWaiver2.SetValue(Me.ClientData.GetSalesRelatedValue("LifeWaiver2")) ' Done
            Me.LifeTermControl.optTerminalIllness2.SetValue(Me.ClientData.GetSalesRelatedValue("LifeTerminalIllness2")) ' Done
            Me.LifeTermControl.CombineCIOptionYesNo2.SetValue(Me.ClientData.GetSalesRelatedValue("LifeCombineCI2")) '' Done
            Me.LifeTermControl.optLifeTrust2.SetValue(Me.ClientData.GetSalesRelatedValue("LifeTrust2")) ' Done
            Me.LifeTermControl.optMoreMaterialFacts2.SetValue(Me.ClientData.GetSalesRelatedValue("LifeMaterialFacts2"))

            ' Applicant 2's critical illness inputs are editable only for a joint case that is not
            ' read-only at screen, client or sale level. For example, a joint case whose current
            ' sale is read-only gives False and locks both the applicant-2 group box and the
            ' cover-for list.
            Dim blnEnableApplicant2 As Boolean = Me.ClientData.isJoint AndAlso _
                                                 Not (Me.InsuranceNeedsControl.ReadOnly Or _
                                                      Me.ClientData.ClientReadOnly Or _
                                                      Me.ClientData.IsCurrentSaleReadOnly)

            Me.CriticalIllnessControl.gbxApplicant2.Enabled = blnEnableApplicant2

            Me.CriticalIllnessControl.cboProtectFor.Enabled = blnEnableApplicant2

            ' Same joint or single rule as the life control, but without the "both" default, so an
            ' empty stored value leaves the critical illness cover-for text empty.
            If Me.ClientData.isJoint Then
                Me.CriticalIllnessControl.cboProtectFor.Text = Me.ClientData.GetSalesRelatedValue("CICoverFor") ' Done
            Else
                Me.CriticalIllnessControl.cboProtectFor.SelectedIndex = 0
                Me.CriticalIllnessControl.cboProtectFor.Enabled = False
            End If

            ' Applicant-1 critical illness answers use the CI-prefixed keys. Note that
            ' "CIchildren1" has a lower-case c, which SaveData repeats exactly.
            Me.CriticalIllnessControl.cboProtectWhat1.Text = Me.ClientData.GetSalesRelatedValue("CIProtectWhat1") ' Done
            Me.CriticalIllnessControl.numTermCover1.Text = Me.ClientData.GetSalesRelatedValue("CITermCover1") ' Done
            Me.CriticalIllnessControl.numTermTerm1.Text = Me.ClientData.GetSalesRelatedValue("CITerm1") ' Done
            Me.CriticalIllnessControl.cboBasis1.Text = Me.ClientData.GetSalesRelatedValue("CIBasis1") ' Done
            Me.CriticalIllnessControl.cboIncrease1.Text = Me.ClientData.GetSalesRelatedValue("CIIncrease1") ' Done
            Me.CriticalIllnessControl.optGura1.SetValue(Me.ClientData.GetSalesRelatedValue("CIGura1")) ' Done
            Me.CriticalIllnessControl.optPremiumIncrease1.SetValue(Me.ClientData.GetSalesRelatedValue("CIPremiumIncrease1")) ' Done
            Me.CriticalIllnessControl.optWaiver1.SetValue(Me.ClientData.GetSalesRelatedValue("CIWaiver1")) ' Done
            Me.CriticalIllnessControl.optTerminalIllness1.SetValue(Me.ClientData.GetSalesRelatedValue("CITerminalIllness1")) ' Done
            Me.CriticalIllnessControl.optLimitedBenefits1.SetValue(Me.ClientData.GetSalesRelatedValue("CILimitedBenefit1")) ' Done
            Me.CriticalIllnessControl.optExtBenefits1.SetValue(Me.ClientData.GetSalesRelatedValue("CIExtBenefit1")) ' Done
            Me.CriticalIllnessControl.optCICBuyBack1.SetValue(Me.ClientData.GetSalesRelatedValue("CIBuyBack1")) ' Done
            Me.CriticalIllnessControl.optCICChildren1.SetValue(Me.ClientData.GetSalesRelatedValue("CIchildren1")) ' Done
            Me.CriticalIllnessControl.optCICPermDis1.SetValue(Me.ClientData.GetSalesRelatedValue("CIPermDis1")) ' Done

            ' Reads the same Client1DataRow columns the life control read above, so any mismatch
            ' between the two copies can only arise after loading.
            Me.CriticalIllnessControl.optMoreSmoking1.SetValue(Me.Client1DataRow.Smoker_1) ' Done
            Me.CriticalIllnessControl.optMoreHealth1.SetValue(Me.Client1DataRow.GoodHealth_1) ' Done
            Me.CriticalIllnessControl.optMoreMaterialFacts1.SetValue(Me.ClientData.GetSalesRelatedValue("CIMaterialFacts1")) ' Done

            ' Applicant-2 critical illness answers are loaded whatever blnEnableApplicant2
            ' decided; that flag only controls whether they can be edited.
            Me.CriticalIllnessControl.cboProtectWhat2.Text = Me.ClientData.GetSalesRelatedValue("CIProtectWhat2") ' Done
            Me.CriticalIllnessControl.numTermCover2.Text = Me.ClientData.GetSalesRelatedValue("CITermCover2") ' Done
            Me.CriticalIllnessControl.numTermTerm2.Text = Me.ClientData.GetSalesRelatedValue("CITerm2")
            Me.CriticalIllnessControl.cboBasis2.Text = Me.ClientData.GetSalesRelatedValue("CIBasis2") ' Done
            Me.CriticalIllnessControl.cboIncrease2.Text = Me.ClientData.GetSalesRelatedValue("CIIncrease2") ' Done
            Me.CriticalIllnessControl.optGura2.SetValue(Me.ClientData.GetSalesRelatedValue("CIGura2")) ' Done
            Me.CriticalIllnessControl.optPremiumIncrease2.SetValue(Me.ClientData.GetSalesRelatedValue("CIPremiumIncrease2")) ' Done
            Me.CriticalIllnessControl.optWaiver2.SetValue(Me.ClientData.GetSalesRelatedValue("CIWaiver2")) ' Done
            Me.CriticalIllnessControl.optTerminalIllness2.SetValue(Me.ClientData.GetSalesRelatedValue("CITerminalIllness2"))
            Me.CriticalIllnessControl.optLimitedBenefits2.SetValue(Me.ClientData.GetSalesRelatedValue("CILimitedBenefit2")) ' Done
            Me.CriticalIllnessControl.optExtBenefits2.SetValue(Me.ClientData.GetSalesRelatedValue("CIExtBenefit2")) ' Done

            Me.CriticalIllnessControl.optCICBuyBack2.SetValue(Me.ClientData.GetSalesRelatedValue("CIBuyBack2")) ' Done
            Me.CriticalIllnessControl.optCICChildren2.SetValue(Me.ClientData.GetSalesRelatedValue("CIchildren2")) ' Done
            Me.CriticalIllnessControl.optCICPermDis2.SetValue(Me.ClientData.GetSalesRelatedValue("CIPermDis2")) ' Done

            Me.CriticalIllnessControl.optMoreSmoking2.SetValue(Me.Client1DataRow.Smoker_2) ' Done
            Me.CriticalIllnessControl.optMoreHealth2.SetValue(Me.Client1DataRow.GoodHealth_2) ' Done
            Me.CriticalIllnessControl.optMoreMaterialFacts2.SetValue(Me.ClientData.GetSalesRelatedValue("CIMaterialFacts2")) ' Done

            ' Joint cases restore the stored income protection cover-for text with no default.
            ' Single cases pick the first item and lock the list.
            If Me.ClientData.isJoint Then
                Me.IncomeProtectionControl.cboProtectFor.Text = Me.ClientData.GetSalesRelatedValue("PHICoverFor") ' Done
            Else
                Me.IncomeProtectionControl.cboProtectFor.SelectedIndex = 0
                Me.IncomeProtectionControl.cboProtectFor.Enabled = False

            End If

            ' Storage keys do not always mirror control names: "PHITermCover1" feeds numTermTerm1,
            ' and "PHIHobbies1" feeds optMoreHazadousPursuits1. SaveData uses the same pairs, so
            ' any rename must change both methods together.
            Me.IncomeProtectionControl.numCover1.Text = Me.ClientData.GetSalesRelatedValue("PHIcover1") ' Done
            Me.IncomeProtectionControl.numTermTerm1.Text = Me.ClientData.GetSalesRelatedValue("PHITermCover1") ' Done
            Me.IncomeProtectionControl.optWorkIncome1.SetValue(Me.ClientData.GetSalesRelatedValue("PHIWorkIncome1")) ' Done
            Me.IncomeProtectionControl.numIncome1.Text = Me.ClientData.GetSalesRelatedValue("PHIIncome1") ' Done
            Me.IncomeProtectionControl.numIncomeLength1.Text = Me.ClientData.GetSalesRelatedValue("PHIIncomeLength1") ' Done
            Me.IncomeProtectionControl.txtIncomeSource1.Text = Me.ClientData.GetSalesRelatedValue("PHIIncomeSource1") ' Done
            Me.IncomeProtectionControl.cboBasis1.Text = Me.ClientData.GetSalesRelatedValue("PHIBasis1") ' Done
            Me.IncomeProtectionControl.cboIncrease1.Text = Me.ClientData.GetSalesRelatedValue("PHIIncrease1") ' Done
            Me.IncomeProtectionControl.optGura1.SetValue(Me.ClientData.GetSalesRelatedValue("PHIGura1")) ' Done
            Me.IncomeProtectionControl.optPremiumIncrease1.SetValue(Me.ClientData.GetSalesRelatedValue("PHIPremiumInc1")) ' Done
            Me.IncomeProtectionControl.cboDeferred1.Text = Me.ClientData.GetSalesRelatedValue("PHIDeferred1") ' Done
            Me.IncomeProtectionControl.optWaiver1.SetValue(Me.ClientData.GetSalesRelatedValue("PHIWaiver1")) ' Done
            Me.IncomeProtectionControl.optMoreHazadousPursuits1.SetValue(Me.ClientData.GetSalesRelatedValue("PHIHobbies1")) ' Done
            Me.IncomeProtectionControl.optMoreMaterialFacts1.SetValue(Me.ClientData.GetSalesRelatedValue("PHIMaterialFact1")) ' Done

            ' Applicant-2 income protection fields follow the applicant-1 mapping key for key,
            ' with a trailing 2.
            Me.IncomeProtectionControl.numCover2.Text = Me.ClientData.GetSalesRelatedValue("PHIcover2") ' Done
            Me.IncomeProtectionControl.numTermTerm2.Text = Me.ClientData.GetSalesRelatedValue("PHITermCover2") ' Done
            Me.IncomeProtectionControl.optWorkIncome2.SetValue(Me.ClientData.GetSalesRelatedValue("PHIWorkIncome2")) ' Done
            Me.IncomeProtectionControl.numIncome2.Text = Me.ClientData.GetSalesRelatedValue("PHIIncome2") ' Done
            Me.IncomeProtectionControl.numIncomeLength2.Text = Me.ClientData.GetSalesRelatedValue("PHIIncomeLength2") ' Done
            Me.IncomeProtectionControl.txtIncomeSource2.Text = Me.ClientData.GetSalesRelatedValue("PHIIncomeSource2") ' Done
            Me.IncomeProtectionControl.cboBasis2.Text = Me.ClientData.GetSalesRelatedValue("PHIBasis2") ' Done
            Me.IncomeProtectionControl.cboIncrease2.Text = Me.ClientData.GetSalesRelatedValue("PHIIncrease2") ' Done
            Me.IncomeProtectionControl.optGura2.SetValue(Me.ClientData.GetSalesRelatedValue("PHIGura2")) ' Done
            Me.IncomeProtectionControl.optPremiumIncrease2.SetValue(Me.ClientData.GetSalesRelatedValue("PHIPremiumInc2")) ' Done
            Me.IncomeProtectionControl.cboDeferred2.Text = Me.ClientData.GetSalesRelatedValue("PHIDeferred2") ' Done
            Me.IncomeProtectionControl.optWaiver2.SetValue(Me.ClientData.GetSalesRelatedValue("PHIWaiver2")) ' Done
            Me.IncomeProtectionControl.optMoreHazadousPursuits2.SetValue(Me.ClientData.GetSalesRelatedValue("PHIHobbies2")) ' Done
            Me.IncomeProtectionControl.optMoreMaterialFacts2.SetValue(Me.ClientData.GetSalesRelatedValue("PHIMaterialFact2")) ' Done

            ' Joint or single handling for PPI matches income protection: stored text when joint,
            ' first item and locked list otherwise.
            If Me.ClientData.isJoint Then
                Me.PPIControl.cboProtectFor.Text = Me.ClientData.GetSalesRelatedValue("PPICoverFor") ' Done
            Else
                Me.PPIControl.cboProtectFor.SelectedIndex = 0
                Me.PPIControl.cboProtectFor.Enabled = False
            End If

            Me.PPIControl.numCoverTerm1.Text = Me.ClientData.GetSalesRelatedValue("PPICoverTerm1") ' Done
            Me.PPIControl.optWorkIncome1.SetValue(Me.ClientData.GetSalesRelatedValue("PPIWorkIncome1")) ' Done
            Me.PPIControl.numIncome1.Text = Me.ClientData.GetSalesRelatedValue("PPIIncome1") ' Done
            Me.PPIControl.numIncomeLength1.Text = Me.ClientData.GetSalesRelatedValue("PPIIncomeLength1") ' Done
            Me.PPIControl.txtIncomeSource1.Text = Me.ClientData.GetSalesRelatedValue("PPIIncomeSource1") ' Done
            Me.PPIControl.cboASUType1.Text = Me.ClientData.GetSalesRelatedValue("PPIASUType1") ' Done
            Me.PPIControl.numASUBenefit1.Text = Me.ClientData.GetSalesRelatedValue("PPIASUBenefit1") ' Done
            ' Only applicant 1 has a percentage field, so "PPIApp1Percent" has no applicant-2
            ' counterpart in either direction.
            Me.PPIControl.numApp1Percent.Text = Me.ClientData.GetSalesRelatedValue("PPIApp1Percent") 'Done
            ' The frequency keys are "PPIASUFrequency1e1" and "PPIASUFrequency1e2" as spelled;
            ' SaveData writes the identical strings, so they must stay in step.
            Me.PPIControl.cboASUFrequency1.Text = Me.ClientData.GetSalesRelatedValue("PPIASUFrequency1e1") ' Done
            Me.PPIControl.numASUTerm1.Text = Me.ClientData.GetSalesRelatedValue("PPIASUTerm1") ' Done
            Me.PPIControl.cboDeferred1.Text = Me.ClientData.GetSalesRelatedValue("PPIDeferred1")
            Me.PPIControl.optMoreMaterialFacts1.SetValue(Me.ClientData.GetSalesRelatedValue("PPIMaterialFact1")) ' Done

            Me.PPIControl.numCoverTerm2.Text = Me.ClientData.GetSalesRelatedValue("PPICoverTerm2") ' Done
            Me.PPIControl.optWorkIncome2.SetValue(Me.ClientData.GetSalesRelatedValue("PPIWorkIncome2")) ' Done
            Me.PPIControl.numIncome2.Text = Me.ClientData.GetSalesRelatedValue("PPIIncome2") ' Done
            Me.PPIControl.numIncomeLength2.Text = Me.ClientData.GetSalesRelatedValue("PPIIncomeLength2") ' Done
            Me.PPIControl.txtIncomeSource2.Text = Me.ClientData.GetSalesRelatedValue("PPIIncomeSource2") ' Done
            Me.PPIControl.cboASUType2.Text = Me.ClientData.GetSalesRelatedValue("PPIASUType2") ' Done
            Me.PPIControl.numASUBenefit2.Text = Me.ClientData.GetSalesRelatedValue("PPIASUBenefit2")
            Me.PPIControl.cboASUFrequency2.Text = Me.ClientData.GetSalesRelatedValue("PPIASUFrequency1e2") ' Done
            Me.PPIControl.numASUTerm2.Text = Me.ClientData.GetSalesRelatedValue("PPIASUTerm2") ' Done
            Me.PPIControl.cboDeferred2.Text = Me.ClientData.GetSalesRelatedValue("PPIDeferred2") ' Done
            Me.PPIControl.optMoreMaterialFacts2.SetValue(Me.ClientData.GetSalesRelatedValue("PPIMaterialFact2")) ' Done

            ' Buildings and contents answers are loaded even while their tab is not shown;
            ' TabCheckBC decides which sections are visible.
            Me.BuildingsContentsControl.optBflooding.SetValue(Me.ClientData.GetSalesRelatedValue("BldFlooding")) ' Done
            Me.BuildingsContentsControl.optBfloodinfsigns.SetValue(Me.ClientData.GetSalesRelatedValue("Bldfloodinfsigns")) ' Done
            Me.BuildingsContentsControl.optBconvictions.SetValue(Me.ClientData.GetSalesRelatedValue("BldConvictions")) ' Done
            Me.BuildingsContentsControl.numRebuildCost.Text = Me.ClientData.GetSalesRelatedValue("BldRebuildCost") ' Done
            Me.BuildingsContentsControl.optBaccidental.SetValue(Me.ClientData.GetSalesRelatedValue("BldAccidental")) ' Done
            Me.BuildingsContentsControl.optBexcess.SetValue(Me.ClientData.GetSalesRelatedValue("BldExcess")) ' Done
            Me.BuildingsContentsControl.numBExcessAmount.Text = Me.ClientData.GetSalesRelatedValue("BldExcessAmount") ' Done
            Me.BuildingsContentsControl.optMoreBbusiness.SetValue(Me.ClientData.GetSalesRelatedValue("BldBusiness")) ' Done
            Me.BuildingsContentsControl.optBclaims.SetValue(Me.ClientData.GetSalesRelatedValue("BldClaims")) ' Done
            Me.BuildingsContentsControl.optBunoccupied.SetValue(Me.ClientData.GetSalesRelatedValue("BldUnoccupied")) ' Done
            Me.BuildingsContentsControl.optBrefused.SetValue(Me.ClientData.GetSalesRelatedValue("BldRefused")) ' Done
            Me.BuildingsContentsControl.numCcover.Text = Me.ClientData.GetSalesRelatedValue("ContCoverRequired") ' Done
            Me.BuildingsContentsControl.optCaccidental.SetValue(Me.ClientData.GetSalesRelatedValue("ContAccidental")) ' Done
            Me.BuildingsContentsControl.optCexcess.SetValue(Me.ClientData.GetSalesRelatedValue("ContExcess")) ' Done
            Me.BuildingsContentsControl.optChighRisk.SetValue(Me.ClientData.GetSalesRelatedValue("ContHighRisk")) ' Done
            Me.BuildingsContentsControl.optCawayHome.SetValue(Me.ClientData.GetSalesRelatedValue("ContAwayHome")) ' Done
            Me.BuildingsContentsControl.optCclaim.SetValue(Me.ClientData.GetSalesRelatedValue("ContClaims")) ' Done
            Me.BuildingsContentsControl.optCfacts.SetValue(Me.ClientData.GetSalesRelatedValue("ContFacts")) ' Done

        End Sub

        ''' <summary>
        ''' Writes every control back under the keys BindData and BindDataCommon read. Yes/no
        ''' answers are stored as GetValueString, text and number boxes as raw Text, and health and
        ''' smoker options go straight into Client1DataRow columns through SaveValue. All product
        ''' controls must be assigned. The buildings quote handler calls this method directly.
        ''' </summary>
        Public Overrides Sub SaveData()

            Me.ClientData.SetSalesRelatedValue("Life1", Me.Life1OptionYesNoControl.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("Life2", Me.Life2OptionYesNoControl.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("CIC1", Me.CI1OptionYesNoControl.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("CIC2", Me.CI2OptionYesNoControl.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("ASU1", Me.ASU1OptionYesNoControl.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("ASU2", Me.ASU2OptionYesNoControl.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("Build1", Me.Build1OptionYesNoControl.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("Build2", Me.Build2OptionYesNoControl.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("Cont1", Me.Cont1OptionYesNoControl.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("Cont2", Me.Cont2OptionYesNoControl.GetValueString) ' Done

            ' The cover-for text is saved whether or not the case is joint. For a single case it
            ' is whichever item BindDataCommon selected.
            Me.ClientData.SetSalesRelatedValue("LifeCoverFor", Me.LifeTermControl.cboProtectFor.Text)
            Me.ClientData.SetSalesRelatedValue("LifeProtectWhat1", Me.LifeTermControl.cboProtectWhat1.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("LifeDeath1", Me.LifeTermControl.cboLifeDeath1.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("LifeTermCover1", Me.LifeTermControl.numTermCover1.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("LifeCoverType1", Me.LifeTermControl.CoverType1.Value) ' Done
            Me.ClientData.SetSalesRelatedValue("LifeTerm1", Me.LifeTermControl.numTermTerm1.Text) ' Done

            ' The life control writes Smoker_1 and GoodHealth_1 here, and the critical illness
            ' control writes the same columns further down. The later critical illness answer is
            ' therefore what the row keeps if the two ever differ. BindField normally keeps them
            ' equal.
            Me.LifeSmoker1OptionMoreControl.SaveValue(Me.Client1DataRow, "Smoker_1")
            Me.LifeGoodHealth1OptionMoreControl.SaveValue(Me.Client1DataRow, "GoodHealth_1")

            Me.ClientData.SetSalesRelatedValue("LifeBasis1", Me.LifeTermControl.cboBasis1.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("LifeIncrease1", Me.LifeTermControl.cboIncrease1.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("LifeGura1", Me.LifeTermControl.optGura1.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("LifePremiumIncrease1", Me.LifeTermControl.optPremiumIncrease1.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("LifeWaiver1", Me.LifeTermControl.optWaiver1.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("LifeTerminalIllness1", Me.LifeTermControl.optTerminalIllness1.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("LifeCombineCI1", Me.LifeTermControl.CombineCIOptionYesNo1.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("LifeTrust1", Me.LifeTermControl.optLifeTrust1.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("LifeMaterialFacts1", Me.LifeTermControl.optMoreMaterialFacts1.GetValueString) ' Done

            Me.ClientData.SetSalesRelatedValue("LifeProtectWhat2", Me.LifeTermControl.cboProtectWhat2.Text)
            Me.ClientData.SetSalesRelatedValue("LifeDeath2", Me.LifeTermControl.cboLifeDeath2.Text)
            Me.ClientData.SetSalesRelatedValue("LifeTermCover2", Me.LifeTermControl.numTermCover2.Text)
            Me.ClientData.SetSalesRelatedValue("LifeCoverType2", Me.LifeTermControl.CoverType2.Value) ' Done
            Me.ClientData.SetSalesRelatedValue("LifeTerm2", Me.LifeTermControl.numTermTerm2.Text) ' Done

            Me.LifeSmoker2OptionMoreControl.SaveValue(Me.Client1DataRow, "Smoker_2")
            Me.LifeGoodHealth2OptionMoreControl.SaveValue(Me.Client1DataRow, "GoodHealth_2")

            Me.ClientData.SetSalesRelatedValue("LifeBasis2", Me.LifeTermControl.cboBasis2.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("LifeIncrease2", Me.LifeTermControl.cboIncrease2.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("LifeGura2", Me.LifeTermControl.optGura2.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("LifePremiumIncrease2", Me.LifeTermControl.optPremiumIncrease2.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("LifeWaiver2", Me.LifeTermControl.optWaiver2.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("LifeTerminalIllness2", Me.LifeTermControl.optTerminalIllness2.GetValueString) ' Done


            Me.ClientData.SetSalesRelatedValue("LifeCombineCI2", Me.LifeTermControl.CombineCIOptionYesNo2.GetValueString)
            Me.ClientData.SetSalesRelatedValue("LifeTrust2", Me.LifeTermControl.optLifeTrust2.GetValueString)
            Me.ClientData.SetSalesRelatedValue("LifeMaterialFacts2", Me.LifeTermControl.optMoreMaterialFacts2.GetValueString)

            ' Critical illness answers are saved under the same keys BindDataCommon read them
            ' from, including the lower-case "CIchildren1" and "CIchildren2".
            Me.ClientData.SetSalesRelatedValue("CICoverFor", Me.CriticalIllnessControl.cboProtectFor.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("CIProtectWhat1", Me.CriticalIllnessControl.cboProtectWhat1.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("CITermCover1", Me.CriticalIllnessControl.numTermCover1.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("CITerm1", Me.CriticalIllnessControl.numTermTerm1.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("CIBasis1", Me.CriticalIllnessControl.cboBasis1.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("CIIncrease1", Me.CriticalIllnessControl.cboIncrease1.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("CIGura1", Me.CriticalIllnessControl.optGura1.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("CIPremiumIncrease1", Me.CriticalIllnessControl.optPremiumIncrease1.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("CIWaiver1", Me.CriticalIllnessControl.optWaiver1.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("CITerminalIllness1", Me.CriticalIllnessControl.optTerminalIllness1.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("CILimitedBenefit1", Me.CriticalIllnessControl.optLimitedBenefits1.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("CIExtBenefit1", Me.CriticalIllnessControl.optExtBenefits1.GetValueString) ' Done

            Me.ClientData.SetSalesRelatedValue("CIBuyBack1", Me.CriticalIllnessControl.optCICBuyBack1.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("CIchildren1", Me.CriticalIllnessControl.optCICChildren1.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("CIPermDis1", Me.CriticalIllnessControl.optCICPermDis1.GetValueString) ' Done

            ' Overwrites the applicant-1 health and smoker columns the life control saved above
            ' with the critical illness copies.
            Me.CISmoker1OptionMoreControl.SaveValue(Me.Client1DataRow, "Smoker_1") ' Done
            Me.CIGoodHealth1OptionMoreControl.SaveValue(Me.Client1DataRow, "GoodHealth_1") ' Done
            Me.ClientData.SetSalesRelatedValue("CIMaterialFacts1", Me.CriticalIllnessControl.optMoreMaterialFacts1.GetValueString) ' Done

            Me.ClientData.SetSalesRelatedValue("CIProtectWhat2", Me.CriticalIllnessControl.cboProtectWhat2.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("CITermCover2", Me.CriticalIllnessControl.numTermCover2.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("CITerm2", Me.CriticalIllnessControl.numTermTerm2.Text)
            Me.ClientData.SetSalesRelatedValue("CIBasis2", Me.CriticalIllnessControl.cboBasis2.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("CIIncrease2", Me.CriticalIllnessControl.cboIncrease2.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("CIGura2", Me.CriticalIllnessControl.optGura2.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("CIPremiumIncrease2", Me.CriticalIllnessControl.optPremiumIncrease2.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("CIWaiver2", Me.CriticalIllnessControl.optWaiver2.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("CITerminalIllness2", Me.CriticalIllnessControl.optTerminalIllness2.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("CILimitedBenefit2", Me.CriticalIllnessControl.optLimitedBenefits2.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("CIExtBenefit2", Me.CriticalIllnessControl.optExtBenefits2.GetValueString) ' Done

            Me.ClientData.SetSalesRelatedValue("CIBuyBack2", Me.CriticalIllnessControl.optCICBuyBack2.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("CIchildren2", Me.CriticalIllnessControl.optCICChildren2.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("CIPermDis2", Me.CriticalIllnessControl.optCICPermDis2.GetValueString) ' Done

            ' Overwrites the applicant-2 columns in the same way, so the critical illness copy
            ' wins for both applicants.
            Me.CISmoker2OptionMoreControl.SaveValue(Me.Client1DataRow, "Smoker_2") ' Done
            Me.CIGoodHealth2OptionMoreControl.SaveValue(Me.Client1DataRow, "GoodHealth_2") ' Done
            Me.ClientData.SetSalesRelatedValue("CIMaterialFacts2", Me.CriticalIllnessControl.optMoreMaterialFacts2.GetValueString) ' Done

            ' Income protection values go back under the PHI keys, including "PHITermCover1" for
            ' numTermTerm1 and "PHIHobbies1" for the hazardous-pursuits answer.
            Me.ClientData.SetSalesRelatedValue("PHICoverFor", Me.IncomeProtectionControl.cboProtectFor.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIcover1", Me.IncomeProtectionControl.numCover1.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PHITermCover1", Me.IncomeProtectionControl.numTermTerm1.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIWorkIncome1", Me.IncomeProtectionControl.optWorkIncome1.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIIncome1", Me.IncomeProtectionControl.numIncome1.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIIncomeLength1", Me.IncomeProtectionControl.numIncomeLength1.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIIncomeSource1", Me.IncomeProtectionControl.txtIncomeSource1.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIBasis1", Me.IncomeProtectionControl.cboBasis1.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIIncrease1", Me.IncomeProtectionControl.cboIncrease1.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIGura1", Me.IncomeProtectionControl.optGura1.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIPremiumInc1", Me.IncomeProtectionControl.optPremiumIncrease1.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIDeferred1", Me.IncomeProtectionControl.cboDeferred1.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIWaiver1", Me.IncomeProtectionControl.optWaiver1.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIHobbies1", Me.IncomeProtectionControl.optMoreHazadousPursuits1.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIMaterialFact1", Me.IncomeProtectionControl.optMoreMaterialFacts1.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIcover2", Me.IncomeProtectionControl.numCover2.Text) ' Done

            Me.ClientData.SetSalesRelatedValue("PHITermCover2", Me.IncomeProtectionControl.numTermTerm2.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIWorkIncome2", Me.IncomeProtectionControl.optWorkIncome2.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIIncome2", Me.IncomeProtectionControl.numIncome2.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIIncomeLength2", Me.IncomeProtectionControl.numIncomeLength2.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIIncomeSource2", Me.IncomeProtectionControl.txtIncomeSource2.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIBasis2", Me.IncomeProtectionControl.cboBasis2.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIIncrease2", Me.IncomeProtectionControl.cboIncrease2.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIGura2", Me.IncomeProtectionControl.optGura2.GetValueString)
            Me.ClientData.SetSalesRelatedValue("PHIPremiumInc2", Me.IncomeProtectionControl.optPremiumIncrease2.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIDeferred2", Me.IncomeProtectionControl.cboDeferred2.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PHIWaiver2", Me.IncomeProtectionControl.optWaiver2.GetValueString)
            Me.ClientData.SetSalesRelatedValue("PHIHobbies2", Me.IncomeProtectionControl.optMoreHazadousPursuits2.GetValueString) 'Done

            Me.ClientData.SetSalesRelatedValue("PHIMaterialFact2", Me.IncomeProtectionControl.optMoreMaterialFacts2.GetValueString)

            ' PPI values are saved under the PPI keys; the two frequency keys keep their "1e1" and
            ' "1e2" spelling.
            Me.ClientData.SetSalesRelatedValue("PPICoverFor", Me.PPIControl.cboProtectFor.Text)
            Me.ClientData.SetSalesRelatedValue("PPICoverTerm1", Me.PPIControl.numCoverTerm1.Text)
            Me.ClientData.SetSalesRelatedValue("PPIWorkIncome1", Me.PPIControl.optWorkIncome1.GetValueString)
            Me.ClientData.SetSalesRelatedValue("PPIIncome1", Me.PPIControl.numIncome1.Text)
            Me.ClientData.SetSalesRelatedValue("PPIIncomeLength1", Me.PPIControl.numIncomeLength1.Text)
            Me.ClientData.SetSalesRelatedValue("PPIIncomeSource1", Me.PPIControl.txtIncomeSource1.Text)
            Me.ClientData.SetSalesRelatedValue("PPIASUType1", Me.PPIControl.cboASUType1.Text)
            Me.ClientData.SetSalesRelatedValue("PPIASUBenefit1", Me.PPIControl.numASUBenefit1.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PPIApp1Percent", Me.PPIControl.numApp1Percent.Text)
            Me.ClientData.SetSalesRelatedValue("PPIASUFrequency1e1", Me.PPIControl.cboASUFrequency1.Text)
            Me.ClientData.SetSalesRelatedValue("PPIASUTerm1", Me.PPIControl.numASUTerm1.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PPIDeferred1", Me.PPIControl.cboDeferred1.Text)
            Me.ClientData.SetSalesRelatedValue("PPIMaterialFact1", Me.PPIControl.optMoreMaterialFacts1.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("PPICoverTerm2", Me.PPIControl.numCoverTerm2.Text)
            Me.ClientData.SetSalesRelatedValue("PPIWorkIncome2", Me.PPIControl.optWorkIncome2.GetValueString)
            Me.ClientData.SetSalesRelatedValue("PPIIncome2", Me.PPIControl.numIncome2.Text)
            Me.ClientData.SetSalesRelatedValue("PPIIncomeLength2", Me.PPIControl.numIncomeLength2.Text)
            Me.ClientData.SetSalesRelatedValue("PPIIncomeSource2", Me.PPIControl.txtIncomeSource2.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PPIASUType2", Me.PPIControl.cboASUType2.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PPIASUBenefit2", Me.PPIControl.numASUBenefit2.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PPIASUFrequency1e2", Me.PPIControl.cboASUFrequency2.Text) 'Done
            Me.ClientData.SetSalesRelatedValue("PPIASUTerm2", Me.PPIControl.numASUTerm2.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PPIDeferred2", Me.PPIControl.cboDeferred2.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("PPIMaterialFact2", Me.PPIControl.optMoreMaterialFacts2.GetValueString) ' Done


            ' Buildings and contents answers are saved whether or not their tab is currently
            ' shown.
            Me.ClientData.SetSalesRelatedValue("BldFlooding", Me.BuildingsContentsControl.optBflooding.GetValueString)
            Me.ClientData.SetSalesRelatedValue("Bldfloodinfsigns", Me.BuildingsContentsControl.optBfloodinfsigns.GetValueString)
            Me.ClientData.SetSalesRelatedValue("BldConvictions", Me.BuildingsContentsControl.optBconvictions.GetValueString)
            Me.ClientData.SetSalesRelatedValue("BldRebuildCost", Me.BuildingsContentsControl.numRebuildCost.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("BldAccidental", Me.BuildingsContentsControl.optBaccidental.GetValueString)
            Me.ClientData.SetSalesRelatedValue("BldExcess", Me.BuildingsContentsControl.optBexcess.GetValueString)
            Me.ClientData.SetSalesRelatedValue("BldExcessAmount", Me.BuildingsContentsControl.numBExcessAmount.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("BldBusiness", Me.BuildingsContentsControl.optMoreBbusiness.GetValueString)
            Me.ClientData.SetSalesRelatedValue("BldClaims", Me.BuildingsContentsControl.optBclaims.GetValueString)
            Me.ClientData.SetSalesRelatedValue("BldUnoccupied", Me.BuildingsContentsControl.optBunoccupied.GetValueString)
            Me.ClientData.SetSalesRelatedValue("BldRefused", Me.BuildingsContentsControl.optBrefused.GetValueString)
            Me.ClientData.SetSalesRelatedValue("ContCoverRequired", Me.BuildingsContentsControl.numCcover.Text) ' Done
            Me.ClientData.SetSalesRelatedValue("ContAccidental", Me.BuildingsContentsControl.optCaccidental.GetValueString)
            Me.ClientData.SetSalesRelatedValue("ContExcess", Me.BuildingsContentsControl.optCexcess.GetValueString)
            Me.ClientData.SetSalesRelatedValue("ContHighRisk", Me.BuildingsContentsControl.optChighRisk.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("ContAwayHome", Me.BuildingsContentsControl.optCawayHome.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("ContClaims", Me.BuildingsContentsControl.optCclaim.GetValueString) ' Done
            Me.ClientData.SetSalesRelatedValue("ContFacts", Me.BuildingsContentsControl.optCfacts.GetValueString) ' Done

        End Sub

        ''' <summary>
        ''' Receives a changed field and copies it into this screen. For GoodHealth and Smoking, it
        ''' sets the life and critical illness copies for the given applicant, skipping whichever
        ''' control is the sender so the control that changed is not set again. Applicant numbers
        ''' other than 1 or 2 change nothing. LoanTerm only records the term for GetNewMortgageTerm,
        ''' and other FieldBinding values are ignored.
        ''' </summary>
        Public Overrides Sub BindField(ByVal sender As System.Object, ByVal pobjFieldBinding As FieldBinding, _
                                        ByVal pintApplicant As Integer, ByVal pobjValue As Object, _
                                        ByVal pobjValueType As System.Type)

            ' Binding stays True for the whole Select, so ValueChanged events fired by these
            ' SetValue calls do not call ForceFieldChange again. It is cleared only on normal
            ' exit, so an exception from CBool or SetValue leaves it True and the four handlers
            ' stay silent.
            Me.Binding = True
            Select Case pobjFieldBinding

                Case FieldBinding.GoodHealth

                    If pintApplicant = 1 Then

                        ' Example: the sender is the life applicant-1 health control with True.
                        ' The critical illness copy is set to True, and the life copy is skipped
                        ' because it is the sender. A sender matching neither control updates both
                        ' copies.
                        If sender IsNot Me.CIGoodHealth1OptionMoreControl Then

                            ' CBool turns Nothing into False and throws InvalidCastException for
                            ' values it cannot convert, such as non-numeric text.
                            Me.CriticalIllnessControl.optMoreHealth1.SetValue(CBool(pobjValue))

                        End If

                        If sender IsNot Me.LifeGoodHealth1OptionMoreControl Then

                            Me.LifeTermControl.optMoreHealth1.SetValue(CBool(pobjValue))

                        End If

                    ElseIf pintApplicant = 2 Then

                        ' Applicant 2 uses the same skip-the-sender rule against the applicant-2
                        ' controls.
                        If sender IsNot Me.CIGoodHealth2OptionMoreControl Then

                            Me.CriticalIllnessControl.optMoreHealth2.SetValue(CBool(pobjValue))

                        End If

                        If sender IsNot Me.LifeGoodHealth2OptionMoreControl Then

                            Me.LifeTermControl.optMoreHealth2.SetValue(CBool(pobjValue))

                        End If

                    End If

                ' Smoking follows the GoodHealth pattern with the smoker controls. Sender
                ' comparison uses Is, so it is reference identity rather than equal values.
                Case FieldBinding.Smoking

                    If pintApplicant = 1 Then

                        If sender IsNot Me.CISmoker1OptionMoreControl Then

                            Me.CriticalIllnessControl.optMoreSmoking1.SetValue(CBool(pobjValue))

                        End If

                        If sender IsNot Me.LifeSmoker1OptionMoreControl Then

                            Me.LifeTermControl.optMoreSmoking1.SetValue(CBool(pobjValue))

                        End If

                    ElseIf pintApplicant = 2 Then

                        If sender IsNot Me.CISmoker2OptionMoreControl Then

                            Me.CriticalIllnessControl.optMoreSmoking2.SetValue(CBool(pobjValue))

                        End If

                        If sender IsNot Me.LifeSmoker2OptionMoreControl Then

                            Me.LifeTermControl.optMoreSmoking2.SetValue(CBool(pobjValue))

                        End If

                    End If

                ' CStr keeps the term as text; for example, an Integer 25 becomes "25". No other
                ' control is touched.
                Case FieldBinding.LoanTerm
                    mNewMortgageTerm = CStr(pobjValue)

            End Select
            Me.Binding = False

        End Sub

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Control visibility depends on whether or not applicable
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Overrides Sub TabCheckBC()

            ' Shows the buildings-and-contents tab when any applicant wants buildings or contents
            ' cover. Applicant 1's answers always count. Applicant 2's answers count only when
            ' their control is enabled and holds a value. Example: Build1 No, Cont1 No, Build2
            ' enabled and Yes gives buildings True and contents False. The tab is shown with only
            ' the buildings section, and MandatoryExtender.SetAllControls is applied to the whole
            ' control with True.
            Dim pblnBuildings As Boolean = Me.Build1OptionYesNoControl.GetValue
            Dim pblnContents As Boolean

            If Me.Cont1OptionYesNoControl.GetValue Then

                pblnContents = True

            End If

            ' A disabled or empty applicant-2 answer is ignored, leaving the flag as applicant 1
            ' set it; these blocks can only turn a flag on, never off.
            If Me.Build2OptionYesNoControl.Enabled And Not Me.Build2OptionYesNoControl.IsNull Then

                If Me.Build2OptionYesNoControl.GetValue Then

                    pblnBuildings = True

                End If

            End If

            If Me.Cont2OptionYesNoControl.Enabled And Not Me.Cont2OptionYesNoControl.IsNull Then

                If Me.Cont2OptionYesNoControl.GetValue Then

                    pblnContents = True

                End If

            End If

            If pblnBuildings Or pblnContents Then

                ' IndexOf returns -1 when the page is absent. The validating handler is attached
                ' only when this method adds the page, so repeated calls do not stack
                ' subscriptions.
                If Me.InsuranceTabControl.TabPages.IndexOf(Me.BCTabPage) = -1 Then

                    Me.InsuranceTabControl.TabPages.Add(Me.BCTabPage)
                    AddHandler BuildingsContentsControl.FactFindControlValidating, AddressOf BCControlValidating

                End If

            ElseIf Not Me.InsuranceTabControl.TabPages.IndexOf(Me.BCTabPage) = -1 Then

                ' The handler is removed together with the page, so BCControlValidating is
                ' subscribed when this method adds the tab and unsubscribed when it removes it.
                RemoveHandler BuildingsContentsControl.FactFindControlValidating, AddressOf BCControlValidating
                Me.InsuranceTabControl.TabPages.Remove(Me.BCTabPage)

            End If

            ' These run on every call, whether or not the tab changed, so the visible sections and
            ' SetAllControls follow the latest answers. The two validation calls then refresh the
            ' screen's overall state.
            Me.BuildingsContentsControl.ShowBuildings(pblnBuildings)
            Me.BuildingsContentsControl.ShowContents(pblnContents)
            Me.MandatoryExtender.SetAllControls(Me.BuildingsContentsControl, pblnBuildings Or pblnContents)
            Me.InsuranceNeedsControl.MandatoryExtender.ValidateAll()
            Me.InsuranceNeedsControl.ControlValidating()

        End Sub

        ''' <summary>
        ''' Turns a user change to a critical illness health answer into ForceFieldChange for
        ''' applicant 1 or 2, chosen by comparing sender with the two stored controls. The value
        ''' sent is read back from the control rather than taken from pblnValue. Nothing happens
        ''' while Binding is True or when sender matches neither control.
        ''' </summary>
        Private Sub CIGoodHealthOptionMoreControlValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)

            If Not Binding Then

                If sender Is Me.CIGoodHealth1OptionMoreControl Then

                    Me.ForceFieldChange(Me.CIGoodHealth1OptionMoreControl, 1, FieldBinding.GoodHealth, CType(Me.CIGoodHealth1OptionMoreControl, OptionYesNo).GetValue, System.Type.GetType("Boolean"))

                ElseIf sender Is Me.CIGoodHealth2OptionMoreControl Then

                    Me.ForceFieldChange(Me.CIGoodHealth2OptionMoreControl, 2, FieldBinding.GoodHealth, CType(Me.CIGoodHealth2OptionMoreControl, OptionYesNo).GetValue, System.Type.GetType("Boolean"))

                End If

            End If

        End Sub

        ''' <summary>
        ''' Same pattern for critical illness smoker answers, reporting FieldBinding.Smoking with
        ''' the applicant number taken from whichever smoker control sent the event.
        ''' </summary>
        Private Sub CISmokerOptionMoreControlValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)

            If Not Binding Then

                If sender Is Me.CISmoker1OptionMoreControl Then

                    Me.ForceFieldChange(Me.CISmoker1OptionMoreControl, 1, FieldBinding.Smoking, CType(Me.CISmoker1OptionMoreControl, OptionYesNo).GetValue, System.Type.GetType("Boolean"))

                ElseIf sender Is Me.CISmoker2OptionMoreControl Then

                    Me.ForceFieldChange(Me.CISmoker2OptionMoreControl, 2, FieldBinding.Smoking, CType(Me.CISmoker2OptionMoreControl, OptionYesNo).GetValue, System.Type.GetType("Boolean"))

                End If

            End If

        End Sub

        ''' <summary>
        ''' Life-term counterpart of the critical illness health handler. The sender passed on is
        ''' the life control, which is the copy BindField's GoodHealth branch skips.
        ''' </summary>
        Private Sub LifeGoodHealthOptionMoreControlValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)

            If Not Binding Then

                If sender Is Me.LifeGoodHealth1OptionMoreControl Then

                    Me.ForceFieldChange(Me.LifeGoodHealth1OptionMoreControl, 1, FieldBinding.GoodHealth, CType(Me.LifeGoodHealth1OptionMoreControl, OptionYesNo).GetValue, System.Type.GetType("Boolean"))

                ElseIf sender Is Me.LifeGoodHealth2OptionMoreControl Then

                    Me.ForceFieldChange(Me.LifeGoodHealth2OptionMoreControl, 2, FieldBinding.GoodHealth, CType(Me.LifeGoodHealth2OptionMoreControl, OptionYesNo).GetValue, System.Type.GetType("Boolean"))

                End If

            End If

        End Sub

        ''' <summary>
        ''' Life-term counterpart for smoker answers; applicant 1 or 2 is again decided purely by
        ''' which stored control is the sender.
        ''' </summary>
        Private Sub LifeSmokerOptionMoreControlValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)

            If Not Binding Then

                If sender Is Me.LifeSmoker1OptionMoreControl Then

                    Me.ForceFieldChange(Me.LifeSmoker1OptionMoreControl, 1, FieldBinding.Smoking, CType(Me.LifeSmoker1OptionMoreControl, OptionYesNo).GetValue, System.Type.GetType("Boolean"))

                ElseIf sender Is Me.LifeSmoker2OptionMoreControl Then

                    Me.ForceFieldChange(Me.LifeSmoker2OptionMoreControl, 2, FieldBinding.Smoking, CType(Me.LifeSmoker2OptionMoreControl, OptionYesNo).GetValue, System.Type.GetType("Boolean"))

                End If

            End If

        End Sub

#Region "            '--------Integrations----------------------------------------------------------------"
        ''' <summary>
        ''' Builds the applicant-1 life term quote request. It starts from base client details for
        ''' the chosen cover-for option, then copies basis, rate, options and amounts from the life
        ''' control. BenefitRate is derived from the BenefitBasis set one line earlier, so those two
        ''' assignments must stay in that order.
        ''' </summary>
        Private Function GetClientInfoLifeTerm1() As ClientInformation
            Dim clientinformation As ClientInformation
            Dim decimalTermCover As Decimal

            clientinformation = Me.GetClientInfoFromFirstApp(Me.LifeTermControl.cboProtectFor.Text)

            With clientinformation.InsuranceRequest

                .BenefitBasis = Integrations.StringToEnumBenefitBasis(Me.LifeTermControl.cboBasis1.Text)
                .BenefitRate = SetBenefitRate(.BenefitBasis, Me.LifeTermControl.cboIncrease1.Text)

                .HasWaiver = Me.LifeTermControl.optWaiver1.GetValue()
                .IncludeTerminalIllness = Me.LifeTermControl.optTerminalIllness1.GetValue()
                .IsGuaranteed = Me.LifeTermControl.optGura1.GetValue()
                .Term = Me.LifeTermControl.numTermTerm1.ValueAsInteger()
                ' When life and critical illness are combined, the CI sum assured comes from the
                ' critical illness control's applicant-1 cover, not from the life control.
                ' Otherwise CISumassured keeps whatever GetClientInfoFromFirstApp left in it.
                .isCriticalIllness = Me.LifeTermControl.CombineCIOptionYesNo1.GetValue
                If .isCriticalIllness Then
                    .CISumassured = Me.CriticalIllnessControl.numTermCover1.GetDecimal
                End If
                ' TryParse leaves decimalTermCover at 0 when the text does not parse, so an empty
                ' or non-numeric cover sends 0 instead of raising an error. "150,000" parses to
                ' 150000 where the current culture uses a comma as the thousands separator.
                Decimal.TryParse(Me.LifeTermControl.numTermCover1.Text, decimalTermCover)
                .BenefitAmount = decimalTermCover
            End With
            Return clientinformation

        End Function
        ''' <summary>
        ''' Applicant-2 mirror of GetClientInfoLifeTerm1. It starts from GetClientInfoFromSecondApp
        ''' and reads the second set of life controls and the critical illness applicant-2 cover.
        ''' </summary>
        Private Function GetClientInfoLifeTerm2() As ClientInformation
            Dim clientinformation As ClientInformation
            Dim decimalTermCover As Decimal

            clientinformation = Me.GetClientInfoFromSecondApp(Me.LifeTermControl.cboProtectFor.Text)

            With clientinformation.InsuranceRequest

                .BenefitBasis = Integrations.StringToEnumBenefitBasis(Me.LifeTermControl.cboBasis2.Text)
                .BenefitRate = SetBenefitRate(.BenefitBasis, Me.LifeTermControl.cboIncrease2.Text)

                .HasWaiver = Me.LifeTermControl.optWaiver2.GetValue()
                .IncludeTerminalIllness = Me.LifeTermControl.optTerminalIllness2.GetValue()
                .IsGuaranteed = Me.LifeTermControl.optGura2.GetValue()
                .Term = Me.LifeTermControl.numTermTerm2.ValueAsInteger()
                .isCriticalIllness = Me.LifeTermControl.CombineCIOptionYesNo2.GetValue
                If .isCriticalIllness Then
                    .CISumassured = Me.CriticalIllnessControl.numTermCover2.GetDecimal
                End If
                Decimal.TryParse(Me.LifeTermControl.numTermCover2.Text, decimalTermCover)
                .BenefitAmount = decimalTermCover
            End With
            Return clientinformation

        End Function

        ''' <summary>
        ''' PPI requests are sent as one-off amounts. The ASU benefit is used for both BenefitAmount
        ''' and MonthlyPayment, the cover term becomes Term, and the work-income answer is sent as
        ''' IsGuaranteed.
        ''' </summary>
        Private Function GetClientInfoPPI1() As ClientInformation
            Dim clientinformation As ClientInformation

            clientinformation = Me.GetClientInfoFromFirstApp(Me.PPIControl.cboProtectFor.Text)

            With clientinformation.InsuranceRequest
                .BenefitBasis = eBenefitBasis.OneoffAmount
                .BenefitRate = eBenefitRate.OneOffAmount
                .Term = Me._objPPIControl.numCoverTerm1.GetInteger
                .IsGuaranteed = Me._objPPIControl.optWorkIncome1.GetValue
                .BenefitAmount = Me._objPPIControl.numASUBenefit1.GetDecimal
                .MonthlyPayment = Me._objPPIControl.numASUBenefit1.GetDecimal
            End With
            Return clientinformation

        End Function

        ''' <summary>
        ''' Applicant-2 PPI request with the same field mapping, starting from the second
        ''' applicant's client details.
        ''' </summary>
        Private Function GetClientInfoPPI2() As ClientInformation
            Dim clientinformation As ClientInformation

            clientinformation = Me.GetClientInfoFromSecondApp(Me.PPIControl.cboProtectFor.Text)

            With clientinformation.InsuranceRequest
                .BenefitBasis = eBenefitBasis.OneoffAmount
                .BenefitRate = eBenefitRate.OneOffAmount
                .Term = Me._objPPIControl.numCoverTerm2.GetInteger
                .IsGuaranteed = Me._objPPIControl.optWorkIncome2.GetValue
                .BenefitAmount = Me._objPPIControl.numASUBenefit2.GetDecimal
                .MonthlyPayment = Me._objPPIControl.numASUBenefit2.GetDecimal
            End With
            Return clientinformation

        End Function
        ''' <summary>
        ''' Income protection request. The income figure goes to PremiumAmount, the cover figure to
        ''' BenefitAmount, and BenefitRate again depends on the basis assigned just before it.
        ''' </summary>
        Private Function GetClientInfoIncomeProtection1() As ClientInformation
            Dim clientinformation As ClientInformation
            clientinformation = Me.GetClientInfoFromFirstApp(Me.IncomeProtectionControl.cboProtectFor.Text)
            With clientinformation.InsuranceRequest
                .PremiumAmount = Me._objIncomeProtectionControl.numIncome1.GetDecimal
                .Term = Me._objIncomeProtectionControl.numTermTerm1.GetInteger
                .IsGuaranteed = Me._objIncomeProtectionControl.optGura1.GetValue
                .BenefitBasis = Integrations.StringToEnumBenefitBasis(Me._objIncomeProtectionControl.cboBasis1.Text)
                .BenefitRate = SetBenefitRate(.BenefitBasis, Me._objIncomeProtectionControl.cboIncrease1.Text)
                .BenefitAmount = Me._objIncomeProtectionControl.numCover1.GetDecimal
                .HasWaiver = Me._objIncomeProtectionControl.optWaiver1.GetValue
            End With
            Return clientinformation
        End Function

        ''' <summary>
        ''' Applicant-2 income protection request, mapping the second set of fields exactly as the
        ''' applicant-1 version does.
        ''' </summary>
        Private Function GetClientInfoIncomeProtection2() As ClientInformation
            Dim clientinformation As ClientInformation
            clientinformation = Me.GetClientInfoFromSecondApp(Me.IncomeProtectionControl.cboProtectFor.Text)
            With clientinformation.InsuranceRequest
                .PremiumAmount = Me._objIncomeProtectionControl.numIncome2.GetDecimal
                .Term = Me._objIncomeProtectionControl.numTermTerm2.GetInteger
                .IsGuaranteed = Me._objIncomeProtectionControl.optGura2.GetValue
                .BenefitBasis = Integrations.StringToEnumBenefitBasis(Me._objIncomeProtectionControl.cboBasis2.Text)
                .BenefitRate = SetBenefitRate(.BenefitBasis, Me._objIncomeProtectionControl.cboIncrease2.Text)
                .BenefitAmount = Me._objIncomeProtectionControl.numCover2.GetDecimal
                .HasWaiver = Me._objIncomeProtectionControl.optWaiver2.GetValue
            End With
            Return clientinformation
        End Function

        ''' <summary>
        ''' Critical illness request. The cover goes only into CISumassured and isCriticalIllness is
        ''' forced True. PremiumAmount and BenefitAmount are zeroed, so no other amount travels with
        ''' the request.
        ''' </summary>
        Private Function GetClientInfoCriticalIllness1() As ClientInformation
            Dim clientinformation As ClientInformation
            clientinformation = Me.GetClientInfoFromFirstApp(Me.CriticalIllnessControl.cboProtectFor.Text)

            With clientinformation.InsuranceRequest
                .Term = Me._objCriticalIllnessControl.numTermTerm1.GetInteger
                .BenefitBasis = Integrations.StringToEnumBenefitBasis(Me._objCriticalIllnessControl.cboBasis1.Text)
                .BenefitRate = SetBenefitRate(.BenefitBasis, Me._objCriticalIllnessControl.cboIncrease1.Text)
                .CISumassured = Me._objCriticalIllnessControl.numTermCover1.GetDecimal
                .IsGuaranteed = Me._objCriticalIllnessControl.optGura1.GetValue
                .HasWaiver = Me._objCriticalIllnessControl.optWaiver1.GetValue
                .IncludeTerminalIllness = Me._objCriticalIllnessControl.optTerminalIllness1.GetValue

                .isCriticalIllness = True
                .PremiumAmount = 0
                .BenefitAmount = 0

            End With

            Return clientinformation

        End Function
        ''' <summary>
        ''' Applicant-2 critical illness request. CISumassured is assigned before the basis here,
        ''' which changes nothing since only BenefitRate depends on BenefitBasis.
        ''' </summary>
        Private Function GetClientInfoCriticalIllness2() As ClientInformation
            Dim clientinformation As ClientInformation
            clientinformation = Me.GetClientInfoFromSecondApp(Me.CriticalIllnessControl.cboProtectFor.Text)

            With clientinformation.InsuranceRequest
                .Term = Me._objCriticalIllnessControl.numTermTerm2.GetInteger
                .CISumassured = Me._objCriticalIllnessControl.numTermCover2.GetDecimal
                .BenefitBasis = Integrations.StringToEnumBenefitBasis(Me._objCriticalIllnessControl.cboBasis2.Text)
                .BenefitRate = SetBenefitRate(.BenefitBasis, Me._objCriticalIllnessControl.cboIncrease2.Text)
                .IsGuaranteed = Me._objCriticalIllnessControl.optGura2.GetValue
                .HasWaiver = Me._objCriticalIllnessControl.optWaiver2.GetValue
                .IncludeTerminalIllness = Me._objCriticalIllnessControl.optTerminalIllness2.GetValue

                .isCriticalIllness = True
                .PremiumAmount = 0
                .BenefitAmount = 0

            End With

            Return clientinformation

        End Function

        ''' <summary>
        ''' Buildings-and-contents request. The holder is Both for a joint case and Single
        ''' otherwise, passed to GetClientInfo and also set on its InsuranceRequest. Basis and rate
        ''' are one-off amounts, and the cover term is zero years and zero months.
        ''' </summary>
        Private Function GetClientInfoBuildingsandContents() As ClientInformation
            Dim clientinformation As New ClientInformation

            If Me.ClientData.isJoint Then
                clientinformation = Me.GetClientInfo(eClientInfoHolderInfo.Both)
                clientinformation.InsuranceRequest.Holder = eClientInfoHolderInfo.Both
            Else
                clientinformation = Me.GetClientInfo(eClientInfoHolderInfo.[Single])
                clientinformation.InsuranceRequest.Holder = eClientInfoHolderInfo.[Single]
            End If

            With clientinformation.InsuranceRequest
                .BenefitBasis = eBenefitBasis.OneoffAmount
                .BenefitRate = eBenefitRate.OneOffAmount

            End With

            With clientinformation.Mortgage
                .CoverPeriodTerm.Months = 0
                .CoverPeriodTerm.Years = 0

                Dim rebuildCost As Decimal
                rebuildCost = Me._objBuildingsContentsControl.numRebuildCost.GetDecimal
                ' The rebuild cost wins only when positive; zero or negative falls through to the
                ' purchase price. For example, rebuild 0 and purchase 250000 gives 250000, while
                ' rebuild 180000 gives 180000 whatever the purchase price. If both are missing,
                ' HousePrice keeps the value GetClientInfo produced.
                If Decimal.Compare(rebuildCost, 0) > 0 Then
                    .HousePrice = rebuildCost
                Else
                    If Me.ClientData.MortgageFactFindRow.IsPurchase_PriceNull = False Then
                        .HousePrice = Me.ClientData.MortgageFactFindRow.Purchase_Price
                    End If
                End If

                ' The remaining mortgage fields are fixed: zero monthly payment, QuoteType Life,
                ' lender "None", and the address from GetAddressData.
                .MonthlyPayment = 0
                .QuoteType = eQuoteType.Life
                .MortgageLender = "None"
                .PropertyAddress = Me.GetAddressData
            End With

            Return clientinformation
        End Function

        ''' <summary>
        ''' Each quote click first saves the whole fact find through FactFindController. It then
        ''' builds the request from the current screen and passes it to GlobalApp.ExecuteIntegration
        ''' with the matching integration type. The request builder runs after SaveData returns,
        ''' because it is an argument of the later call.
        ''' </summary>
        Private Sub LifeTermQuote1ClickHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)

            Me.InsuranceNeedsControl.FactFindController.SaveData()

            GlobalApp.ExecuteIntegration(Me.ClientData, Me.GetClientInfoLifeTerm1, eIntegrationType.LifeTerm)

        End Sub

        ''' <summary>
        ''' Applicant-2 life term quote, using the same save-then-integrate order.
        ''' </summary>
        Private Sub LifeTermQuote2ClickHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)

            Me.InsuranceNeedsControl.FactFindController.SaveData()

            GlobalApp.ExecuteIntegration(Me.ClientData, Me.GetClientInfoLifeTerm2, eIntegrationType.LifeTerm)

        End Sub

        ''' <summary>
        ''' Applicant-1 PPI quote; the request is built from the PPI control after the fact find is
        ''' saved.
        ''' </summary>
        Private Sub PPIQuote1ClickHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)

            Me.InsuranceNeedsControl.FactFindController.SaveData()

            GlobalApp.ExecuteIntegration(Me.ClientData, Me.GetClientInfoPPI1, eIntegrationType.PPI)

        End Sub

        ''' <summary>
        ''' Applicant-2 PPI quote, same sequence.
        ''' </summary>
        Private Sub PPIQuote2ClickHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)

            Me.InsuranceNeedsControl.FactFindController.SaveData()

            GlobalApp.ExecuteIntegration(Me.ClientData, Me.GetClientInfoPPI2, eIntegrationType.PPI)

        End Sub

        ''' <summary>
        ''' Applicant-1 income protection quote, sent as eIntegrationType.IncomeProtection.
        ''' </summary>
        Private Sub IncomeProtectionQuote1ClickHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)

            Me.InsuranceNeedsControl.FactFindController.SaveData()

            GlobalApp.ExecuteIntegration(Me.ClientData, Me.GetClientInfoIncomeProtection1, eIntegrationType.IncomeProtection)

        End Sub

        ''' <summary>
        ''' Applicant-2 income protection quote, same sequence.
        ''' </summary>
        Private Sub IncomeProtectionQuote2ClickHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)

            Me.InsuranceNeedsControl.FactFindController.SaveData()

            GlobalApp.ExecuteIntegration(Me.ClientData, Me.GetClientInfoIncomeProtection2, eIntegrationType.IncomeProtection)

        End Sub

        ''' <summary>
        ''' Applicant-1 critical illness quote, sent as eIntegrationType.CriticalIllness.
        ''' </summary>
        Private Sub CriticalIllnessQuote1ClickHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)

            Me.InsuranceNeedsControl.FactFindController.SaveData()

            GlobalApp.ExecuteIntegration(Me.ClientData, Me.GetClientInfoCriticalIllness1, eIntegrationType.CriticalIllness)

        End Sub

        ''' <summary>
        ''' Applicant-2 critical illness quote, same sequence.
        ''' </summary>
        Private Sub CriticalIllnessQuote2ClickHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)

            Me.InsuranceNeedsControl.FactFindController.SaveData()

            GlobalApp.ExecuteIntegration(Me.ClientData, Me.GetClientInfoCriticalIllness2, eIntegrationType.CriticalIllness)

        End Sub

        ''' <summary>
        ''' Saves only this controller's fields before the buildings quote, then sends the request
        ''' with eIntegrationType.HomeBuildings.
        ''' </summary>
        Private Sub BuildingsandContentsQuoteClickHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)

            Me.SaveData()

            GlobalApp.ExecuteIntegration(Me.ClientData, Me.GetClientInfoBuildingsandContents, eIntegrationType.HomeBuildings)

        End Sub

        ''' <summary>
        ''' Enables or clears the combine-with-CI options on the life control from the CI answers.
        ''' "Joint" looks at either applicant's CI answer but touches only applicant 1's option.
        ''' "1st App" and "Both" handle applicant 1 from CI1, and "2nd App" and "Both" handle
        ''' applicant 2 from CI2. A Yes enables the option unless read-only and sets it mandatory; a
        ''' No sets it to False, disables it and clears that status.
        ''' </summary>
        Private Sub CheckCIOption(ByVal Applicant As String)
            Dim blnCI As Boolean = False
            Dim blnReadOnly As Boolean
            ' Read-only applies at screen, client or sale level; any one of them keeps the combine
            ' option disabled even when CI is wanted.
            blnReadOnly = Me.InsuranceNeedsControl.ReadOnly Or (Me.ClientData.ClientReadOnly Or Me.ClientData.IsCurrentSaleReadOnly)
            ' Equals is a case-sensitive ordinal comparison, so a string differing only in case,
            ' such as "both", reaches no branch and only ControlValidating runs. Example: "Joint"
            ' with CI1 No and CI2 Yes gives blnCI True and enables applicant 1's combine option.
            If Applicant.Equals("Joint") Then
                blnCI = Me.CI1OptionYesNoControl.GetValue Or Me.CI2OptionYesNoControl.GetValue
                If blnCI = True Then
                    ' SetMandatoryStatus is called with True even when blnReadOnly leaves the
                    ' option disabled.
                    Me.LifeTermControl.CombineCIOptionYesNo1.Enabled = Not blnReadOnly
                    Me.MandatoryExtender.SetMandatoryStatus(Me.LifeTermControl.CombineCIOptionYesNo1, Me.LifeTermControl.gbxApplicant1, True)
                Else
                    ' The value is cleared before disabling, so a saved combine answer cannot stay
                    ' True once no CI is wanted. GetClientInfoLifeTerm1 reads this option to
                    ' decide whether to send a CI sum assured.
                    Me.LifeTermControl.CombineCIOptionYesNo1.SetValue(False)
                    Me.LifeTermControl.CombineCIOptionYesNo1.Enabled = False
                    Me.MandatoryExtender.SetMandatoryStatus(Me.LifeTermControl.CombineCIOptionYesNo1, Me.LifeTermControl.gbxApplicant1, False)
                End If
                Me.InsuranceNeedsControl.ControlValidating()
                ' Exit Sub keeps "Joint" out of the shared applicant-2 block and the final
                ' validation call, since validation has already run inside this branch.
                Exit Sub
            ElseIf Applicant.Equals("1st App") Or Applicant.Equals("Both") Then
                blnCI = Me.CI1OptionYesNoControl.GetValue
                If blnCI = True Then
                    Me.LifeTermControl.CombineCIOptionYesNo1.Enabled = Not blnReadOnly
                    Me.MandatoryExtender.SetMandatoryStatus(Me.LifeTermControl.CombineCIOptionYesNo1, Me.LifeTermControl.gbxApplicant1, True)
                Else
                    Me.LifeTermControl.CombineCIOptionYesNo1.SetValue(False)
                    Me.LifeTermControl.CombineCIOptionYesNo1.Enabled = False
                    Me.MandatoryExtender.SetMandatoryStatus(Me.LifeTermControl.CombineCIOptionYesNo1, Me.LifeTermControl.gbxApplicant1, False)
                End If
            End If

            ' Not an ElseIf, so "Both" runs both blocks. For example, "Both" with CI1 Yes and CI2
            ' No enables applicant 1's option and clears applicant 2's.
            If Applicant.Equals("2nd App") Or Applicant.Equals("Both") Then
                blnCI = Me.CI2OptionYesNoControl.GetValue
                If blnCI = True Then
                    Me.LifeTermControl.CombineCIOptionYesNo2.Enabled = Not blnReadOnly
                    Me.MandatoryExtender.SetMandatoryStatus(Me.LifeTermControl.CombineCIOptionYesNo2, Me.LifeTermControl.gbxApplicant2, True)
                Else
                    ' Clearing applicant 2's option stops GetClientInfoLifeTerm2 from sending the
                    ' critical illness applicant-2 cover with its request.
                    Me.LifeTermControl.CombineCIOptionYesNo2.SetValue(False)
                    Me.LifeTermControl.CombineCIOptionYesNo2.Enabled = False
                    Me.MandatoryExtender.SetMandatoryStatus(Me.LifeTermControl.CombineCIOptionYesNo2, Me.LifeTermControl.gbxApplicant2, False)
                End If
            End If
            ' Runs once for every string other than "Joint", including strings that match no
            ' branch, so validation reflects the mandatory status just set.
            Me.InsuranceNeedsControl.ControlValidating()
        End Sub
#End Region

#End Region

    End Class

End Namespace
