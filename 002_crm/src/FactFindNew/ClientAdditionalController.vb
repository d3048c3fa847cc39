' Drives a fact-find panel of extra client details for one or two applicants. It takes the child
' controls of a ClientAdditional user control, copies values from the first Client and Client2
' rows into them, and writes them back. The ClientAdditional property setter is the hub: it stores
' each child through a property whose setter attaches that control's event handlers, and Dispose
' detaches them. LoadData must run before SaveData or IsComplete, and mandatory marks are applied
' only when FactFindType is set while client data exists. Rent, health and smoking edits leave
' through the FieldChange event, and BindField takes the same kinds of change in, with the Binding
' flag stopping a received value from being sent straight back out.
Namespace FactFindNew

    ''' <summary>
    ''' Two contracts meet here. IDisposable undoes the handler wiring. IFieldBinding pairs the
    ''' outgoing FieldChange event with the incoming BindField method, so that forms sharing the
    ''' same answers can keep them in step.
    ''' </summary>
    Public Class ClientAdditionalController
        Implements IDisposable
        Implements IFieldBinding
        ''' <summary>
        ''' Guards Dispose(Boolean) so the handler removal runs at most once. It is set to True at
        ''' the end of every call, whether or not disposing was True.
        ''' </summary>
        Private _blnDisposedValue As Boolean = False
        ''' <summary>
        ''' True only while BindField pushes received values into controls. The rent, health and
        ''' smoking handlers test it and raise no FieldChange during that time, so a value received
        ''' from elsewhere is not echoed back to its source.
        ''' </summary>
        Private _objBinding As Boolean

        ''' <summary>
        ''' Fact-find type text tested through crm.FormValidate. It decides which mortgage panels
        ''' show and which controls InitializeGenericMandatoryStatus marks as mandatory.
        ''' </summary>
        Private _strFactFindType As String
        Private _objClientAdditional As ClientAdditional
        ''' <summary>
        ''' Client data passed to LoadData. The two row fields below hold row 0 of its Client and
        ''' Client2 tables, and every load and save reads from or writes to those two rows.
        ''' </summary>
        Private _objClientData As crmDBA.Client
        Private _objClient1DataRow As crmDBA.ClientDataSet.ClientRow
        Private _objClient2DataRow As crmDBA.ClientDataSet.Client2Row

        ''' <summary>
        ''' Panel and control references copied from the ClientAdditional user control by its
        ''' property setter. The numeral 1 or 2 in each name matches the applicant number that the
        ''' handlers send with FieldChange.
        ''' </summary>
        Private _objMortPanel As Panel
        Private _objGIPanel As Panel
        Private _objApp2Panel As Panel
        Private _objApp2MortPanel As Panel
        Private _objNationalityPanel As Panel
        Private _objRenting1Panel As Panel
        Private _objRenting2Panel As Panel
        Private _objElectoralRoll1Panel As Panel
        Private _objElectoralRoll2Panel As Panel
        Private _objSmokerPanel As Panel
        Private _objRelationship1ComboBox As System.Windows.Forms.ComboBox
        Private _objRelationship2ComboBox As System.Windows.Forms.ComboBox
        Private _objTax1ComboBox As System.Windows.Forms.ComboBox
        Private _objTax2ComboBox As System.Windows.Forms.ComboBox
        Private _objDependants1OptionYesNoControl As crm.OptionYesNo
        Private _objDependants1Textbox As TextBox
        Private _objMoved1DateLookupControl As crm.DateLookup
        Private _objPreviousAddress1Button As Button
        Private _objResidentialStatus1ComboBox As ComboBox
        Private _objNationality1ComboBox As ComboBox
        Private _objRentAmount1Textbox As crm.NumberBox
        Private _objRentFrequency1ComboBox As ComboBox

        Private _objElectoralRoll1OptionYesNoControl As crm.OptionYesNo
        Private _objGoodHealth1OptionMoreControl As crm.OptMore
        Private _objReligious1OptionMoreControl As crm.OptMore
        Private _objSmoker1OptionMoreControl As crm.OptMore

        Private _objDependants2OptionYesNoControl As crm.OptionYesNo
        Private _objDependants2Textbox As TextBox
        Private _objMoved2DateLookupControl As crm.DateLookup
        Private _objPreviousAddress2Button As Button
        Private _objResidentialStatus2ComboBox As ComboBox
        Private _objNationality2ComboBox As ComboBox
        Private _objRentAmount2Textbox As crm.NumberBox
        Private _objRentFrequency2ComboBox As ComboBox
        Private _objElectoralRoll2OptionYesNoControl As crm.OptionYesNo
        Private _objGoodHealth2OptionMoreControl As crm.OptMore
        Private _objReligious2OptionMoreControl As crm.OptMore
        Private _objSmoker2OptionMoreControl As crm.OptMore

        ''' <summary>
        ''' Extender that holds per-control mandatory settings. Its ControlValidating event is
        ''' routed back to the user control through GenericMandatoryExtenderControlValidating.
        ''' </summary>
        Private _objGenericMandatoryExtenderControl As crm.MandatoryExtender

        ''' <summary>
        ''' True for the duration of LoadData. Only the rent handler checks it, so filling the rent
        ''' boxes and frequency combos from the rows raises no FieldChange.
        ''' </summary>
        Private _IsLoading As Boolean = False

        ''' <summary>
        ''' Accepts any UserControl but wires itself only to a ClientAdditional. For any other type,
        ''' no controls are captured and no handlers are attached, so every control property stays
        ''' Nothing.
        ''' </summary>
        Public Sub New(ByVal pobjClientAdditional As System.Windows.Forms.UserControl)
            If TypeOf pobjClientAdditional Is ClientAdditional Then
                Me.ClientAdditional = pobjClientAdditional
            End If
            Me.Binding = False

        End Sub 'New

        ''' <summary>
        ''' Removes each handler the property setters attached, so the child controls' event lists
        ''' no longer hold delegates pointing at this controller. The health, rent, frequency and
        ''' extender removals are guarded with IsNot Nothing, matching the controls that LoadData
        ''' and SaveData also treat as optional.
        ''' </summary>
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.DisposedValue Then
                If disposing Then
                    If _objClientAdditional IsNot Nothing Then
                        RemoveHandler _objClientAdditional.Load, AddressOf Me.ClientAdditionalLoadHandler
                    End If

                    RemoveHandler Me._objDependants1OptionYesNoControl.ValueChanged, AddressOf Me.DependantsOptionYesNoControlValueChangedHandler
                    RemoveHandler Me._objDependants2OptionYesNoControl.ValueChanged, AddressOf Me.DependantsOptionYesNoControlValueChangedHandler
                    RemoveHandler Me._objPreviousAddress1Button.Click, AddressOf Me.PreviousAddressButtonClickHandler
                    RemoveHandler Me._objPreviousAddress2Button.Click, AddressOf Me.PreviousAddressButtonClickHandler

                    ' The health and smoking controls are declared as OptMore, but their
                    ' ValueChanged event is reached through a cast to OptionYesNo, the same way
                    ' the setters attached it. The removal must use the same cast to find the same
                    ' event.
                    If Me._objGoodHealth1OptionMoreControl IsNot Nothing Then RemoveHandler CType(Me._objGoodHealth1OptionMoreControl, crm.OptionYesNo).ValueChanged, AddressOf Me.GoodHealthOptionMoreControlValueChangedHandler
                    If Me._objGoodHealth2OptionMoreControl IsNot Nothing Then RemoveHandler CType(Me._objGoodHealth2OptionMoreControl, crm.OptionYesNo).ValueChanged, AddressOf Me.GoodHealthOptionMoreControlValueChangedHandler
                    RemoveHandler CType(Me._objSmoker1OptionMoreControl, crm.OptionYesNo).ValueChanged, AddressOf Me.SmokerOptionMoreControlValueChangedHandler
                    RemoveHandler CType(Me._objSmoker2OptionMoreControl, crm.OptionYesNo).ValueChanged, AddressOf Me.SmokerOptionMoreControlValueChangedHandler

                    RemoveHandler Me._objMoved1DateLookupControl.Changed, AddressOf Me.MovedDateLookupControlChangedHandler
                    RemoveHandler Me._objMoved2DateLookupControl.Changed, AddressOf Me.MovedDateLookupControlChangedHandler

                    If Me._objRentAmount1Textbox IsNot Nothing Then RemoveHandler Me._objRentAmount1Textbox.ValueChanged, AddressOf RentAmountValueChangedHandler
                    If Me._objRentAmount2Textbox IsNot Nothing Then RemoveHandler Me._objRentAmount2Textbox.ValueChanged, AddressOf RentAmountValueChangedHandler

                    ' The frequency combos share the rent handler, so each combo needs its own
                    ' removal, in addition to the two removals for the amount boxes.
                    If Me._objRentFrequency1ComboBox IsNot Nothing Then RemoveHandler Me._objRentFrequency1ComboBox.SelectedIndexChanged, AddressOf RentAmountValueChangedHandler
                    If Me._objRentFrequency2ComboBox IsNot Nothing Then RemoveHandler Me._objRentFrequency2ComboBox.SelectedIndexChanged, AddressOf RentAmountValueChangedHandler

                    If Me._objGenericMandatoryExtenderControl IsNot Nothing Then RemoveHandler Me._objGenericMandatoryExtenderControl.ControlValidating, AddressOf Me.GenericMandatoryExtenderControlValidating
                End If
            End If
            Me.DisposedValue = True
        End Sub

