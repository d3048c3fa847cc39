<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InsuranceLife
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupASU = New System.Windows.Forms.GroupBox
        Me.PanelASU = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.cboASUbasis = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtASUCover = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PanelTermCIfacts = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.PanelCI = New System.Windows.Forms.Panel
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.PanelTerm = New System.Windows.Forms.Panel
        Me.cboTermBasis = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtTermTerm = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnTermCalc = New System.Windows.Forms.Button
        Me.txtTermCover = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonQuote = New System.Windows.Forms.Button
        Me.GroupASU.SuspendLayout()
        Me.PanelASU.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PanelTermCIfacts.SuspendLayout()
        Me.PanelCI.SuspendLayout()
        Me.PanelTerm.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupASU
        '
        Me.GroupASU.Controls.Add(Me.PanelASU)
        Me.GroupASU.Controls.Add(Me.Label13)
        Me.GroupASU.Controls.Add(Me.Label12)
        Me.GroupASU.Controls.Add(Me.Panel1)
        Me.GroupASU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupASU.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupASU.Location = New System.Drawing.Point(36, 200)
        Me.GroupASU.Name = "GroupASU"
        Me.GroupASU.Size = New System.Drawing.Size(664, 208)
        Me.GroupASU.TabIndex = 10
        Me.GroupASU.TabStop = False
        Me.GroupASU.Text = "ASU and Income protection"
        '
        'PanelASU
        '
        Me.PanelASU.Controls.Add(Me.Button3)
        Me.PanelASU.Controls.Add(Me.Label14)
        Me.PanelASU.Controls.Add(Me.cboASUbasis)
        Me.PanelASU.Controls.Add(Me.Label15)
        Me.PanelASU.Controls.Add(Me.txtASUCover)
        Me.PanelASU.Controls.Add(Me.Label17)
        Me.PanelASU.Location = New System.Drawing.Point(16, 48)
        Me.PanelASU.Name = "PanelASU"
        Me.PanelASU.Size = New System.Drawing.Size(288, 104)
        Me.PanelASU.TabIndex = 13
        Me.PanelASU.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(200, 80)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(72, 24)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "More"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(0, 80)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(160, 16)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Additional benefits"
        '
        'cboASUbasis
        '
        Me.cboASUbasis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboASUbasis.Location = New System.Drawing.Point(72, 24)
        Me.cboASUbasis.Name = "cboASUbasis"
        Me.cboASUbasis.Size = New System.Drawing.Size(112, 21)
        Me.cboASUbasis.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(0, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 16)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "Cover Basis"
        '
        'txtASUCover
        '
        Me.txtASUCover.Location = New System.Drawing.Point(88, 0)
        Me.txtASUCover.Name = "txtASUCover"
        Me.txtASUCover.Size = New System.Drawing.Size(64, 20)
        Me.txtASUCover.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(0, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(96, 16)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Cover Amount £"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(336, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(224, 16)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Do you require Income protection Insurance"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(168, 16)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Do you require ASU Insurance"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(3, 181)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(658, 24)
        Me.Panel1.TabIndex = 8
        Me.Panel1.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(576, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(72, 24)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "More"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(0, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(472, 16)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Are there any material facts that should be disclosed (medical conditions, claims history, etc)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PanelTermCIfacts)
        Me.GroupBox1.Controls.Add(Me.PanelCI)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.PanelTerm)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(36, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(664, 184)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Term and Critical illness cover"
        '
        'PanelTermCIfacts
        '
        Me.PanelTermCIfacts.Controls.Add(Me.Button1)
        Me.PanelTermCIfacts.Controls.Add(Me.Label6)
        Me.PanelTermCIfacts.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelTermCIfacts.Location = New System.Drawing.Point(3, 157)
        Me.PanelTermCIfacts.Name = "PanelTermCIfacts"
        Me.PanelTermCIfacts.Size = New System.Drawing.Size(658, 24)
        Me.PanelTermCIfacts.TabIndex = 7
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(568, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 24)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "More"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(472, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Are there any material facts that should be disclosed (medical conditions, claims history, etc)"
        '
        'PanelCI
        '
        Me.PanelCI.Controls.Add(Me.ComboBox2)
        Me.PanelCI.Controls.Add(Me.Label7)
        Me.PanelCI.Controls.Add(Me.TextBox2)
        Me.PanelCI.Controls.Add(Me.Label8)
        Me.PanelCI.Controls.Add(Me.TextBox3)
        Me.PanelCI.Controls.Add(Me.Label9)
        Me.PanelCI.Location = New System.Drawing.Point(344, 48)
        Me.PanelCI.Name = "PanelCI"
        Me.PanelCI.Size = New System.Drawing.Size(296, 104)
        Me.PanelCI.TabIndex = 6
        Me.PanelCI.Visible = False
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Location = New System.Drawing.Point(72, 48)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(112, 21)
        Me.ComboBox2.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(0, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 16)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Cover Basis"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(40, 24)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(72, 20)
        Me.TextBox2.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(0, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 16)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Term"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(88, 0)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(120, 20)
        Me.TextBox3.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 16)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Cover Amount £"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(336, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(184, 16)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Do you reqiure Critical illness cover"
        '
        'PanelTerm
        '
        Me.PanelTerm.Controls.Add(Me.cboTermBasis)
        Me.PanelTerm.Controls.Add(Me.Label4)
        Me.PanelTerm.Controls.Add(Me.txtTermTerm)
        Me.PanelTerm.Controls.Add(Me.Label3)
        Me.PanelTerm.Controls.Add(Me.btnTermCalc)
        Me.PanelTerm.Controls.Add(Me.txtTermCover)
        Me.PanelTerm.Controls.Add(Me.Label2)
        Me.PanelTerm.Location = New System.Drawing.Point(16, 48)
        Me.PanelTerm.Name = "PanelTerm"
        Me.PanelTerm.Size = New System.Drawing.Size(288, 104)
        Me.PanelTerm.TabIndex = 2
        Me.PanelTerm.Visible = False
        '
        'cboTermBasis
        '
        Me.cboTermBasis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTermBasis.Location = New System.Drawing.Point(72, 48)
        Me.cboTermBasis.Name = "cboTermBasis"
        Me.cboTermBasis.Size = New System.Drawing.Size(112, 21)
        Me.cboTermBasis.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(0, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Cover Basis"
        '
        'txtTermTerm
        '
        Me.txtTermTerm.Location = New System.Drawing.Point(40, 24)
        Me.txtTermTerm.Name = "txtTermTerm"
        Me.txtTermTerm.Size = New System.Drawing.Size(56, 20)
        Me.txtTermTerm.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(0, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Term"
        '
        'btnTermCalc
        '
        Me.btnTermCalc.Location = New System.Drawing.Point(216, 0)
        Me.btnTermCalc.Name = "btnTermCalc"
        Me.btnTermCalc.Size = New System.Drawing.Size(72, 24)
        Me.btnTermCalc.TabIndex = 2
        Me.btnTermCalc.Text = "Calculate"
        '
        'txtTermCover
        '
        Me.txtTermCover.Location = New System.Drawing.Point(88, 0)
        Me.txtTermCover.Name = "txtTermCover"
        Me.txtTermCover.Size = New System.Drawing.Size(120, 20)
        Me.txtTermCover.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Cover Amount £"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Do you require Term Assurance"
        '
        'ButtonQuote
        '
        Me.ButtonQuote.Location = New System.Drawing.Point(36, 415)
        Me.ButtonQuote.Name = "ButtonQuote"
        Me.ButtonQuote.Size = New System.Drawing.Size(75, 23)
        Me.ButtonQuote.TabIndex = 11
        Me.ButtonQuote.Text = "Quote"
        Me.ButtonQuote.UseVisualStyleBackColor = True
        '
        'InsuranceLife
        '
        Me.Controls.Add(Me.ButtonQuote)
        Me.Controls.Add(Me.GroupASU)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "InsuranceLife"
        Me.Size = New System.Drawing.Size(736, 450)
        Me.GroupASU.ResumeLayout(False)
        Me.PanelASU.ResumeLayout(False)
        Me.PanelASU.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.PanelTermCIfacts.ResumeLayout(False)
        Me.PanelCI.ResumeLayout(False)
        Me.PanelCI.PerformLayout()
        Me.PanelTerm.ResumeLayout(False)
        Me.PanelTerm.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupASU As System.Windows.Forms.GroupBox
    Friend WithEvents PanelASU As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboASUbasis As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtASUCover As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PanelTermCIfacts As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PanelCI As System.Windows.Forms.Panel
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PanelTerm As System.Windows.Forms.Panel
    Friend WithEvents cboTermBasis As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTermTerm As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnTermCalc As System.Windows.Forms.Button
    Friend WithEvents txtTermCover As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonQuote As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
