<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientContactAH
    Inherits BaseScreen

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents UltraCalendarInfo1 As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Notes1 As crm.Notes
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Header1 As crm.Header
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents IntroContact As crm.ContactView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnLockMe As System.Windows.Forms.Button
    Friend WithEvents btnIDD As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents DPA As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Saluation As System.Windows.Forms.TextBox
    Friend WithEvents GenSal As System.Windows.Forms.Button
    Friend WithEvents CopyBtn As System.Windows.Forms.Button
    Friend WithEvents ClientDetails1 As crm.ClientDetails
    Friend WithEvents ClientDetails2 As crm.ClientDetails
    Friend WithEvents lblApplicant1 As System.Windows.Forms.Label
    Friend WithEvents lblApplicant2 As System.Windows.Forms.Label
    Friend WithEvents IDbutton1 As crm.IDbutton
    Friend WithEvents IDbutton2 As crm.IDbutton
    Friend WithEvents MakeAppointment As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents IsProspect As System.Windows.Forms.CheckBox

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.UltraCalendarInfo1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.IsProspect = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.DPA = New System.Windows.Forms.ComboBox
        Me.IntroContact = New crm.ContactView
        Me.cmdExit = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Saluation = New System.Windows.Forms.TextBox
        Me.btnLockMe = New System.Windows.Forms.Button
        Me.GenSal = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.MakeAppointment = New System.Windows.Forms.Button
        Me.IDbutton2 = New crm.IDbutton
        Me.IDbutton1 = New crm.IDbutton
        Me.btnIDD = New System.Windows.Forms.Button
        Me.cmdNext = New System.Windows.Forms.Button
        Me.lblApplicant1 = New System.Windows.Forms.Label
        Me.lblApplicant2 = New System.Windows.Forms.Label
        Me.CopyBtn = New System.Windows.Forms.Button
        Me.ClientDetails1 = New crm.ClientDetails
        Me.ClientDetails2 = New crm.ClientDetails
        Me.Notes1 = New crm.Notes
        Me.Header1 = New crm.Header
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraCalendarInfo1
        '
        Me.UltraCalendarInfo1.DataBindingsForAppointments.BindingContextControl = Me
        Me.UltraCalendarInfo1.DataBindingsForOwners.BindingContextControl = Me
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.IsProspect)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.DPA)
        Me.Panel1.Controls.Add(Me.IntroContact)
        Me.Panel1.Controls.Add(Me.cmdExit)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Saluation)
        Me.Panel1.Controls.Add(Me.btnLockMe)
        Me.Panel1.Controls.Add(Me.GenSal)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.MakeAppointment)
        Me.Panel1.Controls.Add(Me.IDbutton2)
        Me.Panel1.Controls.Add(Me.IDbutton1)
        Me.Panel1.Controls.Add(Me.btnIDD)
        Me.Panel1.Controls.Add(Me.cmdNext)
        Me.Panel1.Controls.Add(Me.lblApplicant1)
        Me.Panel1.Controls.Add(Me.lblApplicant2)
        Me.Panel1.Controls.Add(Me.CopyBtn)
        Me.Panel1.Controls.Add(Me.ClientDetails1)
        Me.Panel1.Controls.Add(Me.ClientDetails2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(763, 639)
        Me.Panel1.TabIndex = 0
        '
        'IsProspect
        '
        Me.IsProspect.AutoSize = True
        Me.IsProspect.Location = New System.Drawing.Point(677, 519)
        Me.IsProspect.Name = "IsProspect"
        Me.IsProspect.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.IsProspect.Size = New System.Drawing.Size(68, 17)
        Me.IsProspect.TabIndex = 45
        Me.IsProspect.Text = "Prospect"
        Me.IsProspect.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 473)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 16)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Salutation"
        '
        'DPA
        '
        Me.DPA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DPA.Items.AddRange(New Object() {"", "I do not wish to receive information on other products ", "I am happy to receive information on other products "})
        Me.DPA.Location = New System.Drawing.Point(124, 519)
        Me.DPA.Name = "DPA"
        Me.DPA.Size = New System.Drawing.Size(362, 21)
        Me.DPA.TabIndex = 31
        '
        'IntroContact
        '
        Me.IntroContact.ContactRef = Nothing
        Me.IntroContact.ContactType = "Introducer"
        Me.IntroContact.Location = New System.Drawing.Point(17, 564)
        Me.IntroContact.Name = "IntroContact"
        Me.IntroContact.ProductID = Nothing
        Me.IntroContact.Size = New System.Drawing.Size(624, 32)
        Me.IntroContact.TabIndex = 41
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.LightCyan
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(582, 602)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(80, 24)
        Me.cmdExit.TabIndex = 44
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(14, 545)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 16)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Introducer"
        '
        'Saluation
        '
        Me.Saluation.Location = New System.Drawing.Point(131, 473)
        Me.Saluation.MaxLength = 50
        Me.Saluation.Name = "Saluation"
        Me.Saluation.Size = New System.Drawing.Size(150, 20)
        Me.Saluation.TabIndex = 26
        '
        'btnLockMe
        '
        Me.btnLockMe.Location = New System.Drawing.Point(649, 564)
        Me.btnLockMe.Name = "btnLockMe"
        Me.btnLockMe.Size = New System.Drawing.Size(64, 24)
        Me.btnLockMe.TabIndex = 43
        Me.btnLockMe.Text = "Lock ME"
        Me.btnLockMe.Visible = False
        '
        'GenSal
        '
        Me.GenSal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GenSal.Location = New System.Drawing.Point(293, 473)
        Me.GenSal.Name = "GenSal"
        Me.GenSal.Size = New System.Drawing.Size(64, 16)
        Me.GenSal.TabIndex = 27
        Me.GenSal.Text = "<Auto"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(14, 519)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Data Protection Act "
        '
        'MakeAppointment
        '
        Me.MakeAppointment.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.MakeAppointment.Location = New System.Drawing.Point(243, 443)
        Me.MakeAppointment.Name = "MakeAppointment"
        Me.MakeAppointment.Size = New System.Drawing.Size(124, 24)
        Me.MakeAppointment.TabIndex = 47
        Me.MakeAppointment.Text = "Make Appointment"
        Me.MakeAppointment.UseVisualStyleBackColor = True
        Me.MakeAppointment.Visible = False
        '
        'IDbutton2
        '
        Me.IDbutton2.App = 2
        Me.IDbutton2.Location = New System.Drawing.Point(499, 443)
        Me.IDbutton2.Name = "IDbutton2"
        Me.IDbutton2.Size = New System.Drawing.Size(96, 24)
        Me.IDbutton2.TabIndex = 46
        '
        'IDbutton1
        '
        Me.IDbutton1.App = 1
        Me.IDbutton1.Location = New System.Drawing.Point(131, 443)
        Me.IDbutton1.Name = "IDbutton1"
        Me.IDbutton1.Size = New System.Drawing.Size(96, 24)
        Me.IDbutton1.TabIndex = 45
        '
        'btnIDD
        '
        Me.btnIDD.BackColor = System.Drawing.Color.LightCyan
        Me.btnIDD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnIDD.Location = New System.Drawing.Point(464, 602)
        Me.btnIDD.Name = "btnIDD"
        Me.btnIDD.Size = New System.Drawing.Size(112, 24)
        Me.btnIDD.TabIndex = 36
        Me.btnIDD.Text = "Create IDD"
        Me.btnIDD.UseVisualStyleBackColor = False
        Me.btnIDD.Visible = False
        '
        'cmdNext
        '
        Me.cmdNext.BackColor = System.Drawing.Color.LightCyan
        Me.cmdNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNext.Location = New System.Drawing.Point(665, 602)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(80, 24)
        Me.cmdNext.TabIndex = 35
        Me.cmdNext.Text = "Next >>"
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'lblApplicant1
        '
        Me.lblApplicant1.AutoSize = True
        Me.lblApplicant1.Location = New System.Drawing.Point(27, 10)
        Me.lblApplicant1.Name = "lblApplicant1"
        Me.lblApplicant1.Size = New System.Drawing.Size(60, 13)
        Me.lblApplicant1.TabIndex = 44
        Me.lblApplicant1.Text = "Applicant 1"
        '
        'lblApplicant2
        '
        Me.lblApplicant2.AutoSize = True
        Me.lblApplicant2.Location = New System.Drawing.Point(394, 10)
        Me.lblApplicant2.Name = "lblApplicant2"
        Me.lblApplicant2.Size = New System.Drawing.Size(60, 13)
        Me.lblApplicant2.TabIndex = 43
        Me.lblApplicant2.Text = "Applicant 2"
        '
        'CopyBtn
        '
        Me.CopyBtn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CopyBtn.Location = New System.Drawing.Point(405, 166)
        Me.CopyBtn.Name = "CopyBtn"
        Me.CopyBtn.Size = New System.Drawing.Size(56, 24)
        Me.CopyBtn.TabIndex = 40
        Me.CopyBtn.Text = "Copy>"
        '
        'ClientDetails1
        '
        Me.ClientDetails1.Applicant = crmDBA.Applicant.App1
        Me.ClientDetails1.Location = New System.Drawing.Point(17, 10)
        Me.ClientDetails1.Name = "ClientDetails1"
        Me.ClientDetails1.Size = New System.Drawing.Size(360, 497)
        Me.ClientDetails1.TabIndex = 33
        Me.ClientDetails1.Tag = ""
        '
        'ClientDetails2
        '
        Me.ClientDetails2.Applicant = crmDBA.Applicant.App2
        Me.ClientDetails2.Location = New System.Drawing.Point(385, 10)
        Me.ClientDetails2.Name = "ClientDetails2"
        Me.ClientDetails2.Size = New System.Drawing.Size(360, 497)
        Me.ClientDetails2.TabIndex = 36
        '
        'Notes1
        '
        Me.Notes1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Notes1.Location = New System.Drawing.Point(763, 48)
        Me.Notes1.Name = "Notes1"
        Me.Notes1.Size = New System.Drawing.Size(492, 639)
        Me.Notes1.TabIndex = 45
        Me.Notes1.TabStop = False
        '
        'Header1
        '
        Me.Header1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(1255, 48)
        Me.Header1.TabIndex = 10
        Me.Header1.Title = "Client Contacts"
        '
        'ClientContactAH
        '
        Me.Controls.Add(Me.Notes1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Header1)
        Me.Name = "ClientContactAH"
        Me.Size = New System.Drawing.Size(1255, 687)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
