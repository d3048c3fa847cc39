' A user control that captures one applicant's client details (title, names, address, date of
' birth, phone numbers and email) and checks them. Each ValidateX routine shows or clears an
' ErrorProvider message based on a matching XIsValid check. Validate runs all of these routines,
' while IsValid combines the same checks without touching the display. The Applicant property sets
' how strict the checks are: App1 must fill the title and names, while App2 may stay entirely
' blank but becomes bound by the rules once any name part is typed. A read-only client makes most
' checks pass, and the Validating handlers raise ClientAdded, ClientRemoved and LeavingDOB for the
' host.
Imports crmDBA.SystemInfo.UserSettings

Public Class ClientDetails
    Inherits System.Windows.Forms.UserControl

    Public Event LeavingDOB(ByVal DOB As String)
    Public Event ClientAdded As ClientAddedHandler
    Public Event ClientRemoved As ClientRemovedHandler

    Private mApplicant As crmDBA.Applicant
    Private m_AtLeastOneTelContactReqd As Boolean

    Private mReadOnly As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Events"

    ''' <summary>
    ''' Opens a new email to the address in Email, through Outlook when that link is enabled and
    ''' otherwise through a mailto URL handed to the shell. The subject carries "C/" plus the client
    ''' reference. Any failure is logged and reported in a message box instead of being thrown.
    ''' </summary>
    Private Sub EmailLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles EmailLink.LinkClicked

        Try
            If GlobalApp.Links.OUTLOOK_enabled Then
                Dim subject As String = "C/" & GlobalApp.ClientData.ClientRef

                GlobalApp.Outlook.CreateEmail(Email.Text, "", "", "", subject)
            Else
                System.Diagnostics.Process.Start("mailto:" & Email.Text & "?subject= [trackerID C/" & GlobalApp.ClientData.ClientRef & " *Please do not delete] ")
            End If

        Catch ex As Exception
            AddMIerror(ex.ToString)
            LogError(ex.ToString)

            MsgBox("unable to create email", MsgBoxStyle.Information, "The Key")
        End Try
    End Sub

    ''' <summary>
    ''' EmailIsValid accepts "none" in any case as an explicit no-email answer.
    ''' </summary>
    Private Sub btnNoEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoEmail.Click
        Email.Text = "none"
    End Sub

    ''' <summary>
    ''' With no user logged in the title list keeps every entry. In eCD mode the title box also
    ''' becomes a drop-down list, so only the remaining listed titles can be chosen.
    ''' </summary>
    Private Sub ClientDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'remove "Dr" title from client details if we are in Mortgage Advice Mode

        If GlobalApp.User Is Nothing Then Exit Sub

        Select Case GlobalApp.User.UserSettings.GetCDversion
            Case eCDversion.mortgageAdvice
                Title.Items.Remove("Dr")
                'if mortgage advice then remove the no email button
                btnNoEmail.Visible = False

            Case eCDversion.eCD
                Title.Items.Remove("Dr")
                Title.DropDownStyle = ComboBoxStyle.DropDownList

        End Select
    End Sub
#End Region

#Region " Properties "
    <System.ComponentModel.DefaultValue(1)> Public Property Applicant() As crmDBA.Applicant
        Get
            Return mApplicant
        End Get
        Set(ByVal Value As crmDBA.Applicant)
            mApplicant = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(false)> Public Property AtLeastOneTelContactReqd() As Boolean
        Get
            Return m_AtLeastOneTelContactReqd
        End Get
        Set(ByVal Value As Boolean)
            m_AtLeastOneTelContactReqd = Value
        End Set
    End Property

#End Region

#Region " Methods "
    ''' <summary>
    ''' Runs every field check and displays each result; the DOB message is discarded here because
    ''' ValidateDOB has already shown it.
    ''' </summary>
    Public Sub Validate()
        ValidateTitle()
        ValidateFirstname()
        ValidateSurname()
        ValidateAddress()
        Dim ErrorMsg As String = String.Empty
        ValidateDOB(ErrorMsg)
        ValidateAtLeastOneTel()
        ValidateEmail()
    End Sub

    ''' <summary>
    ''' Uses the same checks as Validate but leaves the error icons alone, and AndAlso stops at the
    ''' first failure. The address is judged by the Address control's own IsValid rather than by
    ''' AddressIsValid.
    ''' </summary>
    Public Function IsValid() As Boolean
        Dim ErrorMsg As String = String.Empty
        If Not (TitleIsValid AndAlso FirstnameIsValid AndAlso SurnameIsValid AndAlso Me.Address.IsValid AndAlso DOBIsValid(ErrorMsg) AndAlso AtLeastOneTelIsValid AndAlso EmailIsValid) Then Return False
        Return True
    End Function

#End Region

    ''' <summary>
    ''' Returns False only when some but not all of title, first name and surname are filled. For
    ''' example, a surname alone gives "all" False and "any" True, so the result is False; all blank
    ''' or all filled both pass.
    ''' </summary>
    Private Function AllOrNothingTitleAndFirstNameAndSurnameIsSpecified() As Boolean
        If Not TitleAndFirstNameAndSurnameIsSpecified AndAlso TitleOrFirstNameOrSurnameIsSpecified Then Return False
        Return True
    End Function

    Private Function TitleAndFirstNameAndSurnameIsSpecified() As Boolean
        If Not TitleIsSpecified OrElse Not FirstnameIsSpecified OrElse Not SurnameIsSpecified Then Return False
        Return True
    End Function

    Private Function TitleOrFirstNameOrSurnameIsSpecified() As Boolean
        If Not TitleIsSpecified AndAlso Not FirstnameIsSpecified AndAlso Not SurnameIsSpecified Then Return False
        Return True
    End Function

    ''' <summary>
    ''' One handler serves all three name boxes. e.Cancel is never set, so focus always moves on,
    ''' and the title error is refreshed only when Title is not the active control.
    ''' </summary>
    Private Sub Title_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles Title.Validating, Firstname.Validating, Surname.Validating
        If GlobalApp.ShowMandatoryIndicator Then
            If ActiveControl IsNot Title Then ValidateTitle()
            ValidateFirstname()
            ValidateSurname()
            Dim ErrorMsg As String = String.Empty
            ValidateDOB(ErrorMsg)
            ValidateAddress()
            ValidateAtLeastOneTel()
        End If
        If TitleIsValid OrElse FirstnameIsValid OrElse SurnameIsValid Then
            RaiseEvent ClientAdded(Me, Nothing)
        End If

        ' For App2 a wholly blank name makes each name check pass, so ClientAdded above and
        ' ClientRemoved here are both raised.
        If Title.Text = String.Empty AndAlso Firstname.Text = String.Empty AndAlso Surname.Text = String.Empty Then
            RaiseEvent ClientRemoved(Me, Nothing)
        End If

    End Sub

#Region " ReadOnly "

    ''' <summary>
    ''' The setter also pushes the state to the child controls. The field checks ignore this flag
    ''' and read GlobalApp.ClientData.ClientReadOnly instead.
    ''' </summary>
    <System.ComponentModel.DefaultValue(false)> Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ScreenUtils.SetReadOnly(mReadOnly, Me)
        End Set
    End Property

#End Region

#Region " Title "
    Private Sub ValidateTitle()
        ' An empty message clears the error icon for the field.
        ErrorProvider1.SetError(Title, IIf(TitleIsValid, "", "Please select a title"))
    End Sub

    Private ReadOnly Property TitleIsValid() As Boolean
        Get
            If GlobalApp.ClientData.ClientReadOnly Then
                Return True
            End If
            ' Any Applicant value other than App1 or App2 leaves the Get without a
            ' Return, so it yields False.
            Select Case Applicant
                Case crmDBA.Applicant.App1 : Return TitleIsSpecified
                ' App2 passes when a title is given, or when the name parts are all blank or all
                ' filled. With only a first name entered both tests fail, so the title is flagged.
                Case crmDBA.Applicant.App2 : Return (TitleIsSpecified OrElse AllOrNothingTitleAndFirstNameAndSurnameIsSpecified)
            End Select

        End Get
    End Property

    Private Function TitleIsSpecified() As Boolean
        ' Unlike the name checks this is not trimmed, so a title of spaces counts as specified.
        Return (Title.Text.Length > 0)
    End Function
#End Region

#Region " Firstname "
    Private Sub ValidateFirstname()
        ErrorProvider1.SetError(Firstname, IIf(FirstnameIsValid, "", "Please enter a first name"))
    End Sub

    Private ReadOnly Property FirstnameIsValid() As Boolean
        Get
            If GlobalApp.ClientData.ClientReadOnly Then
                Return True
            End If
            ' As with the title, any Applicant value other than App1 or App2 falls out of the
            ' Select with no Return and yields False.
            Select Case Applicant
                Case crmDBA.Applicant.App1 : Return FirstnameIsSpecified
                Case crmDBA.Applicant.App2 : Return (FirstnameIsSpecified OrElse AllOrNothingTitleAndFirstNameAndSurnameIsSpecified)
            End Select
        End Get
    End Property

    Private Function FirstnameIsSpecified() As Boolean
        Return Firstname.Text.Trim <> String.Empty
    End Function

#End Region

#Region " Surname "
    Private Sub ValidateSurname()
        ErrorProvider1.SetError(Surname, IIf(SurnameIsValid, "", "Please enter a surname"))
    End Sub

    Private ReadOnly Property SurnameIsValid() As Boolean
        Get
            If GlobalApp.ClientData.ClientReadOnly Then
                Return True
            End If
            Select Case Applicant
                Case crmDBA.Applicant.App1 : Return SurnameIsSpecified
                Case crmDBA.Applicant.App2 : Return (SurnameIsSpecified OrElse AllOrNothingTitleAndFirstNameAndSurnameIsSpecified)
            End Select
        End Get
    End Property

    Private Function SurnameIsSpecified() As Boolean
        Return Surname.Text.Trim <> String.Empty
    End Function
#End Region

#Region " Address "

    Private Sub Address_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Address.Validating
        ValidateAddress()
    End Sub

    ''' <summary>
    ''' App1 always requires an address, while App2 requires one only once any name part is entered.
    ''' Any other Applicant value leaves IsRequired unchanged and skips validation.
    ''' </summary>
    Private Sub ValidateAddress()
        Select Case (Applicant)
            Case crmDBA.Applicant.App1
                Address.IsRequired = True
                Address.Validate()

            Case crmDBA.Applicant.App2
                Address.IsRequired = TitleOrFirstNameOrSurnameIsSpecified()
                Address.Validate()

        End Select
    End Sub

    ''' <summary>
    ''' App2 is always accepted here, and any other Applicant value falls through to False.
    ''' </summary>
    Private ReadOnly Property AddressIsValid() As Boolean
        Get
            Select Case (Applicant)
                Case crmDBA.Applicant.App1
                    Return Address.IsValid

                Case crmDBA.Applicant.App2
                    Return True

            End Select
        End Get
    End Property

#End Region

#Region " DOB "
    ''' <summary>
    ''' With the mandatory indicator off ErrorMsg stays empty, so LeavingDOB is always raised with
    ''' the raw text. With it on, the event fires only when the date passed.
    ''' </summary>
    Private Sub DOB_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DOB.Validating

        Dim ErrorMsg As String = String.Empty

        If GlobalApp.ShowMandatoryIndicator Then
            ValidateDOB(ErrorMsg)
        End If
        If ErrorMsg = String.Empty Then
            RaiseEvent LeavingDOB(DOB.Text)
        End If
    End Sub

    Private Sub ValidateDOB(ByRef ErrorMsg As String)
        ErrorProvider1.SetError(DOB, IIf(DOBIsValid(ErrorMsg), "", ErrorMsg))
    End Sub

    ''' <summary>
    ''' For both applicants a date of birth is required only once a name part is entered. The future
    ''' check counts days from today to DOB.DateValue: tomorrow gives 1 and is rejected, while today
    ''' gives 0 and is accepted.
    ''' </summary>
    Private Function DOBIsValid(ByRef ErrorMsg As String) As Boolean
        ErrorMsg = String.Empty
        If True = GlobalApp.ClientData.ClientReadOnly Then
            Return True
        End If
        If (True AndAlso (TitleOrFirstNameOrSurnameIsSpecified AndAlso Not DOBIsSpecified)) Then
            ErrorMsg = "DOB is required"
            Return False
        End If

        If True = (Microsoft.VisualBasic.DateDiff(DateInterval.Day, Microsoft.VisualBasic.Today, DOB.DateValue) > 0) Then
            ErrorMsg = "DOB cannot be in the future"
            Return False
        End If
        Return True
    End Function

    Private Function DOBIsSpecified() As Boolean
        Return (DOB.Text.Trim <> String.Empty)
    End Function
#End Region

#Region " Tel "
    Private Sub Tel_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles WorkTel.Validating, MobileTel.Validating, HomeTel.Validating
        ValidateAtLeastOneTel()
    End Sub

    Private Sub ValidateAtLeastOneTel()
        ' The message is attached to HomeTel even though the rule covers all three numbers.
        ErrorProvider1.SetError(HomeTel, IIf(AtLeastOneTelIsValid, "", "Please enter at least one contact telephone number"))
    End Sub

    Private Function AtLeastOneTelIsSpecified() As Boolean
        ' Or evaluates all three boxes, and the texts are not trimmed, so a single space counts as
        ' a number.
        Return (HomeTel.Text <> "" Or WorkTel.Text <> "" Or MobileTel.Text <> "")
    End Function

    ''' <summary>
    ''' A number is demanded only when AtLeastOneTelContactReqd is set and the applicant is App1 or
    ''' has some name entered; otherwise the check passes.
    ''' </summary>
    Private Function AtLeastOneTelIsValid() As Boolean
        If True = GlobalApp.ClientData.ClientReadOnly Then
            Return True
        End If
        If (True = AtLeastOneTelContactReqd) AndAlso (Me.Applicant = crmDBA.Applicant.App1 OrElse TitleOrFirstNameOrSurnameIsSpecified) Then
            Return AtLeastOneTelIsSpecified()
        End If
        Return True
    End Function
#End Region

#Region " Email "
    ''' <summary>
    ''' The email is rechecked on every change of text, not only when the box is left.
    ''' </summary>
    Private Sub Email_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Email.TextChanged
        ValidateEmail()
    End Sub

    ''' <summary>
    ''' The error icon sits on the no-email button when that button is visible and on the Email box
    ''' otherwise. This uses ErrorProvider2, apart from the ErrorProvider1 used by the other fields.
    ''' </summary>
    Private Sub ValidateEmail()
        If Not EmailIsValid() Then
            If btnNoEmail.Visible Then
                ErrorProvider2.SetError(btnNoEmail, "invalid email")
            Else
                ErrorProvider2.SetError(Me.Email, "invalid email")
            End If
        Else
            If btnNoEmail.Visible Then
                ErrorProvider2.SetError(btnNoEmail, "")
            Else
                ErrorProvider2.SetError(Me.Email, "")
            End If

        End If
    End Sub

    Private Function EmailIsValid() As Boolean
        ' A blank entry or "none" (any case, padded or not) passes, and anything else must satisfy
        ' GlobalApp.IsEmailValid. This check has no read-only bypass.
        If (Me.Email.Text.ToLower.Trim <> "none") AndAlso (Not String.IsNullOrEmpty(Me.Email.Text.Trim) AndAlso Not GlobalApp.IsEmailValid(Me.Email.Text.Trim)) Then Return False
        Return True
    End Function

#End Region
End Class
