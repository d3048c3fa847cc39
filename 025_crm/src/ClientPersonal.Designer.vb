<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientPersonal
#Region " Windows Form Designer generated code "
    Inherits BaseScreen

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ClientSummary1 As crm.ClientSummary
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents EmploymentTab As System.Windows.Forms.TabPage
    Friend WithEvents CustomTab As System.Windows.Forms.TabPage
    Friend WithEvents PersonalTab As System.Windows.Forms.TabPage
    Friend WithEvents HealthTab As System.Windows.Forms.TabPage
    Friend WithEvents CustomD1 As System.Windows.Forms.TextBox
    Friend WithEvents CustomD2 As System.Windows.Forms.TextBox
    Friend WithEvents Custom1 As System.Windows.Forms.TextBox
    Friend WithEvents Custom2 As System.Windows.Forms.TextBox
    Friend WithEvents Custom3 As System.Windows.Forms.TextBox
    Friend WithEvents Custom4 As System.Windows.Forms.TextBox
    Friend WithEvents Custom5 As System.Windows.Forms.TextBox
    Friend WithEvents Custom6 As System.Windows.Forms.TextBox
    Friend WithEvents Custom7 As System.Windows.Forms.TextBox
    Friend WithEvents Custom8 As System.Windows.Forms.TextBox
    Friend WithEvents Custom9 As System.Windows.Forms.TextBox
    Friend WithEvents Custom10 As System.Windows.Forms.TextBox
    Friend WithEvents Custom11 As System.Windows.Forms.TextBox
    Friend WithEvents Custom12 As System.Windows.Forms.TextBox
    Friend WithEvents Custom13 As System.Windows.Forms.TextBox
    Friend WithEvents Custom14 As System.Windows.Forms.TextBox
    Friend WithEvents Custom15 As System.Windows.Forms.TextBox
    Friend WithEvents CustomD3 As System.Windows.Forms.TextBox
    Friend WithEvents CustomD4 As System.Windows.Forms.TextBox
    Friend WithEvents CustomD5 As System.Windows.Forms.TextBox
    Friend WithEvents CustomD6 As System.Windows.Forms.TextBox
    Friend WithEvents CustomD7 As System.Windows.Forms.TextBox
    Friend WithEvents CustomD8 As System.Windows.Forms.TextBox
    Friend WithEvents CustomD9 As System.Windows.Forms.TextBox
    Friend WithEvents CustomD10 As System.Windows.Forms.TextBox
    Friend WithEvents CustomD11 As System.Windows.Forms.TextBox
    Friend WithEvents CustomD12 As System.Windows.Forms.TextBox
    Friend WithEvents CustomD13 As System.Windows.Forms.TextBox
    Friend WithEvents CustomD14 As System.Windows.Forms.TextBox
    Friend WithEvents CustomD15 As System.Windows.Forms.TextBox
    Friend WithEvents HealthDetails1 As crm.HealthDetails
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents HealthDetails2 As crm.HealthDetails
    Friend WithEvents CopyDocAddress As System.Windows.Forms.Button
    Friend WithEvents CopyPrevAddr As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents EmploymentDetails1 As crm.EmploymentDetails
    Friend WithEvents PersonalContDetails1 As crm.PersonalContDetails
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents PersonalContDetails2 As crm.PersonalContDetails
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents EmploymentDetails2 As crm.EmploymentDetails
    Friend WithEvents Notes1 As crm.Notes
    Friend WithEvents NotesTab As System.Windows.Forms.TabPage
    Friend WithEvents Health1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents Accountant As crm.ContactView
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents pnlPink1 As System.Windows.Forms.Panel
    Friend WithEvents pnlPink2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPrefTime1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPrefTime2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbPrefMethod1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPrefMethod2 As System.Windows.Forms.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ClientSummary1 = New crm.ClientSummary
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.PersonalTab = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.pnlPink2 = New System.Windows.Forms.Panel
        Me.cmbPrefMethod2 = New System.Windows.Forms.ComboBox
        Me.txtPrefTime2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.PersonalContDetails2 = New crm.PersonalContDetails
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.pnlPink1 = New System.Windows.Forms.Panel
        Me.cmbPrefMethod1 = New System.Windows.Forms.ComboBox
        Me.txtPrefTime1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PersonalContDetails1 = New crm.PersonalContDetails
        Me.EmploymentTab = New System.Windows.Forms.TabPage
        Me.Label20 = New System.Windows.Forms.Label
        Me.Accountant = New crm.ContactView
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.EmploymentDetails2 = New crm.EmploymentDetails
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.EmploymentDetails1 = New crm.EmploymentDetails
        Me.HealthTab = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.HealthDetails2 = New crm.HealthDetails
        Me.Health1 = New System.Windows.Forms.GroupBox
        Me.CopyDocAddress = New System.Windows.Forms.Button
        Me.HealthDetails1 = New crm.HealthDetails
        Me.NotesTab = New System.Windows.Forms.TabPage
        Me.Notes1 = New crm.Notes
        Me.CustomTab = New System.Windows.Forms.TabPage
        Me.CustomD15 = New System.Windows.Forms.TextBox
        Me.CustomD14 = New System.Windows.Forms.TextBox
        Me.CustomD13 = New System.Windows.Forms.TextBox
        Me.CustomD12 = New System.Windows.Forms.TextBox
        Me.CustomD11 = New System.Windows.Forms.TextBox
        Me.CustomD10 = New System.Windows.Forms.TextBox
        Me.CustomD9 = New System.Windows.Forms.TextBox
        Me.CustomD8 = New System.Windows.Forms.TextBox
        Me.CustomD7 = New System.Windows.Forms.TextBox
        Me.CustomD6 = New System.Windows.Forms.TextBox
        Me.CustomD5 = New System.Windows.Forms.TextBox
        Me.CustomD4 = New System.Windows.Forms.TextBox
        Me.CustomD3 = New System.Windows.Forms.TextBox
        Me.Custom15 = New System.Windows.Forms.TextBox
        Me.Custom14 = New System.Windows.Forms.TextBox
        Me.Custom13 = New System.Windows.Forms.TextBox
        Me.Custom12 = New System.Windows.Forms.TextBox
        Me.Custom11 = New System.Windows.Forms.TextBox
        Me.Custom10 = New System.Windows.Forms.TextBox
        Me.Custom9 = New System.Windows.Forms.TextBox
        Me.Custom8 = New System.Windows.Forms.TextBox
        Me.Custom7 = New System.Windows.Forms.TextBox
        Me.Custom6 = New System.Windows.Forms.TextBox
        Me.Custom5 = New System.Windows.Forms.TextBox
        Me.Custom4 = New System.Windows.Forms.TextBox
        Me.Custom3 = New System.Windows.Forms.TextBox
        Me.Custom2 = New System.Windows.Forms.TextBox
        Me.Custom1 = New System.Windows.Forms.TextBox
        Me.CustomD2 = New System.Windows.Forms.TextBox
        Me.CustomD1 = New System.Windows.Forms.TextBox
        Me.CopyPrevAddr = New System.Windows.Forms.Button
        Me.cmdNext = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.PersonalTab.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.pnlPink2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.pnlPink1.SuspendLayout()
        Me.EmploymentTab.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.HealthTab.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Health1.SuspendLayout()
        Me.NotesTab.SuspendLayout()
        Me.CustomTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'ClientSummary1
        '
        Me.ClientSummary1.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSummary1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ClientSummary1.Location = New System.Drawing.Point(0, 0)
        Me.ClientSummary1.Name = "ClientSummary1"
        Me.ClientSummary1.Size = New System.Drawing.Size(766, 64)
        Me.ClientSummary1.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.PersonalTab)
        Me.TabControl1.Controls.Add(Me.EmploymentTab)
        Me.TabControl1.Controls.Add(Me.HealthTab)
        Me.TabControl1.Controls.Add(Me.NotesTab)
        Me.TabControl1.Controls.Add(Me.CustomTab)
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(8, 80)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(728, 464)
        Me.TabControl1.TabIndex = 1
        '
        'PersonalTab
        '
        Me.PersonalTab.BackColor = System.Drawing.Color.Lavender
        Me.PersonalTab.Controls.Add(Me.GroupBox7)
        Me.PersonalTab.Controls.Add(Me.GroupBox6)
        Me.PersonalTab.Location = New System.Drawing.Point(4, 25)
        Me.PersonalTab.Name = "PersonalTab"
        Me.PersonalTab.Size = New System.Drawing.Size(720, 435)
        Me.PersonalTab.TabIndex = 3
        Me.PersonalTab.Text = "Personal (Cont)"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.pnlPink2)
        Me.GroupBox7.Controls.Add(Me.PersonalContDetails2)
        Me.GroupBox7.Location = New System.Drawing.Point(352, 16)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(344, 320)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Applicant 2"
        '
        'pnlPink2
        '
        Me.pnlPink2.Controls.Add(Me.cmbPrefMethod2)
        Me.pnlPink2.Controls.Add(Me.txtPrefTime2)
        Me.pnlPink2.Controls.Add(Me.Label3)
        Me.pnlPink2.Controls.Add(Me.Label4)
        Me.pnlPink2.Location = New System.Drawing.Point(8, 104)
        Me.pnlPink2.Name = "pnlPink2"
        Me.pnlPink2.Size = New System.Drawing.Size(320, 96)
        Me.pnlPink2.TabIndex = 2
        Me.pnlPink2.Visible = False
        '
        'cmbPrefMethod2
        '
        Me.cmbPrefMethod2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrefMethod2.Items.AddRange(New Object() {"Letter", "Telephone", "Email", "Text", "Other"})
        Me.cmbPrefMethod2.Location = New System.Drawing.Point(136, 24)
        Me.cmbPrefMethod2.Name = "cmbPrefMethod2"
        Me.cmbPrefMethod2.Size = New System.Drawing.Size(160, 21)
        Me.cmbPrefMethod2.TabIndex = 7
        '
        'txtPrefTime2
        '
        Me.txtPrefTime2.Location = New System.Drawing.Point(136, 72)
        Me.txtPrefTime2.MaxLength = 50
        Me.txtPrefTime2.Name = "txtPrefTime2"
        Me.txtPrefTime2.Size = New System.Drawing.Size(160, 20)
        Me.txtPrefTime2.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(200, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "What is your preferred time of contact?"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(224, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "What is your preferred method of contact?"
        '
        'PersonalContDetails2
        '
        Me.PersonalContDetails2.Location = New System.Drawing.Point(16, 24)
        Me.PersonalContDetails2.Name = "PersonalContDetails2"
        Me.PersonalContDetails2.Size = New System.Drawing.Size(296, 256)
        Me.PersonalContDetails2.TabIndex = 1
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.pnlPink1)
        Me.GroupBox6.Controls.Add(Me.PersonalContDetails1)
        Me.GroupBox6.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(328, 320)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Applicant 1"
        '
        'pnlPink1
        '
        Me.pnlPink1.Controls.Add(Me.cmbPrefMethod1)
        Me.pnlPink1.Controls.Add(Me.txtPrefTime1)
        Me.pnlPink1.Controls.Add(Me.Label2)
        Me.pnlPink1.Controls.Add(Me.Label1)
        Me.pnlPink1.Location = New System.Drawing.Point(8, 104)
        Me.pnlPink1.Name = "pnlPink1"
        Me.pnlPink1.Size = New System.Drawing.Size(304, 96)
        Me.pnlPink1.TabIndex = 1
        Me.pnlPink1.Visible = False
        '
        'cmbPrefMethod1
        '
        Me.cmbPrefMethod1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrefMethod1.Items.AddRange(New Object() {"Letter", "Telephone", "Email", "Text", "Other"})
        Me.cmbPrefMethod1.Location = New System.Drawing.Point(128, 24)
        Me.cmbPrefMethod1.Name = "cmbPrefMethod1"
        Me.cmbPrefMethod1.Size = New System.Drawing.Size(160, 21)
        Me.cmbPrefMethod1.TabIndex = 3
        '
        'txtPrefTime1
        '
        Me.txtPrefTime1.Location = New System.Drawing.Point(128, 72)
        Me.txtPrefTime1.MaxLength = 50
        Me.txtPrefTime1.Name = "txtPrefTime1"
        Me.txtPrefTime1.Size = New System.Drawing.Size(160, 20)
        Me.txtPrefTime1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "What is your preferred time of contact?"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(224, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "What is your preferred method of contact?"
        '
        'PersonalContDetails1
        '
        Me.PersonalContDetails1.Location = New System.Drawing.Point(8, 24)
        Me.PersonalContDetails1.Name = "PersonalContDetails1"
        Me.PersonalContDetails1.Size = New System.Drawing.Size(296, 256)
        Me.PersonalContDetails1.TabIndex = 0
        '
        'EmploymentTab
        '
        Me.EmploymentTab.BackColor = System.Drawing.Color.Lavender
        Me.EmploymentTab.Controls.Add(Me.Label20)
        Me.EmploymentTab.Controls.Add(Me.Accountant)
        Me.EmploymentTab.Controls.Add(Me.GroupBox8)
        Me.EmploymentTab.Controls.Add(Me.GroupBox5)
        Me.EmploymentTab.Location = New System.Drawing.Point(4, 25)
        Me.EmploymentTab.Name = "EmploymentTab"
        Me.EmploymentTab.Size = New System.Drawing.Size(720, 435)
        Me.EmploymentTab.TabIndex = 0
        Me.EmploymentTab.Text = "Employment"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(16, 352)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(112, 16)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "Accountant"
        '
        'Accountant
        '
        Me.Accountant.ContactRef = Nothing
        Me.Accountant.ContactType = "Accountant"
        Me.Accountant.Location = New System.Drawing.Point(16, 368)
        Me.Accountant.Name = "Accountant"
        Me.Accountant.ProductID = Nothing
        Me.Accountant.Size = New System.Drawing.Size(624, 32)
        Me.Accountant.TabIndex = 2
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.EmploymentDetails2)
        Me.GroupBox8.Location = New System.Drawing.Point(352, 16)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(320, 328)
        Me.GroupBox8.TabIndex = 1
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Applicant 2"
        '
        'EmploymentDetails2
        '
        Me.EmploymentDetails2.Location = New System.Drawing.Point(8, 24)
        Me.EmploymentDetails2.Name = "EmploymentDetails2"
        Me.EmploymentDetails2.Size = New System.Drawing.Size(288, 384)
        Me.EmploymentDetails2.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.EmploymentDetails1)
        Me.GroupBox5.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(320, 328)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Applicant 1"
        '
        'EmploymentDetails1
        '
        Me.EmploymentDetails1.Location = New System.Drawing.Point(8, 24)
        Me.EmploymentDetails1.Name = "EmploymentDetails1"
        Me.EmploymentDetails1.Size = New System.Drawing.Size(288, 384)
        Me.EmploymentDetails1.TabIndex = 0
        '
        'HealthTab
        '
        Me.HealthTab.BackColor = System.Drawing.Color.Lavender
        Me.HealthTab.Controls.Add(Me.GroupBox2)
        Me.HealthTab.Controls.Add(Me.Health1)
        Me.HealthTab.Location = New System.Drawing.Point(4, 25)
        Me.HealthTab.Name = "HealthTab"
        Me.HealthTab.Size = New System.Drawing.Size(720, 435)
        Me.HealthTab.TabIndex = 4
        Me.HealthTab.Text = "Health"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.HealthDetails2)
        Me.GroupBox2.Location = New System.Drawing.Point(360, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(328, 328)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Applicant 2"
        '
        'HealthDetails2
        '
        Me.HealthDetails2.Location = New System.Drawing.Point(8, 16)
        Me.HealthDetails2.Name = "HealthDetails2"
        Me.HealthDetails2.Size = New System.Drawing.Size(224, 306)
        Me.HealthDetails2.TabIndex = 0
        '
        'Health1
        '
        Me.Health1.Controls.Add(Me.CopyDocAddress)
        Me.Health1.Controls.Add(Me.HealthDetails1)
        Me.Health1.Location = New System.Drawing.Point(16, 16)
        Me.Health1.Name = "Health1"
        Me.Health1.Size = New System.Drawing.Size(328, 328)
        Me.Health1.TabIndex = 0
        Me.Health1.TabStop = False
        Me.Health1.Text = "Applicant 1"
        '
        'CopyDocAddress
        '
        Me.CopyDocAddress.Location = New System.Drawing.Point(224, 104)
        Me.CopyDocAddress.Name = "CopyDocAddress"
        Me.CopyDocAddress.Size = New System.Drawing.Size(96, 24)
        Me.CopyDocAddress.TabIndex = 1
        Me.CopyDocAddress.Text = "Copy Address>>"
        '
        'HealthDetails1
        '
        Me.HealthDetails1.Location = New System.Drawing.Point(8, 16)
        Me.HealthDetails1.Name = "HealthDetails1"
        Me.HealthDetails1.Size = New System.Drawing.Size(224, 306)
        Me.HealthDetails1.TabIndex = 0
        '
        'NotesTab
        '
        Me.NotesTab.BackColor = System.Drawing.Color.Lavender
        Me.NotesTab.Controls.Add(Me.Notes1)
        Me.NotesTab.Location = New System.Drawing.Point(4, 25)
        Me.NotesTab.Name = "NotesTab"
        Me.NotesTab.Size = New System.Drawing.Size(720, 435)
        Me.NotesTab.TabIndex = 7
        Me.NotesTab.Text = "Notes"
        '
        'Notes1
        '
        Me.Notes1.Location = New System.Drawing.Point(16, 16)
        Me.Notes1.Name = "Notes1"
        Me.Notes1.NotesContext = crm.Notes.NotesContextEnum.ClientPersonal
        Me.Notes1.Size = New System.Drawing.Size(704, 384)
        Me.Notes1.TabIndex = 0
        '
        'CustomTab
        '
        Me.CustomTab.BackColor = System.Drawing.Color.Lavender
        Me.CustomTab.Controls.Add(Me.CustomD15)
        Me.CustomTab.Controls.Add(Me.CustomD14)
        Me.CustomTab.Controls.Add(Me.CustomD13)
        Me.CustomTab.Controls.Add(Me.CustomD12)
        Me.CustomTab.Controls.Add(Me.CustomD11)
        Me.CustomTab.Controls.Add(Me.CustomD10)
        Me.CustomTab.Controls.Add(Me.CustomD9)
        Me.CustomTab.Controls.Add(Me.CustomD8)
        Me.CustomTab.Controls.Add(Me.CustomD7)
        Me.CustomTab.Controls.Add(Me.CustomD6)
        Me.CustomTab.Controls.Add(Me.CustomD5)
        Me.CustomTab.Controls.Add(Me.CustomD4)
        Me.CustomTab.Controls.Add(Me.CustomD3)
        Me.CustomTab.Controls.Add(Me.Custom15)
        Me.CustomTab.Controls.Add(Me.Custom14)
        Me.CustomTab.Controls.Add(Me.Custom13)
        Me.CustomTab.Controls.Add(Me.Custom12)
        Me.CustomTab.Controls.Add(Me.Custom11)
        Me.CustomTab.Controls.Add(Me.Custom10)
        Me.CustomTab.Controls.Add(Me.Custom9)
        Me.CustomTab.Controls.Add(Me.Custom8)
        Me.CustomTab.Controls.Add(Me.Custom7)
        Me.CustomTab.Controls.Add(Me.Custom6)
        Me.CustomTab.Controls.Add(Me.Custom5)
        Me.CustomTab.Controls.Add(Me.Custom4)
        Me.CustomTab.Controls.Add(Me.Custom3)
        Me.CustomTab.Controls.Add(Me.Custom2)
        Me.CustomTab.Controls.Add(Me.Custom1)
        Me.CustomTab.Controls.Add(Me.CustomD2)
        Me.CustomTab.Controls.Add(Me.CustomD1)
        Me.CustomTab.Location = New System.Drawing.Point(4, 25)
        Me.CustomTab.Name = "CustomTab"
        Me.CustomTab.Size = New System.Drawing.Size(720, 435)
        Me.CustomTab.TabIndex = 2
        Me.CustomTab.Text = "Custom"
        '
        'CustomD15
        '
        Me.CustomD15.BackColor = System.Drawing.Color.LavenderBlush
        Me.CustomD15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CustomD15.Location = New System.Drawing.Point(16, 352)
        Me.CustomD15.Name = "CustomD15"
        Me.CustomD15.ReadOnly = True
        Me.CustomD15.Size = New System.Drawing.Size(200, 13)
        Me.CustomD15.TabIndex = 29
        Me.CustomD15.TabStop = False
        Me.CustomD15.Text = "tx"
        '
        'CustomD14
        '
        Me.CustomD14.BackColor = System.Drawing.Color.LavenderBlush
        Me.CustomD14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CustomD14.Location = New System.Drawing.Point(16, 328)
        Me.CustomD14.Name = "CustomD14"
        Me.CustomD14.ReadOnly = True
        Me.CustomD14.Size = New System.Drawing.Size(200, 13)
        Me.CustomD14.TabIndex = 28
        Me.CustomD14.TabStop = False
        Me.CustomD14.Text = "tx"
        '
        'CustomD13
        '
        Me.CustomD13.BackColor = System.Drawing.Color.LavenderBlush
        Me.CustomD13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CustomD13.Location = New System.Drawing.Point(16, 304)
        Me.CustomD13.Name = "CustomD13"
        Me.CustomD13.ReadOnly = True
        Me.CustomD13.Size = New System.Drawing.Size(200, 13)
        Me.CustomD13.TabIndex = 27
        Me.CustomD13.TabStop = False
        Me.CustomD13.Text = "tx"
        '
        'CustomD12
        '
        Me.CustomD12.BackColor = System.Drawing.Color.LavenderBlush
        Me.CustomD12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CustomD12.Location = New System.Drawing.Point(16, 280)
        Me.CustomD12.Name = "CustomD12"
        Me.CustomD12.ReadOnly = True
        Me.CustomD12.Size = New System.Drawing.Size(200, 13)
        Me.CustomD12.TabIndex = 26
        Me.CustomD12.TabStop = False
        Me.CustomD12.Text = "tx"
        '
        'CustomD11
        '
        Me.CustomD11.BackColor = System.Drawing.Color.LavenderBlush
        Me.CustomD11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CustomD11.Location = New System.Drawing.Point(16, 256)
        Me.CustomD11.Name = "CustomD11"
        Me.CustomD11.ReadOnly = True
        Me.CustomD11.Size = New System.Drawing.Size(200, 13)
        Me.CustomD11.TabIndex = 25
        Me.CustomD11.TabStop = False
        Me.CustomD11.Text = "tx"
        '
        'CustomD10
        '
        Me.CustomD10.BackColor = System.Drawing.Color.LavenderBlush
        Me.CustomD10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CustomD10.Location = New System.Drawing.Point(16, 232)
        Me.CustomD10.Name = "CustomD10"
        Me.CustomD10.ReadOnly = True
        Me.CustomD10.Size = New System.Drawing.Size(200, 13)
        Me.CustomD10.TabIndex = 24
        Me.CustomD10.TabStop = False
        Me.CustomD10.Text = "tx"
        '
        'CustomD9
        '
        Me.CustomD9.BackColor = System.Drawing.Color.LavenderBlush
        Me.CustomD9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CustomD9.Location = New System.Drawing.Point(16, 208)
        Me.CustomD9.Name = "CustomD9"
        Me.CustomD9.ReadOnly = True
        Me.CustomD9.Size = New System.Drawing.Size(200, 13)
        Me.CustomD9.TabIndex = 23
        Me.CustomD9.TabStop = False
        Me.CustomD9.Text = "tx"
        '
        'CustomD8
        '
        Me.CustomD8.BackColor = System.Drawing.Color.LavenderBlush
        Me.CustomD8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CustomD8.Location = New System.Drawing.Point(16, 184)
        Me.CustomD8.Name = "CustomD8"
        Me.CustomD8.ReadOnly = True
        Me.CustomD8.Size = New System.Drawing.Size(200, 13)
        Me.CustomD8.TabIndex = 22
        Me.CustomD8.TabStop = False
        Me.CustomD8.Text = "tx"
        '
        'CustomD7
        '
        Me.CustomD7.BackColor = System.Drawing.Color.LavenderBlush
        Me.CustomD7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CustomD7.Location = New System.Drawing.Point(16, 160)
        Me.CustomD7.Name = "CustomD7"
        Me.CustomD7.ReadOnly = True
        Me.CustomD7.Size = New System.Drawing.Size(200, 13)
        Me.CustomD7.TabIndex = 21
        Me.CustomD7.TabStop = False
        Me.CustomD7.Text = "tx"
        '
        'CustomD6
        '
        Me.CustomD6.BackColor = System.Drawing.Color.LavenderBlush
        Me.CustomD6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CustomD6.Location = New System.Drawing.Point(16, 136)
        Me.CustomD6.Name = "CustomD6"
        Me.CustomD6.ReadOnly = True
        Me.CustomD6.Size = New System.Drawing.Size(200, 13)
        Me.CustomD6.TabIndex = 20
        Me.CustomD6.TabStop = False
        Me.CustomD6.Text = "tx"
        '
        'CustomD5
        '
        Me.CustomD5.BackColor = System.Drawing.Color.LavenderBlush
        Me.CustomD5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CustomD5.Location = New System.Drawing.Point(16, 112)
        Me.CustomD5.Name = "CustomD5"
        Me.CustomD5.ReadOnly = True
        Me.CustomD5.Size = New System.Drawing.Size(200, 13)
        Me.CustomD5.TabIndex = 19
        Me.CustomD5.TabStop = False
        Me.CustomD5.Text = "tx"
        '
        'CustomD4
        '
        Me.CustomD4.BackColor = System.Drawing.Color.LavenderBlush
        Me.CustomD4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CustomD4.Location = New System.Drawing.Point(16, 88)
        Me.CustomD4.Name = "CustomD4"
        Me.CustomD4.ReadOnly = True
        Me.CustomD4.Size = New System.Drawing.Size(200, 13)
        Me.CustomD4.TabIndex = 18
        Me.CustomD4.TabStop = False
        Me.CustomD4.Text = "tx"
        '
        'CustomD3
        '
        Me.CustomD3.BackColor = System.Drawing.Color.LavenderBlush
        Me.CustomD3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CustomD3.Location = New System.Drawing.Point(16, 64)
        Me.CustomD3.Name = "CustomD3"
        Me.CustomD3.ReadOnly = True
        Me.CustomD3.Size = New System.Drawing.Size(200, 13)
        Me.CustomD3.TabIndex = 17
        Me.CustomD3.TabStop = False
        Me.CustomD3.Text = "tx"
        '
        'Custom15
        '
        Me.Custom15.Location = New System.Drawing.Point(240, 352)
        Me.Custom15.Name = "Custom15"
        Me.Custom15.Size = New System.Drawing.Size(160, 20)
        Me.Custom15.TabIndex = 16
        '
        'Custom14
        '
        Me.Custom14.Location = New System.Drawing.Point(240, 328)
        Me.Custom14.Name = "Custom14"
        Me.Custom14.Size = New System.Drawing.Size(160, 20)
        Me.Custom14.TabIndex = 15
        '
        'Custom13
        '
        Me.Custom13.Location = New System.Drawing.Point(240, 304)
        Me.Custom13.Name = "Custom13"
        Me.Custom13.Size = New System.Drawing.Size(160, 20)
        Me.Custom13.TabIndex = 14
        '
        'Custom12
        '
        Me.Custom12.Location = New System.Drawing.Point(240, 280)
        Me.Custom12.Name = "Custom12"
        Me.Custom12.Size = New System.Drawing.Size(160, 20)
        Me.Custom12.TabIndex = 13
        '
        'Custom11
        '
        Me.Custom11.Location = New System.Drawing.Point(240, 256)
        Me.Custom11.Name = "Custom11"
        Me.Custom11.Size = New System.Drawing.Size(160, 20)
        Me.Custom11.TabIndex = 12
        '
        'Custom10
        '
        Me.Custom10.Location = New System.Drawing.Point(240, 232)
        Me.Custom10.Name = "Custom10"
        Me.Custom10.Size = New System.Drawing.Size(160, 20)
        Me.Custom10.TabIndex = 11
        '
        'Custom9
        '
        Me.Custom9.Location = New System.Drawing.Point(240, 208)
        Me.Custom9.Name = "Custom9"
        Me.Custom9.Size = New System.Drawing.Size(160, 20)
        Me.Custom9.TabIndex = 10
        '
        'Custom8
        '
        Me.Custom8.Location = New System.Drawing.Point(240, 184)
        Me.Custom8.Name = "Custom8"
        Me.Custom8.Size = New System.Drawing.Size(160, 20)
        Me.Custom8.TabIndex = 9
        '
        'Custom7
        '
        Me.Custom7.Location = New System.Drawing.Point(240, 160)
        Me.Custom7.Name = "Custom7"
        Me.Custom7.Size = New System.Drawing.Size(160, 20)
        Me.Custom7.TabIndex = 8
        '
        'Custom6
        '
        Me.Custom6.Location = New System.Drawing.Point(240, 136)
        Me.Custom6.Name = "Custom6"
        Me.Custom6.Size = New System.Drawing.Size(160, 20)
        Me.Custom6.TabIndex = 7
        '
        'Custom5
        '
        Me.Custom5.Location = New System.Drawing.Point(240, 112)
        Me.Custom5.Name = "Custom5"
        Me.Custom5.Size = New System.Drawing.Size(160, 20)
        Me.Custom5.TabIndex = 6
        '
        'Custom4
        '
        Me.Custom4.Location = New System.Drawing.Point(240, 88)
        Me.Custom4.Name = "Custom4"
        Me.Custom4.Size = New System.Drawing.Size(160, 20)
        Me.Custom4.TabIndex = 5
        '
        'Custom3
        '
        Me.Custom3.Location = New System.Drawing.Point(240, 64)
        Me.Custom3.Name = "Custom3"
        Me.Custom3.Size = New System.Drawing.Size(160, 20)
        Me.Custom3.TabIndex = 4
        '
        'Custom2
        '
        Me.Custom2.Location = New System.Drawing.Point(240, 40)
        Me.Custom2.Name = "Custom2"
        Me.Custom2.Size = New System.Drawing.Size(160, 20)
        Me.Custom2.TabIndex = 3
        '
        'Custom1
        '
        Me.Custom1.Location = New System.Drawing.Point(240, 16)
        Me.Custom1.Name = "Custom1"
        Me.Custom1.Size = New System.Drawing.Size(160, 20)
        Me.Custom1.TabIndex = 2
        '
        'CustomD2
        '
        Me.CustomD2.BackColor = System.Drawing.Color.LavenderBlush
        Me.CustomD2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CustomD2.Location = New System.Drawing.Point(16, 40)
        Me.CustomD2.Name = "CustomD2"
        Me.CustomD2.ReadOnly = True
        Me.CustomD2.Size = New System.Drawing.Size(200, 13)
        Me.CustomD2.TabIndex = 1
        Me.CustomD2.TabStop = False
        Me.CustomD2.Text = "tx"
        '
        'CustomD1
        '
        Me.CustomD1.BackColor = System.Drawing.Color.LavenderBlush
        Me.CustomD1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CustomD1.Location = New System.Drawing.Point(16, 16)
        Me.CustomD1.Name = "CustomD1"
        Me.CustomD1.ReadOnly = True
        Me.CustomD1.Size = New System.Drawing.Size(200, 13)
        Me.CustomD1.TabIndex = 0
        Me.CustomD1.TabStop = False
        Me.CustomD1.Text = "tx"
        '
        'CopyPrevAddr
        '
        Me.CopyPrevAddr.Location = New System.Drawing.Point(0, 0)
        Me.CopyPrevAddr.Name = "CopyPrevAddr"
        Me.CopyPrevAddr.Size = New System.Drawing.Size(75, 23)
        Me.CopyPrevAddr.TabIndex = 0
        '
        'cmdNext
        '
        Me.cmdNext.BackColor = System.Drawing.Color.LightCyan
        Me.cmdNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNext.Location = New System.Drawing.Point(656, 550)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(80, 24)
        Me.cmdNext.TabIndex = 22
        Me.cmdNext.Text = "Next >>"
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'ClientPersonal
        '
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ClientSummary1)
        Me.Name = "ClientPersonal"
        Me.Size = New System.Drawing.Size(766, 595)
        Me.TabControl1.ResumeLayout(False)
        Me.PersonalTab.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.pnlPink2.ResumeLayout(False)
        Me.pnlPink2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.pnlPink1.ResumeLayout(False)
        Me.pnlPink1.PerformLayout()
        Me.EmploymentTab.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.HealthTab.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Health1.ResumeLayout(False)
        Me.NotesTab.ResumeLayout(False)
        Me.CustomTab.ResumeLayout(False)
        Me.CustomTab.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
