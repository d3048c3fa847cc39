Option Explicit On
Option Strict On

Namespace FactFindNew
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Assets
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            RemoveHandler numMainResidence1.TextChanged, AddressOf TextChangedHandler
            RemoveHandler numOtherProperties1.TextChanged, AddressOf TextChangedHandler
            RemoveHandler numCashDeposits1.TextChanged, AddressOf TextChangedHandler
            RemoveHandler numPepIsa1.TextChanged, AddressOf TextChangedHandler
            RemoveHandler numCompanyPension1.TextChanged, AddressOf TextChangedHandler
            RemoveHandler numPersonalPensions1.TextChanged, AddressOf TextChangedHandler
            RemoveHandler numOtherInvestments1.TextChanged, AddressOf TextChangedHandler
            RemoveHandler numMainResidence2.TextChanged, AddressOf TextChangedHandler
            RemoveHandler numOtherProperties2.TextChanged, AddressOf TextChangedHandler
            RemoveHandler numCashDeposits2.TextChanged, AddressOf TextChangedHandler
            RemoveHandler numPepIsa2.TextChanged, AddressOf TextChangedHandler
            RemoveHandler numCompanyPension2.TextChanged, AddressOf TextChangedHandler
            RemoveHandler numPersonalPensions2.TextChanged, AddressOf TextChangedHandler
            RemoveHandler numOtherInvestments2.TextChanged, AddressOf TextChangedHandler
            RemoveHandler numMainResidenceJoint.TextChanged, AddressOf TextChangedHandler
            RemoveHandler numOtherPropertiesJoint.TextChanged, AddressOf TextChangedHandler
            RemoveHandler numCashDepositsJoint.TextChanged, AddressOf TextChangedHandler
            RemoveHandler numPepIsaJoint.TextChanged, AddressOf TextChangedHandler
            RemoveHandler numCompanyPensionJoint.TextChanged, AddressOf TextChangedHandler
            RemoveHandler numPersonalPensionsJoint.TextChanged, AddressOf TextChangedHandler
            RemoveHandler numOtherInvestmentsJoint.TextChanged, AddressOf TextChangedHandler
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gbxApplicant1 = New System.Windows.Forms.GroupBox()
        Me.numOtherInvestments1 = New crm.NumberBox()
        Me.numPersonalPensions1 = New crm.NumberBox()
        Me.numCompanyPension1 = New crm.NumberBox()
        Me.numPepIsa1 = New crm.NumberBox()
        Me.numCashDeposits1 = New crm.NumberBox()
        Me.numOtherProperties1 = New crm.NumberBox()
        Me.numMainResidence1 = New crm.NumberBox()
        Me.txtReviewNotes = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbxApplicant2 = New System.Windows.Forms.GroupBox()
        Me.numOtherInvestments2 = New crm.NumberBox()
        Me.numPersonalPensions2 = New crm.NumberBox()
        Me.numCompanyPension2 = New crm.NumberBox()
        Me.numPepIsa2 = New crm.NumberBox()
        Me.numCashDeposits2 = New crm.NumberBox()
        Me.numOtherProperties2 = New crm.NumberBox()
        Me.numMainResidence2 = New crm.NumberBox()
        Me.gbxApplicantJoint = New System.Windows.Forms.GroupBox()
        Me.numOtherInvestmentsJoint = New crm.NumberBox()
        Me.numPersonalPensionsJoint = New crm.NumberBox()
        Me.numCompanyPensionJoint = New crm.NumberBox()
        Me.numPepIsaJoint = New crm.NumberBox()
        Me.numCashDepositsJoint = New crm.NumberBox()
        Me.numOtherPropertiesJoint = New crm.NumberBox()
        Me.numMainResidenceJoint = New crm.NumberBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblDateReviewed = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.optAdvised = New crm.OptionYesNo()
        Me.cboReviewDate = New System.Windows.Forms.ComboBox()
        Me.gbxApplicant1.SuspendLayout()
        Me.gbxApplicant2.SuspendLayout()
        Me.gbxApplicantJoint.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxApplicant1
        '
        Me.gbxApplicant1.Controls.Add(Me.numOtherInvestments1)
        Me.gbxApplicant1.Controls.Add(Me.numPersonalPensions1)
        Me.gbxApplicant1.Controls.Add(Me.numCompanyPension1)
        Me.gbxApplicant1.Controls.Add(Me.numPepIsa1)
        Me.gbxApplicant1.Controls.Add(Me.numCashDeposits1)
        Me.gbxApplicant1.Controls.Add(Me.numOtherProperties1)
        Me.gbxApplicant1.Controls.Add(Me.numMainResidence1)
        Me.gbxApplicant1.Location = New System.Drawing.Point(160, 12)
        Me.gbxApplicant1.Name = "gbxApplicant1"
        Me.gbxApplicant1.Size = New System.Drawing.Size(138, 216)
        Me.gbxApplicant1.TabIndex = 0
        Me.gbxApplicant1.TabStop = False
        Me.gbxApplicant1.Text = "Applicant 1"
        '
        'numOtherInvestments1
        '
        Me.numOtherInvestments1.DecimalPlaces = 2
        Me.numOtherInvestments1.Location = New System.Drawing.Point(20, 186)
        Me.numOtherInvestments1.MaxLength = 10
        Me.numOtherInvestments1.Name = "numOtherInvestments1"
        Me.numOtherInvestments1.Readonly = False
        Me.numOtherInvestments1.Size = New System.Drawing.Size(100, 20)
        Me.numOtherInvestments1.TabIndex = 6
        Me.numOtherInvestments1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numOtherInvestments1.Value = Nothing
        '
        'numPersonalPensions1
        '
        Me.numPersonalPensions1.DecimalPlaces = 2
        Me.numPersonalPensions1.Location = New System.Drawing.Point(20, 160)
        Me.numPersonalPensions1.MaxLength = 10
        Me.numPersonalPensions1.Name = "numPersonalPensions1"
        Me.numPersonalPensions1.Readonly = False
        Me.numPersonalPensions1.Size = New System.Drawing.Size(100, 20)
        Me.numPersonalPensions1.TabIndex = 5
        Me.numPersonalPensions1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numPersonalPensions1.Value = Nothing
        '
        'numCompanyPension1
        '
        Me.numCompanyPension1.DecimalPlaces = 2
        Me.numCompanyPension1.Location = New System.Drawing.Point(20, 134)
        Me.numCompanyPension1.MaxLength = 10
        Me.numCompanyPension1.Name = "numCompanyPension1"
        Me.numCompanyPension1.Readonly = False
        Me.numCompanyPension1.Size = New System.Drawing.Size(100, 20)
        Me.numCompanyPension1.TabIndex = 4
        Me.numCompanyPension1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCompanyPension1.Value = Nothing
        '
        'numPepIsa1
        '
        Me.numPepIsa1.DecimalPlaces = 2
        Me.numPepIsa1.Location = New System.Drawing.Point(20, 108)
        Me.numPepIsa1.MaxLength = 10
        Me.numPepIsa1.Name = "numPepIsa1"
        Me.numPepIsa1.Readonly = False
        Me.numPepIsa1.Size = New System.Drawing.Size(100, 20)
        Me.numPepIsa1.TabIndex = 3
        Me.numPepIsa1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numPepIsa1.Value = Nothing
        '
        'numCashDeposits1
        '
        Me.numCashDeposits1.DecimalPlaces = 2
        Me.numCashDeposits1.Location = New System.Drawing.Point(20, 82)
        Me.numCashDeposits1.MaxLength = 10
        Me.numCashDeposits1.Name = "numCashDeposits1"
        Me.numCashDeposits1.Readonly = False
        Me.numCashDeposits1.Size = New System.Drawing.Size(100, 20)
        Me.numCashDeposits1.TabIndex = 2
        Me.numCashDeposits1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCashDeposits1.Value = Nothing
        '
        'numOtherProperties1
        '
        Me.numOtherProperties1.DecimalPlaces = 2
        Me.numOtherProperties1.Location = New System.Drawing.Point(20, 56)
        Me.numOtherProperties1.MaxLength = 10
        Me.numOtherProperties1.Name = "numOtherProperties1"
        Me.numOtherProperties1.Readonly = False
        Me.numOtherProperties1.Size = New System.Drawing.Size(100, 20)
        Me.numOtherProperties1.TabIndex = 1
        Me.numOtherProperties1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numOtherProperties1.Value = Nothing
        '
        'numMainResidence1
        '
        Me.numMainResidence1.DecimalPlaces = 2
        Me.numMainResidence1.Location = New System.Drawing.Point(20, 30)
        Me.numMainResidence1.MaxLength = 10
        Me.numMainResidence1.Name = "numMainResidence1"
        Me.numMainResidence1.Readonly = False
        Me.numMainResidence1.Size = New System.Drawing.Size(100, 20)
        Me.numMainResidence1.TabIndex = 0
        Me.numMainResidence1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numMainResidence1.Value = Nothing
        '
        'txtReviewNotes
        '
        Me.txtReviewNotes.Location = New System.Drawing.Point(12, 289)
        Me.txtReviewNotes.Multiline = True
        Me.txtReviewNotes.Name = "txtReviewNotes"
        Me.txtReviewNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReviewNotes.Size = New System.Drawing.Size(574, 65)
        Me.txtReviewNotes.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(142, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Other Properties"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(142, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Cash Deposits"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 123)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(142, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "PEP/ISA"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 149)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(142, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Company Pension Schemes"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 175)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(142, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Personal Pensions"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 201)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(142, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Other Investments"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(142, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Main Residence"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbxApplicant2
        '
        Me.gbxApplicant2.Controls.Add(Me.numOtherInvestments2)
        Me.gbxApplicant2.Controls.Add(Me.numPersonalPensions2)
        Me.gbxApplicant2.Controls.Add(Me.numCompanyPension2)
        Me.gbxApplicant2.Controls.Add(Me.numPepIsa2)
        Me.gbxApplicant2.Controls.Add(Me.numCashDeposits2)
        Me.gbxApplicant2.Controls.Add(Me.numOtherProperties2)
        Me.gbxApplicant2.Controls.Add(Me.numMainResidence2)
        Me.gbxApplicant2.Location = New System.Drawing.Point(304, 12)
        Me.gbxApplicant2.Name = "gbxApplicant2"
        Me.gbxApplicant2.Size = New System.Drawing.Size(138, 216)
        Me.gbxApplicant2.TabIndex = 1
        Me.gbxApplicant2.TabStop = False
        Me.gbxApplicant2.Text = "Applicant 2"
        '
        'numOtherInvestments2
        '
        Me.numOtherInvestments2.DecimalPlaces = 2
        Me.numOtherInvestments2.Location = New System.Drawing.Point(20, 186)
        Me.numOtherInvestments2.MaxLength = 10
        Me.numOtherInvestments2.Name = "numOtherInvestments2"
        Me.numOtherInvestments2.Readonly = False
        Me.numOtherInvestments2.Size = New System.Drawing.Size(100, 20)
        Me.numOtherInvestments2.TabIndex = 6
        Me.numOtherInvestments2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numOtherInvestments2.Value = Nothing
        '
        'numPersonalPensions2
        '
        Me.numPersonalPensions2.DecimalPlaces = 2
        Me.numPersonalPensions2.Location = New System.Drawing.Point(20, 160)
        Me.numPersonalPensions2.MaxLength = 10
        Me.numPersonalPensions2.Name = "numPersonalPensions2"
        Me.numPersonalPensions2.Readonly = False
        Me.numPersonalPensions2.Size = New System.Drawing.Size(100, 20)
        Me.numPersonalPensions2.TabIndex = 5
        Me.numPersonalPensions2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numPersonalPensions2.Value = Nothing
        '
        'numCompanyPension2
        '
        Me.numCompanyPension2.DecimalPlaces = 2
        Me.numCompanyPension2.Location = New System.Drawing.Point(20, 134)
        Me.numCompanyPension2.MaxLength = 10
        Me.numCompanyPension2.Name = "numCompanyPension2"
        Me.numCompanyPension2.Readonly = False
        Me.numCompanyPension2.Size = New System.Drawing.Size(100, 20)
        Me.numCompanyPension2.TabIndex = 4
        Me.numCompanyPension2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCompanyPension2.Value = Nothing
        '
        'numPepIsa2
        '
        Me.numPepIsa2.DecimalPlaces = 2
        Me.numPepIsa2.Location = New System.Drawing.Point(20, 108)
        Me.numPepIsa2.MaxLength = 10
        Me.numPepIsa2.Name = "numPepIsa2"
        Me.numPepIsa2.Readonly = False
        Me.numPepIsa2.Size = New System.Drawing.Size(100, 20)
        Me.numPepIsa2.TabIndex = 3
        Me.numPepIsa2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numPepIsa2.Value = Nothing
        '
        'numCashDeposits2
        '
        Me.numCashDeposits2.DecimalPlaces = 2
        Me.numCashDeposits2.Location = New System.Drawing.Point(20, 82)
        Me.numCashDeposits2.MaxLength = 10
        Me.numCashDeposits2.Name = "numCashDeposits2"
        Me.numCashDeposits2.Readonly = False
        Me.numCashDeposits2.Size = New System.Drawing.Size(100, 20)
        Me.numCashDeposits2.TabIndex = 2
        Me.numCashDeposits2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCashDeposits2.Value = Nothing
        '
        'numOtherProperties2
        '
        Me.numOtherProperties2.DecimalPlaces = 2
        Me.numOtherProperties2.Location = New System.Drawing.Point(20, 56)
        Me.numOtherProperties2.MaxLength = 10
        Me.numOtherProperties2.Name = "numOtherProperties2"
        Me.numOtherProperties2.Readonly = False
        Me.numOtherProperties2.Size = New System.Drawing.Size(100, 20)
        Me.numOtherProperties2.TabIndex = 1
        Me.numOtherProperties2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numOtherProperties2.Value = Nothing
        '
        'numMainResidence2
        '
        Me.numMainResidence2.DecimalPlaces = 2
        Me.numMainResidence2.Location = New System.Drawing.Point(20, 30)
        Me.numMainResidence2.MaxLength = 10
        Me.numMainResidence2.Name = "numMainResidence2"
        Me.numMainResidence2.Readonly = False
        Me.numMainResidence2.Size = New System.Drawing.Size(100, 20)
        Me.numMainResidence2.TabIndex = 0
        Me.numMainResidence2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numMainResidence2.Value = Nothing
        '
        'gbxApplicantJoint
        '
        Me.gbxApplicantJoint.Controls.Add(Me.numOtherInvestmentsJoint)
        Me.gbxApplicantJoint.Controls.Add(Me.numPersonalPensionsJoint)
        Me.gbxApplicantJoint.Controls.Add(Me.numCompanyPensionJoint)
        Me.gbxApplicantJoint.Controls.Add(Me.numPepIsaJoint)
        Me.gbxApplicantJoint.Controls.Add(Me.numCashDepositsJoint)
        Me.gbxApplicantJoint.Controls.Add(Me.numOtherPropertiesJoint)
        Me.gbxApplicantJoint.Controls.Add(Me.numMainResidenceJoint)
        Me.gbxApplicantJoint.Location = New System.Drawing.Point(448, 12)
        Me.gbxApplicantJoint.Name = "gbxApplicantJoint"
        Me.gbxApplicantJoint.Size = New System.Drawing.Size(138, 216)
        Me.gbxApplicantJoint.TabIndex = 2
        Me.gbxApplicantJoint.TabStop = False
        Me.gbxApplicantJoint.Text = "Joint"
        '
        'numOtherInvestmentsJoint
        '
        Me.numOtherInvestmentsJoint.DecimalPlaces = 2
        Me.numOtherInvestmentsJoint.Location = New System.Drawing.Point(20, 186)
        Me.numOtherInvestmentsJoint.MaxLength = 10
        Me.numOtherInvestmentsJoint.Name = "numOtherInvestmentsJoint"
        Me.numOtherInvestmentsJoint.Readonly = False
        Me.numOtherInvestmentsJoint.Size = New System.Drawing.Size(100, 20)
        Me.numOtherInvestmentsJoint.TabIndex = 6
        Me.numOtherInvestmentsJoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numOtherInvestmentsJoint.Value = Nothing
        '
        'numPersonalPensionsJoint
        '
        Me.numPersonalPensionsJoint.DecimalPlaces = 2
        Me.numPersonalPensionsJoint.Location = New System.Drawing.Point(20, 160)
        Me.numPersonalPensionsJoint.MaxLength = 10
        Me.numPersonalPensionsJoint.Name = "numPersonalPensionsJoint"
        Me.numPersonalPensionsJoint.Readonly = False
        Me.numPersonalPensionsJoint.Size = New System.Drawing.Size(100, 20)
        Me.numPersonalPensionsJoint.TabIndex = 5
        Me.numPersonalPensionsJoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numPersonalPensionsJoint.Value = Nothing
        '
        'numCompanyPensionJoint
        '
        Me.numCompanyPensionJoint.DecimalPlaces = 2
        Me.numCompanyPensionJoint.Location = New System.Drawing.Point(20, 134)
        Me.numCompanyPensionJoint.MaxLength = 10
        Me.numCompanyPensionJoint.Name = "numCompanyPensionJoint"
        Me.numCompanyPensionJoint.Readonly = False
        Me.numCompanyPensionJoint.Size = New System.Drawing.Size(100, 20)
        Me.numCompanyPensionJoint.TabIndex = 4
        Me.numCompanyPensionJoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCompanyPensionJoint.Value = Nothing
        '
        'numPepIsaJoint
        '
        Me.numPepIsaJoint.DecimalPlaces = 2
        Me.numPepIsaJoint.Location = New System.Drawing.Point(20, 108)
        Me.numPepIsaJoint.MaxLength = 10
        Me.numPepIsaJoint.Name = "numPepIsaJoint"
        Me.numPepIsaJoint.Readonly = False
        Me.numPepIsaJoint.Size = New System.Drawing.Size(100, 20)
        Me.numPepIsaJoint.TabIndex = 3
        Me.numPepIsaJoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numPepIsaJoint.Value = Nothing
        '
        'numCashDepositsJoint
        '
        Me.numCashDepositsJoint.DecimalPlaces = 2
        Me.numCashDepositsJoint.Location = New System.Drawing.Point(20, 82)
        Me.numCashDepositsJoint.MaxLength = 10
        Me.numCashDepositsJoint.Name = "numCashDepositsJoint"
        Me.numCashDepositsJoint.Readonly = False
        Me.numCashDepositsJoint.Size = New System.Drawing.Size(100, 20)
        Me.numCashDepositsJoint.TabIndex = 2
        Me.numCashDepositsJoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCashDepositsJoint.Value = Nothing
        '
        'numOtherPropertiesJoint
        '
        Me.numOtherPropertiesJoint.DecimalPlaces = 2
        Me.numOtherPropertiesJoint.Location = New System.Drawing.Point(20, 56)
        Me.numOtherPropertiesJoint.MaxLength = 10
        Me.numOtherPropertiesJoint.Name = "numOtherPropertiesJoint"
        Me.numOtherPropertiesJoint.Readonly = False
        Me.numOtherPropertiesJoint.Size = New System.Drawing.Size(100, 20)
        Me.numOtherPropertiesJoint.TabIndex = 1
        Me.numOtherPropertiesJoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numOtherPropertiesJoint.Value = Nothing
        '
        'numMainResidenceJoint
        '
        Me.numMainResidenceJoint.DecimalPlaces = 2
        Me.numMainResidenceJoint.Location = New System.Drawing.Point(20, 30)
        Me.numMainResidenceJoint.MaxLength = 10
        Me.numMainResidenceJoint.Name = "numMainResidenceJoint"
        Me.numMainResidenceJoint.Readonly = False
        Me.numMainResidenceJoint.Size = New System.Drawing.Size(100, 20)
        Me.numMainResidenceJoint.TabIndex = 0
        Me.numMainResidenceJoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numMainResidenceJoint.Value = Nothing
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(12, 237)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(281, 16)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Are you currently being advised on any of the above"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateReviewed
        '
        Me.lblDateReviewed.Location = New System.Drawing.Point(12, 263)
        Me.lblDateReviewed.Name = "lblDateReviewed"
        Me.lblDateReviewed.Size = New System.Drawing.Size(245, 13)
        Me.lblDateReviewed.TabIndex = 16
        Me.lblDateReviewed.Text = "If Yes when were these holdings last reviewed?"
        Me.lblDateReviewed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(511, 369)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(430, 369)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'optAdvised
        '
        Me.optAdvised.BackColor = System.Drawing.Color.Transparent
        Me.optAdvised.Location = New System.Drawing.Point(299, 237)
        Me.optAdvised.Name = "optAdvised"
        Me.optAdvised.Size = New System.Drawing.Size(91, 16)
        Me.optAdvised.TabIndex = 3
        '
        'cboReviewDate
        '
        Me.cboReviewDate.FormattingEnabled = True
        Me.cboReviewDate.Items.AddRange(New Object() {"1 Month", "6 Months", "Over 12 Months"})
        Me.cboReviewDate.Location = New System.Drawing.Point(263, 259)
        Me.cboReviewDate.Name = "cboReviewDate"
        Me.cboReviewDate.Size = New System.Drawing.Size(121, 21)
        Me.cboReviewDate.TabIndex = 17
        '
        'Assets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 401)
        Me.Controls.Add(Me.cboReviewDate)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblDateReviewed)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.gbxApplicantJoint)
        Me.Controls.Add(Me.gbxApplicant2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.optAdvised)
        Me.Controls.Add(Me.txtReviewNotes)
        Me.Controls.Add(Me.gbxApplicant1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Assets"
        Me.ShowIcon = False
        Me.Text = "Assets Overview"
        Me.gbxApplicant1.ResumeLayout(False)
        Me.gbxApplicant1.PerformLayout()
        Me.gbxApplicant2.ResumeLayout(False)
        Me.gbxApplicant2.PerformLayout()
        Me.gbxApplicantJoint.ResumeLayout(False)
        Me.gbxApplicantJoint.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbxApplicant1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtReviewNotes As System.Windows.Forms.TextBox
    Friend WithEvents optAdvised As crm.OptionYesNo
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents numMainResidence1 As crm.NumberBox
    Friend WithEvents numOtherInvestments1 As crm.NumberBox
    Friend WithEvents numPersonalPensions1 As crm.NumberBox
    Friend WithEvents numCompanyPension1 As crm.NumberBox
    Friend WithEvents numPepIsa1 As crm.NumberBox
    Friend WithEvents numCashDeposits1 As crm.NumberBox
    Friend WithEvents numOtherProperties1 As crm.NumberBox
    Friend WithEvents gbxApplicant2 As System.Windows.Forms.GroupBox
    Friend WithEvents numOtherInvestments2 As crm.NumberBox
    Friend WithEvents numPersonalPensions2 As crm.NumberBox
    Friend WithEvents numCompanyPension2 As crm.NumberBox
    Friend WithEvents numPepIsa2 As crm.NumberBox
    Friend WithEvents numCashDeposits2 As crm.NumberBox
    Friend WithEvents numOtherProperties2 As crm.NumberBox
    Friend WithEvents numMainResidence2 As crm.NumberBox
    Friend WithEvents gbxApplicantJoint As System.Windows.Forms.GroupBox
    Friend WithEvents numOtherInvestmentsJoint As crm.NumberBox
    Friend WithEvents numPersonalPensionsJoint As crm.NumberBox
    Friend WithEvents numCompanyPensionJoint As crm.NumberBox
    Friend WithEvents numPepIsaJoint As crm.NumberBox
    Friend WithEvents numCashDepositsJoint As crm.NumberBox
    Friend WithEvents numOtherPropertiesJoint As crm.NumberBox
    Friend WithEvents numMainResidenceJoint As crm.NumberBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblDateReviewed As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents cboReviewDate As System.Windows.Forms.ComboBox
End Class
End Namespace
