<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientSummary
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents Surname As System.Windows.Forms.Label
    Friend WithEvents lblName1 As System.Windows.Forms.Label
    Friend WithEvents lblName2 As System.Windows.Forms.Label
    Friend WithEvents Address1 As System.Windows.Forms.Label
    Friend WithEvents Email As System.Windows.Forms.LinkLabel
    Friend WithEvents Email2 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblTel As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.NameLabel = New System.Windows.Forms.Label
        Me.lblName1 = New System.Windows.Forms.Label
        Me.lblName2 = New System.Windows.Forms.Label
        Me.Surname = New System.Windows.Forms.Label
        Me.Address1 = New System.Windows.Forms.Label
        Me.Email = New System.Windows.Forms.LinkLabel
        Me.lblTel = New System.Windows.Forms.Label
        Me.Email2 = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'NameLabel
        '
        Me.NameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.ForeColor = System.Drawing.Color.White
        Me.NameLabel.Location = New System.Drawing.Point(8, 8)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(72, 16)
        Me.NameLabel.TabIndex = 0
        Me.NameLabel.Text = "Applicant 1"
        '
        'lblName1
        '
        Me.lblName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName1.ForeColor = System.Drawing.Color.White
        Me.lblName1.Location = New System.Drawing.Point(80, 8)
        Me.lblName1.Name = "lblName1"
        Me.lblName1.Size = New System.Drawing.Size(176, 16)
        Me.lblName1.TabIndex = 1
        Me.lblName1.Text = "1"
        '
        'lblName2
        '
        Me.lblName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName2.ForeColor = System.Drawing.Color.White
        Me.lblName2.Location = New System.Drawing.Point(80, 32)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.Size = New System.Drawing.Size(176, 16)
        Me.lblName2.TabIndex = 3
        Me.lblName2.Text = "1"
        '
        'Surname
        '
        Me.Surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Surname.ForeColor = System.Drawing.Color.White
        Me.Surname.Location = New System.Drawing.Point(8, 32)
        Me.Surname.Name = "Surname"
        Me.Surname.Size = New System.Drawing.Size(72, 16)
        Me.Surname.TabIndex = 2
        Me.Surname.Text = "Applicant 2"
        '
        'Address1
        '
        Me.Address1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Address1.ForeColor = System.Drawing.Color.White
        Me.Address1.Location = New System.Drawing.Point(272, 8)
        Me.Address1.Name = "Address1"
        Me.Address1.Size = New System.Drawing.Size(248, 32)
        Me.Address1.TabIndex = 4
        Me.Address1.Text = "1"
        '
        'Email
        '
        Me.Email.LinkColor = System.Drawing.Color.White
        Me.Email.Location = New System.Drawing.Point(272, 40)
        Me.Email.Name = "Email"
        Me.Email.Size = New System.Drawing.Size(248, 16)
        Me.Email.TabIndex = 5
        Me.Email.TabStop = True
        Me.Email.Text = "LinkLabel1"
        '
        'lblTel
        '
        Me.lblTel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTel.ForeColor = System.Drawing.Color.White
        Me.lblTel.Location = New System.Drawing.Point(536, 8)
        Me.lblTel.Name = "lblTel"
        Me.lblTel.Size = New System.Drawing.Size(368, 32)
        Me.lblTel.TabIndex = 6
        '
        'Email2
        '
        Me.Email2.LinkColor = System.Drawing.Color.White
        Me.Email2.Location = New System.Drawing.Point(536, 40)
        Me.Email2.Name = "Email2"
        Me.Email2.Size = New System.Drawing.Size(248, 16)
        Me.Email2.TabIndex = 7
        Me.Email2.TabStop = True
        Me.Email2.Text = "Email2"
        '
        'ClientSummary
        '
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.Controls.Add(Me.Email2)
        Me.Controls.Add(Me.lblTel)
        Me.Controls.Add(Me.Email)
        Me.Controls.Add(Me.Address1)
        Me.Controls.Add(Me.lblName2)
        Me.Controls.Add(Me.Surname)
        Me.Controls.Add(Me.lblName1)
        Me.Controls.Add(Me.NameLabel)
        Me.Name = "ClientSummary"
        Me.Size = New System.Drawing.Size(920, 64)
        Me.ResumeLayout(False)

    End Sub

End Class
