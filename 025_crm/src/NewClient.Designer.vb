<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewClient
    Inherits BaseScreen

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblApplicant1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle1 As System.Windows.Forms.Label
    Friend WithEvents Title1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblFirstName1 As System.Windows.Forms.Label
    Friend WithEvents FirstName1 As System.Windows.Forms.TextBox
    Friend WithEvents lblSurname1 As System.Windows.Forms.Label
    Friend WithEvents Surname1 As System.Windows.Forms.TextBox
    Friend WithEvents lblApplicant2 As System.Windows.Forms.Label
    Friend WithEvents lblTitle2 As System.Windows.Forms.Label
    Friend WithEvents Title2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblFirstName2 As System.Windows.Forms.Label
    Friend WithEvents FirstName2 As System.Windows.Forms.TextBox
    Friend WithEvents lblSurname2 As System.Windows.Forms.Label
    Friend WithEvents Surname2 As System.Windows.Forms.TextBox
    Friend WithEvents lblcboAdvisor As System.Windows.Forms.Label
    Friend WithEvents cboAdvisor As System.Windows.Forms.ComboBox
    Friend WithEvents lblcboAdministrator As System.Windows.Forms.Label
    Friend WithEvents cboAdministrator As System.Windows.Forms.ComboBox
    Friend WithEvents BisSource1 As crm.BisSource
    Friend WithEvents IntroContact As crm.ContactView
    Friend WithEvents lblDPA As System.Windows.Forms.Label
    Friend WithEvents DPA As System.Windows.Forms.ComboBox
    Friend WithEvents lblcboProductType As System.Windows.Forms.Label
    Friend WithEvents cboProductType As System.Windows.Forms.ComboBox
    Friend WithEvents lblcboWorkList As System.Windows.Forms.Label
    Friend WithEvents cboWorkList As System.Windows.Forms.ComboBox
    Friend WithEvents btnCreate As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Header1 As crm.Header
    Friend WithEvents ErrorProv As System.Windows.Forms.ErrorProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblApplicant1 = New System.Windows.Forms.Label
        Me.lblTitle1 = New System.Windows.Forms.Label
        Me.Title1 = New System.Windows.Forms.ComboBox
        Me.lblFirstName1 = New System.Windows.Forms.Label
        Me.FirstName1 = New System.Windows.Forms.TextBox
        Me.lblSurname1 = New System.Windows.Forms.Label
        Me.Surname1 = New System.Windows.Forms.TextBox
        Me.lblApplicant2 = New System.Windows.Forms.Label
        Me.lblTitle2 = New System.Windows.Forms.Label
        Me.Title2 = New System.Windows.Forms.ComboBox
        Me.lblFirstName2 = New System.Windows.Forms.Label
        Me.FirstName2 = New System.Windows.Forms.TextBox
        Me.lblSurname2 = New System.Windows.Forms.Label
        Me.Surname2 = New System.Windows.Forms.TextBox
        Me.lblcboAdvisor = New System.Windows.Forms.Label
        Me.cboAdvisor = New System.Windows.Forms.ComboBox
        Me.lblcboAdministrator = New System.Windows.Forms.Label
        Me.cboAdministrator = New System.Windows.Forms.ComboBox
        Me.BisSource1 = New crm.BisSource
        Me.IntroContact = New crm.ContactView
        Me.lblDPA = New System.Windows.Forms.Label
        Me.DPA = New System.Windows.Forms.ComboBox
        Me.lblcboProductType = New System.Windows.Forms.Label
        Me.cboProductType = New System.Windows.Forms.ComboBox
        Me.lblcboWorkList = New System.Windows.Forms.Label
        Me.cboWorkList = New System.Windows.Forms.ComboBox
        Me.btnCreate = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Header1 = New crm.Header
        Me.ErrorProv = New System.Windows.Forms.ErrorProvider
        Me.SuspendLayout()
        '
        'lblApplicant1
        '
        Me.lblApplicant1.Location = New System.Drawing.Point(24, 60)
        Me.lblApplicant1.Name = "lblApplicant1"
        Me.lblApplicant1.Size = New System.Drawing.Size(200, 16)
        Me.lblApplicant1.TabIndex = 0
        Me.lblApplicant1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblApplicant1.Text = "Applicant 1"
        '
        'lblTitle1
        '
        Me.lblTitle1.Location = New System.Drawing.Point(24, 85)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(96, 16)
        Me.lblTitle1.TabIndex = 1
        Me.lblTitle1.Text = "Title"
        '
        'Title1
        '
        Me.Title1.Location = New System.Drawing.Point(128, 82)
        Me.Title1.Name = "Title1"
        Me.Title1.Size = New System.Drawing.Size(88, 21)
        Me.Title1.TabIndex = 2
        Me.Title1.Items.AddRange(New Object() {"Mr", "Mrs", "Miss", "Ms", "Dr", ""})
        '
        'lblFirstName1
        '
        Me.lblFirstName1.Location = New System.Drawing.Point(24, 113)
        Me.lblFirstName1.Name = "lblFirstName1"
        Me.lblFirstName1.Size = New System.Drawing.Size(96, 16)
        Me.lblFirstName1.TabIndex = 3
        Me.lblFirstName1.Text = "First name"
        '
        'FirstName1
        '
        Me.FirstName1.Location = New System.Drawing.Point(128, 110)
        Me.FirstName1.Name = "FirstName1"
        Me.FirstName1.Size = New System.Drawing.Size(200, 20)
        Me.FirstName1.TabIndex = 4
        Me.FirstName1.MaxLength = 50
        '
        'lblSurname1
        '
        Me.lblSurname1.Location = New System.Drawing.Point(24, 141)
        Me.lblSurname1.Name = "lblSurname1"
        Me.lblSurname1.Size = New System.Drawing.Size(96, 16)
        Me.lblSurname1.TabIndex = 5
        Me.lblSurname1.Text = "Surname"
        '
        'Surname1
        '
        Me.Surname1.Location = New System.Drawing.Point(128, 138)
        Me.Surname1.Name = "Surname1"
        Me.Surname1.Size = New System.Drawing.Size(200, 20)
        Me.Surname1.TabIndex = 6
        Me.Surname1.MaxLength = 50
        '
        'lblApplicant2
        '
        Me.lblApplicant2.Location = New System.Drawing.Point(400, 60)
        Me.lblApplicant2.Name = "lblApplicant2"
        Me.lblApplicant2.Size = New System.Drawing.Size(200, 16)
        Me.lblApplicant2.TabIndex = 7
        Me.lblApplicant2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblApplicant2.Text = "Applicant 2"
        '
        'lblTitle2
        '
        Me.lblTitle2.Location = New System.Drawing.Point(400, 85)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(96, 16)
        Me.lblTitle2.TabIndex = 8
        Me.lblTitle2.Text = "Title"
        '
        'Title2
        '
        Me.Title2.Location = New System.Drawing.Point(504, 82)
        Me.Title2.Name = "Title2"
        Me.Title2.Size = New System.Drawing.Size(88, 21)
        Me.Title2.TabIndex = 9
        Me.Title2.Items.AddRange(New Object() {"Mr", "Mrs", "Miss", "Ms", "Dr", ""})
        '
        'lblFirstName2
        '
        Me.lblFirstName2.Location = New System.Drawing.Point(400, 113)
        Me.lblFirstName2.Name = "lblFirstName2"
        Me.lblFirstName2.Size = New System.Drawing.Size(96, 16)
        Me.lblFirstName2.TabIndex = 10
        Me.lblFirstName2.Text = "First name"
        '
        'FirstName2
        '
        Me.FirstName2.Location = New System.Drawing.Point(504, 110)
        Me.FirstName2.Name = "FirstName2"
        Me.FirstName2.Size = New System.Drawing.Size(200, 20)
        Me.FirstName2.TabIndex = 11
        Me.FirstName2.MaxLength = 50
        '
        'lblSurname2
        '
        Me.lblSurname2.Location = New System.Drawing.Point(400, 141)
        Me.lblSurname2.Name = "lblSurname2"
        Me.lblSurname2.Size = New System.Drawing.Size(96, 16)
        Me.lblSurname2.TabIndex = 12
        Me.lblSurname2.Text = "Surname"
        '
        'Surname2
        '
        Me.Surname2.Location = New System.Drawing.Point(504, 138)
        Me.Surname2.Name = "Surname2"
        Me.Surname2.Size = New System.Drawing.Size(200, 20)
        Me.Surname2.TabIndex = 13
        Me.Surname2.MaxLength = 50
        '
        'lblcboAdvisor
        '
        Me.lblcboAdvisor.Location = New System.Drawing.Point(24, 179)
        Me.lblcboAdvisor.Name = "lblcboAdvisor"
        Me.lblcboAdvisor.Size = New System.Drawing.Size(96, 16)
        Me.lblcboAdvisor.TabIndex = 14
        Me.lblcboAdvisor.Text = "Advisor"
        '
        'cboAdvisor
        '
        Me.cboAdvisor.Location = New System.Drawing.Point(128, 176)
        Me.cboAdvisor.Name = "cboAdvisor"
        Me.cboAdvisor.Size = New System.Drawing.Size(200, 21)
        Me.cboAdvisor.TabIndex = 15
        Me.cboAdvisor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblcboAdministrator
        '
        Me.lblcboAdministrator.Location = New System.Drawing.Point(400, 179)
        Me.lblcboAdministrator.Name = "lblcboAdministrator"
        Me.lblcboAdministrator.Size = New System.Drawing.Size(96, 16)
        Me.lblcboAdministrator.TabIndex = 16
        Me.lblcboAdministrator.Text = "Administrator"
        '
        'cboAdministrator
        '
        Me.cboAdministrator.Location = New System.Drawing.Point(504, 176)
        Me.cboAdministrator.Name = "cboAdministrator"
        Me.cboAdministrator.Size = New System.Drawing.Size(200, 21)
        Me.cboAdministrator.TabIndex = 17
        Me.cboAdministrator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'BisSource1
        '
        Me.BisSource1.Location = New System.Drawing.Point(16, 206)
        Me.BisSource1.Name = "BisSource1"
        Me.BisSource1.Size = New System.Drawing.Size(768, 112)
        Me.BisSource1.TabIndex = 18
        '
        'IntroContact
        '
        Me.IntroContact.Location = New System.Drawing.Point(24, 322)
        Me.IntroContact.Name = "IntroContact"
        Me.IntroContact.Size = New System.Drawing.Size(624, 32)
        Me.IntroContact.TabIndex = 19
        Me.IntroContact.ContactType = "Introducer"
        '
        'lblDPA
        '
        Me.lblDPA.Location = New System.Drawing.Point(24, 365)
        Me.lblDPA.Name = "lblDPA"
        Me.lblDPA.Size = New System.Drawing.Size(96, 16)
        Me.lblDPA.TabIndex = 20
        Me.lblDPA.Text = "Marketing"
        '
        'DPA
        '
        Me.DPA.Location = New System.Drawing.Point(128, 362)
        Me.DPA.Name = "DPA"
        Me.DPA.Size = New System.Drawing.Size(420, 21)
        Me.DPA.TabIndex = 21
        Me.DPA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DPA.Items.AddRange(New Object() {"", "I do not wish to receive information on other products ", "I am happy to receive information on other products "})
        '
        'lblcboProductType
        '
        Me.lblcboProductType.Location = New System.Drawing.Point(24, 397)
        Me.lblcboProductType.Name = "lblcboProductType"
        Me.lblcboProductType.Size = New System.Drawing.Size(96, 16)
        Me.lblcboProductType.TabIndex = 22
        Me.lblcboProductType.Text = "Product"
        '
        'cboProductType
        '
        Me.cboProductType.Location = New System.Drawing.Point(128, 394)
        Me.cboProductType.Name = "cboProductType"
        Me.cboProductType.Size = New System.Drawing.Size(200, 21)
        Me.cboProductType.TabIndex = 23
        Me.cboProductType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProductType.Items.AddRange(New Object() {"", "Mortgage", "Mortgage & Protection", "Insurance", "Loan"})
        '
        'lblcboWorkList
        '
        Me.lblcboWorkList.Location = New System.Drawing.Point(400, 397)
        Me.lblcboWorkList.Name = "lblcboWorkList"
        Me.lblcboWorkList.Size = New System.Drawing.Size(96, 16)
        Me.lblcboWorkList.TabIndex = 24
        Me.lblcboWorkList.Text = "Work list"
        '
        'cboWorkList
        '
        Me.cboWorkList.Location = New System.Drawing.Point(504, 394)
        Me.cboWorkList.Name = "cboWorkList"
        Me.cboWorkList.Size = New System.Drawing.Size(200, 21)
        Me.cboWorkList.TabIndex = 25
        Me.cboWorkList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'btnCreate
        '
        Me.btnCreate.Location = New System.Drawing.Point(504, 440)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(96, 24)
        Me.btnCreate.TabIndex = 26
        Me.btnCreate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCreate.Text = "Create Client"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(608, 440)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 24)
        Me.btnCancel.TabIndex = 27
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Text = "Cancel"
        '
        'Header1
        '
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(850, 48)
        Me.Header1.TabIndex = 40
        Me.Header1.Title = "New Client"
        '
        'ErrorProv
        '
        Me.ErrorProv.ContainerControl = Me
        '
        'NewClient
        '
        Me.Controls.Add(Me.Header1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnCreate)
        Me.Controls.Add(Me.cboWorkList)
        Me.Controls.Add(Me.lblcboWorkList)
        Me.Controls.Add(Me.cboProductType)
        Me.Controls.Add(Me.lblcboProductType)
        Me.Controls.Add(Me.DPA)
        Me.Controls.Add(Me.lblDPA)
        Me.Controls.Add(Me.IntroContact)
        Me.Controls.Add(Me.BisSource1)
        Me.Controls.Add(Me.cboAdministrator)
        Me.Controls.Add(Me.lblcboAdministrator)
        Me.Controls.Add(Me.cboAdvisor)
        Me.Controls.Add(Me.lblcboAdvisor)
        Me.Controls.Add(Me.Surname2)
        Me.Controls.Add(Me.lblSurname2)
        Me.Controls.Add(Me.FirstName2)
        Me.Controls.Add(Me.lblFirstName2)
        Me.Controls.Add(Me.Title2)
        Me.Controls.Add(Me.lblTitle2)
        Me.Controls.Add(Me.lblApplicant2)
        Me.Controls.Add(Me.Surname1)
        Me.Controls.Add(Me.lblSurname1)
        Me.Controls.Add(Me.FirstName1)
        Me.Controls.Add(Me.lblFirstName1)
        Me.Controls.Add(Me.Title1)
        Me.Controls.Add(Me.lblTitle1)
        Me.Controls.Add(Me.lblApplicant1)
        Me.Size = New System.Drawing.Size(850, 600)
        Me.Name = "NewClient"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
