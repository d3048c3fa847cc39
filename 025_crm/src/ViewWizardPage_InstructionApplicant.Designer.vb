<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewWizardPage_InstructionApplicant
    Inherits crm.ViewWizardPage_InstructionBase

    'UserControl overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ViewWizardPage_InstructionApplicant))
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblPostcode = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.lblDistrict = New System.Windows.Forms.Label
        Me.lblArea = New System.Windows.Forms.Label
        Me.lblStreet = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblApplicant1Name = New System.Windows.Forms.Label
        Me.lblApplicant2Name = New System.Windows.Forms.Label
        Me.lblApplicant2Tel = New System.Windows.Forms.Label
        Me.lblApplicant1Tel = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbxConfirmed = New System.Windows.Forms.CheckBox
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(314, 61)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(12, 12)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 43
        Me.PictureBox3.TabStop = False
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(311, 58)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(363, 34)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "      The applicant details held in The Key will be passed directly to the valuat" & _
            "ion instruction."
        '
        'lblPostcode
        '
        Me.lblPostcode.BackColor = System.Drawing.Color.Transparent
        Me.lblPostcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPostcode.ForeColor = System.Drawing.Color.White
        Me.lblPostcode.Location = New System.Drawing.Point(24, 295)
        Me.lblPostcode.Name = "lblPostcode"
        Me.lblPostcode.Size = New System.Drawing.Size(125, 20)
        Me.lblPostcode.TabIndex = 48
        Me.lblPostcode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCity
        '
        Me.lblCity.BackColor = System.Drawing.Color.Transparent
        Me.lblCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.ForeColor = System.Drawing.Color.White
        Me.lblCity.Location = New System.Drawing.Point(24, 271)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(250, 20)
        Me.lblCity.TabIndex = 47
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDistrict
        '
        Me.lblDistrict.BackColor = System.Drawing.Color.Transparent
        Me.lblDistrict.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDistrict.ForeColor = System.Drawing.Color.White
        Me.lblDistrict.Location = New System.Drawing.Point(24, 247)
        Me.lblDistrict.Name = "lblDistrict"
        Me.lblDistrict.Size = New System.Drawing.Size(250, 20)
        Me.lblDistrict.TabIndex = 46
        Me.lblDistrict.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblArea
        '
        Me.lblArea.BackColor = System.Drawing.Color.Transparent
        Me.lblArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArea.ForeColor = System.Drawing.Color.White
        Me.lblArea.Location = New System.Drawing.Point(24, 223)
        Me.lblArea.Name = "lblArea"
        Me.lblArea.Size = New System.Drawing.Size(250, 20)
        Me.lblArea.TabIndex = 45
        Me.lblArea.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStreet
        '
        Me.lblStreet.BackColor = System.Drawing.Color.Transparent
        Me.lblStreet.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStreet.ForeColor = System.Drawing.Color.White
        Me.lblStreet.Location = New System.Drawing.Point(24, 200)
        Me.lblStreet.Name = "lblStreet"
        Me.lblStreet.Size = New System.Drawing.Size(250, 20)
        Me.lblStreet.TabIndex = 44
        Me.lblStreet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(24, 172)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 17)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Present Address"
        '
        'lblApplicant1Name
        '
        Me.lblApplicant1Name.BackColor = System.Drawing.Color.Transparent
        Me.lblApplicant1Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplicant1Name.ForeColor = System.Drawing.Color.White
        Me.lblApplicant1Name.Location = New System.Drawing.Point(24, 48)
        Me.lblApplicant1Name.Name = "lblApplicant1Name"
        Me.lblApplicant1Name.Size = New System.Drawing.Size(250, 20)
        Me.lblApplicant1Name.TabIndex = 52
        Me.lblApplicant1Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblApplicant2Name
        '
        Me.lblApplicant2Name.BackColor = System.Drawing.Color.Transparent
        Me.lblApplicant2Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplicant2Name.ForeColor = System.Drawing.Color.White
        Me.lblApplicant2Name.Location = New System.Drawing.Point(24, 104)
        Me.lblApplicant2Name.Name = "lblApplicant2Name"
        Me.lblApplicant2Name.Size = New System.Drawing.Size(250, 20)
        Me.lblApplicant2Name.TabIndex = 53
        Me.lblApplicant2Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblApplicant2Tel
        '
        Me.lblApplicant2Tel.BackColor = System.Drawing.Color.Transparent
        Me.lblApplicant2Tel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplicant2Tel.ForeColor = System.Drawing.Color.White
        Me.lblApplicant2Tel.Location = New System.Drawing.Point(24, 128)
        Me.lblApplicant2Tel.Name = "lblApplicant2Tel"
        Me.lblApplicant2Tel.Size = New System.Drawing.Size(250, 20)
        Me.lblApplicant2Tel.TabIndex = 54
        Me.lblApplicant2Tel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblApplicant1Tel
        '
        Me.lblApplicant1Tel.BackColor = System.Drawing.Color.Transparent
        Me.lblApplicant1Tel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplicant1Tel.ForeColor = System.Drawing.Color.White
        Me.lblApplicant1Tel.Location = New System.Drawing.Point(24, 72)
        Me.lblApplicant1Tel.Name = "lblApplicant1Tel"
        Me.lblApplicant1Tel.Size = New System.Drawing.Size(250, 20)
        Me.lblApplicant1Tel.TabIndex = 55
        Me.lblApplicant1Tel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(310, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(212, 20)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "Confirm Applicant Details"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(21, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 17)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "Applicant(s)"
        '
        'cbxConfirmed
        '
        Me.cbxConfirmed.AutoSize = True
        Me.cbxConfirmed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxConfirmed.Location = New System.Drawing.Point(334, 107)
        Me.cbxConfirmed.Name = "cbxConfirmed"
        Me.cbxConfirmed.Size = New System.Drawing.Size(82, 17)
        Me.cbxConfirmed.TabIndex = 58
        Me.cbxConfirmed.Text = "Confirmed"
        Me.cbxConfirmed.UseVisualStyleBackColor = True
        '
        'ep
        '
        Me.ep.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ep.ContainerControl = Me
        '
        'ViewWizardPage_InstructionApplicant
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cbxConfirmed)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblApplicant1Tel)
        Me.Controls.Add(Me.lblApplicant2Tel)
        Me.Controls.Add(Me.lblApplicant2Name)
        Me.Controls.Add(Me.lblApplicant1Name)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblPostcode)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.lblDistrict)
        Me.Controls.Add(Me.lblArea)
        Me.Controls.Add(Me.lblStreet)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label15)
        Me.Name = "ViewWizardPage_InstructionApplicant"
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblPostcode As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblDistrict As System.Windows.Forms.Label
    Friend WithEvents lblArea As System.Windows.Forms.Label
    Friend WithEvents lblStreet As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblApplicant1Name As System.Windows.Forms.Label
    Friend WithEvents lblApplicant2Name As System.Windows.Forms.Label
    Friend WithEvents lblApplicant2Tel As System.Windows.Forms.Label
    Friend WithEvents lblApplicant1Tel As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbxConfirmed As System.Windows.Forms.CheckBox
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
End Class
