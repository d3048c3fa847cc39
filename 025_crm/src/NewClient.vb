''' <summary>
''' Creates a client: the applicants' names, advisor and administrator, business source, introducer
''' and marketing choice, and optionally a first product with its work list. The current client is
''' saved first; the new one is saved, loaded as the current client and opened on its contact
''' screen.
''' </summary>
Public Class NewClient

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Private Sub NewClient_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GlobalApp.User.FillCombo(cboAdvisor, True, GlobalApp.CurrentUser.UserRef, False, False, False, True)
        ' A user who is not an advisor picks one; the advisor stays on the list for the others.
        If Not GlobalApp.CurrentUser.Advisor AndAlso cboAdvisor.Items.Count > 0 AndAlso cboAdvisor.SelectedIndex < 0 Then cboAdvisor.SelectedIndex = 0
        cboAdministrator.Items.Add("")
        GlobalApp.User.FillCombo(cboAdministrator, False, "", True, False, False, True)
        BisSource1.BusinessSource = GetSetting("thekey", "User", "BisSource", "")
        lblDPA.Visible = GlobalApp.User.GetValue("DPAEnabled", "False") <> "True"
        DPA.Visible = lblDPA.Visible
        Title1.Focus()
    End Sub

    ''' <summary>
    ''' The work lists offered are those of the product type for the user's branch.
    ''' </summary>
    Private Sub cboProductType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProductType.SelectedIndexChanged
        cboWorkList.Items.Clear()
        cboWorkList.Items.Add("")
        Dim productType As String = IIf(cboProductType.Text = "Mortgage & Protection", "Mortgage", cboProductType.Text)
        If productType <> "" Then
            For Each row As DataRow In GlobalApp.User.GetAdminTemplates(productType, GlobalApp.CurrentUser.Branch).Tables(0).Rows
                cboWorkList.Items.Add(crmDBA.DataAccess.dbnonull(row("Name")))
            Next
        End If
        cboWorkList.SelectedIndex = 0
        cboWorkList.Enabled = cboWorkList.Items.Count > 1
    End Sub

    Private Function IsValid() As Boolean
        ErrorProv.Clear()
        Dim valid As Boolean = True
        If Surname1.Text.Trim = "" Then
            ErrorProv.SetError(Surname1, "Please enter the surname")
            valid = False
        End If
        ' The second applicant is all or nothing: a first name needs a surname.
        If FirstName2.Text.Trim <> "" AndAlso Surname2.Text.Trim = "" Then
            ErrorProv.SetError(Surname2, "Please enter the surname")
            valid = False
        End If
        If cboAdvisor.Text = "" Then
            ErrorProv.SetError(cboAdvisor, "Please select the advisor")
            valid = False
        End If
        If Not BisSource1.isComplete Then
            BisSource1.ValidateAll()
            BisSource1.SetFocusToInvalidControl()
            valid = False
        End If
        Return valid
    End Function

    Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click
        If Not IsValid() Then Exit Sub

        Cursor.Current = Cursors.WaitCursor
        Dim clientRef As String = GlobalApp.ClientData.CreateClient(Title1.Text, FirstName1.Text.Trim, Surname1.Text.Trim, _
                    cboProductType.Text, cboWorkList.Text, BisSource1.BusinessSource, _
                    Title2.Text, FirstName2.Text.Trim, Surname2.Text.Trim, DPA.SelectedIndex, _
                    GlobalApp.User.FindUserByName(cboAdministrator.Text), BisSource1.CodeRef, IntroContact.ContactRef, _
                    Nothing, Nothing, GlobalApp.User.FindUserByName(cboAdvisor.Text))
        If clientRef = "" Then
            Cursor.Current = Cursors.Default
            Exit Sub
        End If

        SaveSetting("thekey", "User", "BisSource", BisSource1.BusinessSource)
        ' Saved at once, then loaded like any other client so it is locked and listed as the last
        ' client used.
        If GlobalApp.SaveClient(False) AndAlso GlobalApp.LoadClient(clientRef) Then
            GlobalApp.LogAction("New client " & clientRef)
            Cursor.Current = Cursors.Default
            Main.MoveToScreen("ClientContact", "")
        Else
            Cursor.Current = Cursors.Default
            GlobalFunctions.LogError("The new client could not be saved", False, True)
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Main.MoveToScreen("ClientList", "")
    End Sub

End Class
