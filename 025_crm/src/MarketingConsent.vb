' Shows and edits a client's marketing consent, by email and by mail, for one or two applicants.
' LoadData stores the client row and fills four yes/no controls; the isloading flag stops the
' change handler from reacting to those programmatic updates. User changes mark the panel dirty
' and warn when email consent is turned on without a valid email address in the parent control's
' client details. SaveData copies the control values back to a row, and Reset clears the controls
' and enables or disables them.
Imports crm.Data.DataModules

Public Class MarketingConsent
    Implements IDetailInterface(Of crmDBA.ClientDataSet.ClientRow)

    Private _Data As crmDBA.ClientDataSet.ClientRow
    Dim _isdirty As Boolean
    ''' <summary>
    ''' True while LoadData fills the controls, so OptionYesNo_ValueChanged returns early without
    ''' setting the dirty flag or showing messages.
    ''' </summary>
    Private isloading As Boolean
    Const NoEmailMessage As String = "Please enter a valid email address for this client."
    ''' <summary>
    ''' Must be set before the user changes a yes/no value, because the change handler reads the
    ''' applicants' email text boxes through it.
    ''' </summary>
    Private _parentcontrol As ClientContact
    Public Property ParentControl() As ClientContact
        Get
            Return _parentcontrol
        End Get
        Set(ByVal value As ClientContact)
            _parentcontrol = value
        End Set
    End Property
    Public ReadOnly Property isDirty() As Boolean Implements IDetailInterface(Of crmDBA.ClientDataSet.ClientRow).isDirty
        Get
            Return _isdirty
        End Get
    End Property

    ''' <summary>
    ''' Reloads the stored row into the controls. Does nothing until LoadData(Data) has supplied a
    ''' row.
    ''' </summary>
    Public Sub RefreshData()
        If Not _Data Is Nothing Then
            isloading = True
            LoadData()
            isloading = False
        End If
    End Sub
    Public Sub LoadData(ByVal Data As crmDBA.ClientDataSet.ClientRow) Implements IDetailInterface(Of crmDBA.ClientDataSet.ClientRow).LoadData
        isloading = True
        _Data = Data
        LoadData()
        isloading = False
    End Sub

    ''' <summary>
    ''' Needs _Data to be set; callers set isloading around it. All four controls are reset first so
    ''' values from a previously shown row do not stay on screen.
    ''' </summary>
    Private Sub LoadData()
        OptionYesNoByEmailApp1.Reset()
        OptionYesNoByMailApp1.Reset()
        OptionYesNoByEmailApp2.Reset()
        OptionYesNoByMailApp2.Reset()
        ' The user setting defaults to "False" when absent. If DPA_optout is "Yes" and the setting
        ' is "False", both applicants stay disabled with blank values. If DPA_optout is "Yes" and
        ' the setting is "True", the else branch runs and the stored values load.
        If (_Data.DPA_optout = "Yes" AndAlso GlobalApp.User.GetValue("DPAEnabled", "False") = "False") Then
            OptionYesNoByEmailApp1.Enabled = False
            OptionYesNoByMailApp1.Enabled = False
            GroupBoxApp1.Enabled = False

            OptionYesNoByEmailApp2.Enabled = False
            OptionYesNoByMailApp2.Enabled = False
            GroupBoxApp2.Enabled = False
        Else
            OptionYesNoByEmailApp1.Enabled = True
            OptionYesNoByMailApp1.Enabled = True
            GroupBoxApp1.Enabled = True

            OptionYesNoByEmailApp2.Enabled = True
            OptionYesNoByMailApp2.Enabled = True
            GroupBoxApp2.Enabled = True

            If GlobalApp.ClientData.isJoint Then
                OptionYesNoByEmailApp1.SetValue(_Data.Allow_Contact_Via_Email_1)
                OptionYesNoByMailApp1.SetValue(_Data.Allow_Contact_Via_Mail_1)
                OptionYesNoByEmailApp2.SetValue(_Data.Allow_Contact_Via_Email_2)
                OptionYesNoByMailApp2.SetValue(_Data.Allow_Contact_Via_Mail_2)
            Else
                OptionYesNoByEmailApp1.SetValue(_Data.Allow_Contact_Via_Email_1)
                OptionYesNoByMailApp1.SetValue(_Data.Allow_Contact_Via_Mail_1)

                ' For a single client, the second applicant's values are not loaded, and that
                ' applicant's controls are disabled.
                OptionYesNoByEmailApp2.Enabled = False
                OptionYesNoByMailApp2.Enabled = False
                GroupBoxApp2.Enabled = False
            End If
        End If
    End Sub
    Public Property [ReadOnly]() As Boolean Implements IDetailInterface(Of crmDBA.ClientDataSet.ClientRow).ReadOnly
        Get

        End Get
        Set(ByVal value As Boolean)
            ScreenUtils.SetReadOnly(value, Me)
        End Set
    End Property
    Public Sub SaveData(ByVal Data As crmDBA.ClientDataSet.ClientRow) Implements IDetailInterface(Of crmDBA.ClientDataSet.ClientRow).SaveData
        Data.Allow_Contact_Via_Email_1 = OptionYesNoByEmailApp1.GetValueString
        Data.Allow_Contact_Via_Mail_1 = OptionYesNoByMailApp1.GetValueString

        ' The second applicant's columns are written only for joint clients; for a single client
        ' they keep whatever the row already holds.
        If GlobalApp.ClientData.isJoint Then
            Data.Allow_Contact_Via_Email_2 = OptionYesNoByEmailApp2.GetValueString
            Data.Allow_Contact_Via_Mail_2 = OptionYesNoByMailApp2.GetValueString
        End If
    End Sub

    Private Sub OptionYesNo_ValueChanged(ByVal sender As Object, _
                                         ByVal value As Boolean) Handles OptionYesNoByEmailApp2.ValueChanged, _
                                              OptionYesNoByMailApp2.ValueChanged, _
                                              OptionYesNoByEmailApp1.ValueChanged, _
                                              OptionYesNoByMailApp1.ValueChanged
        If isloading Then Return
        Dim _OptionYesNo As OptionYesNo = TryCast(sender, OptionYesNo)
        ' Only switching an email option to yes checks the address. The message is informational
        ' and does not undo the change; mail options are never checked.
        If _OptionYesNo.GetValue = True Then
            If _OptionYesNo Is OptionYesNoByEmailApp1 AndAlso Not isValid(_parentcontrol.ClientDetails1.Email.Text) Then
                MessageBox.Show(NoEmailMessage, "Applicant 1", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf _OptionYesNo Is OptionYesNoByEmailApp2 AndAlso Not isValid(_parentcontrol.ClientDetails2.Email.Text) Then
                MessageBox.Show(NoEmailMessage, "Applicant 2", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        ' Any user change, including switching to no, marks the panel as needing a save.
        _isdirty = True
    End Sub

    Private Function isValid(ByVal value As String) As Boolean

        If GlobalApp.IsEmailValid(value) Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Clears all four controls and applies isEnabled to both applicants, then always disables the
    ''' second applicant for a non-joint client.
    ''' </summary>
    Public Sub Reset(ByVal isEnabled As Boolean)
        OptionYesNoByEmailApp1.Reset()
        OptionYesNoByMailApp1.Reset()
        OptionYesNoByEmailApp2.Reset()
        OptionYesNoByMailApp2.Reset()

        GroupBoxApp1.Enabled = isEnabled
        GroupBoxApp2.Enabled = isEnabled

        OptionYesNoByEmailApp1.Enabled = isEnabled
        OptionYesNoByMailApp1.Enabled = isEnabled
        OptionYesNoByEmailApp2.Enabled = isEnabled
        OptionYesNoByMailApp2.Enabled = isEnabled

        If Not GlobalApp.ClientData.isJoint Then
            OptionYesNoByEmailApp2.Enabled = False
            OptionYesNoByMailApp2.Enabled = False
            GroupBoxApp2.Enabled = False
        End If
        ' A reset counts as a pending change even though the user has edited nothing.
        _isdirty = True
    End Sub
End Class
