' Lets a user view and edit asset figures for two applicants and their joint holdings, along with
' an advised flag, a review date and review notes. The constructor takes an AssetsOverview, binds
' the object returned by cloning its AssetData into the controls, and then wires every numeric box
' to one shared handler that writes edits back into that working object by control name. Callers
' read the edited result through the public AssetData property. The advised option decides which
' review controls are shown and how tall the form is. The load event disables the second-applicant
' and joint groups when the client has no second applicant.
Option Explicit On
Option Strict On

Imports crmDBA
Imports System.Windows.Forms

Namespace FactFindNew
Public Class Assets

    ''' <summary>
    ''' Client supplied by the caller; it is read only in Assets_Load to decide whether the
    ''' second-applicant and joint groups stay enabled.
    ''' </summary>
    Private m_ClientData As Client

    ''' <summary>
    ''' InitializeComponent must run before the AssetsOverview assignment, because that setter calls
    ''' BindData, which writes straight into the designer-created controls.
    ''' </summary>
    Sub New(ByVal pobjAssetsOverview As AssetsOverview, ByVal ClientData As Client)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.AssetsOverview = pobjAssetsOverview

        m_ClientData = ClientData

        ' Handlers are attached only after the AssetsOverview assignment has already run BindData.
        ' Any TextChanged raised while the boxes are being filled therefore reaches no handler and
        ' does not write back into AssetData.
        AddHandler numMainResidence1.TextChanged, AddressOf TextChangedHandler
        AddHandler numOtherProperties1.TextChanged, AddressOf TextChangedHandler
        AddHandler numCashDeposits1.TextChanged, AddressOf TextChangedHandler
        AddHandler numPepIsa1.TextChanged, AddressOf TextChangedHandler
        AddHandler numCompanyPension1.TextChanged, AddressOf TextChangedHandler
        AddHandler numPersonalPensions1.TextChanged, AddressOf TextChangedHandler
        AddHandler numOtherInvestments1.TextChanged, AddressOf TextChangedHandler

        AddHandler numMainResidence2.TextChanged, AddressOf TextChangedHandler
        AddHandler numOtherProperties2.TextChanged, AddressOf TextChangedHandler
        AddHandler numCashDeposits2.TextChanged, AddressOf TextChangedHandler
        AddHandler numPepIsa2.TextChanged, AddressOf TextChangedHandler
        AddHandler numCompanyPension2.TextChanged, AddressOf TextChangedHandler
        AddHandler numPersonalPensions2.TextChanged, AddressOf TextChangedHandler
        AddHandler numOtherInvestments2.TextChanged, AddressOf TextChangedHandler

        AddHandler numMainResidenceJoint.TextChanged, AddressOf TextChangedHandler
        AddHandler numOtherPropertiesJoint.TextChanged, AddressOf TextChangedHandler
        AddHandler numCashDepositsJoint.TextChanged, AddressOf TextChangedHandler
        AddHandler numPepIsaJoint.TextChanged, AddressOf TextChangedHandler
        AddHandler numCompanyPensionJoint.TextChanged, AddressOf TextChangedHandler
        AddHandler numPersonalPensionsJoint.TextChanged, AddressOf TextChangedHandler
        AddHandler numOtherInvestmentsJoint.TextChanged, AddressOf TextChangedHandler

    End Sub
    Private _objAssetsOverview As AssetsOverview
    ''' <summary>
    ''' Private, so only the constructor sets it. Assigning it replaces the working AssetData and
    ''' rebinds every control in one step.
    ''' </summary>
    Private Property AssetsOverview() As AssetsOverview
        Get
            Return _objAssetsOverview
        End Get
        Set(ByVal pobjAssetsOverview As AssetsOverview)
            _objAssetsOverview = pobjAssetsOverview
            ' The form edits what Clone() returns rather than the overview's own AssetData
            ' reference. The overview's data is not touched by these controls unless a caller
            ' takes Assets.AssetData and applies it.
            Me.AssetData = _objAssetsOverview.AssetData.Clone()
        End Set
    End Property

    Private _objAssetData As AssetData
    ''' <summary>
    ''' Public read, private write: outside code can collect the edited data but cannot swap it, so
    ''' the controls and _objAssetData cannot drift apart.
    ''' </summary>
    Public Property AssetData() As AssetData
        Get
            Return _objAssetData
        End Get
        Private Set(ByVal pobjAssetData As AssetData)
            _objAssetData = pobjAssetData
            BindData()
        End Set
    End Property

    ''' <summary>
    ''' Copies all 21 figures (seven per column for applicant 1, applicant 2 and joint) into the
    ''' NumberBoxes, then the advised choice, review date and notes.
    ''' </summary>
    Private Sub BindData()
        numMainResidence1.Value = Me.AssetData.Applicant1Assets.MainResidence
        numOtherProperties1.Value = Me.AssetData.Applicant1Assets.OtherProperties
        numCashDeposits1.Value = Me.AssetData.Applicant1Assets.CashDeposits
        numPepIsa1.Value = Me.AssetData.Applicant1Assets.PepIsa
        numCompanyPension1.Value = Me.AssetData.Applicant1Assets.CompanyPensionSchemes
        numPersonalPensions1.Value = Me.AssetData.Applicant1Assets.PersonalPensions
        numOtherInvestments1.Value = Me.AssetData.Applicant1Assets.OtherInvestments

        numMainResidence2.Value = Me.AssetData.Applicant2Assets.MainResidence
        numOtherProperties2.Value = Me.AssetData.Applicant2Assets.OtherProperties
        numCashDeposits2.Value = Me.AssetData.Applicant2Assets.CashDeposits
        numPepIsa2.Value = Me.AssetData.Applicant2Assets.PepIsa
        numCompanyPension2.Value = Me.AssetData.Applicant2Assets.CompanyPensionSchemes
        numPersonalPensions2.Value = Me.AssetData.Applicant2Assets.PersonalPensions
        numOtherInvestments2.Value = Me.AssetData.Applicant2Assets.OtherInvestments

        numMainResidenceJoint.Value = Me.AssetData.ApplicantJointAssets.MainResidence
        numOtherPropertiesJoint.Value = Me.AssetData.ApplicantJointAssets.OtherProperties
        numCashDepositsJoint.Value = Me.AssetData.ApplicantJointAssets.CashDeposits
        numPepIsaJoint.Value = Me.AssetData.ApplicantJointAssets.PepIsa
        numCompanyPensionJoint.Value = Me.AssetData.ApplicantJointAssets.CompanyPensionSchemes
        numPersonalPensionsJoint.Value = Me.AssetData.ApplicantJointAssets.PersonalPensions
        numOtherInvestmentsJoint.Value = Me.AssetData.ApplicantJointAssets.OtherInvestments

        ' The Set flags gate these two values, so a choice never made leaves the control at its
        ' designer default instead of showing a default value from AssetData.
        If Me.AssetData.AdvisedSet Then optAdvised.SetValue(Me.AssetData.Advised)
        If Me.AssetData.ReviewDateSet Then cboReviewDate.Text = Me.AssetData.ReviewDate

        ' Notes are copied without a flag, so an unset value still overwrites whatever the text
        ' box held.
        txtReviewNotes.Text = Me.AssetData.ReviewNotes


    End Sub

    ''' <summary>
    ''' Runs the show/hide and resize logic when the option control first loads, so the layout
    ''' matches the bound value before any user change.
    ''' </summary>
    Private Sub optAdvised_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAdvised.Load
        HandleAdvisedValueChange()
    End Sub
    ''' <summary>
    ''' Layout is updated first, then the new choice is stored and marked as explicitly set, so
    ''' BindData restores it when this data is bound again.
    ''' </summary>
    Private Sub optAdvised_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optAdvised.ValueChanged
        HandleAdvisedValueChange()

        Me.AssetData.Advised = optAdvised.GetValue()
        Me.AssetData.AdvisedSet = True
    End Sub


    Private Sub HandleAdvisedValueChange()
        'handle behaviour depending on whether advised: if advised makes sense to visible date and comments

        lblDateReviewed.Enabled = optAdvised.GetValue()
        lblDateReviewed.Visible = optAdvised.GetValue()
        cboReviewDate.Enabled = optAdvised.GetValue()
        cboReviewDate.Visible = optAdvised.GetValue()
        txtReviewNotes.Enabled = optAdvised.GetValue()
        txtReviewNotes.Visible = optAdvised.GetValue()

        ' The review date and notes sit in the bottom 110 pixels. Advised gives a height of 433
        ' with them shown; not advised gives 323, cutting that strip off.
        If optAdvised.GetValue() Then
            Me.Size = New System.Drawing.Size(606, 433)
        Else
            Me.Size = New System.Drawing.Size(606, 323)
        End If
    End Sub


    ''' <summary>
    ''' Routes an edit to a field by the sender's Name, so renaming a box in the designer silently
    ''' stops its value being stored. When a box is empty its Value is Nothing, and the stored
    ''' figure is cleared.
    ''' </summary>
    Private Sub TextChangedHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' The sender is expected to be a NumberBox. Any cast failure, or any throw from an
            ' AssetData setter, ends in the empty Catch and the edit is not stored.
            Dim strName As String = DirectCast(sender, NumberBox).Name
            Dim dblNum As Double? = DirectCast(sender, NumberBox).Value
            ' A name that matches no case falls through, and nothing is stored. For example,
            ' typing in numPepIsa2 sets Applicant2Assets.PepIsa to that box's Value.
            Select Case strName
                Case Is = "numMainResidence1"
                    Me.AssetData.Applicant1Assets.MainResidence = dblNum
                Case Is = "numOtherProperties1"
                    Me.AssetData.Applicant1Assets.OtherProperties = dblNum
                Case Is = "numCashDeposits1"
                    Me.AssetData.Applicant1Assets.CashDeposits = dblNum
                Case Is = "numPepIsa1"
                    Me.AssetData.Applicant1Assets.PepIsa = dblNum
                Case Is = "numCompanyPension1"
                    Me.AssetData.Applicant1Assets.CompanyPensionSchemes = dblNum
                Case Is = "numPersonalPensions1"
                    Me.AssetData.Applicant1Assets.PersonalPensions = dblNum
                Case Is = "numOtherInvestments1"
                    Me.AssetData.Applicant1Assets.OtherInvestments = dblNum

                Case Is = "numMainResidence2"
                    Me.AssetData.Applicant2Assets.MainResidence = dblNum
                Case Is = "numOtherProperties2"
                    Me.AssetData.Applicant2Assets.OtherProperties = dblNum
                Case Is = "numCashDeposits2"
                    Me.AssetData.Applicant2Assets.CashDeposits = dblNum
                Case Is = "numPepIsa2"
                    Me.AssetData.Applicant2Assets.PepIsa = dblNum
                Case Is = "numCompanyPension2"
                    Me.AssetData.Applicant2Assets.CompanyPensionSchemes = dblNum
                Case Is = "numPersonalPensions2"
                    Me.AssetData.Applicant2Assets.PersonalPensions = dblNum
                Case Is = "numOtherInvestments2"
                    Me.AssetData.Applicant2Assets.OtherInvestments = dblNum

                Case Is = "numMainResidenceJoint"
                    Me.AssetData.ApplicantJointAssets.MainResidence = dblNum
                Case Is = "numOtherPropertiesJoint"
                    Me.AssetData.ApplicantJointAssets.OtherProperties = dblNum
                Case Is = "numCashDepositsJoint"
                    Me.AssetData.ApplicantJointAssets.CashDeposits = dblNum
                Case Is = "numPepIsaJoint"
                    Me.AssetData.ApplicantJointAssets.PepIsa = dblNum
                Case Is = "numCompanyPensionJoint"
                    Me.AssetData.ApplicantJointAssets.CompanyPensionSchemes = dblNum
                Case Is = "numPersonalPensionsJoint"
                    Me.AssetData.ApplicantJointAssets.PersonalPensions = dblNum
                Case Is = "numOtherInvestmentsJoint"
                    Me.AssetData.ApplicantJointAssets.OtherInvestments = dblNum

            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only a change of selected index stores the date, so text typed into the combo without
    ''' changing the selection does not reach AssetData. Setting ReviewDateSet lets BindData restore
    ''' it later.
    ''' </summary>
    Private Sub cboReviewDate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboReviewDate.SelectedIndexChanged
        Me.AssetData.ReviewDate = cboReviewDate.Text
        Me.AssetData.ReviewDateSet = True
    End Sub

    ''' <summary>
    ''' Stores the notes on every text change, with no flag, matching the unconditional copy in
    ''' BindData.
    ''' </summary>
    Private Sub txtReviewNotes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReviewNotes.TextChanged
        Me.AssetData.ReviewNotes = txtReviewNotes.Text
    End Sub

    Private Sub Assets_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Disabling the group boxes stops user edits to applicant 2 and joint figures, but values
        ' already bound from AssetData stay displayed and stored.
        If m_ClientData.HasSecondApplicant() = False Then
            gbxApplicant2.Enabled = False
            gbxApplicantJoint.Enabled = False
        End If
    End Sub
End Class
End Namespace
