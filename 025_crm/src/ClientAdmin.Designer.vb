<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientAdmin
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

    Friend WithEvents lblcboAdvisor As System.Windows.Forms.Label
    Friend WithEvents cboAdvisor As System.Windows.Forms.ComboBox
    Friend WithEvents lblcboStatus As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblcboAdmin1 As System.Windows.Forms.Label
    Friend WithEvents cboAdmin1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblcboAdmin2 As System.Windows.Forms.Label
    Friend WithEvents cboAdmin2 As System.Windows.Forms.ComboBox
    Friend WithEvents lbldteLeadReceived As System.Windows.Forms.Label
    Friend WithEvents dteLeadReceived As crm.DateLookup
    Friend WithEvents lbldteInitialContact As System.Windows.Forms.Label
    Friend WithEvents dteInitialContact As crm.DateLookup
    Friend WithEvents BisSource1 As crm.BisSource
    Friend WithEvents IntroContact As crm.ContactView
    Friend WithEvents lblComplaints As System.Windows.Forms.Label
    Friend WithEvents Complaint1 As crm.Complaint
    Friend WithEvents Header1 As crm.Header
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblcboAdvisor = New System.Windows.Forms.Label
        Me.cboAdvisor = New System.Windows.Forms.ComboBox
        Me.lblcboStatus = New System.Windows.Forms.Label
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.lblcboAdmin1 = New System.Windows.Forms.Label
        Me.cboAdmin1 = New System.Windows.Forms.ComboBox
        Me.lblcboAdmin2 = New System.Windows.Forms.Label
        Me.cboAdmin2 = New System.Windows.Forms.ComboBox
        Me.lbldteLeadReceived = New System.Windows.Forms.Label
        Me.dteLeadReceived = New crm.DateLookup
        Me.lbldteInitialContact = New System.Windows.Forms.Label
        Me.dteInitialContact = New crm.DateLookup
        Me.BisSource1 = New crm.BisSource
        Me.IntroContact = New crm.ContactView
        Me.lblComplaints = New System.Windows.Forms.Label
        Me.Complaint1 = New crm.Complaint
        Me.Header1 = New crm.Header
        Me.SuspendLayout()
        '
        'lblcboAdvisor
        '
        Me.lblcboAdvisor.Location = New System.Drawing.Point(24, 63)
        Me.lblcboAdvisor.Name = "lblcboAdvisor"
        Me.lblcboAdvisor.Size = New System.Drawing.Size(96, 16)
        Me.lblcboAdvisor.TabIndex = 0
        Me.lblcboAdvisor.Text = "Advisor"
        '
        'cboAdvisor
        '
        Me.cboAdvisor.Location = New System.Drawing.Point(128, 60)
        Me.cboAdvisor.Name = "cboAdvisor"
        Me.cboAdvisor.Size = New System.Drawing.Size(200, 21)
        Me.cboAdvisor.TabIndex = 1
        Me.cboAdvisor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblcboStatus
        '
        Me.lblcboStatus.Location = New System.Drawing.Point(400, 63)
        Me.lblcboStatus.Name = "lblcboStatus"
        Me.lblcboStatus.Size = New System.Drawing.Size(96, 16)
        Me.lblcboStatus.TabIndex = 2
        Me.lblcboStatus.Text = "Client status"
        '
        'cboStatus
        '
        Me.cboStatus.Location = New System.Drawing.Point(504, 60)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(160, 21)
        Me.cboStatus.TabIndex = 3
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Items.AddRange(New Object() {"Open", "Closed", "Abandoned"})
        '
        'lblcboAdmin1
        '
        Me.lblcboAdmin1.Location = New System.Drawing.Point(24, 91)
        Me.lblcboAdmin1.Name = "lblcboAdmin1"
        Me.lblcboAdmin1.Size = New System.Drawing.Size(96, 16)
        Me.lblcboAdmin1.TabIndex = 4
        Me.lblcboAdmin1.Text = "Administrator"
        '
        'cboAdmin1
        '
        Me.cboAdmin1.Location = New System.Drawing.Point(128, 88)
        Me.cboAdmin1.Name = "cboAdmin1"
        Me.cboAdmin1.Size = New System.Drawing.Size(200, 21)
        Me.cboAdmin1.TabIndex = 5
        Me.cboAdmin1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblcboAdmin2
        '
        Me.lblcboAdmin2.Location = New System.Drawing.Point(400, 91)
        Me.lblcboAdmin2.Name = "lblcboAdmin2"
        Me.lblcboAdmin2.Size = New System.Drawing.Size(96, 16)
        Me.lblcboAdmin2.TabIndex = 6
        Me.lblcboAdmin2.Text = "Assigned to"
        '
        'cboAdmin2
        '
        Me.cboAdmin2.Location = New System.Drawing.Point(504, 88)
        Me.cboAdmin2.Name = "cboAdmin2"
        Me.cboAdmin2.Size = New System.Drawing.Size(200, 21)
        Me.cboAdmin2.TabIndex = 7
        Me.cboAdmin2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lbldteLeadReceived
        '
        Me.lbldteLeadReceived.Location = New System.Drawing.Point(24, 119)
        Me.lbldteLeadReceived.Name = "lbldteLeadReceived"
        Me.lbldteLeadReceived.Size = New System.Drawing.Size(96, 16)
        Me.lbldteLeadReceived.TabIndex = 8
        Me.lbldteLeadReceived.Text = "Lead received"
        '
        'dteLeadReceived
        '
        Me.dteLeadReceived.Location = New System.Drawing.Point(128, 116)
        Me.dteLeadReceived.Name = "dteLeadReceived"
        Me.dteLeadReceived.Size = New System.Drawing.Size(120, 21)
        Me.dteLeadReceived.TabIndex = 9
        '
        'lbldteInitialContact
        '
        Me.lbldteInitialContact.Location = New System.Drawing.Point(400, 119)
        Me.lbldteInitialContact.Name = "lbldteInitialContact"
        Me.lbldteInitialContact.Size = New System.Drawing.Size(96, 16)
        Me.lbldteInitialContact.TabIndex = 10
        Me.lbldteInitialContact.Text = "Initial contact"
        '
        'dteInitialContact
        '
        Me.dteInitialContact.Location = New System.Drawing.Point(504, 116)
        Me.dteInitialContact.Name = "dteInitialContact"
        Me.dteInitialContact.Size = New System.Drawing.Size(120, 21)
        Me.dteInitialContact.TabIndex = 11
        '
        'BisSource1
        '
        Me.BisSource1.Location = New System.Drawing.Point(16, 144)
        Me.BisSource1.Name = "BisSource1"
        Me.BisSource1.Size = New System.Drawing.Size(768, 112)
        Me.BisSource1.TabIndex = 12
        Me.BisSource1.ShowActiveDataOnly = False
        '
        'IntroContact
        '
        Me.IntroContact.Location = New System.Drawing.Point(24, 258)
        Me.IntroContact.Name = "IntroContact"
        Me.IntroContact.Size = New System.Drawing.Size(624, 32)
        Me.IntroContact.TabIndex = 13
        Me.IntroContact.ContactType = "Introducer"
        '
        'lblComplaints
        '
        Me.lblComplaints.Location = New System.Drawing.Point(16, 298)
        Me.lblComplaints.Name = "lblComplaints"
        Me.lblComplaints.Size = New System.Drawing.Size(400, 16)
        Me.lblComplaints.TabIndex = 14
        Me.lblComplaints.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblComplaints.Text = "Complaints"
        '
        'Complaint1
        '
        Me.Complaint1.Location = New System.Drawing.Point(16, 316)
        Me.Complaint1.Name = "Complaint1"
        Me.Complaint1.Size = New System.Drawing.Size(818, 272)
        Me.Complaint1.TabIndex = 15
        Me.Complaint1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'Header1
        '
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(850, 48)
        Me.Header1.TabIndex = 40
        Me.Header1.Title = "Client Administration"
        '
        'ClientAdmin
        '
        Me.Controls.Add(Me.Header1)
        Me.Controls.Add(Me.Complaint1)
        Me.Controls.Add(Me.lblComplaints)
        Me.Controls.Add(Me.IntroContact)
        Me.Controls.Add(Me.BisSource1)
        Me.Controls.Add(Me.dteInitialContact)
        Me.Controls.Add(Me.lbldteInitialContact)
        Me.Controls.Add(Me.dteLeadReceived)
        Me.Controls.Add(Me.lbldteLeadReceived)
        Me.Controls.Add(Me.cboAdmin2)
        Me.Controls.Add(Me.lblcboAdmin2)
        Me.Controls.Add(Me.cboAdmin1)
        Me.Controls.Add(Me.lblcboAdmin1)
        Me.Controls.Add(Me.cboStatus)
        Me.Controls.Add(Me.lblcboStatus)
        Me.Controls.Add(Me.cboAdvisor)
        Me.Controls.Add(Me.lblcboAdvisor)
        Me.Size = New System.Drawing.Size(850, 600)
        Me.Name = "ClientAdmin"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