#Region " IDisposable Support "
        ' Visual Basic added this code to correctly implement the disposable pattern.
        Public Overridable Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

        ''' <summary>
        ''' Raised with the owning ClientAdditional as sender, the applicant number 1 or 2, the
        ''' field kind and its new value. The rent, health and smoking handlers below raise it.
        ''' BindField is the receiving side of the same contract, for changes raised elsewhere.
        ''' </summary>
        Public Event FieldChange(ByVal sender As Object, ByVal pintApplicant As Integer, ByVal pobjFieldBinding As FieldBinding, ByVal pobjValue As Object, ByVal pobjValueType As System.Type) Implements IFieldBinding.FieldChange

        ''' <summary>
        ''' Assigning the extender also attaches its ControlValidating handler. That handler lets
        ''' the extender ask the user control to re-run its fact-find validation.
        ''' </summary>
        Private Property GenericMandatoryExtenderControl() As crm.MandatoryExtender
            Get
                Return Me._objGenericMandatoryExtenderControl
            End Get
            Set(ByVal Value As crm.MandatoryExtender)
                Me._objGenericMandatoryExtenderControl = Value
                AddHandler Me._objGenericMandatoryExtenderControl.ControlValidating, AddressOf Me.GenericMandatoryExtenderControlValidating
            End Set
        End Property

        Private Property DisposedValue() As Boolean
            Get
                Return Me._blnDisposedValue
            End Get
            Set(ByVal Value As Boolean)
                Me._blnDisposedValue = Value
            End Set
        End Property
        ''' <summary>
        ''' The type text is stored first, because InitializeGenericMandatoryStatus reads it back.
        ''' The setter then shows both mortgage panels for mortgage, secured-loan or protection
        ''' types. Example: for a type where only IsProtection is true, both panels show, but the
        ''' re-initialisation marks residential status and electoral roll as not mandatory and marks
        ''' the smoker answer as mandatory.
        ''' </summary>
        Public Overridable Property FactFindType() As String
            Get

                Return Me._strFactFindType
            End Get
            Set(ByVal Value As String)
                Me._strFactFindType = Value

                If Me.MortPanel IsNot Nothing Then Me.MortPanel.Visible = (crm.FormValidate.IsMortgage(Me._strFactFindType) OrElse crm.FormValidate.IsSecuredLoan(Me._strFactFindType) OrElse crm.FormValidate.IsProtection(Me._strFactFindType))
                If Me.App2MortPanel IsNot Nothing Then Me.App2MortPanel.Visible = (crm.FormValidate.IsMortgage(Me._strFactFindType) OrElse crm.FormValidate.IsSecuredLoan(Me._strFactFindType) OrElse crm.FormValidate.IsProtection(Me._strFactFindType))

                ' LoadData never calls InitializeGenericMandatoryStatus, so this line is the only
                ' place the marks are applied. A type set before LoadData leaves the marks
                ' unapplied until the type is set again.
                If ClientData IsNot Nothing Then InitializeGenericMandatoryStatus()


            End Set
        End Property
        ''' <summary>
        ''' Flag read by the change handlers. BindField sets it before its SetValue calls and clears
        ''' it afterwards.
        ''' </summary>
        Protected Property Binding() As Boolean
            Get
                Return Me._objBinding
            End Get
            Set(ByVal Value As Boolean)
                Me._objBinding = Value
            End Set
        End Property

        ''' <summary>
        ''' The extender first runs over all registered controls, so IsValid reflects current values
        ''' rather than the result of the last single-control validation. Controls never registered
        ''' by InitializeGenericMandatoryStatus play no part in the result.
        ''' </summary>
        Public Overridable ReadOnly Property IsComplete() As Boolean
            Get
                Me.GenericMandatoryExtenderControl.ValidateAll()
                Return Me.GenericMandatoryExtenderControl.IsValid
            End Get
        End Property
        ''' <summary>
        ''' Setting the client data also selects row 0 of its Client and Client2 tables. Each table
        ''' must therefore hold at least one row before LoadData is called.
        ''' </summary>
        Protected Property ClientData() As crmDBA.Client
            Get
                Return _objClientData
            End Get
            Set(ByVal value As crmDBA.Client)
                _objClientData = value
                Me.Client1DataRow = _objClientData.DB.Client(0)
                Me.Client2DataRow = _objClientData.DB.Client2(0)
            End Set
        End Property
        Protected Property Client1DataRow() As crmDBA.ClientDataSet.ClientRow
            Get
                Return _objClient1DataRow
            End Get
            Set(ByVal value As crmDBA.ClientDataSet.ClientRow)
                _objClient1DataRow = value
            End Set
        End Property
        Protected Property Client2DataRow() As crmDBA.ClientDataSet.Client2Row
            Get
                Return _objClient2DataRow
            End Get
            Set(ByVal value As crmDBA.ClientDataSet.Client2Row)
                _objClient2DataRow = value
            End Set
        End Property

        ''' <summary>
        ''' This setter is the single wiring point. It hooks the Load event for the version-specific
        ''' hiding, then copies each child control through its property. Controls that need handlers
        ''' get them from their own property setters, and the extender is assigned last.
        ''' </summary>
        Private Property ClientAdditional() As ClientAdditional
            Get
                Return Me._objClientAdditional
            End Get
            Set(ByVal Value As ClientAdditional)
                Me._objClientAdditional = Value
                AddHandler Me._objClientAdditional.Load, AddressOf Me.ClientAdditionalLoadHandler


                ' The user control's member names differ from these property names. For example,
                ' PanelGI feeds GIPanel, and ElectoralRoleApp1 feeds ElectoralRoll1Panel.
                Me.MortPanel = Me._objClientAdditional.MortPanel
                Me.GIPanel = Me._objClientAdditional.PanelGI

                Me.App2Panel = Me._objClientAdditional.PanelApp2
                Me.App2MortPanel = Me._objClientAdditional.PanelApp2Mort
                Me.NationalityPanel = Me._objClientAdditional.Nationality

                Me.Renting1Panel = Me._objClientAdditional.RentingApp1
                Me.Renting2Panel = Me._objClientAdditional.RentingApp2
                Me.ElectoralRoll1Panel = Me._objClientAdditional.ElectoralRoleApp1
                Me.ElectoralRoll2Panel = Me._objClientAdditional.ElectoralRoleApp2
                Me.SmokerPanel = Me._objClientAdditional.Smokers

                Me.Relationship1ComboBox = Me._objClientAdditional.cboRelas1
                Me.Relationship2ComboBox = Me._objClientAdditional.cboRelas2
                Me.Tax1ComboBox = Me._objClientAdditional.cboTax1
                Me.Tax2ComboBox = Me._objClientAdditional.cboTax2
                Me.Nationality1ComboBox = Me._objClientAdditional.cboNationality1
                Me.Nationality2ComboBox = Me._objClientAdditional.cboNationality2

                ' Each property assignment below attaches handlers to the control it receives.
                ' Assigning the same control twice would attach a second handler.
                Me.Dependants1OptionYesNoControl = Me._objClientAdditional.optDependants1
                Me.Dependants2OptionYesNoControl = Me._objClientAdditional.optDependants2
                Me.Dependants1Textbox = Me._objClientAdditional.txtDepend1
                Me.Dependants2Textbox = Me._objClientAdditional.txtDepend2
                Me.Moved1DateLookupControl = Me._objClientAdditional.dteMoved1
                Me.Moved2DateLookupControl = Me._objClientAdditional.dteMoved2
                Me.PreviousAddress1Button = Me._objClientAdditional.btnPrevAddr1
                Me.PreviousAddress2Button = Me._objClientAdditional.btnPrevAddr2
                Me.ResidentialStatus1ComboBox = Me._objClientAdditional.cboResidentStatus1
                Me.ResidentialStatus2ComboBox = Me._objClientAdditional.cboResidentStatus2
                Me.RentAmount1Textbox = Me._objClientAdditional.txtRentAmount1
                Me.RentAmount2Textbox = Me._objClientAdditional.txtRentAmount2
                Me.RentFrequency1ComboBox = Me._objClientAdditional.cboRentFeq1
                Me.RentFrequency2ComboBox = Me._objClientAdditional.cboRentFeq2
                Me.ElectoralRoll1OptionYesNoControl = Me._objClientAdditional.optElecRoll1
                Me.ElectoralRoll2OptionYesNoControl = Me._objClientAdditional.optElecRoll2
                Me.GoodHealth1OptionMoreControl = Me._objClientAdditional.optMoreHealth1
                Me.GoodHealth2OptionMoreControl = Me._objClientAdditional.optMoreHealth2
                Me.Religious1OptionMoreControl = Me._objClientAdditional.optMoreReligious1
                Me.Religious2OptionMoreControl = Me._objClientAdditional.optMoreReligious2
                Me.Smoker1OptionMoreControl = Me._objClientAdditional.optMoreSmoking1
                Me.Smoker2OptionMoreControl = Me._objClientAdditional.optMoreSmoking2
                Me.GenericMandatoryExtenderControl = Me._objClientAdditional.mandatoryExtenderClientAdditional
            End Set
        End Property
        Protected Property MortPanel() As Panel
            Get
                Return Me._objMortPanel
            End Get
            Set(ByVal Value As Panel)
                Me._objMortPanel = Value
            End Set
        End Property
        Protected Property GIPanel() As Panel
            Get
                Return Me._objGIPanel
            End Get
            Set(ByVal Value As Panel)
                Me._objGIPanel = Value
            End Set
        End Property

        Protected Property App2Panel() As Panel
            Get
                Return Me._objApp2Panel
            End Get
            Set(ByVal Value As Panel)
                Me._objApp2Panel = Value
            End Set
        End Property
        Protected Property App2MortPanel() As Panel
            Get
                Return Me._objApp2MortPanel
            End Get
            Set(ByVal Value As Panel)
                Me._objApp2MortPanel = Value
            End Set
        End Property
        Protected Property NationalityPanel() As Panel
            Get
                Return Me._objNationalityPanel
            End Get
            Set(ByVal Value As Panel)
                Me._objNationalityPanel = Value
            End Set
        End Property


        Protected Property Renting1Panel() As Panel
            Get
                Return Me._objRenting1Panel
            End Get
            Set(ByVal Value As Panel)
                Me._objRenting1Panel = Value
            End Set
        End Property
        Protected Property Renting2Panel() As Panel
            Get
                Return Me._objRenting2Panel
            End Get
            Set(ByVal Value As Panel)
                Me._objRenting2Panel = Value
            End Set
        End Property
        Protected Property ElectoralRoll1Panel() As Panel
            Get
                Return Me._objElectoralRoll1Panel
            End Get
            Set(ByVal Value As Panel)
                Me._objElectoralRoll1Panel = Value
            End Set
        End Property
        Protected Property ElectoralRoll2Panel() As Panel
            Get
                Return Me._objElectoralRoll2Panel
            End Get
            Set(ByVal Value As Panel)
                Me._objElectoralRoll2Panel = Value
            End Set
        End Property
        Protected Property SmokerPanel() As Panel
            Get
                Return Me._objSmokerPanel
            End Get
            Set(ByVal Value As Panel)
                Me._objSmokerPanel = Value
            End Set
        End Property

        Protected Property Relationship1ComboBox() As ComboBox
            Get
                Return Me._objRelationship1ComboBox
            End Get
            Set(ByVal Value As ComboBox)
                Me._objRelationship1ComboBox = Value
            End Set
        End Property
        Protected Property Relationship2ComboBox() As ComboBox
            Get
                Return Me._objRelationship2ComboBox
            End Get
            Set(ByVal Value As ComboBox)
                Me._objRelationship2ComboBox = Value
            End Set
        End Property
        Protected Property Tax1ComboBox() As ComboBox
            Get
                Return Me._objTax1ComboBox
            End Get
            Set(ByVal Value As ComboBox)
                Me._objTax1ComboBox = Value
            End Set
        End Property
        Protected Property Tax2ComboBox() As ComboBox
            Get
                Return Me._objTax2ComboBox
            End Get
            Set(ByVal Value As ComboBox)
                Me._objTax2ComboBox = Value
            End Set
        End Property

        ''' <summary>
        ''' These properties are Overridable, so a derived controller can substitute other combos.
        ''' LoadData and SaveData read through the properties, so they use the substituted combos.
        ''' </summary>
        Protected Overridable Property Nationality1ComboBox() As ComboBox
            Get
                Return Me._objNationality1ComboBox
            End Get
            Set(ByVal Value As ComboBox)
                Me._objNationality1ComboBox = Value
            End Set
        End Property
        Protected Overridable Property Nationality2ComboBox() As ComboBox
            Get
                Return Me._objNationality2ComboBox
            End Get
            Set(ByVal Value As ComboBox)
                Me._objNationality2ComboBox = Value
            End Set
        End Property


        ''' <summary>
        ''' Both dependants controls share one handler. The handler tells applicant 1 from applicant
        ''' 2 by comparing the sender with these properties.
        ''' </summary>
        Protected Property Dependants1OptionYesNoControl() As crm.OptionYesNo
            Get
                Return Me._objDependants1OptionYesNoControl
            End Get
            Set(ByVal Value As crm.OptionYesNo)
                Me._objDependants1OptionYesNoControl = Value
                AddHandler Me._objDependants1OptionYesNoControl.ValueChanged, AddressOf Me.DependantsOptionYesNoControlValueChangedHandler
            End Set
        End Property
        Protected Property Dependants2OptionYesNoControl() As crm.OptionYesNo
            Get
                Return Me._objDependants2OptionYesNoControl
            End Get
            Set(ByVal Value As crm.OptionYesNo)
                Me._objDependants2OptionYesNoControl = Value
                AddHandler Me._objDependants2OptionYesNoControl.ValueChanged, AddressOf Me.DependantsOptionYesNoControlValueChangedHandler

            End Set
        End Property
        Protected Property Dependants1Textbox() As TextBox
            Get
                Return Me._objDependants1Textbox
            End Get
            Set(ByVal Value As TextBox)
                Me._objDependants1Textbox = Value
            End Set
        End Property
        Protected Property Dependants2Textbox() As TextBox
            Get
                Return Me._objDependants2Textbox
            End Get
            Set(ByVal Value As TextBox)
                Me._objDependants2Textbox = Value
            End Set
        End Property
        ''' <summary>
        ''' Both date controls share one Changed handler, which enables or disables the matching
        ''' previous-address button.
        ''' </summary>
        Protected Property Moved1DateLookupControl() As crm.DateLookup
            Get
                Return Me._objMoved1DateLookupControl
            End Get
            Set(ByVal Value As crm.DateLookup)
                Me._objMoved1DateLookupControl = Value
                AddHandler Me._objMoved1DateLookupControl.Changed, AddressOf Me.MovedDateLookupControlChangedHandler
            End Set
        End Property
        Protected Property Moved2DateLookupControl() As crm.DateLookup
            Get
                Return Me._objMoved2DateLookupControl
            End Get
            Set(ByVal Value As crm.DateLookup)
                Me._objMoved2DateLookupControl = Value
                AddHandler Me._objMoved2DateLookupControl.Changed, AddressOf Me.MovedDateLookupControlChangedHandler

            End Set
        End Property
        ''' <summary>
        ''' Both buttons share one Click handler, which chooses the applicant by comparing the
        ''' sender.
        ''' </summary>
        Protected Property PreviousAddress1Button() As Button
            Get
                Return Me._objPreviousAddress1Button
            End Get
            Set(ByVal Value As Button)
                Me._objPreviousAddress1Button = Value
                AddHandler Me._objPreviousAddress1Button.Click, AddressOf Me.PreviousAddressButtonClickHandler

            End Set
        End Property
        Protected Property PreviousAddress2Button() As Button
            Get
                Return Me._objPreviousAddress2Button
            End Get
            Set(ByVal Value As Button)
                Me._objPreviousAddress2Button = Value
                AddHandler Me._objPreviousAddress2Button.Click, AddressOf Me.PreviousAddressButtonClickHandler

            End Set
        End Property
        Protected Property ResidentialStatus1ComboBox() As ComboBox
            Get
                Return Me._objResidentialStatus1ComboBox
            End Get
            Set(ByVal Value As ComboBox)
                Me._objResidentialStatus1ComboBox = Value
            End Set
        End Property
        Protected Property ResidentialStatus2ComboBox() As ComboBox
            Get
                Return Me._objResidentialStatus2ComboBox
            End Get
            Set(ByVal Value As ComboBox)
                Me._objResidentialStatus2ComboBox = Value
            End Set
        End Property
        ''' <summary>
        ''' The amount boxes and frequency combos all raise through RentAmountValueChangedHandler. A
        ''' change of frequency alone therefore still sends the current amount.
        ''' </summary>
        Protected Property RentAmount1Textbox() As crm.NumberBox
            Get
                Return Me._objRentAmount1Textbox
            End Get
            Set(ByVal Value As crm.NumberBox)
                Me._objRentAmount1Textbox = Value
                AddHandler Me._objRentAmount1Textbox.ValueChanged, AddressOf RentAmountValueChangedHandler
            End Set
        End Property
        Protected Property RentAmount2Textbox() As crm.NumberBox
            Get
                Return Me._objRentAmount2Textbox
            End Get
            Set(ByVal Value As crm.NumberBox)
                Me._objRentAmount2Textbox = Value
                AddHandler Me._objRentAmount2Textbox.ValueChanged, AddressOf RentAmountValueChangedHandler
            End Set
        End Property
        Protected Property RentFrequency1ComboBox() As ComboBox
            Get
                Return Me._objRentFrequency1ComboBox
            End Get
            Set(ByVal Value As ComboBox)
                Me._objRentFrequency1ComboBox = Value
                AddHandler Me._objRentFrequency1ComboBox.SelectedIndexChanged, AddressOf RentAmountValueChangedHandler
            End Set
        End Property
        Protected Property RentFrequency2ComboBox() As ComboBox
            Get
                Return Me._objRentFrequency2ComboBox
            End Get
            Set(ByVal Value As ComboBox)
                Me._objRentFrequency2ComboBox = Value
                AddHandler Me._objRentFrequency2ComboBox.SelectedIndexChanged, AddressOf RentAmountValueChangedHandler
            End Set
        End Property
        ''' <summary>
        ''' No handler is attached here. Electoral roll answers are only read in LoadData, written
        ''' in SaveData and given mandatory status in InitializeGenericMandatoryStatus.
        ''' </summary>
        Protected Property ElectoralRoll1OptionYesNoControl() As crm.OptionYesNo
            Get
                Return Me._objElectoralRoll1OptionYesNoControl
            End Get
            Set(ByVal Value As crm.OptionYesNo)
                Me._objElectoralRoll1OptionYesNoControl = Value
            End Set
        End Property
        Protected Property ElectoralRoll2OptionYesNoControl() As crm.OptionYesNo
            Get
                Return Me._objElectoralRoll2OptionYesNoControl
            End Get
            Set(ByVal Value As crm.OptionYesNo)
                Me._objElectoralRoll2OptionYesNoControl = Value
            End Set
        End Property

        ''' <summary>
        ''' ValueChanged is reached through a cast to OptionYesNo. Each change is forwarded as a
        ''' GoodHealth FieldChange for applicant 1, unless BindField is running.
        ''' </summary>
        Protected Property GoodHealth1OptionMoreControl() As crm.OptMore
            Get
                Return Me._objGoodHealth1OptionMoreControl
            End Get
            Set(ByVal Value As crm.OptMore)
                Me._objGoodHealth1OptionMoreControl = Value
                AddHandler CType(Me._objGoodHealth1OptionMoreControl, crm.OptionYesNo).ValueChanged, AddressOf Me.GoodHealthOptionMoreControlValueChangedHandler

            End Set
        End Property
        Protected Property GoodHealth2OptionMoreControl() As crm.OptMore
            Get
                Return Me._objGoodHealth2OptionMoreControl
            End Get
            Set(ByVal Value As crm.OptMore)
                Me._objGoodHealth2OptionMoreControl = Value
                AddHandler CType(Me._objGoodHealth2OptionMoreControl, crm.OptionYesNo).ValueChanged, AddressOf Me.GoodHealthOptionMoreControlValueChangedHandler

            End Set
        End Property
        ''' <summary>
        ''' No handler is attached here. Religious answers are only loaded and saved, and both of
        ''' those steps skip a control that is Nothing.
        ''' </summary>
        Protected Property Religious1OptionMoreControl() As crm.OptMore
            Get
                Return Me._objReligious1OptionMoreControl
            End Get
            Set(ByVal Value As crm.OptMore)
                Me._objReligious1OptionMoreControl = Value
            End Set
        End Property
        Protected Property Religious2OptionMoreControl() As crm.OptMore
            Get
                Return Me._objReligious2OptionMoreControl
            End Get
            Set(ByVal Value As crm.OptMore)
                Me._objReligious2OptionMoreControl = Value
            End Set
        End Property
        ''' <summary>
        ''' Unlike the health controls, the smoker controls are used without a Nothing check in
        ''' LoadData, SaveData, BindField and Dispose. The user control must therefore supply both
        ''' smoker controls.
        ''' </summary>
        Protected Property Smoker1OptionMoreControl() As crm.OptMore
            Get
                Return Me._objSmoker1OptionMoreControl
            End Get
            Set(ByVal Value As crm.OptMore)
                Me._objSmoker1OptionMoreControl = Value
                AddHandler CType(Me._objSmoker1OptionMoreControl, crm.OptionYesNo).ValueChanged, AddressOf SmokerOptionMoreControlValueChangedHandler

            End Set
        End Property
        Protected Property Smoker2OptionMoreControl() As crm.OptMore
            Get
                Return Me._objSmoker2OptionMoreControl
            End Get
            Set(ByVal Value As crm.OptMore)
                Me._objSmoker2OptionMoreControl = Value
                AddHandler CType(Me._objSmoker2OptionMoreControl, crm.OptionYesNo).ValueChanged, AddressOf SmokerOptionMoreControlValueChangedHandler
            End Set
        End Property

        ''' <summary>
        ''' Handler for the extender's ControlValidating event. It takes no arguments and passes
        ''' validation back to the user control.
        ''' </summary>
        Private Sub GenericMandatoryExtenderControlValidating()
            Me.ClientAdditional.ForceFactFindControlValidating()
        End Sub
        ''' <summary>
        ''' Copies row values into the controls, with _IsLoading set so that rent changes are not
        ''' broadcast. Panels for the second applicant are enabled only for a joint client. A column
        ''' read through its IsXxxNull check is written to its control only when it is not null, so
        ''' a null column leaves the control's previous content in place.
        ''' </summary>
        Public Overridable Sub LoadData(ByRef pobjClientData As crmDBA.Client)
            _IsLoading = True
            Me.ClientData = pobjClientData
            ' Load panels
            If Me.ClientData.isJoint Then

                Me.App2Panel.Enabled = True
                Me.App2MortPanel.Enabled = True
                Me.Smoker2OptionMoreControl.Visible = True
                Me.Smoker2OptionMoreControl.Enabled = True
            Else

                ' For a single client, the second applicant's panels and smoker control are
                ' disabled, and that smoker control is also hidden. The first relationship combo
                ' and the second nationality combo are disabled too; the joint branch above does
                ' not set them.
                Me.App2Panel.Enabled = False
                Me.App2MortPanel.Enabled = False

                Me.Smoker2OptionMoreControl.Visible = False
                Me.Smoker2OptionMoreControl.Enabled = False

                Me.Relationship1ComboBox.Enabled = False
                Me.Nationality2ComboBox.Enabled = False


            End If

            ' Dates are written only for non-null columns. Both dates come from the Client2 row.
            If Not Me.Client2DataRow.IsPresentAddress_DateMoved_1Null Then Me.Moved1DateLookupControl.Text = Me.Client2DataRow.PresentAddress_DateMoved_1.ToString
            If Not Me.Client2DataRow.IsPresentAddress_DateMoved_2Null Then Me.Moved2DateLookupControl.Text = Me.Client2DataRow.PresentAddress_DateMoved_2.ToString
            ' The change handler is called directly so that the previous-address buttons match the
            ' loaded dates. This includes the case where a null column left the date text
            ' untouched.
            Me.MovedDateLookupControlChangedHandler(Me.Moved1DateLookupControl)
            Me.MovedDateLookupControlChangedHandler(Me.Moved2DateLookupControl)
            Me.Relationship1ComboBox.Text = Me.Client1DataRow.Relationship_1
            Me.Relationship2ComboBox.Text = Me.Client1DataRow.Relationship_2
            ' The tax combos are checked for Nothing here, as they are in SaveData. Tax is stored
            ' numerically and shown as its ToString text.
            If Me.Tax1ComboBox IsNot Nothing AndAlso Not Me.Client2DataRow.IsTaxRate_1Null Then Me.Tax1ComboBox.Text = Me.Client2DataRow.TaxRate_1.ToString
            If Me.Tax2ComboBox IsNot Nothing AndAlso Not Me.Client2DataRow.IsTaxRate_2Null Then Me.Tax2ComboBox.Text = Me.Client2DataRow.TaxRate_2.ToString

            ' SetValue receives the stored text, and SaveData later compares that same text with
            ' GetYesString.
            Me.Dependants1OptionYesNoControl.SetValue(Me.Client2DataRow.Dependants_1)
            Me.Dependants2OptionYesNoControl.SetValue(Me.Client2DataRow.Dependants_2)
            Me.Dependants1Textbox.Text = Me.Client2DataRow.DependantsDetail_1
            Me.Dependants2Textbox.Text = Me.Client2DataRow.DependantsDetail_2

            ' The rent amount is converted to Double for the NumberBox. A null column leaves the
            ' box unchanged. The rent handler ignores these assignments because _IsLoading is
            ' still True.
            If Me.RentAmount1Textbox IsNot Nothing AndAlso Not Me.Client2DataRow.IsRentAmount_1Null Then Me.RentAmount1Textbox.Value = CDbl(Me.Client2DataRow.RentAmount_1)
            If Me.RentAmount2Textbox IsNot Nothing AndAlso Not Me.Client2DataRow.IsRentAmount_2Null Then Me.RentAmount2Textbox.Value = CDbl(Me.Client2DataRow.RentAmount_2)
            If Me.RentFrequency1ComboBox IsNot Nothing Then Me.RentFrequency1ComboBox.Text = Me.Client2DataRow.RentFeq_1
            If Me.RentFrequency2ComboBox IsNot Nothing Then Me.RentFrequency2ComboBox.Text = Me.Client2DataRow.RentFeq_2

            Me.ElectoralRoll1OptionYesNoControl.SetValue(Me.Client2DataRow.ElectoralRoll_1)
            Me.ElectoralRoll2OptionYesNoControl.SetValue(Me.Client2DataRow.ElectoralRoll_2)

            ' Smoker, nationality, relationship, health and religious values come from the Client
            ' row. Dependants, rent, tax, electoral roll, residential status and the moved dates
            ' come from the Client2 row.
            Me.Smoker1OptionMoreControl.SetValue(Me.Client1DataRow.Smoker_1)
            Me.Smoker2OptionMoreControl.SetValue(Me.Client1DataRow.Smoker_2)

            Me.ResidentialStatus1ComboBox.Text = Me.Client2DataRow.ResidentialStatus_1
            Me.ResidentialStatus2ComboBox.Text = Me.Client2DataRow.ResidentialStatus_2

            Me.Nationality1ComboBox.Text = Me.Client1DataRow.Nationality_1
            Me.Nationality2ComboBox.Text = Me.Client1DataRow.Nationality_2

            If Me.GoodHealth1OptionMoreControl IsNot Nothing Then Me.GoodHealth1OptionMoreControl.SetValue(Me.Client1DataRow.GoodHealth_1)
            If Me.GoodHealth2OptionMoreControl IsNot Nothing Then Me.GoodHealth2OptionMoreControl.SetValue(Me.Client1DataRow.GoodHealth_2)

            If Me.Religious1OptionMoreControl IsNot Nothing Then Me.Religious1OptionMoreControl.SetValue(Me.Client1DataRow.Religious_1)
            If Me.Religious2OptionMoreControl IsNot Nothing Then Me.Religious2OptionMoreControl.SetValue(Me.Client1DataRow.Religious_2)
            ' Cleared at the end only. An exception thrown above would leave the flag set, and the
            ' rent handler would stay silent.
            _IsLoading = False
        End Sub
        ''' <summary>
        ''' Registers controls with the extender and sets each control's mandatory flag from the
        ''' user's eCDversion, whether the client is joint, and the fact-find type. One eCDversion
        ''' value skips every version-gated block, but the smoker rules apply to all versions.
        ''' Example: for a joint client whose type makes only IsMortgage true, and with any other
        ''' version, this marks dependants, relationship, residential status and electoral roll for
        ''' both applicants, and leaves both smoker answers registered as not mandatory.
        ''' </summary>
        Private Sub InitializeGenericMandatoryStatus()

            'Dependants   1
            If crm.GlobalApp.User.UserSettings().GetCDversion <> crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then

                Me.SetGenericMandatoryStatus(Me.Dependants1OptionYesNoControl, Me.ClientAdditional, True)
                Me.SetGenericMandatoryStatus(Me.Dependants1Textbox, Me.ClientAdditional, True)
            End If


            If ClientData.isJoint AndAlso crm.GlobalApp.User.UserSettings().GetCDversion <> crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then

                Me.SetGenericMandatoryStatus(Me.Relationship1ComboBox, Me.ClientAdditional, True)
                ' Second-applicant controls pass App2Panel as their container.
                ' Relationship1ComboBox passes the user control itself, even though it falls under
                ' the same joint-only check.
                Me.SetGenericMandatoryStatus(Me.Relationship2ComboBox, Me.App2Panel, True)

                Me.SetGenericMandatoryStatus(Me.Dependants2OptionYesNoControl, Me.App2Panel, True)
                Me.SetGenericMandatoryStatus(Me.Dependants2Textbox, Me.App2Panel, True)

            End If

            ' Or evaluates both tests, and either one being true makes residential status and
            ' electoral roll mandatory. Protection alone falls through to the Else branch.
            If crm.FormValidate.IsMortgage(Me.FactFindType) Or crm.FormValidate.IsSecuredLoan(Me.FactFindType) Then
                If crm.GlobalApp.User.UserSettings().GetCDversion <> crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then
                    Me.SetGenericMandatoryStatus(Me.ResidentialStatus1ComboBox, Me.MortPanel, True)
                    Me.SetGenericMandatoryStatus(Me.ElectoralRoll1OptionYesNoControl, Me.ElectoralRoll1Panel, True)
                    If ClientData.isJoint Then
                        Me.SetGenericMandatoryStatus(Me.ResidentialStatus2ComboBox, Me.App2MortPanel, True)
                        Me.SetGenericMandatoryStatus(Me.ElectoralRoll2OptionYesNoControl, Me.ElectoralRoll2Panel, True)
                    End If
                End If
            Else
                ' Other types register the same controls as not mandatory. Changing the type away
                ' from mortgage or secured loan therefore clears the flags that an earlier call
                ' set to True.
                If crm.GlobalApp.User.UserSettings().GetCDversion <> crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then
                    Me.SetGenericMandatoryStatus(Me.ResidentialStatus1ComboBox, Me.MortPanel, False)
                    Me.SetGenericMandatoryStatus(Me.ElectoralRoll1OptionYesNoControl, Me.ElectoralRoll1Panel, False)
                    If ClientData.isJoint Then
                        Me.SetGenericMandatoryStatus(Me.ResidentialStatus2ComboBox, Me.App2MortPanel, False)
                        Me.SetGenericMandatoryStatus(Me.ElectoralRoll2OptionYesNoControl, Me.ElectoralRoll2Panel, False)
                    End If
                End If

            End If

            ' Smoker rules are not gated by eCDversion. The second smoker control is registered
            ' only for joint clients, with the user control as its container rather than the
            ' smoker panel.
            If crm.FormValidate.IsProtection(Me._strFactFindType) Then

                Me.SetGenericMandatoryStatus(Me.Smoker1OptionMoreControl, Me.SmokerPanel, True)
                If ClientData.isJoint Then Me.SetGenericMandatoryStatus(Me.Smoker2OptionMoreControl, Me.ClientAdditional, True)
            Else
                Me.SetGenericMandatoryStatus(Me.Smoker1OptionMoreControl, Me.SmokerPanel, False)
                If ClientData.isJoint Then Me.SetGenericMandatoryStatus(Me.Smoker2OptionMoreControl, Me.ClientAdditional, False)
            End If


        End Sub
        ''' <summary>
        ''' Every registered control gets the same alert style and the client setting All. Only the
        ''' container and the mandatory flag vary between calls.
        ''' </summary>
        Private Sub SetGenericMandatoryStatus(ByVal pobjControl As Control, ByVal pobjContainer As System.Windows.Forms.Control, ByVal pblnMandatory As Boolean)
            Me.GenericMandatoryExtenderControl.SetAlertStyle(pobjControl, crm.MandatoryExtender.AlertStyle.BackColour)
            Me.GenericMandatoryExtenderControl.SetClients(pobjControl, crmDBA.SystemInfo.UserSettings.eCDversion.All)
            Me.GenericMandatoryExtenderControl.SetContainer(pobjControl, pobjContainer)
            Me.GenericMandatoryExtenderControl.SetMandatory(pobjControl, pblnMandatory)
        End Sub
        ''' <summary>
        ''' Writes control values back into the Client and Client2 rows through crmDBA.DataAccess
        ''' and the controls' own SaveValue methods. The change-history entries are created first,
        ''' while the rows still hold the values from before this save. Moving them below the
        ''' updates would make the old and new values match.
        ''' </summary>
        Public Overridable Sub SaveData()
            ' Save  Fac Find history
            ' =========================
            Dim objSalesInfoRow As crmDBA.ClientDataSet.SalesInfoRow = Me._objClientData.CurrentSalesInfoRow
            ' History is written only when a current sales info row exists, because its UID keys
            ' each entry. The field updates below run either way.
            If objSalesInfoRow IsNot Nothing Then

                ' An entry is made only for a Yes-to-No change: the stored value must equal the
                ' control's Yes text, ignoring case, and the control must now read No. Example: if
                ' the stored value is "yes" and GetYesString returns "Yes", a control now set to
                ' No logs "yes" as the old value and GetValueString as the new value. A No-to-Yes
                ' change or a null column logs nothing.
                If (Not Me.Client2DataRow.IsDependants_1Null AndAlso String.Compare(Me.Client2DataRow.Dependants_1, Me.Dependants1OptionYesNoControl.GetYesString, True) = 0) AndAlso (Me.Dependants1OptionYesNoControl.GetValue = False) Then Me._objClientData.CreateFactFindChangeHistory(objSalesInfoRow.UID, "Client Cont", "Number of dependants", Me.Client2DataRow.Dependants_1, Me.Dependants1OptionYesNoControl.GetValueString(), crmDBA.Applicant.App1.ToString)
                If (Not Me.Client2DataRow.IsDependants_2Null AndAlso String.Compare(Me.Client2DataRow.Dependants_2, Me.Dependants2OptionYesNoControl.GetYesString, True) = 0) AndAlso (Me.Dependants2OptionYesNoControl.GetValue = False) Then Me._objClientData.CreateFactFindChangeHistory(objSalesInfoRow.UID, "Client Cont", "Number of dependants", Me.Client2DataRow.Dependants_2, Me.Dependants2OptionYesNoControl.GetValueString(), crmDBA.Applicant.App2.ToString)

                ' The same Yes-to-No rule applies to the smoker answers, which are read from the
                ' Client row and logged under the smoking question text.
                If (Not Me.Client1DataRow.IsSmoker_1Null AndAlso String.Compare(Me.Client1DataRow.Smoker_1, Me.Smoker1OptionMoreControl.GetYesString, True) = 0) AndAlso (Me.Smoker1OptionMoreControl.GetValue = False) Then Me._objClientData.CreateFactFindChangeHistory(objSalesInfoRow.UID, "Client Cont", "Have you smoked in the last 12 months", Me.Client1DataRow.Smoker_1, Me.Smoker1OptionMoreControl.GetValueString(), crmDBA.Applicant.App1.ToString)
                If (Not Me.Client1DataRow.IsSmoker_2Null AndAlso String.Compare(Me.Client1DataRow.Smoker_2, Me.Smoker2OptionMoreControl.GetYesString, True) = 0) AndAlso (Me.Smoker2OptionMoreControl.GetValue = False) Then Me._objClientData.CreateFactFindChangeHistory(objSalesInfoRow.UID, "Client Cont", "Have you smoked in the last 12 months", Me.Client1DataRow.Smoker_2, Me.Smoker2OptionMoreControl.GetValueString(), crmDBA.Applicant.App2.ToString)
            End If

            ' Date text that IsDate cannot parse takes the empty-string branch rather than being
            ' saved as a date. Valid text is saved through DateString, not through the raw Text.
            If IsDate(Me.Moved1DateLookupControl.Text) Then
                crmDBA.DataAccess.updateDate(Me.Client2DataRow, "PresentAddress_DateMoved_1", Me.Moved1DateLookupControl.DateString)
            Else
                crmDBA.DataAccess.updateDate(Me.Client2DataRow, "PresentAddress_DateMoved_1", "")
            End If
            If IsDate(Me.Moved2DateLookupControl.Text) Then
                crmDBA.DataAccess.updateDate(Me.Client2DataRow, "PresentAddress_DateMoved_2", Me.Moved2DateLookupControl.DateString)
            Else
                crmDBA.DataAccess.updateDate(Me.Client2DataRow, "PresentAddress_DateMoved_2", "")
            End If

            ' Combo text is saved as it stands, whether or not it matches a list item.
            crmDBA.DataAccess.updateString(Me.Client1DataRow, "Relationship_1", Me.Relationship1ComboBox.Text)
            crmDBA.DataAccess.updateString(Me.Client1DataRow, "Relationship_2", Me.Relationship2ComboBox.Text)

            Me.Dependants1OptionYesNoControl.SaveValue(Me.Client2DataRow, "Dependants_1")
            Me.Dependants2OptionYesNoControl.SaveValue(Me.Client2DataRow, "Dependants_2")
            crmDBA.DataAccess.updateString(Me.Client2DataRow, "DependantsDetail_1", Me.Dependants1Textbox.Text)
            crmDBA.DataAccess.updateString(Me.Client2DataRow, "DependantsDetail_2", Me.Dependants2Textbox.Text)

            ' The tax rate is saved only when its text is numeric; any other text stores DBNull.
            ' When a combo is Nothing, neither branch runs and the column keeps its value.
            If Me.Tax1ComboBox IsNot Nothing AndAlso IsNumeric(Me.Tax1ComboBox.Text) Then
                crmDBA.DataAccess.updateString(Me.Client2DataRow, "TaxRate_1", Me.Tax1ComboBox.Text)
            ElseIf Me.Tax1ComboBox IsNot Nothing Then
                crmDBA.DataAccess.updateString(Me.Client2DataRow, "TaxRate_1", System.DBNull.Value)
            End If
            If Me.Tax2ComboBox IsNot Nothing AndAlso IsNumeric(Me.Tax2ComboBox.Text) Then
                crmDBA.DataAccess.updateString(Me.Client2DataRow, "TaxRate_2", Me.Tax2ComboBox.Text)
            ElseIf Me.Tax2ComboBox IsNot Nothing Then
                crmDBA.DataAccess.updateString(Me.Client2DataRow, "TaxRate_2", System.DBNull.Value)
            End If

            ' Rent is written from ValueAsInteger, so the amount passes through an integer
            ' conversion, even though LoadData filled the box from a Double. A box with no value
            ' takes the empty-string branch instead.
            If Me.RentAmount1Textbox IsNot Nothing Then
                If Me.RentAmount1Textbox.HasValue Then
                    crmDBA.DataAccess.updateNumeric(Me.Client2DataRow, "RentAmount_1", Me.RentAmount1Textbox.ValueAsInteger.ToString)
                Else
                    crmDBA.DataAccess.updateNumeric(Me.Client2DataRow, "RentAmount_1", "")
                End If
            End If
            If Me.RentAmount2Textbox IsNot Nothing Then
                If Me.RentAmount2Textbox.HasValue Then
                    crmDBA.DataAccess.updateNumeric(Me.Client2DataRow, "RentAmount_2", Me.RentAmount2Textbox.ValueAsInteger.ToString)
                Else
                    crmDBA.DataAccess.updateNumeric(Me.Client2DataRow, "RentAmount_2", "")
                End If
            End If

            ' Frequency text is saved only when the combo exists. A missing combo leaves RentFeq
            ' as loaded.
            If Me.RentFrequency1ComboBox IsNot Nothing Then crmDBA.DataAccess.updateString(Me.Client2DataRow, "RentFeq_1", Me.RentFrequency1ComboBox.Text)
            If Me.RentFrequency2ComboBox IsNot Nothing Then crmDBA.DataAccess.updateString(Me.Client2DataRow, "RentFeq_2", Me.RentFrequency2ComboBox.Text)
            ' SaveValue on the yes/no controls takes the row and column name and does the write
            ' itself.
            Me.ElectoralRoll1OptionYesNoControl.SaveValue(Me.Client2DataRow, "ElectoralRoll_1")
            Me.ElectoralRoll2OptionYesNoControl.SaveValue(Me.Client2DataRow, "ElectoralRoll_2")

            ' Smoker answers go to the Client row, not to Client2.
            Me.Smoker1OptionMoreControl.SaveValue(Me.Client1DataRow, "Smoker_1")
            Me.Smoker2OptionMoreControl.SaveValue(Me.Client1DataRow, "Smoker_2")

            crmDBA.DataAccess.updateString(Me.Client2DataRow, "ResidentialStatus_1", Me.ResidentialStatus1ComboBox.Text)
            crmDBA.DataAccess.updateString(Me.Client2DataRow, "ResidentialStatus_2", Me.ResidentialStatus2ComboBox.Text)
            crmDBA.DataAccess.updateString(Me.Client1DataRow, "Nationality_1", Me.Nationality1ComboBox.Text)
            crmDBA.DataAccess.updateString(Me.Client1DataRow, "Nationality_2", Me.Nationality2ComboBox.Text)

            ' Health and religious controls are optional in the same way as in LoadData, and a
            ' missing control leaves its column untouched.
            If Me.GoodHealth1OptionMoreControl IsNot Nothing Then Me.GoodHealth1OptionMoreControl.SaveValue(Me.Client1DataRow, "GoodHealth_1")
            If Me.GoodHealth2OptionMoreControl IsNot Nothing Then Me.GoodHealth2OptionMoreControl.SaveValue(Me.Client1DataRow, "GoodHealth_2")

            If Me.Religious1OptionMoreControl IsNot Nothing Then Me.Religious1OptionMoreControl.SaveValue(Me.Client1DataRow, "Religious_1")
            If Me.Religious2OptionMoreControl IsNot Nothing Then Me.Religious2OptionMoreControl.SaveValue(Me.Client1DataRow, "Religious_2")


        End Sub
        ''' <summary>
        ''' Receives a change made elsewhere and mirrors it into this panel's health or smoking
        ''' control for applicant 1 or 2. Binding stays True throughout, so the change handlers do
        ''' not raise FieldChange for the value just received. A control that is itself the sender
        ''' is skipped. Other field kinds, including RentAmount, and applicant numbers other than 1
        ''' and 2 change nothing.
        ''' </summary>
        Public Overridable Sub BindField(ByVal sender As Object, ByVal pobjFieldBinding As FieldBinding, ByVal pintApplicant As Integer, ByVal pobjValue As Object, ByVal pobjValueType As System.Type) Implements IFieldBinding.BindField
            Me.Binding = True
            Select Case pobjFieldBinding
                Case FieldBinding.GoodHealth

                    If pintApplicant = 1 Then
                        If Not sender Is Me.GoodHealth1OptionMoreControl Then
                            ' CBool converts the received object to the Boolean that SetValue
                            ' expects. The health controls are checked for Nothing here, but the
                            ' smoking controls below are not.
                            If Not IsNothing(Me.GoodHealth1OptionMoreControl) Then Me.GoodHealth1OptionMoreControl.SetValue(CBool(pobjValue))
                        End If
                    ElseIf pintApplicant = 2 Then
                        If Not sender Is Me.GoodHealth2OptionMoreControl Then
                            If Not IsNothing(Me.GoodHealth2OptionMoreControl) Then Me.GoodHealth2OptionMoreControl.SetValue(CBool(pobjValue))
                        End If
                    End If

                Case FieldBinding.Smoking
                    If pintApplicant = 1 Then
                        If Not sender Is Me.Smoker1OptionMoreControl Then Me.Smoker1OptionMoreControl.SetValue(CBool(pobjValue))
                    ElseIf pintApplicant = 2 Then
                        If Not sender Is Me.Smoker2OptionMoreControl Then Me.Smoker2OptionMoreControl.SetValue(CBool(pobjValue))
                    End If

            End Select
            ' Binding is cleared only when no exception is thrown above.
            Me.Binding = False
        End Sub
        ''' <summary>
        ''' Visual Basic lets only the declaring class raise an event, so derived controllers call
        ''' this method to raise FieldChange with their own arguments.
        ''' </summary>
        Protected Sub ForceFieldChangeEventFieldChange(ByVal sender As Object, ByVal pintApplicant As Integer, ByVal pobjFieldBinding As FieldBinding, ByVal pobjValue As Object, ByVal pobjValueType As System.Type)
            RaiseEvent FieldChange(sender, pintApplicant, pobjFieldBinding, pobjValue, pobjValueType)
        End Sub
        ''' <summary>
        ''' Runs when the user control loads, and does nothing if there is no current user. One
        ''' eCDversion value hides the renting and electoral roll panels for both applicants.
        ''' Another value hides and disables only the electoral roll panels. For all other versions,
        ''' the panels keep their designer state.
        ''' </summary>
        Protected Overridable Sub ClientAdditionalLoadHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            If crm.GlobalApp.User Is Nothing Then Exit Sub
            If crm.GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Cobalt Then
                Me.Renting1Panel.Visible = False
                Me.Renting2Panel.Visible = False
                Me.ElectoralRoll1Panel.Visible = False
                Me.ElectoralRoll2Panel.Visible = False
                Me.ElectoralRoll1Panel.Enabled = False
                Me.ElectoralRoll2Panel.Enabled = False
            End If
            If crm.GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.BelrodorInternational Then
                Me.ElectoralRoll1Panel.Visible = False
                Me.ElectoralRoll2Panel.Visible = False
                Me.ElectoralRoll1Panel.Enabled = False
                Me.ElectoralRoll2Panel.Enabled = False
            End If

        End Sub
        ''' <summary>
        ''' Shows and enables the detail box of the applicant whose answer changed. The shared label
        ''' is hidden only when both answers are No. For example, if applicant 1 switches to No
        ''' while applicant 2 is Yes, the label stays visible. Validation is re-run after every
        ''' change, whichever branch was taken.
        ''' </summary>
        Protected Overridable Sub DependantsOptionYesNoControlValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
            If sender Is Me.Dependants1OptionYesNoControl Then
                If pblnValue Then
                    Me.ClientAdditional.lblDepends.Visible = True
                    Me.Dependants1Textbox.Visible = True
                    Me.Dependants1Textbox.Enabled = True
                Else
                    If Not Me.Dependants2OptionYesNoControl.GetValue Then Me.ClientAdditional.lblDepends.Visible = False
                    Me.Dependants1Textbox.Visible = False
                    Me.Dependants1Textbox.Enabled = False
                End If
            ElseIf sender Is Me.Dependants2OptionYesNoControl Then
                If pblnValue Then
                    Me.ClientAdditional.lblDepends.Visible = True
                    Me.Dependants2Textbox.Visible = True
                    Me.Dependants2Textbox.Enabled = True
                Else
                    If Not Me.Dependants1OptionYesNoControl.GetValue Then Me.ClientAdditional.lblDepends.Visible = False
                    Me.Dependants2Textbox.Visible = False
                    Me.Dependants2Textbox.Enabled = False
                End If
            End If
            Me.ClientAdditional.ForceFactFindControlValidating()
        End Sub
        ''' <summary>
        ''' Enables the previous-address button only when the moved-in date is later than now minus
        ''' 1095 days (3 × 365). Example: a move one year ago enables the button, a move five years
        ''' ago disables it, and text that is not a date disables it. The cutoff is recomputed from
        ''' Now on every call.
        ''' </summary>
        Protected Overridable Sub MovedDateLookupControlChangedHandler(ByVal sender As Object)
            Dim pdtmMinPreviousAddressDate As Date = Now.Subtract(New TimeSpan(1095, 0, 0, 0))
            If sender Is Me.Moved1DateLookupControl Then
                If IsDate(Me.Moved1DateLookupControl.Text) Then
                    Me.PreviousAddress1Button.Enabled = CDate(Me.Moved1DateLookupControl.Text) > pdtmMinPreviousAddressDate
                Else
                    Me.PreviousAddress1Button.Enabled = False
                End If
            End If
            If sender Is Me.Moved2DateLookupControl Then
                If IsDate(Me.Moved2DateLookupControl.Text) Then
                    Me.PreviousAddress2Button.Enabled = CDate(Me.Moved2DateLookupControl.Text) > pdtmMinPreviousAddressDate
                Else
                    Me.PreviousAddress2Button.Enabled = False
                End If
            End If
        End Sub
        ''' <summary>
        ''' Opens a modal previous-address form for the applicant whose button was clicked. The form
        ''' is read-only if either the client data or the user control is read-only. A sender that
        ''' matches neither button opens nothing.
        ''' </summary>
        Protected Overridable Sub PreviousAddressButtonClickHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim objAddressForm As crm.AddressForm
            If sender Is Me.PreviousAddress1Button Then
                objAddressForm = New crm.AddressForm(crmDBA.AddressTypes.Previous_Address, crmDBA.Applicant.App1, False, Me.ClientData)
                objAddressForm.ReadOnly = Me._objClientData.ClientReadOnly Or Me.ClientAdditional.ReadOnly
                objAddressForm.ShowDialog()
            ElseIf sender Is Me.PreviousAddress2Button Then
                objAddressForm = New crm.AddressForm(crmDBA.AddressTypes.Previous_Address, crmDBA.Applicant.App2, False, Me.ClientData)
                objAddressForm.ReadOnly = Me._objClientData.ClientReadOnly Or Me.ClientAdditional.ReadOnly
                objAddressForm.ShowDialog()
            End If
        End Sub
        ''' <summary>
        ''' Suppressed while binding or loading. A change to either the amount or the frequency
        ''' raises RentAmount with only the amount, read through ValueAsDouble; the frequency itself
        ''' is never sent. Senders are matched by reference, and the ClientAdditional control is
        ''' sent as the event's sender.
        ''' </summary>
        Protected Sub RentAmountValueChangedHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            If Me.Binding Or Me._IsLoading Then Exit Sub
            If sender Is Me.RentAmount1Textbox Or sender Is Me.RentFrequency1ComboBox Then
                RaiseEvent FieldChange(Me.ClientAdditional, 1, FieldBinding.RentAmount, Me.RentAmount1Textbox.ValueAsDouble, System.Type.GetType("Double"))
            ElseIf sender Is Me.RentAmount2Textbox Or sender Is Me.RentFrequency2ComboBox Then
                RaiseEvent FieldChange(Me.ClientAdditional, 2, FieldBinding.RentAmount, Me.RentAmount2Textbox.ValueAsDouble, System.Type.GetType("Double"))
            End If
        End Sub
        ''' <summary>
        ''' Checks only Binding, not _IsLoading, unlike the rent handler. The value sent is read
        ''' back from the control with GetValue, not taken from pblnValue.
        ''' </summary>
        Protected Sub GoodHealthOptionMoreControlValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
            If Me.Binding Then Exit Sub
            If sender Is Me.GoodHealth1OptionMoreControl Then
                RaiseEvent FieldChange(Me.ClientAdditional, 1, FieldBinding.GoodHealth, Me.GoodHealth1OptionMoreControl.GetValue, System.Type.GetType("Boolean"))
            ElseIf sender Is Me.GoodHealth2OptionMoreControl Then
                RaiseEvent FieldChange(Me.ClientAdditional, 2, FieldBinding.GoodHealth, Me.GoodHealth2OptionMoreControl.GetValue, System.Type.GetType("Boolean"))
            End If
        End Sub
        ''' <summary>
        ''' Follows the same pattern as the health handler: it checks only Binding, reads the value
        ''' back with GetValue, and sends the applicant number chosen by matching the sender.
        ''' </summary>
        Protected Overridable Sub SmokerOptionMoreControlValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
            If Me.Binding Then Exit Sub
            If sender Is Me.Smoker1OptionMoreControl Then
                RaiseEvent FieldChange(Me.ClientAdditional, 1, FieldBinding.Smoking, Me.Smoker1OptionMoreControl.GetValue, System.Type.GetType("Boolean"))
            ElseIf sender Is Me.Smoker2OptionMoreControl Then
                RaiseEvent FieldChange(Me.ClientAdditional, 2, FieldBinding.Smoking, Me.Smoker2OptionMoreControl.GetValue, System.Type.GetType("Boolean"))
            End If
        End Sub

    End Class

End Namespace
