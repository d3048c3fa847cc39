' Loads compliance preferences from GlobalApp.User into this screen's checkboxes, textboxes, combo
' and date control when the form loads, and SaveData writes the same controls back under the same
' keys. Eleven mortgage checkboxes named Mort1 to Mort11 on TabMort are looked up by name with
' getControlFromName, so the load and save loops share the key pattern "ComplianceMort" & i.
Imports crmDBA.idx

Public Class SetupCompliance
    Inherits BaseScreen

    ''' <summary>
    ''' Bounds both the load and save loops; a Mort12 checkbox would be neither loaded nor saved
    ''' unless this is raised.
    ''' </summary>
    Const MORTCOUNT = 11

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region
    ''' <summary>
    ''' The screen always reports itself as editable, and the setter discards any value given.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            'does nuthin, just bending to the way things are done.
        End Set
    End Property

    Public Overrides Function SaveScreen() As Boolean
        SaveData()
    End Function

    Private Sub Compliance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mort As CheckBox

        crmLinks.Colours.SetTabColour(Me.TabControl1)

        ' Builds each key from the loop index, e.g. i = 3 finds control "Mort3" and reads key
        ' "ComplianceMort3".
        For i As Integer = 1 To MORTCOUNT
            mort = getControlFromName(Me.TabMort, "Mort" & i)
            setCheckbox(mort, "ComplianceMort" & i, True)
        Next
        setTextbox(Mort1LTV, "ComplianceMort1LTV", "95")
        setTextbox(txtCaseValue, "ComplianceMort9CaseValue", "")
        setCheckbox(Ins1, "ComplianceInsure1", True)

        setTextbox(txtMinAudits, "ComplianceMinAudits", "50")
        setTextbox(txtAuditsPerYear, "ComplianceAuditsPerYear", "2")
        setTextbox(txtHignRiskOver, "ComplianceHignRiskOver", "40")
        setTextbox(txtTrain, "ComplianceTrain", "30")
        setTextbox(txtUnqual, "ComplianceUnqual", "15")

        cboFileCheckWhen.Text = GlobalApp.User.GetValue("ComplianceCheckWhen", "")
        setCheckbox(chkCheckAllHighRisk, "ComplianceCheckAllHighRisk", False)
        setCheckbox(chkCreateTaskForAudit, "ComplianceCheckCreateTask", False)
        setCheckbox(chkIncludeInsurance, "ComplianceIncludeInsurance", False)

        dteComplianceStart.Text = GlobalApp.User.GetValue("ComplianceCheckStartDate", "")

    End Sub
    Private Sub SaveData()

        Dim mort As CheckBox
        ' Uses the same name and key pattern as the load loop, so each checkbox round-trips to its
        ' own key.
        For i As Integer = 1 To MORTCOUNT
            mort = getControlFromName(Me.TabMort, "Mort" & i)
            GlobalApp.User.SetValue("ComplianceMort" & i, mort.Checked)
        Next
        GlobalApp.User.SetValue("ComplianceMort1LTV", Mort1LTV.Text)
        GlobalApp.User.SetValue("ComplianceMort9CaseValue", txtCaseValue.Text)
        GlobalApp.User.SetValue("ComplianceInsure1", Ins1.Checked)

        GlobalApp.User.SetValue("ComplianceCheckStartDate", dteComplianceStart.Text)

        GlobalApp.User.SetValue("ComplianceAuditsPerYear", txtAuditsPerYear.Text)
        GlobalApp.User.SetValue("ComplianceMinAudits", txtMinAudits.Text)
        GlobalApp.User.SetValue("ComplianceHignRiskOver", txtHignRiskOver.Text)
        GlobalApp.User.SetValue("ComplianceTrain", txtTrain.Text)
        GlobalApp.User.SetValue("ComplianceUnqual", txtUnqual.Text)

        GlobalApp.User.SetValue("ComplianceCheckWhen", cboFileCheckWhen.Text)
        ' These three are stored as the strings "True" or "False", while the loop above passes the
        ' Boolean itself.
        GlobalApp.User.SetValue("ComplianceCheckAllHighRisk", chkCheckAllHighRisk.Checked.ToString)
        GlobalApp.User.SetValue("ComplianceCheckCreateTask", chkCreateTaskForAudit.Checked.ToString)
        GlobalApp.User.SetValue("ComplianceIncludeInsurance", chkIncludeInsurance.Checked.ToString)
    End Sub


    Function getControlFromName(ByRef containerObj As Object, ByVal name As String) As Control
        Dim ctrl As Control = Nothing
        ' The match ignores case and surrounding spaces, so "mort3" finds a control named "Mort3
        ' ".
        For Each ctrl In containerObj.Controls
            If ctrl.Name.ToUpper.Trim = name.ToUpper.Trim Then
                Exit For
            End If
        Next
        ' With no match, ctrl still holds the last control iterated, and it is Nothing only when
        ' the container has no controls.
        Return ctrl
    End Function

End Class
