<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TermCICShared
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
        Me.Label24 = New System.Windows.Forms.Label
        Me.PanelIncreasing = New System.Windows.Forms.Panel
        Me.cboIncrease = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.optTerminalIllness = New OptionYesNo
        Me.optWaiver = New OptionYesNo
        Me.optGura = New OptionYesNo
        Me.Label23 = New System.Windows.Forms.Label
        Me.cboBasis = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboProtectWhat = New System.Windows.Forms.ComboBox
        Me.cboProtectFor = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnTermCalc = New System.Windows.Forms.Button
        Me.PanelGuar = New System.Windows.Forms.Panel
        Me.optPremiumIncrease = New OptionYesNo
        Me.Label19 = New System.Windows.Forms.Label
        Me.numTermCover = New NumberBox
        Me.numTermTerm = New NumberBox
        Me.PanelIncreasing.SuspendLayout()
        Me.PanelGuar.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(280, 75)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 16)
        Me.Label24.TabIndex = 5
        Me.Label24.Text = "Years"
        '
        'PanelIncreasing
        '
        Me.PanelIncreasing.Controls.Add(Me.cboIncrease)
        Me.PanelIncreasing.Controls.Add(Me.Label16)
        Me.PanelIncreasing.Enabled = False
        Me.PanelIncreasing.Location = New System.Drawing.Point(24, 120)
        Me.PanelIncreasing.Name = "PanelIncreasing"
        Me.PanelIncreasing.Size = New System.Drawing.Size(424, 32)
        Me.PanelIncreasing.TabIndex = 7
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
        'optTerminalIllness
        '
        Me.optTerminalIllness.BackColor = System.Drawing.Color.Transparent
        Me.optTerminalIllness.Location = New System.Drawing.Point(216, 264)
        Me.optTerminalIllness.Name = "optTerminalIllness"
        Me.optTerminalIllness.Size = New System.Drawing.Size(96, 16)
        Me.optTerminalIllness.TabIndex = 11
        '
        'optWaiver
        '
        Me.optWaiver.BackColor = System.Drawing.Color.Transparent
        Me.optWaiver.Location = New System.Drawing.Point(216, 240)
        Me.optWaiver.Name = "optWaiver"
        Me.optWaiver.Size = New System.Drawing.Size(96, 16)
        Me.optWaiver.TabIndex = 10
        '
        'optGura
        '
        Me.optGura.BackColor = System.Drawing.Color.Transparent
        Me.optGura.Location = New System.Drawing.Point(350, 168)
        Me.optGura.Name = "optGura"
        Me.optGura.Size = New System.Drawing.Size(96, 16)
        Me.optGura.TabIndex = 8
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(0, 72)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(184, 16)
        Me.Label23.TabIndex = 64
        Me.Label23.Text = "Over what period is cover required? "
        '
        'cboBasis
        '
        Me.cboBasis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBasis.Items.AddRange(New Object() {"Level", "Decreasing", "Increasing"})
        Me.cboBasis.Location = New System.Drawing.Point(200, 96)
        Me.cboBasis.Name = "cboBasis"
        Me.cboBasis.Size = New System.Drawing.Size(120, 21)
        Me.cboBasis.TabIndex = 6
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(0, 264)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(216, 16)
        Me.Label21.TabIndex = 58
        Me.Label21.Text = "Do you require Terminal Illness Benefit?"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(0, 240)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(216, 16)
        Me.Label20.TabIndex = 57
        Me.Label20.Text = "Do you require Waiver of Premium?"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(0, 160)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(344, 32)
        Me.Label18.TabIndex = 56
        Me.Label18.Text = "Do you want the certainty of knowing the cost of cover does not change throughout " & _
            "the term? (Guaranteed Premiums)"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(0, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(152, 16)
        Me.Label11.TabIndex = 54
        Me.Label11.Text = "What basis of cover?"
        '
        'cboProtectWhat
        '
        Me.cboProtectWhat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProtectWhat.Items.AddRange(New Object() {"Mortgage / Loans", "Family", "Spouse / Other"})
        Me.cboProtectWhat.Location = New System.Drawing.Point(200, 24)
        Me.cboProtectWhat.Name = "cboProtectWhat"
        Me.cboProtectWhat.Size = New System.Drawing.Size(112, 21)
        Me.cboProtectWhat.TabIndex = 1
        '
        'cboProtectFor
        '
        Me.cboProtectFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProtectFor.Items.AddRange(New Object() {"1st App", "2nd App", "Joint"})
        Me.cboProtectFor.Location = New System.Drawing.Point(200, 0)
        Me.cboProtectFor.Name = "cboProtectFor"
        Me.cboProtectFor.Size = New System.Drawing.Size(112, 21)
        Me.cboProtectFor.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(0, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(216, 16)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "What level of cover would be required £"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(0, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(216, 16)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "What is the cover required to protect? "
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(0, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(216, 16)
        Me.Label12.TabIndex = 47
        Me.Label12.Text = "Who is the protection for?"
        '
        'btnTermCalc
        '
        Me.btnTermCalc.Location = New System.Drawing.Point(352, 48)
        Me.btnTermCalc.Name = "btnTermCalc"
        Me.btnTermCalc.Size = New System.Drawing.Size(72, 24)
        Me.btnTermCalc.TabIndex = 3
        Me.btnTermCalc.Text = "Calculate"
        Me.btnTermCalc.Visible = False
        '
        'PanelGuar
        '
        Me.PanelGuar.Controls.Add(Me.optPremiumIncrease)
        Me.PanelGuar.Controls.Add(Me.Label19)
        Me.PanelGuar.Location = New System.Drawing.Point(20, 193)
        Me.PanelGuar.Name = "PanelGuar"
        Me.PanelGuar.Size = New System.Drawing.Size(505, 37)
        Me.PanelGuar.TabIndex = 9
        '
        'optPremiumIncrease
        '
        Me.optPremiumIncrease.BackColor = System.Drawing.Color.Transparent
        Me.optPremiumIncrease.Location = New System.Drawing.Point(356, 4)
        Me.optPremiumIncrease.Name = "optPremiumIncrease"
        Me.optPremiumIncrease.Size = New System.Drawing.Size(106, 16)
        Me.optPremiumIncrease.TabIndex = 0
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 4)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(337, 32)
        Me.Label19.TabIndex = 25
        Me.Label19.Text = "If NO to certainty of premium do you understand that premiums may increase when t" & _
            "hey are reviewed? "
        '
        'numTermCover
        '
        Me.numTermCover.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numTermCover.Location = New System.Drawing.Point(200, 48)
        Me.numTermCover.MaxLength = 8
        Me.numTermCover.Name = "numTermCover"
        Me.numTermCover.Readonly = False
        Me.numTermCover.Size = New System.Drawing.Size(120, 20)
        Me.numTermCover.TabIndex = 2
        Me.numTermCover.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTermCover.Value = Nothing
        '
        'numTermTerm
        '
        Me.numTermTerm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numTermTerm.Location = New System.Drawing.Point(200, 72)
        Me.numTermTerm.LostFocusFormat = "###0"
        Me.numTermTerm.MaxLength = 2
        Me.numTermTerm.Name = "numTermTerm"
        Me.numTermTerm.Readonly = False
        Me.numTermTerm.Size = New System.Drawing.Size(56, 20)
        Me.numTermTerm.TabIndex = 4
        Me.numTermTerm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTermTerm.Value = Nothing
        '
        'TermCICShared
        '
        Me.Controls.Add(Me.numTermTerm)
        Me.Controls.Add(Me.numTermCover)
        Me.Controls.Add(Me.PanelGuar)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.PanelIncreasing)
        Me.Controls.Add(Me.optTerminalIllness)
        Me.Controls.Add(Me.optWaiver)
        Me.Controls.Add(Me.optGura)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.cboBasis)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cboProtectWhat)
        Me.Controls.Add(Me.cboProtectFor)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.btnTermCalc)
        Me.Name = "TermCICShared"
        Me.Size = New System.Drawing.Size(544, 288)
        Me.PanelIncreasing.ResumeLayout(False)
        Me.PanelGuar.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents PanelIncreasing As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents optGura As OptionYesNo
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cboBasis As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnTermCalc As System.Windows.Forms.Button
    Friend WithEvents cboProtectWhat As System.Windows.Forms.ComboBox
    Friend WithEvents cboProtectFor As System.Windows.Forms.ComboBox
    Friend WithEvents cboIncrease As System.Windows.Forms.ComboBox
    Friend WithEvents optTerminalIllness As OptionYesNo
    Friend WithEvents optWaiver As OptionYesNo
    Friend WithEvents PanelGuar As System.Windows.Forms.Panel
    Friend WithEvents optPremiumIncrease As OptionYesNo
    Friend WithEvents numTermCover As NumberBox
    Friend WithEvents numTermTerm As NumberBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
End Class
