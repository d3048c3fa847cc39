' Shows a property's address, purchase price, advance, tenure and lease from the wizard data, and
' lets the user edit the ground rent and confirm the details. Setting Data fills the labels and
' the ground-rent box. Reading Data writes the ground rent back before returning the object. The
' page is valid only while the confirmation box is checked. Each change to that box refreshes the
' error icon and raises OnActivity, so the wizard can recheck the page.
Imports System.ComponentModel

Public Class ViewWizardPage_InstructionProperty
    Inherits ViewWizardPage_InstructionBase
    Implements IWizardPageControl


    Private mData As ValuationInstructionWizardData

    Public Property Data() As Object Implements IWizardPageControl.Data
        Get
            ' The runtime check keeps design-time hosting from touching the data. Callers must
            ' read Data after editing to pick up the ground-rent change.
            If LicenseManager.UsageMode = LicenseUsageMode.Runtime Then
                If mData Is Nothing = False Then
                    With mData
                        With .KeyInstruction.Instruction.InsertInstruction
                            If numGroundRent.HasValue = True Then
                                mData.KeyInstruction.GroundRent = numGroundRent.value
                                .GroundRent = numGroundRent.value
                            Else
                                ' An empty box clears the key instruction's ground rent to
                                ' Nothing, but stores 0 on the insert instruction.
                                mData.KeyInstruction.GroundRent = Nothing
                                .GroundRent = 0
                            End If
                        End With
                    End With
                End If

            End If

            Return Me.mData
        End Get
        Set(ByVal value As Object)
            Me.mData = value
            If LicenseManager.UsageMode = LicenseUsageMode.Runtime Then
                If mData Is Nothing = False Then
                    With mData.KeyInstruction.Instruction.InsertInstruction
                        With .[New].Address
                            Me.lblStreet.Text = .Street
                            Me.lblArea.Text = .Area
                            Me.lblDistrict.Text = .District
                            Me.lblCity.Text = .City
                            Me.lblPostcode.Text = .PostCode
                        End With
                        ' Amounts show thousands separators and no decimals: 250000 becomes
                        ' "250,000".
                        Me.lblPrice.Text = .PurchasePrice.ToString("#,##0")
                        Me.lblAdvance.Text = .MortgageReqd.ToString("#,##0")
                        Me.numGroundRent.Value = mData.KeyInstruction.GroundRent
                    End With

                    ' Tenure and lease are set only when the record and each field are present.
                    ' Otherwise the labels keep their earlier text.
                    If mdata.ffPropertyRec Is Nothing = False Then
                        If mData.ffPropertyRec.IsTenureNull = False Then
                            Me.lblTenure.Text = mData.ffPropertyRec.Tenure
                        End If
                        If mData.ffPropertyRec.IsLeaseYearsNull = False Then
                            Me.lblLeaseRemaining.Text = mdata.ffPropertyRec.LeaseYears
                        End If
                    End If


                End If
            End If
        End Set
    End Property

    Public ReadOnly Property IsValid() As Boolean Implements IWizardPageControl.IsValid
        Get
            Return cbxConfirmed.Checked
        End Get
    End Property

    Public Event OnActivity(ByVal sender As IWizardPageControl) Implements IWizardPageControl.OnActivity
    Public ReadOnly Property Title() As String Implements IWizardPageControl.Title
        Get
            Return "Property Details"
        End Get
    End Property

    Private Sub cbxConfirmed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxConfirmed.CheckedChanged
        EditActivity()
    End Sub

    Private Sub EditActivity()
        Me.DisplayErrors()
        RaiseEvent OnActivity(Me)
    End Sub

    Private Sub DisplayErrors()
        ' Empty text clears the error icon. An unchecked box shows the message beside it.
        Me.ep.SetError(Me.cbxConfirmed, IIf(cbxConfirmed.Checked, "", "You must confirm the property details in order to continue."))
    End Sub

    Private Sub ViewWizardPage_InstructionProperty_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shows the confirmation requirement as soon as the page loads, before any click.
        DisplayErrors()
    End Sub
End Class
