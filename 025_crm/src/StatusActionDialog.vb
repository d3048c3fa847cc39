' Edits one status action in a modal dialog: the action kind (email or task), who it is for, the
' subject or description, an email template, due days and task status. ActionType decides which
' inputs are shown and refills ActionFor, and the choices also depend on Occurance, so Occurance
' must be set before the form loads. Email text and template selection clear each other, and
' choosing the custom recipient enables the address box whose text EmailAddress reports. OK
' validates a custom address and keeps the dialog open when it fails.
Imports crmDBA

Public Class StatusActionDialog

    Private Const CUSTOM_EMAIL_ADDRESS As String = "Custom Email Address"
    Private _selectedEmailTemplateDocRef As String
    Private _occurance As StatusActionOccurance

    ''' <summary>
    ''' Hides every optional input first, then shows only those for the chosen kind, so switching
    ''' kinds never leaves a stale field visible.
    ''' </summary>
    Private Sub ActionType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActionType.SelectedIndexChanged

        EmailAddressTextBox.Visible = False
        EmailText.Visible = False
        DueDaysText.Visible = False
        EmailTemplate.Visible = False
        Label3.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        DueDaysFrom.Visible = False
        TaskStatusCheckbox.Visible = False

        ' Lets store what ever text is put in the ActionFor box
        ' so this can be put back in if it still remains in the 
        ' box after the combo box has been refilled
        Dim actionForText As String = ActionFor.Text
        ActionFor.Items.Clear()

        Select Case ActionType.SelectedIndex
            Case 0 ' Email

                Label2.Text = "Subject"
                Label5.Text = "Template"
                EmailText.Visible = True
                EmailTemplate.Visible = True
                Label3.Visible = True

                ' If the occurance is Product status change then
                ' show the email address bit
                If Occurance = StatusActionOccurance.ProductStatusChanged Then
                    ActionFor.Items.AddRange(New String() {"Client", _
                                                            "Advisor", _
                                                            "Admin", _
                                                            "Secondary Admin", _
                                                            CUSTOM_EMAIL_ADDRESS})
                    EmailAddressTextBox.Visible = True
                    Label7.Visible = True
                Else
                    ' Without a product status change, emails can go only to the client or the
                    ' advisor, so the address box stays hidden.
                    ActionFor.Items.AddRange(New String() {"Client", _
                                                           "Advisor"})
                End If


            Case 1 ' Task 
                Label2.Text = "Description"
                DueDaysText.Visible = True
                TaskStatusCheckbox.Visible = True


                ActionFor.Items.AddRange(New String() {"Advisor", _
                                                       "Admin", _
                                                       "Secondary Admin"})

                ' Product status tasks take a plain day count; other tasks also pick before or
                ' after the appointment in DueDaysFrom, which the DueDays getter turns into a
                ' sign.
                If Occurance = StatusActionOccurance.ProductStatusChanged Then
                    Label5.Text = "Due Days"

                Else ' appointment type task
                    Label5.Text = "Due"
                    Label6.Visible = True
                    DueDaysFrom.Visible = True
                End If

        End Select

        ' Lets set the ActionFor text back to original
        ' if it was in the combo box list
        If ActionFor.Items.Contains(actionForText) Then
            ActionFor.SelectedItem = actionForText
        Else
            ' Falls back to the first entry; for example, switching from Email with Client chosen
            ' to Task, where Client is absent, selects Advisor.
            ActionFor.SelectedIndex = 0
        End If

    End Sub
    Private Sub StatusActionDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Defaulting to Email raises ActionType_SelectedIndexChanged, which fills ActionFor before
        ' the dialog is shown.
        If Me.ActionType.SelectedIndex = -1 Then
            Me.ActionType.SelectedIndex = 0
        End If
        GlobalApp.User.FillTemplateCombo(EmailTemplate, _selectedEmailTemplateDocRef)

    End Sub
    Public Property EmailAddress() As String
        Get
            ' The box is enabled only while ActionFor shows the custom address entry, so an
            ' address typed for another recipient is reported as empty.
            If EmailAddressTextBox.Enabled Then
                Return EmailAddressTextBox.Text
            Else
                Return String.Empty
            End If
        End Get
        Set(ByVal value As String)
            EmailAddressTextBox.Text = value
        End Set
    End Property
    Public Property DueDays() As Integer
        Get
            ' A failed parse leaves val at 0, so an empty or non-numeric box yields 0 days.
            Dim val As Integer

            If Occurance <> StatusActionOccurance.ProductStatusChanged Then
                If DueDaysFrom.SelectedIndex = 0 Then ' Before Appointment
                    ' Before the appointment is stored as a negative count: text 3 becomes -3,
                    ' while after stays 3.
                    Integer.TryParse("-" & DueDaysText.Text, val)
                Else
                    Integer.TryParse(DueDaysText.Text, val)
                End If

            Else
                Integer.TryParse(DueDaysText.Text, val)
            End If
            Return val

        End Get
        Set(ByVal value As Integer)
            ' Only the magnitude is shown, so -3 appears as 3.
            DueDaysText.Text = value.ToString.Replace("-", String.Empty)
        End Set
    End Property

    Public Property SelectedEmailTemplateDocRef() As String
        Get

            ' Prefers the selected template, matched by its description text; the stored reference
            ' is used only when nothing is selected or no match is found, and an empty string
            ' stands for no template.
            If EmailTemplate.SelectedIndex > -1 Then
                Dim templateRow As crmDBA.UserData.DocTemplatesRow = GlobalApp.User.FindDocByDescription(CStr(EmailTemplate.SelectedItem))
                If templateRow IsNot Nothing Then
                    Return templateRow.DocRef
                End If
            End If

            If _selectedEmailTemplateDocRef IsNot Nothing Then
                Return _selectedEmailTemplateDocRef
            End If

            Return String.Empty

        End Get
        Set(ByVal value As String)
            _selectedEmailTemplateDocRef = value
        End Set
    End Property

    Public Property Occurance() As StatusActionOccurance
        Get
            Return _occurance
        End Get
        Set(ByVal value As StatusActionOccurance)
            _occurance = value
        End Set
    End Property

    Private Sub EmailTemplate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailTemplate.SelectedIndexChanged
        'Refresh the stored copy of the email
        If EmailTemplate.SelectedIndex > -1 Then
            ' Choosing a template empties the typed text, because template and typed text are
            ' alternatives.
            EmailText.Text = Nothing
        End If
    End Sub

    Private Sub EmailText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailText.TextChanged
        ' Typing text deselects the template, and any change drops the stored reference so the
        ' getter cannot return a template the user replaced.
        If EmailText.Text.Length > 0 Then
            EmailTemplate.SelectedIndex = -1
        End If
        _selectedEmailTemplateDocRef = Nothing
    End Sub

    Public Property TaskStatus() As String
        Get
            If TaskStatusCheckbox.Checked Then
                Return "Complete"
            Else
                Return "Outstanding"
            End If

        End Get
        Set(ByVal Value As String)
            ' Compared ignoring case; any value other than Complete leaves the box unchecked,
            ' which the getter reports as Outstanding.
            TaskStatusCheckbox.Checked = String.Compare(Value, "Complete", True) = 0

        End Set
    End Property

    Private Sub ActionFor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActionFor.SelectedIndexChanged

        If String.Compare(ActionFor.Text, CUSTOM_EMAIL_ADDRESS, True) = 0 Then
            EmailAddressTextBox.Enabled = True
        Else
            EmailAddressTextBox.Enabled = False
        End If


    End Sub

    Private Sub EmailAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailAddressTextBox.TextChanged
        ' Typing an address switches ActionFor to the custom entry so the address is read back;
        ' clearing the box leaves ActionFor as it is.
        If EmailAddressTextBox.Text.Length > 0 Then
            ActionFor.Text = CUSTOM_EMAIL_ADDRESS
        End If
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click

        Dim result As System.Windows.Forms.DialogResult = DialogResult.OK

        ' Perform validation for Custom Email Address 
        If String.Compare(ActionFor.Text, CUSTOM_EMAIL_ADDRESS, True) = 0 Then
            If EmailAddressTextBox.Text.Length = 0 OrElse Not GlobalApp.IsEmailValid(EmailAddressTextBox.Text) Then
                GlobalFunctions.MsgBox("Please enter a valid email address", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "The Key", False)
                EmailAddressTextBox.Focus()
                ' DialogResult.None keeps the form open so the user can correct the address.
                result = DialogResult.None
            End If
        End If

        Me.DialogResult = result


    End Sub
End Class
