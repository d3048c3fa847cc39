<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataProtectionAct
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataProtectionAct))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.RichTextBoxmain = New System.Windows.Forms.RichTextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.OptionYesNoOCEmail = New OptionYesNo
        Me.OptionYesNoOCSms = New OptionYesNo
        Me.OptionYesNoOCTelephone = New OptionYesNo
        Me.OptionYesNoOcMail = New OptionYesNo
        Me.GroupBoxCompanyName = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.OptionYesNoEmail = New OptionYesNo
        Me.OptionYesNoSms = New OptionYesNo
        Me.OptionYesNoTelephone = New OptionYesNo
        Me.OptionYesNoMail = New OptionYesNo
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.RichTextBoxFooter = New System.Windows.Forms.RichTextBox
        Me.ButtonOk = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBoxCompanyName.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.RichTextBoxmain)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(696, 384)
        Me.Panel1.TabIndex = 0
        '
        'RichTextBoxmain
        '
        Me.RichTextBoxmain.BackColor = System.Drawing.Color.White
        Me.RichTextBoxmain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBoxmain.Location = New System.Drawing.Point(0, 0)
        Me.RichTextBoxmain.Name = "RichTextBoxmain"
        Me.RichTextBoxmain.ReadOnly = True
        Me.RichTextBoxmain.Size = New System.Drawing.Size(696, 384)
        Me.RichTextBoxmain.TabIndex = 0
        Me.RichTextBoxmain.Text = ""
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.GroupBoxCompanyName)
        Me.Panel2.Location = New System.Drawing.Point(0, 393)
        Me.Panel2.MinimumSize = New System.Drawing.Size(0, 50)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(494, 128)
        Me.Panel2.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.OptionYesNoOCEmail)
        Me.GroupBox2.Controls.Add(Me.OptionYesNoOCSms)
        Me.GroupBox2.Controls.Add(Me.OptionYesNoOCTelephone)
        Me.GroupBox2.Controls.Add(Me.OptionYesNoOcMail)
        Me.GroupBox2.Location = New System.Drawing.Point(252, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(226, 119)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Allow Other Companies To Contact By"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Sms"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Email"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Telephone"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(26, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Mail"
        '
        'OptionYesNoOCEmail
        '
        Me.OptionYesNoOCEmail.Location = New System.Drawing.Point(100, 69)
        Me.OptionYesNoOCEmail.Name = "OptionYesNoOCEmail"
        Me.OptionYesNoOCEmail.Size = New System.Drawing.Size(120, 16)
        Me.OptionYesNoOCEmail.TabIndex = 15
        '
        'OptionYesNoOCSms
        '
        Me.OptionYesNoOCSms.Location = New System.Drawing.Point(100, 91)
        Me.OptionYesNoOCSms.Name = "OptionYesNoOCSms"
        Me.OptionYesNoOCSms.Size = New System.Drawing.Size(120, 16)
        Me.OptionYesNoOCSms.TabIndex = 14
        '
        'OptionYesNoOCTelephone
        '
        Me.OptionYesNoOCTelephone.Location = New System.Drawing.Point(100, 45)
        Me.OptionYesNoOCTelephone.Name = "OptionYesNoOCTelephone"
        Me.OptionYesNoOCTelephone.Size = New System.Drawing.Size(120, 16)
        Me.OptionYesNoOCTelephone.TabIndex = 13
        '
        'OptionYesNoOcMail
        '
        Me.OptionYesNoOcMail.Location = New System.Drawing.Point(100, 23)
        Me.OptionYesNoOcMail.Name = "OptionYesNoOcMail"
        Me.OptionYesNoOcMail.Size = New System.Drawing.Size(120, 16)
        Me.OptionYesNoOcMail.TabIndex = 12
        '
        'GroupBoxCompanyName
        '
        Me.GroupBoxCompanyName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxCompanyName.Controls.Add(Me.Label4)
        Me.GroupBoxCompanyName.Controls.Add(Me.Label3)
        Me.GroupBoxCompanyName.Controls.Add(Me.Label2)
        Me.GroupBoxCompanyName.Controls.Add(Me.Label1)
        Me.GroupBoxCompanyName.Controls.Add(Me.OptionYesNoEmail)
        Me.GroupBoxCompanyName.Controls.Add(Me.OptionYesNoSms)
        Me.GroupBoxCompanyName.Controls.Add(Me.OptionYesNoTelephone)
        Me.GroupBoxCompanyName.Controls.Add(Me.OptionYesNoMail)
        Me.GroupBoxCompanyName.Location = New System.Drawing.Point(12, 7)
        Me.GroupBoxCompanyName.Name = "GroupBoxCompanyName"
        Me.GroupBoxCompanyName.Size = New System.Drawing.Size(226, 119)
        Me.GroupBoxCompanyName.TabIndex = 0
        Me.GroupBoxCompanyName.TabStop = False
        Me.GroupBoxCompanyName.Text = "Allow Company Name To Contact By"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Sms"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Email"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Telephone"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Mail"
        '
        'OptionYesNoEmail
        '
        Me.OptionYesNoEmail.Location = New System.Drawing.Point(100, 70)
        Me.OptionYesNoEmail.Name = "OptionYesNoEmail"
        Me.OptionYesNoEmail.Size = New System.Drawing.Size(120, 16)
        Me.OptionYesNoEmail.TabIndex = 7
        '
        'OptionYesNoSms
        '
        Me.OptionYesNoSms.Location = New System.Drawing.Point(100, 92)
        Me.OptionYesNoSms.Name = "OptionYesNoSms"
        Me.OptionYesNoSms.Size = New System.Drawing.Size(120, 16)
        Me.OptionYesNoSms.TabIndex = 6
        '
        'OptionYesNoTelephone
        '
        Me.OptionYesNoTelephone.Location = New System.Drawing.Point(100, 46)
        Me.OptionYesNoTelephone.Name = "OptionYesNoTelephone"
        Me.OptionYesNoTelephone.Size = New System.Drawing.Size(120, 16)
        Me.OptionYesNoTelephone.TabIndex = 5
        '
        'OptionYesNoMail
        '
        Me.OptionYesNoMail.Location = New System.Drawing.Point(100, 24)
        Me.OptionYesNoMail.Name = "OptionYesNoMail"
        Me.OptionYesNoMail.Size = New System.Drawing.Size(120, 16)
        Me.OptionYesNoMail.TabIndex = 4
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.RichTextBoxFooter)
        Me.Panel3.Location = New System.Drawing.Point(0, 527)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(696, 130)
        Me.Panel3.TabIndex = 2
        '
        'RichTextBoxFooter
        '
        Me.RichTextBoxFooter.BackColor = System.Drawing.Color.White
        Me.RichTextBoxFooter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBoxFooter.Location = New System.Drawing.Point(0, 0)
        Me.RichTextBoxFooter.Name = "RichTextBoxFooter"
        Me.RichTextBoxFooter.ReadOnly = True
        Me.RichTextBoxFooter.Size = New System.Drawing.Size(696, 130)
        Me.RichTextBoxFooter.TabIndex = 1
        Me.RichTextBoxFooter.Text = ""
        '
        'ButtonOk
        '
        Me.ButtonOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOk.Location = New System.Drawing.Point(628, 663)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(68, 23)
        Me.ButtonOk.TabIndex = 3
        Me.ButtonOk.Text = "OK"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'DataProtectionAct
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(697, 688)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DataProtectionAct"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Data Protection Act"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBoxCompanyName.ResumeLayout(False)
        Me.GroupBoxCompanyName.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents RichTextBoxmain As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBoxCompanyName As System.Windows.Forms.GroupBox
    Friend WithEvents RichTextBoxFooter As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents OptionYesNoMail As OptionYesNo
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OptionYesNoEmail As OptionYesNo
    Friend WithEvents OptionYesNoSms As OptionYesNo
    Friend WithEvents OptionYesNoTelephone As OptionYesNo
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents OptionYesNoOCEmail As OptionYesNo
    Friend WithEvents OptionYesNoOCSms As OptionYesNo
    Friend WithEvents OptionYesNoOCTelephone As OptionYesNo
    Friend WithEvents OptionYesNoOcMail As OptionYesNo
End Class
