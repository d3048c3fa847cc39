' Settings screen for insurance integration options that copies values between the user's stored
' settings and the form controls. loadData reads each setting into its control, falling back to a
' default when nothing is stored, and saveData writes the same keys back when SaveScreen is
' called. The matrix checkbox is kept in the per-user registry area through GetSetting and
' SaveSetting rather than through GlobalApp.User. loadData needs to run before a save, or saveData
' overwrites the stored values with whatever the controls happen to hold.
Imports crm.Integrate
Imports crm.Actionpoint
Imports System.Exception

Public Class Insurance
    Inherits BaseScreen
    Public sysRec As crmDBA.UserData.SystemSettingsRow
    Public Const WEBLINKPREFIX As String = "(web link) "
 
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.ComponentModel.DefaultValueAttribute(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property
    Public Overrides Function SaveScreen() As Boolean
        saveData()
    End Function
    Public Sub loadData()
        ' Without a user there is nothing to read, so the controls keep their designer values.
        If GlobalApp.User Is Nothing Then Exit Sub

        cboAutoQuote.Text = GlobalApp.User.GetValue("InsuranceAutoQuote", "")

        ' The value is stored as the text of a Boolean, so only the exact string True ticks the
        ' box, and a missing value leaves it as it is.
        If GetSetting("thekey", "User", "AssurewebMatrix") = "True" Then
            chkMatrix.Checked = True
        End If

        txtBraratorno.Text = GlobalApp.User.GetValue("InsuranceBraratorNo", "")

        setCheckbox(CkBoxTest, "InsuranceTestMode", False)
        txtInertia.Text = GlobalApp.User.GetValue("InsuranceINERTIAno", "")
        setCheckbox(chkLGInsurance, "InsuranceLgAvailable", False)
        setCheckbox(chkLGHIC, "InsuranceLgHICAvailable", False)

        'Load the button label for the integrator sub-controls
        IgLife.ButtonLabel = GlobalApp.User.GetValue("ButtonLabelTermLife", "Life")
        IgASU.ButtonLabel = GlobalApp.User.GetValue("ButtonLabelASUMPPI", "MPPI/ASU")
        IgHome.ButtonLabel = GlobalApp.User.GetValue("ButtonLabelHome", "Household")
        IgIncomeprotection.ButtonLabel = GlobalApp.User.GetValue("ButtonLabelProtection", "Protection")


    End Sub
    Private Sub saveData()
        ' Written as False on every save, since no control on this screen sets it.
        GlobalApp.User.SetValue("InsuranceAssureWebAvailable", False)

        GlobalApp.User.SetValue("InsuranceAutoQuote", cboAutoQuote.Text)
        GlobalApp.User.SetValue("InsuranceLgAvailable", chkLGInsurance.Checked)
        GlobalApp.User.SetValue("InsuranceLgHICAvailable", chkLGHIC.Checked)
        GlobalApp.User.SetValue("InsuranceINERTIAno", txtInertia.Text)
        GlobalApp.User.SetValue("InsuranceBraratorNo", txtBraratorno.Text)
        GlobalApp.User.SetValue("InsuranceTestMode", CkBoxTest.Checked)

        SaveSetting("thekey", "User", "AssurewebMatrix", chkMatrix.Checked)


        'Save the button label values for the sub-controls
        GlobalApp.User.SetValue("ButtonLabelTermLife", IgLife.ButtonLabel)
        GlobalApp.User.SetValue("ButtonLabelASUMPPI", IgASU.ButtonLabel)
        GlobalApp.User.SetValue("ButtonLabelHome", IgHome.ButtonLabel)
        GlobalApp.User.SetValue("ButtonLabelProtection", IgIncomeprotection.ButtonLabel)

    End Sub

    Private Sub Insurance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Integrators1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub IgIncomeprotection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IgIncomeprotection.Load

    End Sub
End Class
