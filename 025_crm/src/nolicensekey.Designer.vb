<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NoLicenseKey
    Inherits crm.BaseScreen

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents NextPage As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CompanyNameInput As System.Windows.Forms.TextBox
    Friend WithEvents txtLicKey As System.Windows.Forms.TextBox
    Friend WithEvents btnValidate As System.Windows.Forms.Button
    Friend WithEvents lblKeyOwner As System.Windows.Forms.Label
    Friend WithEvents optExistingUser As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnProxyDetails As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NoLicenseKey))
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.optExistingUser = New System.Windows.Forms.RadioButton
        Me.NextPage = New System.Windows.Forms.Button
        Me.CompanyNameInput = New System.Windows.Forms.TextBox
        Me.txtLicKey = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnValidate = New System.Windows.Forms.Button
        Me.lblKeyOwner = New System.Windows.Forms.Label
        Me.btnProxyDetails = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(40, 176)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(296, 24)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "New User (Start 30 day trial)"
        Me.RadioButton1.Visible = False
        '
        'optExistingUser
        '
        Me.optExistingUser.Checked = True
        Me.optExistingUser.Location = New System.Drawing.Point(25, 40)
        Me.optExistingUser.Name = "optExistingUser"
        Me.optExistingUser.Size = New System.Drawing.Size(456, 11)
        Me.optExistingUser.TabIndex = 1
        Me.optExistingUser.TabStop = True
        Me.optExistingUser.Text = "Existing or Pre-registered User (You must have your company license key availabl" & _
            "e)"
        Me.optExistingUser.Visible = False
        '
        'NextPage
        '
        Me.NextPage.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.NextPage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.NextPage.Location = New System.Drawing.Point(464, 313)
        Me.NextPage.Name = "NextPage"
        Me.NextPage.Size = New System.Drawing.Size(104, 24)
        Me.NextPage.TabIndex = 2
        Me.NextPage.Text = "Next"
        '
        'CompanyNameInput
        '
        Me.CompanyNameInput.Location = New System.Drawing.Point(200, 208)
        Me.CompanyNameInput.MaxLength = 50
        Me.CompanyNameInput.Name = "CompanyNameInput"
        Me.CompanyNameInput.Size = New System.Drawing.Size(184, 20)
        Me.CompanyNameInput.TabIndex = 3
        Me.CompanyNameInput.Visible = False
        '
        'txtLicKey
        '
        Me.txtLicKey.Location = New System.Drawing.Point(174, 93)
        Me.txtLicKey.Name = "txtLicKey"
        Me.txtLicKey.Size = New System.Drawing.Size(112, 20)
        Me.txtLicKey.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(22, 93)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Enter Company Licence Key"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "You are"
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(22, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(368, 15)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "The system will need to go online to validate your details"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(56, 208)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Enter Company Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Visible = False
        '
        'btnValidate
        '
        Me.btnValidate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnValidate.Location = New System.Drawing.Point(294, 93)
        Me.btnValidate.Name = "btnValidate"
        Me.btnValidate.Size = New System.Drawing.Size(96, 20)
        Me.btnValidate.TabIndex = 9
        Me.btnValidate.Text = "Validate"
        '
        'lblKeyOwner
        '
        Me.lblKeyOwner.Location = New System.Drawing.Point(22, 140)
        Me.lblKeyOwner.Name = "lblKeyOwner"
        Me.lblKeyOwner.Size = New System.Drawing.Size(296, 27)
        Me.lblKeyOwner.TabIndex = 10
        Me.lblKeyOwner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnProxyDetails
        '
        Me.btnProxyDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnProxyDetails.Location = New System.Drawing.Point(398, 93)
        Me.btnProxyDetails.Name = "btnProxyDetails"
        Me.btnProxyDetails.Size = New System.Drawing.Size(120, 20)
        Me.btnProxyDetails.TabIndex = 21
        Me.btnProxyDetails.Text = "Proxy Server Details"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(22, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(523, 30)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "If you do not have your licence key then please contact Key Support Team on 01632 " & _
            "960 000 option 3"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(25, 176)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(543, 131)
        Me.PictureBox1.TabIndex = 23
        Me.PictureBox1.TabStop = False
        '
        'NoLicenseKey
        '
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnProxyDetails)
        Me.Controls.Add(Me.lblKeyOwner)
        Me.Controls.Add(Me.btnValidate)
        Me.Controls.Add(Me.CompanyNameInput)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtLicKey)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.NextPage)
        Me.Controls.Add(Me.optExistingUser)
        Me.Controls.Add(Me.RadioButton1)
        Me.Name = "NoLicenseKey"
        Me.Size = New System.Drawing.Size(576, 352)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
