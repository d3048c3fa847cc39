<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Insurance
    Inherits crm.BaseScreen

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents IgLife As Integrators
    Friend WithEvents IgHome As Integrators
    Friend WithEvents IgASU As Integrators
    Friend WithEvents IgIncomeprotection As crm.Integrators
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBraratorno As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboAutoQuote As System.Windows.Forms.ComboBox
    Friend WithEvents chkLGInsurance As System.Windows.Forms.CheckBox
    Friend WithEvents chkMatrix As System.Windows.Forms.CheckBox
    Friend WithEvents txtInertia As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents chkLGHIC As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents CkBoxTest As System.Windows.Forms.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.IgLife = New crm.Integrators
        Me.txtBraratorno = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.chkLGInsurance = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboAutoQuote = New System.Windows.Forms.ComboBox
        Me.chkMatrix = New System.Windows.Forms.CheckBox
        Me.txtInertia = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.IgHome = New crm.Integrators
        Me.chkLGHIC = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.IgASU = New crm.Integrators
        Me.CkBoxTest = New System.Windows.Forms.CheckBox
        Me.IgIncomeprotection = New crm.Integrators
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.IgLife)
        Me.GroupBox2.Controls.Add(Me.txtBraratorno)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.chkLGInsurance)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 377)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Term/Life"
        '
        'IgLife
        '
        Me.IgLife.BackColor = System.Drawing.SystemColors.ControlLight
        Me.IgLife.Location = New System.Drawing.Point(6, 19)
        Me.IgLife.Name = "IgLife"
        Me.IgLife.Size = New System.Drawing.Size(183, 274)
        Me.IgLife.TabIndex = 6
        '
        'txtBraratorno
        '
        Me.txtBraratorno.Location = New System.Drawing.Point(107, 296)
        Me.txtBraratorno.Name = "txtBraratorno"
        Me.txtBraratorno.Size = New System.Drawing.Size(72, 20)
        Me.txtBraratorno.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(11, 300)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(90, 16)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Brarator Number"
        '
        'chkLGInsurance
        '
        Me.chkLGInsurance.Location = New System.Drawing.Point(11, 344)
        Me.chkLGInsurance.Name = "chkLGInsurance"
        Me.chkLGInsurance.Size = New System.Drawing.Size(160, 16)
        Me.chkLGInsurance.TabIndex = 5
        Me.chkLGInsurance.Text = "L&&G Protection Choices"
        Me.chkLGInsurance.Visible = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(5, 479)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Auto Quote with Mortgage"
        Me.Label5.Visible = False
        '
        'cboAutoQuote
        '
        Me.cboAutoQuote.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoQuote.Items.AddRange(New Object() {"", "Brarator"})
        Me.cboAutoQuote.Location = New System.Drawing.Point(8, 443)
        Me.cboAutoQuote.Name = "cboAutoQuote"
        Me.cboAutoQuote.Size = New System.Drawing.Size(184, 21)
        Me.cboAutoQuote.TabIndex = 7
        Me.cboAutoQuote.Visible = False
        '
        'chkMatrix
        '
        Me.chkMatrix.Location = New System.Drawing.Point(8, 391)
        Me.chkMatrix.Name = "chkMatrix"
        Me.chkMatrix.Size = New System.Drawing.Size(88, 16)
        Me.chkMatrix.TabIndex = 13
        Me.chkMatrix.Text = "Use Matrix"
        Me.chkMatrix.Visible = False
        '
        'txtInertia
        '
        Me.txtInertia.Location = New System.Drawing.Point(193, 417)
        Me.txtInertia.Name = "txtInertia"
        Me.txtInertia.Size = New System.Drawing.Size(112, 20)
        Me.txtInertia.TabIndex = 15
        Me.txtInertia.Visible = False
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(3, 420)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(184, 16)
        Me.Label27.TabIndex = 14
        Me.Label27.Text = "INERTIA Agency No. for all users"
        Me.Label27.Visible = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.IgHome)
        Me.GroupBox8.Controls.Add(Me.chkLGHIC)
        Me.GroupBox8.Location = New System.Drawing.Point(421, 8)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(195, 377)
        Me.GroupBox8.TabIndex = 10
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Household"
        '
        'IgHome
        '
        Me.IgHome.BackColor = System.Drawing.SystemColors.ControlLight
        Me.IgHome.Location = New System.Drawing.Point(6, 19)
        Me.IgHome.Name = "IgHome"
        Me.IgHome.Size = New System.Drawing.Size(183, 274)
        Me.IgHome.TabIndex = 13
        '
        'chkLGHIC
        '
        Me.chkLGHIC.Location = New System.Drawing.Point(6, 299)
        Me.chkLGHIC.Name = "chkLGHIC"
        Me.chkLGHIC.Size = New System.Drawing.Size(183, 16)
        Me.chkLGHIC.TabIndex = 1
        Me.chkLGHIC.Text = "L&&G Home Insurance Choices"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.IgASU)
        Me.GroupBox7.Location = New System.Drawing.Point(216, 8)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(199, 377)
        Me.GroupBox7.TabIndex = 9
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "ASU/MPPI"
        '
        'IgASU
        '
        Me.IgASU.BackColor = System.Drawing.SystemColors.ControlLight
        Me.IgASU.Location = New System.Drawing.Point(9, 19)
        Me.IgASU.Name = "IgASU"
        Me.IgASU.Size = New System.Drawing.Size(183, 274)
        Me.IgASU.TabIndex = 12
        '
        'CkBoxTest
        '
        Me.CkBoxTest.AutoSize = True
        Me.CkBoxTest.Location = New System.Drawing.Point(533, 390)
        Me.CkBoxTest.Name = "CkBoxTest"
        Me.CkBoxTest.Size = New System.Drawing.Size(83, 17)
        Me.CkBoxTest.TabIndex = 17
        Me.CkBoxTest.Text = "Test Mode  "
        Me.CkBoxTest.UseVisualStyleBackColor = True
        '
        'IgIncomeprotection
        '
        Me.IgIncomeprotection.BackColor = System.Drawing.SystemColors.ControlLight
        Me.IgIncomeprotection.Location = New System.Drawing.Point(6, 19)
        Me.IgIncomeprotection.Name = "IgIncomeprotection"
        Me.IgIncomeprotection.Size = New System.Drawing.Size(183, 274)
        Me.IgIncomeprotection.TabIndex = 18
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.IgIncomeprotection)
        Me.GroupBox1.Location = New System.Drawing.Point(622, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 377)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Income Protection"
        '
        'Insurance
        '
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CkBoxTest)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.chkMatrix)
        Me.Controls.Add(Me.txtInertia)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.cboAutoQuote)
        Me.Controls.Add(Me.GroupBox7)
        Me.Name = "Insurance"
        Me.Size = New System.Drawing.Size(825, 548)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
