Imports System.ComponentModel
Imports crmDBA.SystemInfo.UserSettings

Namespace FactFindNew
    ''' <summary>
    ''' Control for the 'Employment information' screen in the old Fact Find.
    ''' </summary>
    Partial Public Class Employment
        Inherits UserControl

#Region " Constructor "

        ''' <summary>
        ''' The controller is created after InitializeComponent, so every designer control already
        ''' exists when it receives this instance.
        ''' </summary>
        Public Sub New()
            ' ___ Do Base Control initialisation
            '
            MyBase.New()

            ' ___ Initialise components
            InitializeComponent()

            '
            Me.Controller = New EmploymentController(Me)
        End Sub

#End Region

#Region "Properties"

        <DefaultValue(False)> _
        Public Property [ReadOnly]() As Boolean
            Get
                Return mReadOnly
            End Get
            Set(ByVal blnValue As Boolean)
                mReadOnly = blnValue
                ScreenUtils.SetReadOnly(mReadOnly, Me, _
                    Me.btnMoreOccupations, Me.btnEmploymentAddress1, Me.btnEmploymentAddress2, _
                    Me.btnPreviousEmployment1, Me.btnPreviousEmployment2)
            End Set
        End Property
        Private mReadOnly As Boolean = False


        Protected Property Controller() As EmploymentController
            Get
                Return Me.mEmploymentController
            End Get
            Set(ByVal Value As EmploymentController)
                Me.mEmploymentController = Value
            End Set
        End Property
        Private mEmploymentController As EmploymentController

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Added to save FF type.
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Property FactFindType() As String
            Get
                Return Me.Controller.FactFindType
            End Get
            Set(ByVal Value As String)
                ' A null type is ignored and the controller keeps its current value.
                If Value Is Nothing Then
                    Exit Property
                End If

                Me.Controller.FactFindType = Value
            End Set
        End Property

#End Region

#Region " Methods - validation "

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Returns if the screen is complete and all information has been entered.
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Overridable ReadOnly Property IsComplete() As Boolean
            Get
                ' Validation runs on every read of this property, so reading it also refreshes the
                ' mandatory highlights before the controller's answer is returned.
                mandatoryExtenderEmployment.ValidateAll()

                Return Controller.IsComplete
            End Get
        End Property

#End Region

#Region " Methods - LoadData "

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Procedure to load data from the employment data object
        ''' </summary>
        ''' <param name="pobjClientData">employment data object</param>
        ''' -----------------------------------------------------------------------------
        Public Overridable Overloads Sub LoadData(ByRef pobjClientData As crmDBA.Client)

            Me.Controller.LoadData(pobjClientData)

            InitializeMandatoryStatus()

            ' Handlers are attached only after the controller has loaded the data and mandatory
            ' status is set, so checks made while loading do not fire them; the manual calls below
            ' then apply the initial layout once.
            AddHandler Me.lstEmploy1.SelectedIndexChanged, AddressOf App1EmploymentStatusSelectedIndexChangedHandler
            AddHandler Me.lstEmploy1.Leave, AddressOf App1EmploymentStatusLeaveHandler

            AddHandler Me.lstEmploy2.SelectedIndexChanged, AddressOf App2EmploymentStatusSelectedIndexChangedHandler
            AddHandler Me.lstEmploy2.Leave, AddressOf App2EmploymentStatusLeaveHandler

            ' Run through event code to handle Joint/Sole
            '
            App1EmploymentStatusSelectedIndexChangedHandler(Me, Nothing)
            App2EmploymentStatusSelectedIndexChangedHandler(Me, Nothing)
        End Sub

        ''' <summary>
        ''' Overloaded LoadData to handle the fact find type.
        ''' </summary>
        ''' <param name="pobjClientData"></param>
        ''' <param name="pobjLanvalorFactFindType"></param>
        Public Overridable Overloads Sub LoadData(ByRef pobjClientData As crmDBA.Client, ByVal pobjLanvalorFactFindType As Lanvalor.FactFindType)
        End Sub


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Procedure used to handle when the employment basis is changed.
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Private Sub App1EmploymentStatusSelectedIndexChangedHandler(ByVal sender As Object, ByVal e As EventArgs)
            JointAppEmploymentStatusSelectedIndexChangedHandler()
        End Sub

        Private Sub App2EmploymentStatusSelectedIndexChangedHandler(ByVal sender As Object, ByVal e As EventArgs)
            JointAppEmploymentStatusSelectedIndexChangedHandler()
        End Sub

        ''' <summary>
        ''' Both applicants are recomputed on any change to either list, because the shared labels
        ''' depend on both.
        ''' </summary>
        Private Sub JointAppEmploymentStatusSelectedIndexChangedHandler()
            Dim strCurrEmpBasis1 As String, strCurrEmpBasis2 As String
            Dim blnEnableApp1 As Boolean = True, blnEnableApp2 As Boolean = True
            Dim blnShowApp1Occupation As Boolean, blnShowApp2Occupation As Boolean
            Dim blnShowApp1EmpBasis As Boolean
            Dim blnShowApp2EmpBasis As Boolean

            ' ___ set App1 EmpBasis
            blnShowApp1EmpBasis = True
            blnShowApp1Occupation = True
            strCurrEmpBasis1 = Nothing

            ' ___ Employed Rules
            If GlobalApp.CheckListItemIsChecked(Me.lstEmploy1, "Employed") Then

            Else
                ' The basis dropdown is shown only when "Employed" is checked; "Self Employed"
                ' alone does not show it.
                blnShowApp1EmpBasis = False
            End If

            ' ___ Self-employed - override the value if already set by Employed above
            If GlobalApp.CheckListItemIsChecked(Me.lstEmploy1, "Self Employed", True) Then
                ' Self Employed selects "Contract" even when the dropdown stays hidden. The value
                ' is applied only after visibility has been set, further down.
                strCurrEmpBasis1 = "Contract"
            End If

            ' ___ Only set main question to enabled if have at least one 'employed' type status selected
            '
            blnShowApp1Occupation = GlobalApp.CheckListItemIsChecked(Me.lstEmploy1, "Employed") Or GlobalApp.CheckListItemIsChecked(Me.lstEmploy1, "Self Employed")
            ' Employer, address, start date and occupation follow the same rule: shown when
            ' Employed or Self Employed is checked.
            blnEnableApp1 = blnShowApp1Occupation
            Me.txtEmploy1.Visible = blnShowApp1Occupation
            Me.txtEmploy1.Enabled = blnShowApp1Occupation
            Me.btnEmploymentAddress1.Visible = blnShowApp1Occupation
            Me.dteStarted1.Visible = blnShowApp1Occupation
            If Not blnShowApp1Occupation Then
                ' A hidden start date is never mandatory. When it is shown under Sesame or eC220,
                ' its mandatory setting is left as it was.
                Me.SetMandatoryStatus(Me.dteStarted1, Me, False)
            Else
                If Not GlobalApp.User.UserSettings.isSesame() AndAlso GlobalApp.User.UserSettings.GetCDversion() <> eCDversion.Pink Then
                    Me.SetMandatoryStatus(Me.dteStarted1, Me, True)
                End If
            End If

            Me.txtOcc1.Visible = blnEnableApp1
            Me.txtOcc1.Enabled = blnEnableApp1
            Me.cboEmpBasis1.Visible = blnShowApp1EmpBasis
            ' In read-only mode Enabled is left alone, so the state set by SetReadOnly is kept.
            If Not Me.ReadOnly Then
                Me.cboEmpBasis1.Enabled = blnShowApp1EmpBasis
            End If


            ' ___ set App2 EmpBasis
            blnShowApp2EmpBasis = True
            blnShowApp2Occupation = True
            strCurrEmpBasis2 = Nothing

            ' ___ Employed Rules
            If GlobalApp.CheckListItemIsChecked(Me.lstEmploy2, "Employed") Then

            Else
                blnShowApp2EmpBasis = False
            End If

            ' ___ Self-employed - override the value if already set by Employed above
            If GlobalApp.CheckListItemIsChecked(Me.lstEmploy2, "Self Employed", True) Then
                strCurrEmpBasis2 = "Contract"
            End If

            ' ___ Only set main question to enabled if have at least one 'employed' type status selected

            blnShowApp2Occupation = GlobalApp.CheckListItemIsChecked(Me.lstEmploy2, "Employed") Or GlobalApp.CheckListItemIsChecked(Me.lstEmploy2, "Self Employed")
            blnEnableApp2 = blnShowApp2Occupation
            Me.txtEmploy2.Visible = blnShowApp2Occupation
            Me.txtEmploy2.Enabled = blnShowApp2Occupation
            Me.btnEmploymentAddress2.Visible = blnShowApp2Occupation
            Me.dteStarted2.Visible = blnShowApp2Occupation

            ' ---------------- CODE CAMPAIGN MORTGAGES----------------
            If GlobalApp.User.UserSettings.GetCDversion() = eCDversion.Sesame Then
                Me.txtHours1.Visible = blnShowApp1Occupation
                Me.txtHours1.Enabled = blnShowApp1Occupation
                Me.txtHours2.Visible = blnShowApp2Occupation
                Me.txtHours2.Enabled = blnShowApp2Occupation

                Me.lblHours.Visible = blnShowApp1Occupation Or blnShowApp2Occupation
            End If
            ' ---------------- END MORTGAGES----------------

            If Not blnShowApp2Occupation Then
                ' Applicant 2 controls use PanelJoint as their container, not the whole control.
                Me.SetMandatoryStatus(Me.dteStarted2, Me.PanelJoint, False)
            Else
                If Not GlobalApp.User.UserSettings.isSesame() AndAlso GlobalApp.User.UserSettings.GetCDversion() <> eCDversion.Pink Then
                    Me.SetMandatoryStatus(Me.dteStarted2, Me.PanelJoint, True)
                End If
            End If


            Me.txtOcc2.Visible = blnEnableApp2
            Me.txtOcc2.Enabled = blnEnableApp2
            Me.cboEmpBasis2.Visible = blnShowApp2EmpBasis
            If Not Me.ReadOnly Then
                Me.cboEmpBasis2.Enabled = blnShowApp2EmpBasis
            End If

            ' ___ Show/hide main labels
            '
            ' Ensure that label emp basis is shown when ever any of the emp basis questions are made visible
            Me.lblEmploymentBasis.Visible = (blnShowApp1EmpBasis Or blnShowApp2EmpBasis)
            ' The shared row labels stay visible while either applicant needs that row.
            Me.Label4.Visible = (blnEnableApp1 Or blnEnableApp2)
            Me.Label1.Visible = (blnShowApp1Occupation Or blnShowApp2Occupation)
            Me.Label2.Visible = (blnEnableApp1 Or blnEnableApp2)

            ' ___ Sets a Blank Value to EmpBasis dropdowns according to requirement
            If Not strCurrEmpBasis1 Is Nothing Then
                Me.cboEmpBasis1.SelectedItem = strCurrEmpBasis1
            End If
            If Not strCurrEmpBasis2 Is Nothing Then
                Me.cboEmpBasis2.SelectedItem = strCurrEmpBasis2
            End If

            ' Call controller handle
            Controller.EmploymentBasisSelectedIndexChangedHandler()

            ' DE936: Seems another specific numbox/mandatory bug
            '
            mandatoryExtenderEmploymentControlValidating()
        End Sub

#End Region

#Region " Methods - event handlers "

        ''' <summary>
        ''' This replaces the designer's BackColour alert style and Standard client list with IconRight and
        ''' All before the container and mandatory flag are set.
        ''' </summary>
        Private Sub SetMandatoryStatus(ByVal pobjControl As Control, ByVal pobjContainer As Control, ByVal pblnMandatory As Boolean)

            mandatoryExtenderEmployment.SetAlertStyle(pobjControl, MandatoryExtender.AlertStyle.IconRight)
            mandatoryExtenderEmployment.SetClients(pobjControl, New eCDversion() {eCDversion.All})

            mandatoryExtenderEmployment.SetContainer(pobjControl, pobjContainer)

            mandatoryExtenderEmployment.SetMandatory(pobjControl, pblnMandatory)

        End Sub

        Public Sub SaveData()
            Me.Controller.SaveData()
        End Sub
        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Visually identify the mandatory screen items.
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Protected Overridable Sub InitializeMandatoryStatus()
            ' Applicant 1's status is always mandatory. Applicant 2's fields are marked only for
            ' joint clients.
            Dim blnClientIsJoint As Boolean

            blnClientIsJoint = Me.Controller.ClientData.isJoint

            SetMandatoryStatus(Me.lstEmploy1, Me, True)

            If blnClientIsJoint Then
                SetMandatoryStatus(Me.lstEmploy2, Me.PanelJoint, True)
            End If

            ' ************************ CODE CAMPAIGN MORTGAGES ***************************************
            If GlobalApp.User.UserSettings().GetCDversion() = eCDversion.Sesame Then
                ' For eC370 only the two status lists are marked; the remaining fields are left
                ' unmarked.
                Return
            End If


            SetMandatoryStatus(Me.txtEmploy1, Me, True)
            SetMandatoryStatus(Me.txtOcc1, Me, True)
            SetMandatoryStatus(Me.cboEmpBasis1, Me, True)
            SetMandatoryStatus(Me.txtRetire1, Me, True)


            If blnClientIsJoint Then
                SetMandatoryStatus(Me.txtEmploy2, Me.PanelJoint, True)
                SetMandatoryStatus(Me.txtOcc2, Me.PanelJoint, True)
                SetMandatoryStatus(Me.cboEmpBasis2, Me.PanelJoint, True)
                SetMandatoryStatus(Me.txtRetire2, Me.PanelJoint, True)
            End If
            ' The probation answer is mandatory only for eC340.
            If GlobalApp.User.UserSettings().GetCDversion() = eCDversion.Cobalt Then
                ' ___ Probation - 'If... probationary period, if any details'
                SetMandatoryStatus(Me.optInProbation1, Me, True)
                If blnClientIsJoint Then
                    SetMandatoryStatus(Me.optInProbation2, Me.PanelJoint, True)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Added to handle event on main screen
        ''' </summary>
        Public Event FactFindControlValidating()
        ''' <summary>
        ''' Procedure to just raise the controls's validating event for the
        ''' FactFind Control.
        ''' </summary>
        Protected Friend Sub mandatoryExtenderEmploymentControlValidating() Handles mandatoryExtenderEmployment.ControlValidating
            ' This forwards the extender's validation so the hosting screen can react to it.
            RaiseEvent FactFindControlValidating()
        End Sub

        ''' <summary>
        ''' The controller is told of a status change only when focus leaves the list, not on each
        ''' check.
        ''' </summary>
        Protected Sub App1EmploymentStatusLeaveHandler(ByVal Sender As Object, ByVal e As EventArgs)
            Controller.HandleApp1EmploymentStatusChanged()
        End Sub

        Protected Sub App2EmploymentStatusLeaveHandler(ByVal Sender As Object, ByVal e As EventArgs)
            Controller.HandleApp2EmploymentStatusChanged()
        End Sub

#End Region

    End Class
End Namespace
