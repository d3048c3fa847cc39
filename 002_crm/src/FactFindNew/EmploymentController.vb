' Drives an employment page for one or two applicants. It takes the controls of an Employment user
' control and hooks their events. It loads employment fields from the client rows and key-value
' data into those controls, checks them for completeness and date order, and writes them back. New
' must receive an Employment, and LoadData needs a ClientData whose Client and Client2 tables each
' have a row 0; SaveData then reads the same controls. Status changes go through
' HandleApp1EmploymentStatusChanged and HandleApp2EmploymentStatusChanged, which compare the
' checklist with the stored status and may clear or restore details. GetCDversion decides which
' fields appear, load, save and count as required.
Imports crmDBA
Imports System.Windows.Forms

Namespace FactFindNew

''' <summary>
''' Owns no controls of its own: each control field is set from the Employment user control given to
''' New, and the controller reads and writes those controls directly. Client state comes in through
''' LoadData and goes out through SaveData and the two SaveApp…EmploymentChanges helpers.
''' </summary>
Public Class EmploymentController
    Implements IFieldBinding
    Implements IDisposable

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Handler removal runs at most once. disposedValue is set at the end whether or not
        ' disposing is True, so a second Dispose call does nothing.
        If Not Me.disposedValue Then
            If disposing Then

                ' mEmployment is Nothing when New received a control that is not an Employment.
                ' The control properties were then never set and no handlers were added, so there
                ' is nothing to remove.
                If mEmployment Is Nothing Then

                Else
                    RemoveHandler mEmployment.Load, AddressOf Me.EmploymentLoadHandler
                    ' Each RemoveHandler here mirrors an AddHandler in the matching property
                    ' setter. A handler that is added in a setter but not removed here leaves the
                    ' Employment control holding a reference to this controller after Dispose.
                    If (Me._btnEmploymentAddress1 Is Nothing) = False Then RemoveHandler Me._btnEmploymentAddress1.Click, AddressOf Me.App1EmploymentAddressBtnClickHandler
                    If (Me._btnEmploymentAddress2 Is Nothing) = False Then RemoveHandler Me._btnEmploymentAddress2.Click, AddressOf Me.App2EmploymentAddressBtnClickHandler
                    If (Me._cboEmpBasis1 Is Nothing) = False Then RemoveHandler Me._cboEmpBasis1.SelectedIndexChanged, AddressOf Me.EmploymentBasisSelectedIndexChangedHandler
                    If (Me._cboEmpBasis2 Is Nothing) = False Then RemoveHandler Me._cboEmpBasis2.SelectedIndexChanged, AddressOf Me.EmploymentBasisSelectedIndexChangedHandler
                    ' The current and previous start-date lookups each carry two subscriptions,
                    ' Changed and Validating. The previous end-date lookups further down carry
                    ' only Validating, matching their setters.
                    If Me._dteStarted1 Is Nothing = False Then
                        RemoveHandler Me._dteStarted1.Changed, AddressOf Me.App1EmploymentStartDateChangeHandler
                        RemoveHandler Me._dteStarted1.Validating, AddressOf Me.App1EmploymentStartDateValidatingHandler
                    End If
                    If Me._dteStarted2 Is Nothing = False Then
                        RemoveHandler Me._dteStarted2.Changed, AddressOf Me.App2EmploymentStartDateChangeHandler
                        RemoveHandler Me._dteStarted2.Validating, AddressOf Me.App2EmploymentStartDateValidatingHandler
                    End If
                    If Me._dtePrevEmpStart1 Is Nothing = False Then
                        RemoveHandler Me._dtePrevEmpStart1.Changed, AddressOf Me.App1PrevEmploymentStartDateChangeHandler
                        RemoveHandler Me._dtePrevEmpStart1.Validating, AddressOf Me.App1PrevEmploymentStartDateValidatingHandler
                    End If
                    If Me._dtePrevEmpStart2 Is Nothing = False Then
                        RemoveHandler Me._dtePrevEmpStart2.Changed, AddressOf Me.App2PrevEmploymentStartDateChangeHandler
                        RemoveHandler Me._dtePrevEmpStart2.Validating, AddressOf Me.App2PrevEmploymentStartDateValidatingHandler
                    End If
                    If Me._dtePrevEmpLeft1 Is Nothing = False Then
                        RemoveHandler Me._dtePrevEmpLeft1.Validating, AddressOf Me.App1PrevEmploymentEndDateValidatingHandler
                    End If
                    If Me._dtePrevEmpLeft2 Is Nothing = False Then
                        RemoveHandler Me._dtePrevEmpLeft2.Validating, AddressOf Me.App2PrevEmploymentEndDateValidatingHandler
                    End If
                    If (Me._btnMoreOccopations Is Nothing) = False Then RemoveHandler Me._btnMoreOccopations.Click, AddressOf Me.MoreOccupationsButtonClickHandler
                    If (Me._btnPreviousEmployment1 Is Nothing) = False Then RemoveHandler Me._btnPreviousEmployment1.Click, AddressOf Me.App1MorePreviousEmploymentButtonClickHandler
                    If (Me._btnPreviousEmployment2 Is Nothing) = False Then RemoveHandler Me._btnPreviousEmployment2.Click, AddressOf Me.App2MorePreviousEmploymentButtonClickHandler
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub


#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean) above.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Passes True so the handler removal runs, then tells the runtime that no finalizer call
        ' is needed for this object.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#Region "Binding"
    Public Event FieldChange As IFieldBinding.FieldChangeEventHandler Implements IFieldBinding.FieldChange


    ''' <summary>
    ''' While this is True, BindField returns before looking at its arguments.
    ''' </summary>
    Dim mBindingInProgress As Boolean

    Public Sub BindField(ByVal sender As Object, ByVal pobjFieldBinding As FieldBinding, ByVal pintApplicant As Integer, ByVal pobjValue As Object, ByVal pobjValueType As System.Type) Implements IFieldBinding.BindField

        If mBindingInProgress = True Then Exit Sub

        Select Case pobjFieldBinding
            Case FieldBinding.Title      ' Title
                If pintApplicant = 1 Then
                ElseIf pintApplicant = 2 Then
                End If
        End Select

    End Sub
