' Lets a user either start an evaluation or validate an existing license key, and controls when
' NextPage may be pressed. Choosing the trial builds a fixed evaluation License in GlobalApp,
' saves it to License.xml in the data folder, records the company name and start time in
' application settings, and writes a release record beside the executable. A key is checked
' through GetLicenseFile, and bIsValid holds the result until the key text changes. On load, a
' recorded trial start locks the trial option so it cannot be started again.
Option Explicit On 

Public Class NoLicenseKey
    Inherits BaseScreen

    ''' <summary>
    ''' Set only by a successful btnValidate_Click and cleared on any edit of the key text;
    ''' NextPage_Click reads it to decide whether to close the parent window.
    ''' </summary>
    Private bIsValid As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property
    Private Sub NextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextPage.Click
        ' The file name is appended directly, so DataFilePath must already end with a path
        ' separator.
        Dim strLicenseFile As String = FileLocations.DataFilePath & "License.xml"

        If Me.RadioButton1.Checked = True Then
            GlobalApp.License = New License
            GlobalApp.License.CompanyName = "Evaluation"
            GlobalApp.License.NetworkID = 100
            GlobalApp.License.CompanyID = 1
            GlobalApp.License.MaxUsers = 2
            GlobalApp.License.MortInsure = True
            GlobalApp.License.Investments = True
            GlobalApp.License.LicenseKey = "trial"
            GlobalApp.License.Save(strLicenseFile)

            GlobalFunctions.MsgBox("Your 30 day evaluation has started", MsgBoxStyle.Information, "The Key", False)
            SaveSetting("thekey", "Login", "CompanyName", Me.CompanyNameInput.Text)
            ' DateS is the value NoLicenseKey_Load checks; once it is set, later visits disable
            ' the trial option.
            SaveSetting("Microsoft", "Windows", "DateS", Now)
            Try
                Dim objCDDetails As New ReleaseData
                objCDDetails.Version = "100"
                ' A failure here only shows a message; the license file and settings saved above
                ' stay in place.
                crmDBA.DataAccess.SaveClass(Application.StartupPath & "\cdVersion.xml", objCDDetails)
            Catch ex As Exception
                GlobalFunctions.MsgBox("error saving cd.xml", MsgBoxStyle.Information, "The Key", False)
            End Try

        End If
        ' Written on every NextPage click, whether or not the trial option is chosen.
        SaveSetting("Microsoft", "Windows", "DateL", Now)
        ' A trial started or a key validated: the set-up window that holds this screen is done.
        If (Me.RadioButton1.Checked OrElse bIsValid) AndAlso Me.ParentForm IsNot Nothing Then Me.ParentForm.DialogResult = DialogResult.OK
    End Sub


    Private Sub NoLicenseKey_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' GetSetting returns the empty default when no trial start has been recorded.
        If GetSetting("Microsoft", "Windows", "DateS", "") <> "" Then
            Me.NextPage.Enabled = False
            Me.RadioButton1.Enabled = False
            Me.optExistingUser.Checked = True
            Me.CompanyNameInput.ReadOnly = True
            Me.RadioButton1.Text = "Trial started on " & GetSetting("Microsoft", "Windows", "DateS", "")
        End If
    End Sub

    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        ' On a True result the owner label reads GlobalApp.License.CompanyName.
        If (GetLicenseFile(Me.txtLicKey.Text)) Then
            Me.NextPage.Enabled = True
            bIsValid = True
            Me.lblKeyOwner.Text = "Thank you. Key Valid : " + GlobalApp.License.CompanyName
        Else
            Me.NextPage.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Switching to the existing-user option disables NextPage until a key validates; an already
    ''' validated key leaves it enabled.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optExistingUser.CheckedChanged
        If Not bIsValid Then Me.NextPage.Enabled = False

    End Sub

    ''' <summary>
    ''' Any edit discards an earlier validation and selects the existing-user option, so the key
    ''' must be validated again.
    ''' </summary>
    Private Sub txtLicKey_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLicKey.TextChanged
        bIsValid = False
        Me.optExistingUser.Checked = True
    End Sub

    Private Sub btnProxyDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProxyDetails.Click
        GlobalFunctions.OpenProxyConfigWindow()
    End Sub

    Private Sub CompanyNameInput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyNameInput.TextChanged
        Dim bAgree As Boolean = True
        ' bAgree is always True, so NextPage depends only on whether the trial option is checked.
        Me.NextPage.Enabled = (bAgree And Me.RadioButton1.Checked)

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

End Class
