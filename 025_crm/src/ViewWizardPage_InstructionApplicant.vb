' Shows one wizard step that displays the two applicants' names, phone numbers and property
' address taken from the valuation instruction data, and only lets the wizard move on once the
' user ticks the confirmation box. Setting Data fills the labels, the page reports itself valid
' purely from the checkbox, and each change of that box refreshes the error marker and then raises
' OnActivity so the hosting wizard can re-read IsValid.
Partial Public Class ViewWizardPage_InstructionApplicant
    Inherits crm.ViewWizardPage_InstructionBase
    Implements IWizardPageControl

    Public Event OnActivity(ByVal sender As IWizardPageControl) Implements IWizardPageControl.OnActivity

    Dim mData As ValuationInstructionWizardData


    Public Property Data() As Object Implements IWizardPageControl.Data
        Get
            Return mData
        End Get
        Set(ByVal value As Object)

            mData = CType(value, ValuationInstructionWizardData)

            ' Labels are filled only at runtime, so the designer never walks the instruction
            ' object graph.
            If System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Runtime Then
                If Not mData Is Nothing Then
                    With mData.KeyInstruction.Instruction.InsertInstruction.Borrowers

                        lblApplicant1Name.Text = .Name1.Title & " " & .Name1.ForeName & " " & .Name1.LastName

                        If Not .Contact Is Nothing Then
                            If Not .Contact.Phone Is Nothing Then
                                ' Applicant 1 takes the first phone entry; with an empty array the
                                ' label keeps its previous text.
                                If .Contact.Phone.Length > 0 Then
                                    lblApplicant1Tel.Text = .Contact.Phone(0).Number
                                End If
                            End If
                        End If

                        lblApplicant2Name.Text = .Name2.Title & " " & .Name2.ForeName & " " & .Name2.LastName

                        If Not .Contact Is Nothing Then
                            If Not .Contact.Phone Is Nothing Then
                                ' Applicant 2 takes the second entry, so with just one number only
                                ' applicant 1 gets a phone.
                                If .Contact.Phone.Length > 1 Then
                                    lblApplicant2Tel.Text = .Contact.Phone(1).Number
                                End If
                            End If
                        End If


                        lblStreet.Text = .Address.Street
                        lblArea.Text = .Address.Area
                        lblDistrict.Text = .Address.District
                        lblCity.Text = .Address.City
                        lblPostcode.Text = .Address.PostCode

                    End With
                End If
            End If
        End Set
    End Property

    Public ReadOnly Property IsValid() As Boolean Implements IWizardPageControl.IsValid
        Get
            Return cbxConfirmed.Checked
        End Get
    End Property

    Public ReadOnly Property Title() As String Implements IWizardPageControl.Title
        Get
            Return "Applicant Details"
        End Get
    End Property

    Private Sub cbxConfirmed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxConfirmed.CheckedChanged

        EditActivity()

    End Sub

    Private Sub EditActivity()

        ' The error marker is updated before listeners are told about the change.
        DisplayErrors()

        RaiseEvent OnActivity(Me)

    End Sub


    Private Sub DisplayErrors()

        ' An empty message clears the ErrorProvider icon, so ticking the box removes the warning.
        ep.SetError(cbxConfirmed, IIf(cbxConfirmed.Checked, String.Empty, "You must confirm the applicant details in order to continue."))

    End Sub

    Private Sub ViewWizardPage_InstructionApplicant_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Flags the unticked box as soon as the page loads.
        DisplayErrors()
    End Sub


End Class
