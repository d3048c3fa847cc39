<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PHI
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelIncreasing = New System.Windows.Forms.Panel()
        Me.cboIncrease = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.optGura = New crm.OptionYesNo()
        Me.cboBasis = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.numCover = New crm.NumberBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnPHICalc = New System.Windows.Forms.Button()
        Me.matMaterialFacts = New crm.MaterialFacts()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboDeferred = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.optWaiver = New crm.OptionYesNo()
        Me.txtHobbies = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PanelGuar = New System.Windows.Forms.Panel()
        Me.optPremiumIncrease = New crm.OptionYesNo()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chkPHIRequired = New System.Windows.Forms.CheckBox()
        Me.PanelIncreasing.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PanelGuar.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelIncreasing
        '
        Me.PanelIncreasing.Controls.Add(Me.cboIncrease)
        Me.PanelIncreasing.Controls.Add(Me.Label16)
        Me.PanelIncreasing.Enabled = False
        Me.PanelIncreasing.Location = New System.Drawing.Point(40, 72)
        Me.PanelIncreasing.Name = "PanelIncreasing"
        Me.PanelIncreasing.Size = New System.Drawing.Size(424, 32)
        Me.PanelIncreasing.TabIndex = 3
        Me.PanelIncreasing.Visible = False
        '
        'cboIncrease
        '
        Me.cboIncrease.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIncrease.Items.AddRange(New Object() {"RPI", "AEI", "1%", "2%", "3%", "4%", "5%", "6%", "7%", "8%", "9%"})
        Me.cboIncrease.Location = New System.Drawing.Point(240, 0)
        Me.cboIncrease.Name = "cboIncrease"
        Me.cboIncrease.Size = New System.Drawing.Size(80, 21)
        Me.cboIncrease.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(0, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(240, 32)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "If cover required is Increasing by how much?        If % by how much?"
        '
        'optGura
        '
        Me.optGura.BackColor = System.Drawing.Color.Transparent
        Me.optGura.Location = New System.Drawing.Point(366, 112)
        Me.optGura.Name = "optGura"
        Me.optGura.Size = New System.Drawing.Size(96, 16)
        Me.optGura.TabIndex = 4
        '
        'cboBasis
        '
        Me.cboBasis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBasis.Items.AddRange(New Object() {"Level", "Decreasing", "Increasing"})
        Me.cboBasis.Location = New System.Drawing.Point(216, 48)
        Me.cboBasis.Name = "cboBasis"
        Me.cboBasis.Size = New System.Drawing.Size(120, 21)
        Me.cboBasis.TabIndex = 2
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(16, 112)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(344, 32)
        Me.Label18.TabIndex = 80
        Me.Label18.Text = "Do you want the certainty of knowing the cost of cover does not change throughout" & _
            " the term? (Guaranteed Premiums)"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(16, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(152, 16)
        Me.Label11.TabIndex = 79
        Me.Label11.Text = "What basis of cover?"
        '
        'numCover
        '
        Me.numCover.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numCover.Location = New System.Drawing.Point(216, 24)
        Me.numCover.MaxLength = 8
        Me.numCover.Name = "numCover"
        Me.numCover.Readonly = False
        Me.numCover.Size = New System.Drawing.Size(120, 20)
        Me.numCover.TabIndex = 0
        Me.numCover.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCover.Value = Nothing
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(16, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(216, 16)
        Me.Label14.TabIndex = 78
        Me.Label14.Text = "What level of income would be required?"
        '
        'btnPHICalc
        '
        Me.btnPHICalc.Location = New System.Drawing.Point(368, 24)
        Me.btnPHICalc.Name = "btnPHICalc"
        Me.btnPHICalc.Size = New System.Drawing.Size(72, 24)
        Me.btnPHICalc.TabIndex = 1
        Me.btnPHICalc.Text = "Calculate"
        Me.btnPHICalc.Visible = False
        '
        'matMaterialFacts
        '
        Me.matMaterialFacts.Location = New System.Drawing.Point(16, 304)
        Me.matMaterialFacts.Name = "matMaterialFacts"
        Me.matMaterialFacts.Size = New System.Drawing.Size(535, 32)
        Me.matMaterialFacts.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 203)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(216, 16)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "What deferred period is required? "
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 232)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(216, 16)
        Me.Label2.TabIndex = 89
        Me.Label2.Text = "Do you require Waiver of Premium?"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 264)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(216, 16)
        Me.Label3.TabIndex = 90
        Me.Label3.Text = "Hobbies (Hazardous Pursuits)? "
        '
        'cboDeferred
        '
        Me.cboDeferred.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDeferred.Items.AddRange(New Object() {"4", "13", "26", "52", "104"})
        Me.cboDeferred.Location = New System.Drawing.Point(192, 200)
        Me.cboDeferred.Name = "cboDeferred"
        Me.cboDeferred.Size = New System.Drawing.Size(56, 21)
        Me.cboDeferred.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(268, 203)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "weeks"
        '
        'optWaiver
        '
        Me.optWaiver.BackColor = System.Drawing.Color.Transparent
        Me.optWaiver.Location = New System.Drawing.Point(200, 232)
        Me.optWaiver.Name = "optWaiver"
        Me.optWaiver.Size = New System.Drawing.Size(96, 16)
        Me.optWaiver.TabIndex = 8
        '
        'txtHobbies
        '
        Me.txtHobbies.Location = New System.Drawing.Point(192, 264)
        Me.txtHobbies.MaxLength = 150
        Me.txtHobbies.Name = "txtHobbies"
        Me.txtHobbies.Size = New System.Drawing.Size(370, 20)
        Me.txtHobbies.TabIndex = 9
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optGura)
        Me.GroupBox1.Controls.Add(Me.numCover)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.optWaiver)
        Me.GroupBox1.Controls.Add(Me.txtHobbies)
        Me.GroupBox1.Controls.Add(Me.cboDeferred)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.matMaterialFacts)
        Me.GroupBox1.Controls.Add(Me.btnPHICalc)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.cboBasis)
        Me.GroupBox1.Controls.Add(Me.PanelGuar)
        Me.GroupBox1.Controls.Add(Me.PanelIncreasing)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(592, 352)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'PanelGuar
        '
        Me.PanelGuar.Controls.Add(Me.optPremiumIncrease)
        Me.PanelGuar.Controls.Add(Me.Label19)
        Me.PanelGuar.Enabled = False
        Me.PanelGuar.Location = New System.Drawing.Point(40, 152)
        Me.PanelGuar.Name = "PanelGuar"
        Me.PanelGuar.Size = New System.Drawing.Size(499, 32)
        Me.PanelGuar.TabIndex = 5
        Me.PanelGuar.Visible = False
        '
        'optPremiumIncrease
        '
        Me.optPremiumIncrease.BackColor = System.Drawing.Color.Transparent
        Me.optPremiumIncrease.Location = New System.Drawing.Point(368, 0)
        Me.optPremiumIncrease.Name = "optPremiumIncrease"
        Me.optPremiumIncrease.Size = New System.Drawing.Size(96, 16)
        Me.optPremiumIncrease.TabIndex = 0
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(0, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(344, 24)
        Me.Label19.TabIndex = 25
        Me.Label19.Text = "If NO to certainty of premium do you understand that premiums may increase when t" & _
            "hey are reviewed? "
        '
        'chkPHIRequired
        '
        Me.chkPHIRequired.Location = New System.Drawing.Point(8, 0)
        Me.chkPHIRequired.Name = "chkPHIRequired"
        Me.chkPHIRequired.Size = New System.Drawing.Size(104, 16)
        Me.chkPHIRequired.TabIndex = 0
        Me.chkPHIRequired.Text = "PHI is required "
        '
        'PHI
        '
        Me.Controls.Add(Me.chkPHIRequired)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "PHI"
        Me.Size = New System.Drawing.Size(616, 368)
        Me.PanelIncreasing.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanelGuar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelGuar As System.Windows.Forms.Panel
    Friend WithEvents optPremiumIncrease As crm.OptionYesNo
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents PanelIncreasing As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents optGura As crm.OptionYesNo
    Friend WithEvents cboBasis As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnPHICalc As System.Windows.Forms.Button
    Friend WithEvents cboIncrease As System.Windows.Forms.ComboBox
    Friend WithEvents cboDeferred As System.Windows.Forms.ComboBox
    Friend WithEvents optWaiver As crm.OptionYesNo
    Friend WithEvents txtHobbies As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkPHIRequired As System.Windows.Forms.CheckBox
    Friend WithEvents matMaterialFacts As crm.MaterialFacts
    Friend WithEvents numCover As crm.NumberBox

End Class