#End Region

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' These two checklists hold each applicant's ticked employment statuses. IsComplete, the basis
    ''' handler, the status-change handlers and the save helpers all read the checked items from
    ''' them, and LoadData fills them from the stored status text.
    ''' </summary>
    Private WithEvents _lstEmploy2 As System.Windows.Forms.CheckedListBox
    Private WithEvents _lstEmploy1 As System.Windows.Forms.CheckedListBox

#End Region

    ''' <summary>
    ''' The first digit is the applicant and the second is the slot, 1 to 3. These are filled by
    ''' LoadData and the previous employment dialog, and written by SaveData, in the Sesame version.
    ''' </summary>
    Private _objPrevEmp11 As crm.PreviousEmploymentRecord
    Private _objPrevEmp12 As crm.PreviousEmploymentRecord
    Private _objPrevEmp13 As crm.PreviousEmploymentRecord
    Private _objPrevEmp21 As crm.PreviousEmploymentRecord
    Private _objPrevEmp22 As crm.PreviousEmploymentRecord
    Private _objPrevEmp23 As crm.PreviousEmploymentRecord

    ''' <summary>
    ''' Fields ending in 2 belong to the second applicant. LoadData and SaveData read and write them
    ''' whether or not the case is joint; LoadData only disables PanelJoint and App2PrevEmpPanel for
    ''' a single applicant.
    ''' </summary>
    Private _btnEmploymentAddress2 As System.Windows.Forms.Button
    Private _txtHours2 As crm.NumberBox
    Private _optInProbation2 As crm.OptionYesNo
    Private _txtOcc2 As System.Windows.Forms.TextBox
    Private _dteContractEnd2 As crm.DateLookup
    Private _dteStarted2 As crm.DateLookup
    Private _txtProb2 As System.Windows.Forms.TextBox
    Private _btnPreviousEmployment2 As System.Windows.Forms.Button
    Private _txtRetire2 As crm.NumberBox
    Private _dtePrevEmpLeft2 As crm.DateLookup
    Private _PanelJoint As System.Windows.Forms.Panel
    Private _txtEmploy2 As System.Windows.Forms.TextBox
    Private _cboEmpBasis2 As System.Windows.Forms.ComboBox
    Private _txtHours1 As crm.NumberBox
    Private _btnEmploymentAddress1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Loaded from and saved to AccountantRef on the Client2 row. In client mode it is hidden and
    ''' disabled but still holds the reference.
    ''' </summary>
    Private _Accountant As crm.ContactView
    Private _optInProbation1 As crm.OptionYesNo
    Private _dteContractEnd1 As crm.DateLookup
    Private _dteStarted1 As crm.DateLookup
    Private _txtOcc1 As System.Windows.Forms.TextBox
    Private _btnMoreOccopations As System.Windows.Forms.Button
    Private _txtPreEmp2 As System.Windows.Forms.TextBox
    Private _PanelPrevEmp1 As System.Windows.Forms.Panel
    Private _btnPreviousEmployment1 As System.Windows.Forms.Button
    Private _dtePrevEmpLeft1 As crm.DateLookup
    Private _dtePrevEmpStart1 As crm.DateLookup
    Private _txtPreEmp1 As System.Windows.Forms.TextBox
    Private _txtPrevOcc1 As System.Windows.Forms.TextBox
    Private _cboEmpBasis1 As System.Windows.Forms.ComboBox
    Private _PanelMort As System.Windows.Forms.Panel
    Private _PanelPrevEmp2 As System.Windows.Forms.Panel
    Private _dtePrevEmpStart2 As crm.DateLookup
    Private _txtPrevOcc2 As System.Windows.Forms.TextBox
    Private _txtProb1 As System.Windows.Forms.TextBox
    Private _txtRetire1 As crm.NumberBox
    Private _txtEmploy1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The four labels are retitled or shown by EmploymentLoadHandler and
    ''' EmploymentBasisSelectedIndexChangedHandler, depending on GetCDversion and on whether either
    ''' applicant has a contract basis.
    ''' </summary>
    Private _lblHours As System.Windows.Forms.Label
    Private _lblContractEnd As System.Windows.Forms.Label
    Private _lblEmploymentBasis As System.Windows.Forms.Label
    Private _lblProbationDetails As System.Windows.Forms.Label

    ''' <summary>
    ''' Only an Employment is accepted. Callers must pass one for the rest of the class to have
    ''' controls to work on.
    ''' </summary>
    Public Sub New(ByVal pEmployment As System.Windows.Forms.UserControl)
        MyBase.New()
        If TypeOf pEmployment Is Employment Then
            ' Assigning through the Employment property copies every control reference and wires
            ' all event handlers in one step.
            Me.Employment = pEmployment
        End If
    End Sub


    ''' <summary>
    ''' private flag used to indicate if the Client1 employment details should be cleared due to 
    '''  an employment status change.
    ''' </summary>
    ''' <remarks></remarks>
    Dim _bClearApp1EmploymentDetails As Boolean = False
    ''' <summary>
    ''' private flag used to indicate if the Client2 employment details should be cleared due to 
    '''  an employment status change.
    ''' </summary>
    ''' <remarks></remarks>
    Dim _bClearApp2EmploymentDetails As Boolean = False

    ''' <summary>
    ''' Reads the employer address held on the client row, not any control. Both the first line and
    ''' the postcode must be non-blank after trimming, so a line of only spaces counts as empty.
    ''' Both sides of And are always evaluated.
    ''' </summary>
    Friend ReadOnly Property IsApp1EmploymentAddressValid() As Boolean
        Get
            Return ((Client1DataRow.EmployerAddress_Line1_1.Trim.Length > 0) And (Client1DataRow.EmployerAddress_PostCode_1.Trim.Length > 0))
        End Get
    End Property
    ''' <summary>
    ''' Applicant 2's employer address is also stored on Client1DataRow, in the columns ending _2.
    ''' App2EmploymentAddressBtnClickHandler writes it there as well.
    ''' </summary>
    Friend ReadOnly Property IsApp2EmploymentAddressValid() As Boolean
        Get
            Return ((Client1DataRow.EmployerAddress_Line1_2.Trim.Length > 0) And (Client1DataRow.EmployerAddress_PostCode_2.Trim.Length > 0))
        End Get
    End Property

    ''' <summary>
    ''' A non-Nothing value is stored even when the panels are not yet attached. Panel visibility is
    ''' updated only when PanelMort exists.
    ''' </summary>
    Public Overridable Property FactFindType() As String
        Get
            Return m_FactFindType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then Exit Property

            m_FactFindType = value

            ' PanelMort is Nothing until the Employment setter has run. A type set before then is
            ' stored without touching any panel.
            If Me.PanelMort Is Nothing Then Exit Property

            ' Mortgage and secured loan types show both PanelMort and applicant 2's
            ' previous-employment panel; any other type hides both. Or evaluates both IsMortgage
            ' and IsSecuredLoan.
            If (crm.FormValidate.IsMortgage(m_FactFindType) = True) Or (crm.FormValidate.IsSecuredLoan(m_FactFindType) = True) Then
                Me.PanelMort.Visible = True
                Me.App2PrevEmpPanel.Visible = True

            Else
                Me.PanelMort.Visible = False
                Me.App2PrevEmpPanel.Visible = False
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for FactFindType. It stays Nothing until a non-Nothing value is set.
    ''' </summary>
    Dim m_FactFindType As String
    ''' <summary>
    ''' The Sesame version needs at least one status ticked for applicant 1, and for applicant 2 in a joint
    ''' case. Other versions also need employer, occupation and basis for an employed or
    ''' self-employed applicant, plus a retirement age for applicant 1 always and for applicant 2
    ''' when joint. The Cobalt version also needs the probation yes/no answered.
    ''' </summary>
    Public Overridable ReadOnly Property IsComplete() As Boolean
        Get
            ' App1Employed is True when either Employed or Self Employed is ticked. App2Employed
            ' also requires a joint case, so it is False for a single applicant whatever the
            ' second list holds.
            Dim App1Employed As Boolean
            Dim App2Employed As Boolean

            Select Case GlobalApp.User.UserSettings.GetCDversion

                Case crmDBA.SystemInfo.UserSettings.eCDversion.Sesame
                    If Me.App1EmploymentListBox.CheckedIndices.Count = 0 Then Return False

                    If Me.ClientData.isJoint AndAlso Me.App2EmploymentListBox.CheckedIndices.Count = 0 Then Return False

                Case Else

                    ' For example, a list with only Retired ticked gives App1Employed False. The
                    ' employer, occupation and basis checks are then skipped, but the retirement
                    ' age below is still required.
                    App1Employed = crm.GlobalApp.CheckListItemIsChecked(Me.App1EmploymentListBox, "Employed", False) Or crm.GlobalApp.CheckListItemIsChecked(Me.App1EmploymentListBox, "Self Employed", False)

                    App2Employed = (crm.GlobalApp.CheckListItemIsChecked(Me.App2EmploymentListBox, "Employed", False) Or crm.GlobalApp.CheckListItemIsChecked(Me.App2EmploymentListBox, "Self Employed", False)) And Me.ClientData.isJoint

                    If Me.App1EmploymentListBox.CheckedIndices.Count = 0 Then Return False

                    If App1Employed Then

                        If Me.App1Employer.Text = "" Then Return False
                        If Me.App1Occupation.Text = "" Then Return False
                        If Me.App1EmpBasisCombo.Text = "" Then Return False

                    End If

                    If Me.App1RetirementAge.Text = "" Then Return False

                    ' For a joint case, an empty second list fails here before any of applicant
                    ' 2's field checks run.
                    If Me.ClientData.isJoint AndAlso Me.App2EmploymentListBox.CheckedIndices.Count = 0 Then Return False

                    If App2Employed AndAlso Me.ClientData.isJoint Then

                        If Me.App2EmploymentListBox.CheckedIndices.Count = 0 Then Return False
                        If Me.App2Employer.Text = "" Then Return False
                        If Me.App2Occupation.Text = "" Then Return False
                        If Me.App2EmpBasisCombo.Text = "" Then Return False

                    End If

                    If Me.ClientData.isJoint AndAlso Me.App2RetirementAge.Text = "" Then Return False

                    ' This test sits inside the non-Sesame branch, so it runs only after every
                    ' other check has passed, and only under the Cobalt setting.
                    If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Cobalt Then
                        If Me.App1InProbationRadioBtn.IsNull Then Return False
                        If Me.ClientData.isJoint AndAlso Me.App2InProbationRadioBtn.IsNull Then Return False
                    End If

            End Select

            ' Reached only when no earlier check returned False.
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Set by the ClientData setter and again by LoadData. It holds row 0 of the Client table,
    ''' which carries both applicants' employment status, employer name, occupation and employer
    ''' address columns.
    ''' </summary>
    Protected Friend Property Client1DataRow() As crmDBA.ClientDataSet.ClientRow
        Get
            Return Me.m_Client
        End Get
        Set(ByVal Value As ClientDataSet.ClientRow)
            Me.m_Client = Value
        End Set
    End Property

    ''' <summary>
    ''' Row 0 of the Client2 table. It holds basis, start dates, contract ends, probation,
    ''' retirement ages, previous employment and the accountant reference for both applicants.
    ''' </summary>
    Protected Friend Property Client2DataRow() As crmDBA.ClientDataSet.Client2Row
        Get
            Return Me.m_Client2
        End Get
        Set(ByVal Value As ClientDataSet.Client2Row)
            Me.m_Client2 = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter takes row 0 of both the Client and Client2 tables, so both must have at least one
    ''' row before ClientData is assigned.
    ''' </summary>
    Protected Friend Property ClientData() As crmDBA.Client
        Get
            Return Me.m_ClientData
        End Get
        Set(ByVal Value As crmDBA.Client)
            Me.m_ClientData = Value

            Client1DataRow = Me.m_ClientData.DB.Client.Rows(0)
            Client2DataRow = Me.m_ClientData.DB.Client2.Rows(0)
        End Set

    End Property

    ''' <summary>
    ''' Also the store behind GetDataValue and SetDataValue, which this class uses for basic hours,
    ''' the probation answers, and the extra previous-employment slots.
    ''' </summary>
    Dim m_ClientData As crmDBA.Client
    Dim m_Client As crmDBA.ClientDataSet.ClientRow
    Dim m_Client2 As crmDBA.ClientDataSet.Client2Row
    '========================================================================================
    ' Properties
    '========================================================================================
    ' Client 1 and 2 Employment details

    Protected Property HoursWorkedLabel() As System.Windows.Forms.Label
        Get
            Return _lblHours
        End Get
        Set(ByVal Value As System.Windows.Forms.Label)
            _lblHours = Value
        End Set
    End Property


    Protected Property ContractEndLabel() As System.Windows.Forms.Label
        Get
            Return _lblContractEnd
        End Get
        Set(ByVal Value As System.Windows.Forms.Label)
            _lblContractEnd = Value
        End Set
    End Property
    Protected Property EmploymentBasisLabel() As System.Windows.Forms.Label
        Get
            Return _lblEmploymentBasis
        End Get
        Set(ByVal Value As System.Windows.Forms.Label)
            _lblEmploymentBasis = Value
        End Set
    End Property

    Protected Property ProbationDetailsLabel() As System.Windows.Forms.Label
        Get
            Return _lblProbationDetails
        End Get
        Set(ByVal Value As System.Windows.Forms.Label)
            _lblProbationDetails = Value
        End Set
    End Property


    ''' <summary>
    ''' Returns the same control as _lstEmploy1; this class uses both names for it.
    ''' </summary>
    Protected Property App1EmploymentListBox() As System.Windows.Forms.CheckedListBox
        Get
            Return _lstEmploy1
        End Get
        Set(ByVal Value As System.Windows.Forms.CheckedListBox)
            _lstEmploy1 = Value
        End Set
    End Property

    Protected Property App2EmploymentListBox() As System.Windows.Forms.CheckedListBox
        Get
            Return _lstEmploy2
        End Get
        Set(ByVal Value As System.Windows.Forms.CheckedListBox)
            _lstEmploy2 = Value
        End Set
    End Property

    Protected Property App1Employer() As System.Windows.Forms.TextBox
        Get
            Return _txtEmploy1
        End Get
        Set(ByVal Value As System.Windows.Forms.TextBox)
            _txtEmploy1 = Value
        End Set
    End Property

    Protected Property App2Employer() As System.Windows.Forms.TextBox
        Get
            Return _txtEmploy2
        End Get
        Set(ByVal Value As System.Windows.Forms.TextBox)
            _txtEmploy2 = Value
        End Set
    End Property
    ''' <summary>
    ''' Assigning a button also subscribes its Click. Dispose removes this exact handler, so a
    ''' change to the handler here must be matched there.
    ''' </summary>
    Protected Property App1EmploymentAddressBtn() As System.Windows.Forms.Button
        Get
            Return _btnEmploymentAddress1
        End Get
        Set(ByVal Value As System.Windows.Forms.Button)
            _btnEmploymentAddress1 = Value
            AddHandler _btnEmploymentAddress1.Click, AddressOf Me.App1EmploymentAddressBtnClickHandler
        End Set
    End Property
    Protected Property App2EmploymentAddressBtn() As System.Windows.Forms.Button
        Get
            Return _btnEmploymentAddress2
        End Get
        Set(ByVal Value As System.Windows.Forms.Button)
            _btnEmploymentAddress2 = Value
            AddHandler _btnEmploymentAddress2.Click, AddressOf Me.App2EmploymentAddressBtnClickHandler
        End Set
    End Property
    Protected Property App1Occupation() As System.Windows.Forms.TextBox
        Get
            Return _txtOcc1
        End Get
        Set(ByVal Value As System.Windows.Forms.TextBox)
            _txtOcc1 = Value
        End Set
    End Property

    Protected Property App2Occupation() As System.Windows.Forms.TextBox
        Get
            Return _txtOcc2
        End Get
        Set(ByVal Value As System.Windows.Forms.TextBox)
            _txtOcc2 = Value
        End Set
    End Property

    Protected Property App1EmpBasisCombo() As System.Windows.Forms.ComboBox
        Get
            Return _cboEmpBasis1
        End Get
        Set(ByVal Value As System.Windows.Forms.ComboBox)
            _cboEmpBasis1 = Value
            ' Both basis combos share one handler, which recomputes both applicants at once. The
            ' handler uses the sender only to decide whether to clear a contract end date.
            AddHandler _cboEmpBasis1.SelectedIndexChanged, AddressOf Me.EmploymentBasisSelectedIndexChangedHandler
        End Set
    End Property

    Protected Property App2EmpBasisCombo() As System.Windows.Forms.ComboBox
        Get
            Return _cboEmpBasis2
        End Get
        Set(ByVal Value As System.Windows.Forms.ComboBox)
            _cboEmpBasis2 = Value
            AddHandler _cboEmpBasis2.SelectedIndexChanged, AddressOf Me.EmploymentBasisSelectedIndexChangedHandler
        End Set
    End Property

    Protected Property App1BasicHoursWorked() As crm.NumberBox
        Get
            Return _txtHours1
        End Get
        Set(ByVal Value As crm.NumberBox)
            _txtHours1 = Value
        End Set
    End Property

    Protected Property App2BasicHoursWorked() As crm.NumberBox
        Get
            Return _txtHours2
        End Get
        Set(ByVal Value As crm.NumberBox)
            _txtHours2 = Value
        End Set
    End Property

    Protected Property App1ContractEndDate() As crm.DateLookup
        Get
            Return _dteContractEnd1
        End Get
        Set(ByVal Value As crm.DateLookup)
            _dteContractEnd1 = Value
        End Set
    End Property

    Protected Property App2ContractEndDate() As crm.DateLookup
        Get
            Return _dteContractEnd2
        End Get
        Set(ByVal Value As crm.DateLookup)
            _dteContractEnd2 = Value
        End Set
    End Property

    Protected Property App1EmploymentStartDate() As crm.DateLookup
        Get
            Return _dteStarted1
        End Get
        Set(ByVal Value As crm.DateLookup)
            _dteStarted1 = Value
            ' Changed re-checks the previous-employment panel and revalidates. Validating compares
            ' the date with the previous job's dates and can set Cancel, which keeps focus on the
            ' lookup.
            AddHandler _dteStarted1.Changed, AddressOf Me.App1EmploymentStartDateChangeHandler
            AddHandler _dteStarted1.Validating, AddressOf Me.App1EmploymentStartDateValidatingHandler
        End Set
    End Property

    Protected Property App2EmploymentStartDate() As crm.DateLookup
        Get
            Return _dteStarted2
        End Get
        Set(ByVal Value As crm.DateLookup)
            _dteStarted2 = Value
            AddHandler _dteStarted2.Changed, AddressOf Me.App2EmploymentStartDateChangeHandler
            AddHandler _dteStarted2.Validating, AddressOf Me.App2EmploymentStartDateValidatingHandler
        End Set
    End Property

    Protected Property App1ProbationPeriod() As System.Windows.Forms.TextBox
        Get
            Return _txtProb1
        End Get
        Set(ByVal Value As System.Windows.Forms.TextBox)
            _txtProb1 = Value
        End Set
    End Property

    Protected Property App2ProbationPeriod() As System.Windows.Forms.TextBox
        Get
            Return _txtProb2
        End Get
        Set(ByVal Value As System.Windows.Forms.TextBox)
            _txtProb2 = Value
        End Set
    End Property

    Protected Property App1InProbationRadioBtn() As crm.OptionYesNo
        Get
            Return _optInProbation1
        End Get
        Set(ByVal Value As crm.OptionYesNo)
            _optInProbation1 = Value
        End Set
    End Property

    Protected Property App2InProbationRadioBtn() As crm.OptionYesNo
        Get
            Return _optInProbation2
        End Get
        Set(ByVal Value As crm.OptionYesNo)
            _optInProbation2 = Value
        End Set
    End Property

    Protected Property App1RetirementAge() As crm.NumberBox
        Get
            Return _txtRetire1
        End Get
        Set(ByVal Value As crm.NumberBox)
            _txtRetire1 = Value
        End Set
    End Property
    Protected Property App2RetirementAge() As crm.NumberBox
        Get
            Return _txtRetire2
        End Get
        Set(ByVal Value As crm.NumberBox)
            _txtRetire2 = Value
        End Set
    End Property

    Protected Property App1PrevOccupation() As System.Windows.Forms.TextBox
        Get
            Return _txtPrevOcc1
        End Get
        Set(ByVal Value As System.Windows.Forms.TextBox)
            _txtPrevOcc1 = Value
        End Set
    End Property

    Protected Property App2PrevOccupation() As System.Windows.Forms.TextBox
        Get
            Return _txtPrevOcc2
        End Get
        Set(ByVal Value As System.Windows.Forms.TextBox)
            _txtPrevOcc2 = Value
        End Set
    End Property

    Protected Property App1PrevEmployer() As System.Windows.Forms.TextBox
        Get
            Return _txtPreEmp1
        End Get
        Set(ByVal Value As System.Windows.Forms.TextBox)
            _txtPreEmp1 = Value
        End Set
    End Property

    Protected Property App2PrevEmployer() As System.Windows.Forms.TextBox
        Get
            Return _txtPreEmp2
        End Get
        Set(ByVal Value As System.Windows.Forms.TextBox)
            _txtPreEmp2 = Value
        End Set
    End Property

    Protected Property App1PrevEmploymentStartDate() As crm.DateLookup
        Get
            Return _dtePrevEmpStart1
        End Get
        Set(ByVal Value As crm.DateLookup)
            _dtePrevEmpStart1 = Value
            ' For the previous start date, Changed drives the button for more previous employment
            ' rather than a panel.
            AddHandler _dtePrevEmpStart1.Changed, AddressOf Me.App1PrevEmploymentStartDateChangeHandler
            AddHandler _dtePrevEmpStart1.Validating, AddressOf Me.App1PrevEmploymentStartDateValidatingHandler
        End Set
    End Property

    Protected Property App2PrevEmploymentStartDate() As crm.DateLookup
        Get
            Return _dtePrevEmpStart2
        End Get
        Set(ByVal Value As crm.DateLookup)
            _dtePrevEmpStart2 = Value
            AddHandler _dtePrevEmpStart2.Changed, AddressOf Me.App2PrevEmploymentStartDateChangeHandler
            AddHandler _dtePrevEmpStart2.Validating, AddressOf Me.App2PrevEmploymentStartDateValidatingHandler
        End Set
    End Property

    Protected Property App1PrevEmploymentEndDate() As crm.DateLookup
        Get
            Return _dtePrevEmpLeft1
        End Get
        Set(ByVal Value As crm.DateLookup)
            _dtePrevEmpLeft1 = Value
            ' The previous end date has no Changed handler; it is only checked on Validating.
            AddHandler _dtePrevEmpLeft1.Validating, AddressOf Me.App1PrevEmploymentEndDateValidatingHandler
        End Set
    End Property
    Protected Property App2PrevEmploymentEndDate() As crm.DateLookup
        Get
            Return _dtePrevEmpLeft2
        End Get
        Set(ByVal Value As crm.DateLookup)
            _dtePrevEmpLeft2 = Value
            AddHandler _dtePrevEmpLeft2.Validating, AddressOf Me.App2PrevEmploymentEndDateValidatingHandler

        End Set
    End Property
    Protected Property MoreOccupationsButton() As System.Windows.Forms.Button
        Get
            Return _btnMoreOccopations
        End Get
        Set(ByVal Value As System.Windows.Forms.Button)
            _btnMoreOccopations = Value
            AddHandler _btnMoreOccopations.Click, AddressOf Me.MoreOccupationsButtonClickHandler
        End Set
    End Property

    Protected Property App1MorePreviousEmploymentButton() As System.Windows.Forms.Button
        Get
            Return _btnPreviousEmployment1
        End Get
        Set(ByVal Value As System.Windows.Forms.Button)
            _btnPreviousEmployment1 = Value
            AddHandler _btnPreviousEmployment1.Click, AddressOf Me.App1MorePreviousEmploymentButtonClickHandler
        End Set
    End Property

    Protected Property App2MorePreviousEmploymentButton() As System.Windows.Forms.Button
        Get
            Return _btnPreviousEmployment2
        End Get
        Set(ByVal Value As System.Windows.Forms.Button)
            _btnPreviousEmployment2 = Value
            AddHandler _btnPreviousEmployment2.Click, AddressOf Me.App2MorePreviousEmploymentButtonClickHandler
        End Set
    End Property

    Protected Property AccountantUserControl() As crm.ContactView
        Get
            Return _Accountant
        End Get
        Set(ByVal Value As crm.ContactView)
            _Accountant = Value
        End Set
    End Property

    Protected Property PanelJoint() As System.Windows.Forms.Panel
        Get
            Return _PanelJoint
        End Get
        Set(ByVal Value As System.Windows.Forms.Panel)
            _PanelJoint = Value
        End Set
    End Property


    Protected Property PanelMort() As System.Windows.Forms.Panel
        Get
            Return _PanelMort
        End Get
        Set(ByVal Value As System.Windows.Forms.Panel)
            _PanelMort = Value
        End Set
    End Property


    Protected Property App1PrevEmpPanel() As System.Windows.Forms.Panel
        Get
            Return _PanelPrevEmp1
        End Get
        Set(ByVal Value As System.Windows.Forms.Panel)
            _PanelPrevEmp1 = Value
        End Set
    End Property

    Protected Property App2PrevEmpPanel() As System.Windows.Forms.Panel
        Get
            Return _PanelPrevEmp2
        End Get
        Set(ByVal Value As System.Windows.Forms.Panel)
            _PanelPrevEmp2 = Value
        End Set
    End Property

    ''' <summary>
    ''' Private, so only New assigns it. Each setter below that adds a handler adds it once per
    ''' assignment, and Dispose removes one subscription per event.
    ''' </summary>
    Private Property Employment() As Employment
        Get
            Return mEmployment
        End Get
        Set(ByVal Value As Employment)
            '
            ' Page 2
            ' ======
            mEmployment = Value
            ' Client 1 and 2 Employment details
            App1EmploymentListBox = mEmployment.lstEmploy1
            ' All of these assignments run before Load is subscribed at the end, because
            ' EmploymentLoadHandler reads the labels, combos, hours and probation controls they
            ' set.
            App2EmploymentListBox = mEmployment.lstEmploy2
            App1Employer = mEmployment.txtEmploy1
            App2Employer = mEmployment.txtEmploy2
            App1EmploymentAddressBtn = mEmployment.btnEmploymentAddress1
            App2EmploymentAddressBtn = mEmployment.btnEmploymentAddress2
            '
            App1Occupation = mEmployment.txtOcc1
            App2Occupation = mEmployment.txtOcc2

            App1EmpBasisCombo = mEmployment.cboEmpBasis1
            App2EmpBasisCombo = mEmployment.cboEmpBasis2

            App1BasicHoursWorked = mEmployment.txtHours1
            App2BasicHoursWorked = mEmployment.txtHours2
            App1ContractEndDate = mEmployment.dteContractEnd1
            App2ContractEndDate = mEmployment.dteContractEnd2
            App1EmploymentStartDate = mEmployment.dteStarted1
            App2EmploymentStartDate = mEmployment.dteStarted2
            App1ProbationPeriod = mEmployment.txtProb1
            App2ProbationPeriod = mEmployment.txtProb2
            App1InProbationRadioBtn = mEmployment.optInProbation1
            App2InProbationRadioBtn = mEmployment.optInProbation2
            App1RetirementAge = mEmployment.txtRetire1
            App2RetirementAge = mEmployment.txtRetire2

            App1PrevOccupation = mEmployment.txtPrevOcc1
            App2PrevOccupation = mEmployment.txtPrevOcc2

            App1PrevEmployer = mEmployment.txtPreEmp1
            App2PrevEmployer = mEmployment.txtPreEmp2

            App1PrevEmploymentStartDate = mEmployment.dtePrevEmpStart1
            App2PrevEmploymentStartDate = mEmployment.dtePrevEmpStart2
            App1PrevEmploymentEndDate = mEmployment.dtePrevEmpLeft1
            App2PrevEmploymentEndDate = mEmployment.dtePrevEmpLeft2
            MoreOccupationsButton = mEmployment.btnMoreOccupations
            App1MorePreviousEmploymentButton = mEmployment.btnPreviousEmployment1
            App2MorePreviousEmploymentButton = mEmployment.btnPreviousEmployment2

            AccountantUserControl = mEmployment.Accountant


            ' The panels are only stored here. LoadData enables PanelJoint and App2PrevEmpPanel by
            ' isJoint, and FactFindType shows or hides PanelMort and App2PrevEmpPanel.
            PanelMort = mEmployment.PanelMort
            PanelJoint = mEmployment.PanelJoint
            App1PrevEmpPanel = mEmployment.PanelPrevEmp1
            App2PrevEmpPanel = mEmployment.PanelPrevEmp2


            HoursWorkedLabel = mEmployment.lblHours
            ContractEndLabel = mEmployment.lblContractEnd
            EmploymentBasisLabel = mEmployment.lblEmploymentBasis
            ProbationDetailsLabel = mEmployment.lblProbationDetails

            ' Load is subscribed last, after every control reference is in place, since the
            ' handler uses many of them.
            AddHandler mEmployment.Load, AddressOf Me.EmploymentLoadHandler

        End Set
    End Property

    ''' <summary>
    ''' Set only by the Employment property. Dispose checks it for Nothing before removing handlers.
    ''' </summary>
    Private mEmployment As Employment
  
    ''' <summary>
    ''' Adjusts labels, item lists and visibility from GetCDversion when the user control loads.
    ''' When GlobalApp.User is Nothing it changes nothing.
    ''' </summary>
    Protected Overridable Sub EmploymentLoadHandler(ByVal sender As Object, ByVal e As EventArgs)

        If IsNothing(GlobalApp.User) Then Exit Sub

        ' The Pink version shows the hours fields here; the basis handler later narrows them to
        ' applicants in contract.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Pink Then
            ' Show the input fields as they would not be validated against the option radio buttons
            ' =======================================================================================
            HoursWorkedLabel.Visible = True
            Me.App1BasicHoursWorked.Visible = True
            Me.App2BasicHoursWorked.Visible = True
        Else
            ' Under any other setting the hours label is only retitled. Its visibility and that of
            ' the hours fields are not changed here.
            HoursWorkedLabel.Text = "Hours worked per week"
        End If

        ' The Cobalt version swaps the free-text probation period for a yes/no; other versions show the
        ' text fields and hide the yes/no.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Cobalt Then

            ' Part Time is appended to both basis combos' items here, so that item exists only
            ' under this setting.
            EmploymentBasisLabel.Text = "Contract Status"
            Me.App1EmpBasisCombo.Items.Add("Part Time")
            Me.App2EmpBasisCombo.Items.Add("Part Time")
            ProbationDetailsLabel.Text = "In Probationary period"
            Me.App1ProbationPeriod.Visible = False
            Me.App2ProbationPeriod.Visible = False
            Me.App1InProbationRadioBtn.Visible = True
            Me.App2InProbationRadioBtn.Visible = True

        Else
            ' Under any other setting the probation yes/no controls are hidden and only the
            ' free-text probation fields stay in use.
            Me.App1InProbationRadioBtn.Visible = False
            Me.App2InProbationRadioBtn.Visible = False
            Me.App1ProbationPeriod.Visible = True
            Me.App2ProbationPeriod.Visible = True

        End If

    End Sub


    ''' <summary>
    ''' Entry point for callers outside the event. It passes Me as sender, so neither contract end
    ''' date is cleared; only visibility and validation are refreshed.
    ''' </summary>
    Public Sub EmploymentBasisSelectedIndexChangedHandler()
        EmploymentBasisSelectedIndexChangedHandler(Me, Nothing)
    End Sub


    ''' <summary>
    ''' Works out, for both applicants at once, whether the basis is a contract. It then shows or
    ''' hides the contract end fields (and, under Pink, the hours fields) and reruns the
    ''' mandatory-field validation.
    ''' </summary>
    Protected Overridable Sub EmploymentBasisSelectedIndexChangedHandler(ByVal sender As Object, ByVal e As EventArgs)

        Dim bApp1EmploymentStatus, bApp1InContract, bApp2EmploymentStatus, bApp2InContract, bContract As Boolean

        ' Now check the employment lists to see if the items have changed
        ' ===============================================================

        ' Client 1 employment status
        '---------------------------
        bApp1EmploymentStatus = crm.GlobalApp.CheckListItemIsChecked(Me._lstEmploy1, "Self Employed", True)
        ' A True result from this Self Employed test rules out a contract for that applicant,
        ' whatever the basis combo says.
        bApp2EmploymentStatus = crm.GlobalApp.CheckListItemIsChecked(Me._lstEmploy2, "Self Employed", True)

        ' =====
        ' App1
        ' =====

        bApp1InContract = (bApp1EmploymentStatus = False) And (Me.App1EmpBasisCombo.Text = "Contract")
        ' An applicant is in contract only when the Self Employed test is False, Employed is
        ' ticked, and the basis text is exactly Contract. For example, applicant 1 Employed on
        ' Contract with applicant 2 Self Employed on Contract gives bApp1InContract True,
        ' bApp2InContract False and bContract True.
        bApp2InContract = (bApp2EmploymentStatus = False) And (Me.App2EmpBasisCombo.Text = "Contract")

        If bApp1InContract = True Then
            ' This second test adds the Employed tick. The basis comparison is repeated here but
            ' is already known to be True.
            bApp1InContract = crm.GlobalApp.CheckListItemIsChecked(Me._lstEmploy1, "Employed", False) And (Me.App1EmpBasisCombo.Text = "Contract")
        End If


        If bApp2InContract = True Then
            bApp2InContract = crm.GlobalApp.CheckListItemIsChecked(Me._lstEmploy2, "Employed", False) And (Me.App2EmpBasisCombo.Text = "Contract")
        End If


        ' The shared labels follow either applicant. In the example above the contract end label
        ' is shown while only applicant 1's date lookup is visible.
        bContract = (bApp1InContract Or bApp2InContract)

        ' The hours fields follow the contract basis only in the Pink version. Other versions leave
        ' their visibility alone here.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Pink Then
            ' The label shows if either applicant is in contract, while each hours field follows
            ' only its own applicant.
            Me.HoursWorkedLabel.Visible = bContract
            Me.HoursWorkedLabel.Enabled = bContract

            Me.App1BasicHoursWorked.Visible = bApp1InContract
            Me.App1BasicHoursWorked.Enabled = bApp1InContract
            Me.App2BasicHoursWorked.Visible = bApp2InContract
            Me.App2BasicHoursWorked.Enabled = bApp2InContract
        End If

        Me.ContractEndLabel.Visible = bContract
        Me.ContractEndLabel.Enabled = bContract

        ' clear the last contract end date if the applicant did not previously have a contract basis
        If bApp1InContract = False AndAlso sender Is Me.App1EmpBasisCombo Then Me.App1ContractEndDate.Clear()
        ' A date is cleared only when the event came from that applicant's own combo. Changing
        ' applicant 1's basis away from Contract therefore never clears applicant 2's date, and
        ' the parameterless overload clears neither.
        If bApp2InContract = False AndAlso sender Is Me.App2EmpBasisCombo Then Me.App2ContractEndDate.Clear()

        ' Visible and Enabled are set together, so a hidden contract end date is also disabled.
        Me.App1ContractEndDate.Visible = bApp1InContract
        Me.App1ContractEndDate.Enabled = bApp1InContract
        Me.App2ContractEndDate.Visible = bApp2InContract
        Me.App2ContractEndDate.Enabled = bApp2InContract

        ' Both Employment validation calls run after every visibility change, so the
        ' mandatory-field state reflects the fields just shown or hidden.
        Me.Employment.mandatoryExtenderEmployment.ValidateAll()
        Me.Employment.mandatoryExtenderEmploymentControlValidating()

    End Sub

    ''' <summary>
    ''' Takes only a sender, matching the DateLookup Changed event. It enables applicant 1's
    ''' previous-employment panel only when the current start date is within the last year, then
    ''' revalidates.
    ''' </summary>
    Protected Overridable Sub App1EmploymentStartDateChangeHandler(ByVal sender As Object)
        EmploymentDateCheck(App1EmploymentStartDate, App1PrevEmpPanel)
        Me.Employment.mandatoryExtenderEmployment.ValidateAll()
    End Sub

    ''' <summary>
    ''' Requires the current start to be on or after both the previous end and the previous start,
    ''' compared by calendar day. Each check runs only when both dates have values. The second is
    ''' skipped once the first cancels, so the user sees at most one message.
    ''' </summary>
    Protected Overridable Sub App1EmploymentStartDateValidatingHandler(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        If Me.App1EmploymentStartDate.HasValue = True And Me.App1PrevEmploymentEndDate.HasValue = True Then
            ' DatePart drops the time, so a current start on the same day as the previous end
            ' passes whatever the times are; the two may be equal.
            If DatePart(Me.App1EmploymentStartDate.DateValue) < DatePart(Me.App1PrevEmploymentEndDate.DateValue) Then
                ' Setting e.Cancel keeps focus on the lookup until the date is changed.
                crmDBA.DataAccess.MsgBox("Current employment start date cannot be earlier than the previous employment end date", MsgBoxStyle.Information, "The Key")
                e.Cancel = True
            End If
        End If

        ' Inside the brackets And is used, so both HasValue properties are read. The outer AndAlso
        ' stops once the first check has cancelled.
        If e.Cancel = False AndAlso (Me.App1EmploymentStartDate.HasValue = True And Me.App1PrevEmploymentStartDate.HasValue = True) Then
            If DatePart(Me.App1EmploymentStartDate.DateValue) < DatePart(Me.App1PrevEmploymentStartDate.DateValue) Then
                crmDBA.DataAccess.MsgBox("Current employment start date cannot be earlier than the previous employment start date", MsgBoxStyle.Information, "The Key")
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as applicant 1's Changed handler, using applicant 2's start date and panel.
    ''' </summary>
    Protected Overridable Sub App2EmploymentStartDateChangeHandler(ByVal sender As Object)
        EmploymentDateCheck(App2EmploymentStartDate, App2PrevEmpPanel)
        Me.Employment.mandatoryExtenderEmployment.ValidateAll()
    End Sub

    ''' <summary>
    ''' Same two checks as applicant 1's, made against applicant 2's previous employment dates.
    ''' </summary>
    Protected Overridable Sub App2EmploymentStartDateValidatingHandler(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        If Me.App2EmploymentStartDate.HasValue = True And Me.App2PrevEmploymentEndDate.HasValue = True Then
            If DatePart(Me.App2EmploymentStartDate.DateValue) < DatePart(Me.App2PrevEmploymentEndDate.DateValue) Then
                crmDBA.DataAccess.MsgBox("Current employment start date cannot be earlier than the previous employment end date", MsgBoxStyle.Information, "The Key")
                e.Cancel = True
            End If
        End If

        If e.Cancel = False AndAlso (Me.App2EmploymentStartDate.HasValue = True And Me.App2PrevEmploymentStartDate.HasValue = True) Then
            If DatePart(Me.App2EmploymentStartDate.DateValue) < DatePart(Me.App2PrevEmploymentStartDate.DateValue) Then
                crmDBA.DataAccess.MsgBox("Current employment start date cannot be earlier than the previous employment start date", MsgBoxStyle.Information, "The Key")
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enables applicant 1's button for more previous employment only when the previous job started
    ''' within the last year, then revalidates.
    ''' </summary>
    Protected Overridable Sub App1PrevEmploymentStartDateChangeHandler(ByVal sender As Object)
        EmploymentDateCheck(App1PrevEmploymentStartDate, App1MorePreviousEmploymentButton)
        Me.Employment.mandatoryExtenderEmployment.ValidateAll()
    End Sub

   

    ''' <summary>
    ''' Requires the previous start to be on or before both the previous end and the current start,
    ''' by calendar day. A same-day match passes in both checks because only a later day is
    ''' rejected.
    ''' </summary>
    Protected Overridable Sub App1PrevEmploymentStartDateValidatingHandler(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        If Me.App1PrevEmploymentStartDate.HasValue = True And Me.App1PrevEmploymentEndDate.HasValue = True Then
            If DatePart(Me.App1PrevEmploymentStartDate.DateValue) > DatePart(Me.App1PrevEmploymentEndDate.DateValue) Then
                crmDBA.DataAccess.MsgBox("Previous employment start date cannot be later than the previous employment end date", MsgBoxStyle.Information, "The Key")
                e.Cancel = True
            End If
        End If

        ' For example, a previous start two days after the current start fails here, while a
        ' previous start on the same day passes.
        If e.Cancel = False AndAlso (Me.App1PrevEmploymentStartDate.HasValue = True And Me.App1EmploymentStartDate.HasValue = True) Then
            If DatePart(Me.App1PrevEmploymentStartDate.DateValue) > DatePart(Me.App1EmploymentStartDate.DateValue) Then
                crmDBA.DataAccess.MsgBox("Previous employment start date cannot be later than the current employment start date", MsgBoxStyle.Information, "The Key")
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as applicant 1's handler, using applicant 2's previous start date and button.
    ''' </summary>
    Protected Overridable Sub App2PrevEmploymentStartDateChangeHandler(ByVal sender As Object)
        EmploymentDateCheck(App2PrevEmploymentStartDate, App2MorePreviousEmploymentButton)
        Me.Employment.mandatoryExtenderEmployment.ValidateAll()
    End Sub

    ''' <summary>
    ''' Same two checks as applicant 1's, against applicant 2's dates.
    ''' </summary>
    Protected Overridable Sub App2PrevEmploymentStartDateValidatingHandler(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        If Me.App2PrevEmploymentStartDate.HasValue = True And Me.App2PrevEmploymentEndDate.HasValue = True Then
            If DatePart(Me.App2PrevEmploymentStartDate.DateValue) > DatePart(Me.App2PrevEmploymentEndDate.DateValue) Then
                crmDBA.DataAccess.MsgBox("Previous employment start date cannot be later than the previous employment end date", MsgBoxStyle.Information, "The Key")
                e.Cancel = True
            End If
        End If


        If e.Cancel = False AndAlso (Me.App2PrevEmploymentStartDate.HasValue = True And Me.App2EmploymentStartDate.HasValue = True) Then
            If DatePart(Me.App2PrevEmploymentStartDate.DateValue) > DatePart(Me.App2EmploymentStartDate.DateValue) Then
                crmDBA.DataAccess.MsgBox("Previous employment start date cannot be later than the current employment start date", MsgBoxStyle.Information, "The Key")
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires the previous end to be on or after the previous start and on or before the current
    ''' start. Combined with the start-date handlers, each pair of dates is checked whichever one
    ''' the user edits last.
    ''' </summary>
    Protected Overridable Sub App1PrevEmploymentEndDateValidatingHandler(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        If Me.App1PrevEmploymentStartDate.HasValue = True And Me.App1PrevEmploymentEndDate.HasValue = True Then
            If DatePart(Me.App1PrevEmploymentEndDate.DateValue) < DatePart(Me.App1PrevEmploymentStartDate.DateValue) Then
                crmDBA.DataAccess.MsgBox("Previous employment end date cannot be ealier than the previous employment start date", MsgBoxStyle.Information, "The Key")
                e.Cancel = True
            End If
        End If

        If e.Cancel = False AndAlso (Me.App1PrevEmploymentEndDate.HasValue = True And Me.App1EmploymentStartDate.HasValue = True) Then
            If DatePart(Me.App1PrevEmploymentEndDate.DateValue) > DatePart(Me.App1EmploymentStartDate.DateValue) Then
                crmDBA.DataAccess.MsgBox("Previous employment end date cannot be later than the current employment start date", MsgBoxStyle.Information, "The Key")
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same two checks as applicant 1's, against applicant 2's dates.
    ''' </summary>
    Protected Overridable Sub App2PrevEmploymentEndDateValidatingHandler(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        If Me.App2PrevEmploymentStartDate.HasValue = True And Me.App2PrevEmploymentEndDate.HasValue = True Then
            If DatePart(Me.App2PrevEmploymentEndDate.DateValue) < DatePart(Me.App2PrevEmploymentStartDate.DateValue) Then
                crmDBA.DataAccess.MsgBox("Previous employment end date cannot be ealier than the previous employment start date", MsgBoxStyle.Information, "The Key")
                e.Cancel = True
            End If
        End If

        If e.Cancel = False AndAlso (Me.App2PrevEmploymentEndDate.HasValue = True And Me.App2EmploymentStartDate.HasValue = True) Then
            If DatePart(Me.App2PrevEmploymentEndDate.DateValue) > DatePart(Me.App2EmploymentStartDate.DateValue) Then
                crmDBA.DataAccess.MsgBox("Previous employment end date cannot be later than the current employment start date", MsgBoxStyle.Information, "The Key")
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the same calendar day at midnight, dropping any time part, so two times on one day
    ''' compare as equal. Calls to DatePart inside this class resolve to this function, not to the
    ''' Visual Basic DatePart.
    ''' </summary>
    Private Function DatePart(ByVal dt As DateTime) As DateTime

        Dim DateOnly As New DateTime(dt.Year, dt.Month, dt.Day)
        DatePart = DateOnly

    End Function
    ''' <summary>
    ''' Passes the client data, the notes key Occ_More and a title to FormValidate.ShowNotes;
    ''' nothing is written back by this class.
    ''' </summary>
    Protected Overridable Sub MoreOccupationsButtonClickHandler(ByVal sender As Object, ByVal e As EventArgs)
        crm.FormValidate.ShowNotes(Me.m_ClientData, "Occ_More", "More Occupations Details", "")
    End Sub

    ''' <summary>
    ''' The Sesame version edits three structured records in a dialog. OK replaces all three, and Cancel
    ''' keeps the current ones. The records reach the client data only in SaveData. Other versions
    ''' keep free notes under "Occ_PE1".
    ''' </summary>
    Protected Overridable Sub App1MorePreviousEmploymentButtonClickHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' GetCDversion is read on each click, so the choice between the structured dialog and free
        ' notes follows the current setting.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then

            ' The dialog receives the three current records, any of which may be Nothing, along
            ' with the page's ReadOnly flag.
            Dim dlgPrevEmployment As New crm.PreviousEmployment("(App 1)", _objPrevEmp11, _objPrevEmp12, _objPrevEmp13, Me.Employment.ReadOnly)
            ' Any result other than OK leaves the fields as they were. The dialog is disposed
            ' after its values are copied, whatever the result.
            If dlgPrevEmployment.ShowDialog() = DialogResult.OK Then
                _objPrevEmp11 = dlgPrevEmployment.PrevEmp1
                _objPrevEmp12 = dlgPrevEmployment.PrevEmp2
                _objPrevEmp13 = dlgPrevEmployment.PrevEmp3
            End If
            dlgPrevEmployment.Dispose()
        Else
            crm.FormValidate.ShowNotes(Me.m_ClientData, "Occ_PE1", "Previous Employment Details (App 1)", "")
        End If
    End Sub

    ''' <summary>
    ''' The Sesame version edits applicant 2's three records; other versions keep free notes under
    ''' "Occ_PE2".
    ''' </summary>
    Protected Overridable Sub App2MorePreviousEmploymentButtonClickHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Mirrors applicant 1's handler, with the (App 2) caption, fields _objPrevEmp21 to
        ' _objPrevEmp23, and notes key Occ_PE2.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then

            Dim dlgPrevEmployment As New crm.PreviousEmployment("(App 2)", _objPrevEmp21, _objPrevEmp22, _objPrevEmp23, Me.Employment.ReadOnly)
            If dlgPrevEmployment.ShowDialog() = DialogResult.OK Then
                _objPrevEmp21 = dlgPrevEmployment.PrevEmp1
                _objPrevEmp22 = dlgPrevEmployment.PrevEmp2
                _objPrevEmp23 = dlgPrevEmployment.PrevEmp3
            End If
            dlgPrevEmployment.Dispose()
        Else
            crm.FormValidate.ShowNotes(Me.m_ClientData, "Occ_PE2", "Previous Employment Details (App 2)", "")
        End If
    End Sub

    ''' <summary>
    ''' Opens the address dialog prefilled from the _1 employer address columns of Client1DataRow,
    ''' with the page's ReadOnly flag. On OK it writes all five lines straight into that row.
    ''' SaveData does not write these columns, but SaveApp1EmploymentChanges nulls them when the
    ''' status is empty or non-working.
    ''' </summary>
    Protected Overridable Sub App1EmploymentAddressBtnClickHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim EmploymentAddress As New crm.EmploymentAddress(crmDBA.Applicant.App1, Me.Client1DataRow.EmployerAddress_Line1_1, Me.Client1DataRow.EmployerAddress_Line2_1, Me.Client1DataRow.EmployerAddress_Line3_1, Me.Client1DataRow.EmployerAddress_Line4_1, Me.Client1DataRow.EmployerAddress_PostCode_1)
        EmploymentAddress.ReadOnly = Me.Employment.ReadOnly
        If EmploymentAddress.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.Client1DataRow.EmployerAddress_Line1_1 = EmploymentAddress.AddressLine1
            Me.Client1DataRow.EmployerAddress_Line2_1 = EmploymentAddress.AddressLine2
            Me.Client1DataRow.EmployerAddress_Line3_1 = EmploymentAddress.AddressLine3
            Me.Client1DataRow.EmployerAddress_Line4_1 = EmploymentAddress.AddressLine4
            Me.Client1DataRow.EmployerAddress_PostCode_1 = EmploymentAddress.AddressPostcode
        End If
        EmploymentAddress.Dispose()
        ' Revalidation runs after both OK and Cancel, so the mandatory state reflects the address
        ' now in the row.
        Me.Employment.mandatoryExtenderEmploymentControlValidating()
    End Sub

    ''' <summary>
    ''' Same flow for applicant 2, using the _2 columns, which also live on Client1DataRow.
    ''' </summary>
    Protected Overridable Sub App2EmploymentAddressBtnClickHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim EmploymentAddress As New crm.EmploymentAddress(crmDBA.Applicant.App2, Me.Client1DataRow.EmployerAddress_Line1_2, Me.Client1DataRow.EmployerAddress_Line2_2, Me.Client1DataRow.EmployerAddress_Line3_2, Me.Client1DataRow.EmployerAddress_Line4_2, Me.Client1DataRow.EmployerAddress_PostCode_2)
        EmploymentAddress.ReadOnly = Me.Employment.ReadOnly
        If EmploymentAddress.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.Client1DataRow.EmployerAddress_Line1_2 = EmploymentAddress.AddressLine1
            Me.Client1DataRow.EmployerAddress_Line2_2 = EmploymentAddress.AddressLine2
            Me.Client1DataRow.EmployerAddress_Line3_2 = EmploymentAddress.AddressLine3
            Me.Client1DataRow.EmployerAddress_Line4_2 = EmploymentAddress.AddressLine4
            Me.Client1DataRow.EmployerAddress_PostCode_2 = EmploymentAddress.AddressPostcode
        End If
        EmploymentAddress.Dispose()
        Me.Employment.mandatoryExtenderEmploymentControlValidating()
    End Sub
    ''' <summary>
    ''' Two overloads, one for panels and one for buttons, both setting Enabled from
    ''' GetIsEmployedMoreThanAYear. A lookup with no value disables the target.
    ''' </summary>
    Private Sub EmploymentDateCheck(ByVal d As crm.DateLookup, ByVal panel As Panel)
        panel.Enabled = GetIsEmployedMoreThanAYear(d)
    End Sub
    Private Sub EmploymentDateCheck(ByVal d As crm.DateLookup, ByVal pButton As Button)
        pButton.Enabled = GetIsEmployedMoreThanAYear(d)
    End Sub

    '======================================================
    ' Is Employed need more than a year
    '======================================================
    Private Function GetIsEmployedMoreThanAYear(ByVal pDate As crm.DateLookup) As Boolean

        ' Returns True only when the lookup has a date later than one year before now, that is,
        ' within the last year. A start six months ago gives True and enables the target; one two
        ' years ago gives False; no date gives False.
        Dim ok As Boolean = False
        ok = pDate.HasValue
        If ok = True Then
            ' The cutoff is one year before the current moment, time of day included, and the
            ' comparison is strict.
            ok = pDate.DateValue > Now.AddYears(-1)
        End If
        Return ok

    End Function

    '========================================================================================
    ' Data Loading
    '========================================================================================

    Public Overridable Sub LoadData(ByRef ClientData As crmDBA.Client)


        ' Assigning ClientData already sets both data rows from row 0; the two lines below set
        ' them again from the same rows.
        Me.ClientData = ClientData

        Client1DataRow = Me.ClientData.DB.Client.Rows(0)
        Client2DataRow = Me.ClientData.DB.Client2.Rows(0)

        ' A single-applicant case disables applicant 2's previous-employment panel and PanelJoint.
        ' The values below are still loaded into applicant 2's controls.
        If (Me.ClientData.isJoint = True) Then
            App2PrevEmpPanel.Enabled = True
            PanelJoint.Enabled = True
        Else
            App2PrevEmpPanel.Enabled = False
            PanelJoint.Enabled = False
        End If


        ' The reference is loaded before the ClientMode check. In client mode the control is
        ' hidden and disabled but still holds the reference, which SaveData writes back.
        Me.AccountantUserControl.ContactRef = Me.Client2DataRow.AccountantRef

        If ClientData.ClientMode Then
            Me.mEmployment.lblAccountant.Visible = False
            Me.AccountantUserControl.Visible = False
            Me.AccountantUserControl.Enabled = False

        End If

        ' Client 1 and 2 Employment details

        ' Setting data for employment checklists
        '========================================================================================
        crm.GlobalApp.SetCheckList(Me._lstEmploy1, Me.Client1DataRow.Employment_Status_1)
        ' Both checklists are filled before the basis text is set below. Setting a basis combo's
        ' Text can raise SelectedIndexChanged, and the basis handler reads these lists; with the
        ' combo as sender, that handler clears a contract end date for an applicant who is not in
        ' contract.
        crm.GlobalApp.SetCheckList(Me._lstEmploy2, Me.Client1DataRow.Employment_Status_2)

        ' Contract End dates
        '============================================================
        If Not Me.Client2DataRow.IsEmployed_ContractEnds_1Null Then
            ' A null column leaves the lookup as it is, so this load does not reset a date that an
            ' earlier load set.
            Me.App1ContractEndDate.DateValue = Me.Client2DataRow.Employed_ContractEnds_1
        End If

        If Not Me.Client2DataRow.IsEmployed_ContractEnds_2Null Then
            Me.App2ContractEndDate.DateValue = Me.Client2DataRow.Employed_ContractEnds_2
        End If

        '========================================================================================
        ' End Setting data for employment checklists
        '========================================================================================

        Me.App1Employer.Text = Me.Client1DataRow.EmployerName_1
        ' Employer name and occupation come from Client1DataRow, while basis, start dates,
        ' probation and retirement come from Client2DataRow. The save helpers write each one back
        ' to the same table.
        Me.App2Employer.Text = Me.Client1DataRow.EmployerName_2
        Me.App1Occupation.Text = Me.Client1DataRow.Occupation_1
        Me.App2Occupation.Text = Me.Client1DataRow.Occupation_2

        Me.App1EmpBasisCombo.Text = Me.Client2DataRow.EmployedBasis_1
        Me.App2EmpBasisCombo.Text = Me.Client2DataRow.EmployedBasis_2

        If Not Me.Client2DataRow.IsEmployerStartDate_1Null Then
            Me.App1EmploymentStartDate.DateValue = Me.Client2DataRow.EmployerStartDate_1
        End If
        If Not Me.Client2DataRow.IsEmployerStartDate_2Null Then
            Me.App2EmploymentStartDate.DateValue = Me.Client2DataRow.EmployerStartDate_2
        End If

        ' Probation text is loaded under every setting. Under Cobalt these fields are hidden by
        ' EmploymentLoadHandler but still hold, and later save, the stored text.
        Me.App1ProbationPeriod.Text = Me.Client2DataRow.EmployedProbation_1
        Me.App2ProbationPeriod.Text = Me.Client2DataRow.EmployedProbation_2

        If Not Me.Client2DataRow.IsRetirementAge1Null Then
            ' CStr turns the stored age into text for the NumberBox. SaveData writes it back only
            ' if IsNumeric accepts the text.
            Me.App1RetirementAge.Text = CStr(Me.Client2DataRow.RetirementAge1)
        End If
        If Not Me.Client2DataRow.IsRetirementAge2Null Then
            Me.App2RetirementAge.Text = CStr(Me.Client2DataRow.RetirementAge2)
        End If

        ' Data to populate previous employment details
        '============================================================
        Me.App1PrevOccupation.Text = Me.Client2DataRow.PreviousOccupation_1
        Me.App2PrevOccupation.Text = Me.Client2DataRow.PreviousOccupation_2

        Me.App1PrevEmployer.Text = Me.Client2DataRow.PreviousEmployerName_1
        Me.App2PrevEmployer.Text = Me.Client2DataRow.PreviousEmployerName_2

        If Not Me.Client2DataRow.IsPreviousEmployerStartDate_1Null Then
            Me.App1PrevEmploymentStartDate.DateValue = Me.Client2DataRow.PreviousEmployerStartDate_1
        End If
        If Not Me.Client2DataRow.IsPreviousEmployerStartDate_2Null Then
            Me.App2PrevEmploymentStartDate.DateValue = Me.Client2DataRow.PreviousEmployerStartDate_2
        End If

        If Not Me.Client2DataRow.IsPreviousEmployerEndDate_1Null Then
            Me.App1PrevEmploymentEndDate.DateValue = Me.Client2DataRow.PreviousEmployerEndDate_1
        End If

        If Not Me.Client2DataRow.IsPreviousEmployerEndDate_2Null Then
            Me.App2PrevEmploymentEndDate.DateValue = Me.Client2DataRow.PreviousEmployerEndDate_2
        End If

        ' Basic hours are kept as key-value data rather than a column, and they are loaded as text
        ' under every setting, whether shown or not.
        Me.App1BasicHoursWorked.Text = Me.ClientData.GetDataValue("Basic_Hours_Worked_1")
        Me.App2BasicHoursWorked.Text = Me.ClientData.GetDataValue("Basic_Hours_Worked_2")
        ' Applicant 2's retirement age is made visible on every load, joint or not.
        Me.App2RetirementAge.Visible = True

        ' The probation yes/no exists only in the Cobalt version, which loads and saves it under these
        ' keys.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Cobalt Then
            Me.App1InProbationRadioBtn.SetValue(Me.ClientData.GetDataValue("App1InProbation"))
            Me.App2InProbationRadioBtn.SetValue(Me.ClientData.GetDataValue("App2InProbation"))
        End If

        ' The Sesame version reads up to three extra previous employments per applicant, keyed by
        ' applicant then slot. A slot is read only when the slot before it has an occupation, so
        ' an empty occupation in slot 1 skips slots 2 and 3.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then
            ' Names come from GetDataValue and dates from GetDateDataValue. A slot that is not
            ' read keeps whatever value the field already held, which is Nothing unless an earlier
            ' load or the dialog set it.
            Dim app1Occ1 As String = Me.ClientData.GetDataValue("MorePrevOcc1.1")
            If app1Occ1.Equals(String.Empty) = False Or app1Occ1 <> "" Then
                _objPrevEmp11 = New crm.PreviousEmploymentRecord(app1Occ1, Me.ClientData.GetDataValue("MorePreEmp1.1"), Me.ClientData.GetDateDataValue("MorePrevEmpStart1.1"), Me.ClientData.GetDateDataValue("MorePrevEmpLeft1.1"))
                Dim app1Occ2 As String = Me.ClientData.GetDataValue("MorePrevOcc1.2")
                If app1Occ2.Equals(String.Empty) = False Or app1Occ2 <> "" Then
                    _objPrevEmp12 = New crm.PreviousEmploymentRecord(app1Occ2, Me.ClientData.GetDataValue("MorePreEmp1.2"), Me.ClientData.GetDateDataValue("MorePrevEmpStart1.2"), Me.ClientData.GetDateDataValue("MorePrevEmpLeft1.2"))
                    Dim app1Occ3 As String = Me.ClientData.GetDataValue("MorePrevOcc1.3")
                    If app1Occ3.Equals(String.Empty) = False Or app1Occ3 <> "" Then
                        _objPrevEmp13 = New crm.PreviousEmploymentRecord(app1Occ3, Me.ClientData.GetDataValue("MorePreEmp1.3"), Me.ClientData.GetDateDataValue("MorePrevEmpStart1.3"), Me.ClientData.GetDateDataValue("MorePrevEmpLeft1.3"))
                    End If
                End If
            End If
            ' Applicant 2's slots are read whether or not the case is joint.
            Dim app2Occ1 As String = Me.ClientData.GetDataValue("MorePrevOcc2.1")
            If app2Occ1.Equals(String.Empty) = False Or app2Occ1 <> "" Then
                _objPrevEmp21 = New crm.PreviousEmploymentRecord(app2Occ1, Me.ClientData.GetDataValue("MorePreEmp2.1"), Me.ClientData.GetDateDataValue("MorePrevEmpStart2.1"), Me.ClientData.GetDateDataValue("MorePrevEmpLeft2.1"))
                Dim app2Occ2 As String = Me.ClientData.GetDataValue("MorePrevOcc2.2")
                If app2Occ2.Equals(String.Empty) = False Or app2Occ2 <> "" Then
                    _objPrevEmp22 = New crm.PreviousEmploymentRecord(app2Occ2, Me.ClientData.GetDataValue("MorePreEmp2.2"), Me.ClientData.GetDateDataValue("MorePrevEmpStart2.2"), Me.ClientData.GetDateDataValue("MorePrevEmpLeft2.2"))
                    Dim app2Occ3 As String = Me.ClientData.GetDataValue("MorePrevOcc2.3")
                    If app2Occ3.Equals(String.Empty) = False Or app2Occ3 <> "" Then
                        _objPrevEmp23 = New crm.PreviousEmploymentRecord(app2Occ3, Me.ClientData.GetDataValue("MorePreEmp2.3"), Me.ClientData.GetDateDataValue("MorePrevEmpStart2.3"), Me.ClientData.GetDateDataValue("MorePrevEmpLeft2.3"))
                    End If
                End If
            End If
        End If

        ' Runs the same enable checks that the Changed handlers run, now that all four dates are
        ' loaded.
        Me.EmploymentDateCheck(Me.App1EmploymentStartDate, Me.App1PrevEmpPanel)
        Me.EmploymentDateCheck(Me.App1PrevEmploymentStartDate, Me.App1MorePreviousEmploymentButton)
        Me.EmploymentDateCheck(Me.App2EmploymentStartDate, Me.App2PrevEmpPanel)
        Me.EmploymentDateCheck(Me.App2PrevEmploymentStartDate, Me.App2MorePreviousEmploymentButton)


    End Sub

    '========================================================================================
    ' Data Saving
    '========================================================================================
    Public Overridable Sub SaveData()
        ' Saveing Data for Employment Checklist
        '===================================================================
        Me.SaveApp1EmploymentChanges()
        ' The status helpers run first. Each one writes its applicant's status, then either nulls
        ' or updates the current employer fields, depending on the status and the clear flag.
        Me.SaveApp2EmploymentChanges()

        ' Contract Ends
        '===================================================================
        If IsDate(Me.App1ContractEndDate.DateString) Then
            ' When IsDate rejects the DateString, for example because the lookup is empty,
            ' updateDate receives an empty string instead.
            updateDate(Me.m_Client2, "Employed_ContractEnds_1", Me.App1ContractEndDate.DateString)
        Else
            updateDate(Me.m_Client2, "Employed_ContractEnds_1", "")
        End If

        If IsDate(Me.App2ContractEndDate.DateString) Then
            updateDate(Me.m_Client2, "Employed_ContractEnds_2", Me.App2ContractEndDate.DateString)
        Else
            updateDate(Me.m_Client2, "Employed_ContractEnds_2", "")
        End If


        ' Probation text is saved under every setting, including Cobalt, where it sits beside the
        ' yes/no saved below.
        updateString(Me.m_Client2, "EmployedProbation_1", Me.App1ProbationPeriod.Text)
        updateString(Me.m_Client2, "EmployedProbation_2", Me.App2ProbationPeriod.Text)
        updateString(Me.m_Client2, "AccountantRef", Me.AccountantUserControl.ContactRef)

        ' A non-numeric or empty age is stored as DBNull. For example, 65 is saved as given, while
        ' blank or letters become null.
        If IsNumeric(Me.App1RetirementAge.Text) Then
            updateString(Me.m_Client2, "RetirementAge1", Me.App1RetirementAge.Text)
        Else
            updateString(Me.m_Client2, "RetirementAge1", DBNull.Value)
        End If

        If IsNumeric(Me.App2RetirementAge.Text) Then
            updateString(Me.m_Client2, "RetirementAge2", Me.App2RetirementAge.Text)
        Else
            updateString(Me.m_Client2, "RetirementAge2", DBNull.Value)
        End If

        ' Save previous employment 
        '===================================================================
        updateString(Me.m_Client2, "PreviousOccupation_1", Me.App1PrevOccupation.Text)
        ' Previous employment is saved whether or not the case is joint or the panel is enabled.
        updateString(Me.m_Client2, "PreviousOccupation_2", Me.App2PrevOccupation.Text)

        updateString(Me.m_Client2, "PreviousEmployerName_1", Me.App1PrevEmployer.Text)
        updateString(Me.m_Client2, "PreviousEmployerName_2", Me.App2PrevEmployer.Text)


        If IsDate(Me.App1PrevEmploymentStartDate.DateString) Then
            updateDate(Me.m_Client2, "PreviousEmployerStartDate_1", Me.App1PrevEmploymentStartDate.DateString)
        Else
            updateDate(Me.m_Client2, "PreviousEmployerStartDate_1", "")
        End If

        If IsDate(Me.App2PrevEmploymentStartDate.DateString) Then
            updateDate(Me.m_Client2, "PreviousEmployerStartDate_2", Me.App2PrevEmploymentStartDate.DateString)
        Else
            updateDate(Me.m_Client2, "PreviousEmployerStartDate_2", "")
        End If

        If IsDate(Me.App1PrevEmploymentEndDate.DateString) Then
            updateDate(Me.m_Client2, "PreviousEmployerEndDate_1", Me.App1PrevEmploymentEndDate.DateString)
        Else
            updateDate(Me.m_Client2, "PreviousEmployerEndDate_1", "")
        End If

        If IsDate(Me.App2PrevEmploymentEndDate.DateString) Then
            updateDate(Me.m_Client2, "PreviousEmployerEndDate_2", Me.App2PrevEmploymentEndDate.DateString)
        Else
            updateDate(Me.m_Client2, "PreviousEmployerEndDate_2", "")
        End If

        ' Hours text is saved as entered, including empty, whether or not the hours fields are
        ' visible.
        Me.ClientData.SetDataValue("Basic_Hours_Worked_1", Me.App1BasicHoursWorked.Text)
        Me.ClientData.SetDataValue("Basic_Hours_Worked_2", Me.App2BasicHoursWorked.Text)

        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Cobalt Then
            Me.ClientData.SetDataValue("App1InProbation", Me.App1InProbationRadioBtn.GetValueString)
            Me.ClientData.SetDataValue("App2InProbation", Me.App2InProbationRadioBtn.GetValueString)
        End If

        ' The Sesame version writes the three structured previous employment slots per applicant. A slot
        ' that is Nothing or empty clears its stored occupation.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then

            ' Save previous employment 1
            '===================================================================
            If Not _objPrevEmp11 Is Nothing AndAlso _objPrevEmp11.IsEmpty = False Then
                ' For an empty slot only the occupation key is cleared, and the employer and date
                ' keys keep their old values. LoadData checks the occupation first, so it does not
                ' read those leftovers back.
                Me.ClientData.SetDataValue("MorePrevOcc1.1", _objPrevEmp11.Occupation)
                Me.ClientData.SetDataValue("MorePreEmp1.1", _objPrevEmp11.Employer)
                ' Started and Left are stored with ToString and read back by GetDateDataValue in
                ' LoadData, so the two must agree on the text format.
                Me.ClientData.SetDataValue("MorePrevEmpStart1.1", _objPrevEmp11.Started.ToString)
                Me.ClientData.SetDataValue("MorePrevEmpLeft1.1", _objPrevEmp11.Left.ToString)
            Else
                Me.ClientData.SetDataValue("MorePrevOcc1.1", String.Empty)
            End If

            If Not _objPrevEmp12 Is Nothing AndAlso _objPrevEmp12.IsEmpty = False Then
                Me.ClientData.SetDataValue("MorePrevOcc1.2", _objPrevEmp12.Occupation)
                Me.ClientData.SetDataValue("MorePreEmp1.2", _objPrevEmp12.Employer)
                Me.ClientData.SetDataValue("MorePrevEmpStart1.2", _objPrevEmp12.Started.ToString)
                Me.ClientData.SetDataValue("MorePrevEmpLeft1.2", _objPrevEmp12.Left.ToString)
            Else
                Me.ClientData.SetDataValue("MorePrevOcc1.2", String.Empty)
            End If

            If Not _objPrevEmp13 Is Nothing AndAlso _objPrevEmp13.IsEmpty = False Then
                Me.ClientData.SetDataValue("MorePrevOcc1.3", _objPrevEmp13.Occupation)
                Me.ClientData.SetDataValue("MorePreEmp1.3", _objPrevEmp13.Employer)
                Me.ClientData.SetDataValue("MorePrevEmpStart1.3", _objPrevEmp13.Started.ToString)
                Me.ClientData.SetDataValue("MorePrevEmpLeft1.3", _objPrevEmp13.Left.ToString)
            Else
                Me.ClientData.SetDataValue("MorePrevOcc1.3", String.Empty)
            End If

            ' Save previous employment 2
            '===================================================================
            If Not _objPrevEmp21 Is Nothing AndAlso _objPrevEmp21.IsEmpty = False Then
                Me.ClientData.SetDataValue("MorePrevOcc2.1", _objPrevEmp21.Occupation)
                Me.ClientData.SetDataValue("MorePreEmp2.1", _objPrevEmp21.Employer)
                Me.ClientData.SetDataValue("MorePrevEmpStart2.1", _objPrevEmp21.Started.ToString)
                Me.ClientData.SetDataValue("MorePrevEmpLeft2.1", _objPrevEmp21.Left.ToString)
            Else
                Me.ClientData.SetDataValue("MorePrevOcc2.1", String.Empty)
            End If

            If Not _objPrevEmp22 Is Nothing AndAlso _objPrevEmp22.IsEmpty = False Then
                Me.ClientData.SetDataValue("MorePrevOcc2.2", _objPrevEmp22.Occupation)
                Me.ClientData.SetDataValue("MorePreEmp2.2", _objPrevEmp22.Employer)
                Me.ClientData.SetDataValue("MorePrevEmpStart2.2", _objPrevEmp22.Started.ToString)
                Me.ClientData.SetDataValue("MorePrevEmpLeft2.2", _objPrevEmp22.Left.ToString)
            Else
                Me.ClientData.SetDataValue("MorePrevOcc2.2", String.Empty)
            End If

            If Not _objPrevEmp23 Is Nothing AndAlso _objPrevEmp23.IsEmpty = False Then
                Me.ClientData.SetDataValue("MorePrevOcc2.3", _objPrevEmp23.Occupation)
                Me.ClientData.SetDataValue("MorePreEmp2.3", _objPrevEmp23.Employer)
                Me.ClientData.SetDataValue("MorePrevEmpStart2.3", _objPrevEmp23.Started.ToString)
                Me.ClientData.SetDataValue("MorePrevEmpLeft2.3", _objPrevEmp23.Left.ToString)
            Else
                Me.ClientData.SetDataValue("MorePrevOcc2.3", String.Empty)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Compares applicant 1's ticked statuses with the status last stored on the client row. When
    ''' the change is to no status or a non-working status, it asks whether to delete the employment
    ''' details. Yes clears the controls and the stored fields at once; No restores the previous
    ''' ticks and basis.
    ''' </summary>
    Protected Friend Sub HandleApp1EmploymentStatusChanged()

        Dim app1EmploymentStatus, app1EmploymentStatusWas, app1BasisStatusWas As String

        app1EmploymentStatusWas = Me.m_Client.Employment_Status_1
        app1BasisStatusWas = Me.m_Client2.EmployedBasis_1

        app1EmploymentStatus = crm.GlobalApp.GetCheckList(Me._lstEmploy1, 100)
        ' An unchanged status returns without prompting. Since SaveApp1EmploymentChanges stores
        ' the status text, a list that matches the stored status does nothing.
        If Not (app1EmploymentStatusWas = app1EmploymentStatus) Then

            Select Case app1EmploymentStatus
                Case "", "Retired, Not Employed", "Retired", "Not Employed"
                    ' No prompt is shown when the old status was already empty or non-working and
                    ' the new one is non-working. For example, Retired to Not Employed passes
                    ' silently, while Employed to Retired, or Retired to nothing ticked, prompts.
                    If ((((app1EmploymentStatusWas = "") _
                        Or (app1EmploymentStatusWas = "Retired") _
                        Or (app1EmploymentStatusWas = "Not Employed") _
                        Or (app1EmploymentStatusWas = "Retired, Not Employed")) _
                        And ((app1EmploymentStatus = "Retired") _
                        Or (app1EmploymentStatus = "Not Employed") _
                        Or (app1EmploymentStatus = "Retired, Not Employed")))) Then
                        Exit Select
                    End If

                    ' The flag is set from the answer and read by SaveApp1EmploymentChanges, which
                    ' nulls the stored fields while it is True.
                    Me._bClearApp1EmploymentDetails = crmDBA.DataAccess.MsgBox("The employment status has changed for applicant 1" & vbCrLf + "Do you wish to delete the employment details for this applicant?", MsgBoxStyle.YesNo, "Applicant 1 employment status changed") = MsgBoxResult.Yes
                    If Me._bClearApp1EmploymentDetails = False Then ' revert the employment list changes
                        ' Reticks the stored statuses so the list again matches
                        ' Employment_Status_1, and a repeat call then finds no change.
                        crm.GlobalApp.SetCheckList(Me._lstEmploy1, app1EmploymentStatusWas)

                        If Me._lstEmploy1.CheckedIndices.Count > 0 Then
                            ' Highlight the 1st checked item so that the change in employment basis will be reflected in the _cboEmpBasis1
                            '===================================================================================================================
                            Me._lstEmploy1.SelectedIndex = Me._lstEmploy1.CheckedIndices(0)
                        End If

                        ' The basis is restored after the selection change above, so the combo
                        ' ends with the stored basis whatever that selection triggers.
                        Me._cboEmpBasis1.Text = app1BasisStatusWas

                    Else

                        ' Clears the controls, then nulls the address columns on the row, then
                        ' saves at once with the flag still True, so the stored name, occupation,
                        ' basis and start date are nulled too.
                        Me._txtEmploy1.Text = String.Empty
                        Me._txtOcc1.Text = String.Empty
                        Me._cboEmpBasis1.Text = String.Empty
                        Me._dteStarted1.Clear()
                        Me._txtHours1.Text = String.Empty

                        Me.Client1DataRow.SetEmployerAddress_Line1_1Null()
                        Me.Client1DataRow.SetEmployerAddress_Line2_1Null()
                        Me.Client1DataRow.SetEmployerAddress_Line3_1Null()
                        Me.Client1DataRow.SetEmployerAddress_Line4_1Null()
                        Me.Client1DataRow.SetEmployerAddress_PostCode_1Null()

                        ' The flag is reset after the save, so later saves rely only on the status
                        ' test.
                        Me.SaveApp1EmploymentChanges()
                        Me._bClearApp1EmploymentDetails = False
                    End If

                Case Else
                    ' A status that still includes a working option keeps all details and clears
                    ' the flag.
                    Me._bClearApp1EmploymentDetails = False
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Same handling for applicant 2, but only for a joint case; for a single applicant it does
    ''' nothing.
    ''' </summary>
    Protected Friend Sub HandleApp2EmploymentStatusChanged()
        If Me.ClientData.isJoint Then

            Dim app2EmploymentStatus, app2EmploymentStatusWas, app2BasisStatusWas As String

            app2EmploymentStatusWas = Me.m_Client.Employment_Status_2
            app2BasisStatusWas = Me.m_Client2.EmployedBasis_2

            app2EmploymentStatus = crm.GlobalApp.GetCheckList(Me._lstEmploy2, 100)

            If Not (app2EmploymentStatusWas = app2EmploymentStatus) Then
                Select Case app2EmploymentStatus

                    Case "", "Retired, Not Employed", "Retired", "Not Employed"
                        If ((((app2EmploymentStatusWas = "") _
                            Or (app2EmploymentStatusWas = "Retired") _
                            Or (app2EmploymentStatusWas = "Not Employed") _
                            Or (app2EmploymentStatusWas = "Retired, Not Employed")) _
                            And ((app2EmploymentStatus = "Retired") _
                            Or (app2EmploymentStatus = "Not Employed") _
                            Or (app2EmploymentStatus = "Retired, Not Employed")))) Then

                            Exit Select
                        End If
                        Me._bClearApp2EmploymentDetails = crmDBA.DataAccess.MsgBox("The employment status has changed for applicant 2" & vbCrLf + "Do you wish to delete the employment details for this applicant?", MsgBoxStyle.YesNo, "Applicant 2 employment status changed") = MsgBoxResult.Yes
                        If Me._bClearApp2EmploymentDetails = False Then ' revert the employment list changes
                            crm.GlobalApp.SetCheckList(Me._lstEmploy2, app2EmploymentStatusWas)

                            If Me._lstEmploy2.CheckedIndices.Count > 0 Then
                                ' Highlight the 1st checked item so that the change in employment basis will be reflected in Me._cboEmpBasis2
                                '===================================================================================================================
                                Me._lstEmploy2.SelectedIndex = Me._lstEmploy2.CheckedIndices(0)
                            End If

                            Me._cboEmpBasis2.Text = app2BasisStatusWas
                        Else

                            Me._txtEmploy2.Text = String.Empty
                            Me._txtOcc2.Text = String.Empty
                            Me._cboEmpBasis2.Text = String.Empty
                            Me._dteStarted2.Clear()
                            Me._txtHours2.Text = String.Empty
                            Me.Client1DataRow.SetEmployerAddress_Line1_2Null()
                            Me.Client1DataRow.SetEmployerAddress_Line2_2Null()
                            Me.Client1DataRow.SetEmployerAddress_Line3_2Null()
                            Me.Client1DataRow.SetEmployerAddress_Line4_2Null()
                            Me.Client1DataRow.SetEmployerAddress_PostCode_2Null()
                            Me.SaveApp2EmploymentChanges()
                            Me._bClearApp2EmploymentDetails = False
                        End If

                    Case Else
                        Me._bClearApp2EmploymentDetails = False
                End Select
            End If

        End If


    End Sub

    ''' <summary>
    ''' Writes applicant 1's status text, then either nulls or writes the current employer fields.
    ''' The null branch runs when the clear flag is set or the status is empty or non-working, and
    ''' only if the list is enabled. With a disabled list the control values are written whatever
    ''' the status.
    ''' </summary>
    Private Sub SaveApp1EmploymentChanges()

        Dim app1Employment_Status As String


        ' The status is stored as the text GetCheckList builds from the ticked items. LoadData
        ' reads the same form back with SetCheckList, and the status handler compares against it.
        app1Employment_Status = crm.GlobalApp.GetCheckList(Me._lstEmploy1, 100)
        updateString(Me.m_Client, "Employment_Status_1", app1Employment_Status)


        If ((Me._bClearApp1EmploymentDetails) Or ((app1Employment_Status = "") _
            Or (app1Employment_Status = "Retired, Not Employed") _
            Or (app1Employment_Status = "Retired") _
            Or (app1Employment_Status = "Not Employed"))) _
            AndAlso Me._lstEmploy1.Enabled Then


            ' Each column is set to null only when it holds a value. The employer address is
            ' nulled as well, so a non-working applicant keeps no stored employer address.
            If Not Me.m_Client.IsEmployerName_1Null Then Me.m_Client.SetEmployerName_1Null()
            If Not Me.m_Client.IsOccupation_1Null Then Me.m_Client.SetOccupation_1Null()
            If Not Me.m_Client2.IsEmployedBasis_1Null Then Me.m_Client2.SetEmployedBasis_1Null()
            If Not Me.m_Client2.IsEmployerStartDate_1Null Then Me.m_Client2.SetEmployerStartDate_1Null()

            If Not Me.Client1DataRow.IsEmployerAddress_Line1_1Null Then Me.Client1DataRow.SetEmployerAddress_Line1_1Null()
            If Not Me.Client1DataRow.IsEmployerAddress_Line2_1Null Then Me.Client1DataRow.SetEmployerAddress_Line2_1Null()
            If Not Me.Client1DataRow.IsEmployerAddress_Line3_1Null Then Me.Client1DataRow.SetEmployerAddress_Line3_1Null()
            If Not Me.Client1DataRow.IsEmployerAddress_Line4_1Null Then Me.Client1DataRow.SetEmployerAddress_Line4_1Null()
            If Not Me.Client1DataRow.IsEmployerAddress_PostCode_1Null Then Me.Client1DataRow.SetEmployerAddress_PostCode_1Null()
        Else

            updateString(Me.m_Client, "EmployerName_1", Me.App1Employer.Text)
            updateString(Me.m_Client, "Occupation_1", Me.App1Occupation.Text)

            updateString(Me.m_Client2, "EmployedBasis_1", Me.App1EmpBasisCombo.Text)

            ' An empty or unparseable start date is passed to updateDate as an empty string.
            If IsDate(Me.App1EmploymentStartDate.DateString) Then
                updateDate(Me.m_Client2, "EmployerStartDate_1", Me.App1EmploymentStartDate.DateString)
            Else
                updateDate(Me.m_Client2, "EmployerStartDate_1", String.Empty)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors SaveApp1EmploymentChanges for applicant 2's list, flag and columns; it runs whether
    ''' or not the case is joint.
    ''' </summary>
    Private Sub SaveApp2EmploymentChanges()
        Dim app2Employment_Status As String

        app2Employment_Status = crm.GlobalApp.GetCheckList(Me._lstEmploy2, 100)
        updateString(Me.m_Client, "Employment_Status_2", app2Employment_Status)

        If ((Me._bClearApp2EmploymentDetails) Or ((app2Employment_Status = "") _
            Or (app2Employment_Status = "Retired, Not Employed") _
            Or (app2Employment_Status = "Retired") _
            Or (app2Employment_Status = "Not Employed"))) _
            AndAlso Me._lstEmploy2.Enabled Then

            If Not Me.m_Client.IsEmployerName_2Null Then Me.m_Client.SetEmployerName_2Null()
            If Not Me.m_Client.IsOccupation_2Null Then Me.m_Client.SetOccupation_2Null()
            If Not Me.m_Client2.IsEmployedBasis_2Null Then Me.m_Client2.SetEmployedBasis_2Null()
            If Not Me.m_Client2.IsEmployerStartDate_2Null Then Me.m_Client2.SetEmployerStartDate_2Null()


            If Not Me.Client1DataRow.IsEmployerAddress_Line1_2Null Then Me.Client1DataRow.SetEmployerAddress_Line1_2Null()
            If Not Me.Client1DataRow.IsEmployerAddress_Line2_2Null Then Me.Client1DataRow.SetEmployerAddress_Line2_2Null()
            If Not Me.Client1DataRow.IsEmployerAddress_Line3_2Null Then Me.Client1DataRow.SetEmployerAddress_Line3_2Null()
            If Not Me.Client1DataRow.IsEmployerAddress_Line4_2Null Then Me.Client1DataRow.SetEmployerAddress_Line4_2Null()
            If Not Me.Client1DataRow.IsEmployerAddress_PostCode_2Null Then Me.Client1DataRow.SetEmployerAddress_PostCode_2Null()
        Else
            updateString(Me.m_Client, "EmployerName_2", Me.App2Employer.Text)
            updateString(Me.m_Client, "Occupation_2", Me.App2Occupation.Text)

            updateString(Me.m_Client2, "EmployedBasis_2", Me.App2EmpBasisCombo.Text)

            If IsDate(Me.App2EmploymentStartDate.DateString) Then
                updateDate(Me.m_Client2, "EmployerStartDate_2", Me.App2EmploymentStartDate.DateString)
            Else
                updateDate(Me.m_Client2, "EmployerStartDate_2", String.Empty)
            End If
        End If
    End Sub
End Class
End Namespace
