Partial Class ClientDetails
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Title As System.Windows.Forms.ComboBox
    Friend WithEvents Firstname As System.Windows.Forms.TextBox
    Friend WithEvents Address As crm.Address
    Friend WithEvents Surname As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents WorkTel As System.Windows.Forms.TextBox
    Friend WithEvents MobileTel As System.Windows.Forms.TextBox
    Friend WithEvents HomeTel As System.Windows.Forms.TextBox
    Friend WithEvents Email As System.Windows.Forms.TextBox
    Friend WithEvents EmailLink As System.Windows.Forms.LinkLabel
    Friend WithEvents Sex As System.Windows.Forms.ComboBox
    Friend WithEvents btnNoEmail As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Middlename As System.Windows.Forms.TextBox
    Friend WithEvents PreviousSurname As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ErrorProvider2 As System.Windows.Forms.ErrorProvider
    Friend WithEvents DOB As crm.DateLookup

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Me.GroupBox = New System.Windows.Forms.GroupBox
    Me.PreviousSurname = New System.Windows.Forms.TextBox
    Me.Label9 = New System.Windows.Forms.Label
    Me.DOB = New crm.DateLookup
    Me.Middlename = New System.Windows.Forms.TextBox
    Me.Label8 = New System.Windows.Forms.Label
    Me.btnNoEmail = New System.Windows.Forms.Button
    Me.EmailLink = New System.Windows.Forms.LinkLabel
    Me.Email = New System.Windows.Forms.TextBox
    Me.WorkTel = New System.Windows.Forms.TextBox
    Me.Label7 = New System.Windows.Forms.Label
    Me.MobileTel = New System.Windows.Forms.TextBox
    Me.Label6 = New System.Windows.Forms.Label
    Me.HomeTel = New System.Windows.Forms.TextBox
    Me.Label5 = New System.Windows.Forms.Label
    Me.Sex = New System.Windows.Forms.ComboBox
    Me.Label4 = New System.Windows.Forms.Label
    Me.Label3 = New System.Windows.Forms.Label
    Me.Surname = New System.Windows.Forms.TextBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.Title = New System.Windows.Forms.ComboBox
    Me.Label2 = New System.Windows.Forms.Label
    Me.Firstname = New System.Windows.Forms.TextBox
    Me.NameLabel = New System.Windows.Forms.Label
    Me.Address = New crm.Address
    Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
    Me.ErrorProvider2 = New System.Windows.Forms.ErrorProvider(Me.components)
    Me.GroupBox.SuspendLayout()
    CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ErrorProvider2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'GroupBox
    '
    Me.GroupBox.Controls.Add(Me.PreviousSurname)
    Me.GroupBox.Controls.Add(Me.Label9)
    Me.GroupBox.Controls.Add(Me.DOB)
    Me.GroupBox.Controls.Add(Me.Middlename)
    Me.GroupBox.Controls.Add(Me.Label8)
    Me.GroupBox.Controls.Add(Me.btnNoEmail)
    Me.GroupBox.Controls.Add(Me.EmailLink)
    Me.GroupBox.Controls.Add(Me.Email)
    Me.GroupBox.Controls.Add(Me.WorkTel)
    Me.GroupBox.Controls.Add(Me.Label7)
    Me.GroupBox.Controls.Add(Me.MobileTel)
    Me.GroupBox.Controls.Add(Me.Label6)
    Me.GroupBox.Controls.Add(Me.HomeTel)
    Me.GroupBox.Controls.Add(Me.Label5)
    Me.GroupBox.Controls.Add(Me.Sex)
    Me.GroupBox.Controls.Add(Me.Label4)
    Me.GroupBox.Controls.Add(Me.Label3)
    Me.GroupBox.Controls.Add(Me.Surname)
    Me.GroupBox.Controls.Add(Me.Label1)
    Me.GroupBox.Controls.Add(Me.Title)
    Me.GroupBox.Controls.Add(Me.Label2)
    Me.GroupBox.Controls.Add(Me.Firstname)
    Me.GroupBox.Controls.Add(Me.NameLabel)
    Me.GroupBox.Controls.Add(Me.Address)
    Me.GroupBox.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GroupBox.Location = New System.Drawing.Point(0, 0)
    Me.GroupBox.Name = "GroupBox"
    Me.GroupBox.Size = New System.Drawing.Size(360, 457)
    Me.GroupBox.TabIndex = 0
    Me.GroupBox.TabStop = False
    '
    'PreviousSurname
    '
    Me.PreviousSurname.Location = New System.Drawing.Point(114, 120)
    Me.PreviousSurname.MaxLength = 50
    Me.PreviousSurname.Name = "PreviousSurname"
    Me.PreviousSurname.Size = New System.Drawing.Size(160, 20)
    Me.PreviousSurname.TabIndex = 4
    '
    'Label9
    '
    Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.Location = New System.Drawing.Point(16, 120)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(98, 19)
    Me.Label9.TabIndex = 31
    Me.Label9.Text = "Previous Surname"
    '
    'DOB
    '
    Me.DOB.BackColor = System.Drawing.Color.Transparent
    Me.DOB.DateString = ""
    Me.DOB.DisplayTime = False
    Me.DOB.DontAllowFutureDates = True
    Me.DOB.FutureDate = False
    Me.DOB.Location = New System.Drawing.Point(266, 310)
    Me.DOB.Name = "DOB"
    Me.DOB.NotMoreThan12MonthsAgo = False
    Me.DOB.Size = New System.Drawing.Size(74, 24)
    Me.DOB.TabIndex = 7
    '
    'Middlename
    '
    Me.Middlename.Location = New System.Drawing.Point(114, 72)
    Me.Middlename.MaxLength = 100
    Me.Middlename.Name = "Middlename"
    Me.Middlename.Size = New System.Drawing.Size(184, 20)
    Me.Middlename.TabIndex = 2
    '
    'Label8
    '
    Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.Location = New System.Drawing.Point(16, 72)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(88, 16)
    Me.Label8.TabIndex = 28
    Me.Label8.Text = "Middle Name"
    '
    'btnNoEmail
    '
    Me.btnNoEmail.Location = New System.Drawing.Point(274, 406)
    Me.btnNoEmail.Name = "btnNoEmail"
    Me.btnNoEmail.Size = New System.Drawing.Size(48, 20)
    Me.btnNoEmail.TabIndex = 12
    Me.btnNoEmail.Text = "<None"
    '
    'EmailLink
    '
    Me.EmailLink.Location = New System.Drawing.Point(16, 406)
    Me.EmailLink.Name = "EmailLink"
    Me.EmailLink.Size = New System.Drawing.Size(56, 16)
    Me.EmailLink.TabIndex = 25
    Me.EmailLink.TabStop = True
    Me.EmailLink.Text = "Email"
    '
    'Email
    '
    Me.Email.Location = New System.Drawing.Point(114, 406)
    Me.Email.MaxLength = 200
    Me.Email.Name = "Email"
    Me.Email.Size = New System.Drawing.Size(152, 20)
    Me.Email.TabIndex = 11
    '
    'WorkTel
    '
    Me.WorkTel.Location = New System.Drawing.Point(114, 382)
    Me.WorkTel.MaxLength = 30
    Me.WorkTel.Name = "WorkTel"
    Me.WorkTel.Size = New System.Drawing.Size(152, 20)
    Me.WorkTel.TabIndex = 10
    '
    'Label7
    '
    Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.Location = New System.Drawing.Point(16, 382)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(72, 16)
    Me.Label7.TabIndex = 21
    Me.Label7.Text = "Work Tel"
    '
    'MobileTel
    '
    Me.MobileTel.Location = New System.Drawing.Point(114, 358)
    Me.MobileTel.MaxLength = 30
    Me.MobileTel.Name = "MobileTel"
    Me.MobileTel.Size = New System.Drawing.Size(152, 20)
    Me.MobileTel.TabIndex = 9
    '
    'Label6
    '
    Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.Location = New System.Drawing.Point(16, 358)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(72, 16)
    Me.Label6.TabIndex = 19
    Me.Label6.Text = "Mobile Tel"
    '
    'HomeTel
    '
    Me.HomeTel.Location = New System.Drawing.Point(114, 334)
    Me.HomeTel.MaxLength = 30
    Me.HomeTel.Name = "HomeTel"
    Me.HomeTel.Size = New System.Drawing.Size(152, 20)
    Me.HomeTel.TabIndex = 8
    '
    'Label5
    '
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.Location = New System.Drawing.Point(16, 334)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(72, 16)
    Me.Label5.TabIndex = 17
    Me.Label5.Text = "Home Tel"
    '
    'Sex
    '
    Me.Sex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.Sex.Items.AddRange(New Object() {"Male", "Female"})
    Me.Sex.Location = New System.Drawing.Point(114, 310)
    Me.Sex.Name = "Sex"
    Me.Sex.Size = New System.Drawing.Size(72, 21)
    Me.Sex.TabIndex = 6
    '
    'Label4
    '
    Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.Location = New System.Drawing.Point(16, 310)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(56, 16)
    Me.Label4.TabIndex = 15
    Me.Label4.Text = "Sex"
    '
    'Label3
    '
    Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.Location = New System.Drawing.Point(194, 310)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(72, 16)
    Me.Label3.TabIndex = 13
    Me.Label3.Text = "Date of Birth"
    '
    'Surname
    '
    Me.Surname.Location = New System.Drawing.Point(114, 96)
    Me.Surname.MaxLength = 50
    Me.Surname.Name = "Surname"
    Me.Surname.Size = New System.Drawing.Size(160, 20)
    Me.Surname.TabIndex = 3
    '
    'Label1
    '
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(16, 96)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(88, 16)
    Me.Label1.TabIndex = 11
    Me.Label1.Text = "Surname"
    '
    'Title
    '
    Me.Title.Items.AddRange(New Object() {"Mr", "Mrs", "Miss", "Ms", "Dr", ""})
    Me.Title.Location = New System.Drawing.Point(114, 24)
    Me.Title.MaxLength = 10
    Me.Title.Name = "Title"
    Me.Title.Size = New System.Drawing.Size(88, 21)
    Me.Title.TabIndex = 0
    '
    'Label2
    '
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(16, 24)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(88, 16)
    Me.Label2.TabIndex = 9
    Me.Label2.Text = "Title"
    '
    'Firstname
    '
    Me.Firstname.Location = New System.Drawing.Point(114, 48)
    Me.Firstname.MaxLength = 50
    Me.Firstname.Name = "Firstname"
    Me.Firstname.Size = New System.Drawing.Size(160, 20)
    Me.Firstname.TabIndex = 1
    '
    'NameLabel
    '
    Me.NameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.NameLabel.Location = New System.Drawing.Point(16, 48)
    Me.NameLabel.Name = "NameLabel"
    Me.NameLabel.Size = New System.Drawing.Size(88, 16)
    Me.NameLabel.TabIndex = 2
    Me.NameLabel.Text = "First Name"
    '
    'Address
    '
    Me.Address.Applicant = CType(0, crmDBA.Applicant)
    Me.Address.Location = New System.Drawing.Point(98, 142)
    Me.Address.Name = "Address"
    Me.Address.PostCode = ""
    Me.Address.Size = New System.Drawing.Size(216, 168)
    Me.Address.TabIndex = 5
    Me.Address.Title = "Present Address"
    '
    'ErrorProvider1
    '
    Me.ErrorProvider1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
    Me.ErrorProvider1.ContainerControl = Me
    '
    'ErrorProvider2
    '
    Me.ErrorProvider2.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
    Me.ErrorProvider2.ContainerControl = Me
    '
    'ClientDetails
    '
    Me.Controls.Add(Me.GroupBox)
    Me.Name = "ClientDetails"
    Me.Size = New System.Drawing.Size(360, 457)
    Me.GroupBox.ResumeLayout(False)
    Me.GroupBox.PerformLayout()
    CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ErrorProvider2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
End Class
