<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PMI
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtTermCover As System.Windows.Forms.TextBox
    Friend WithEvents cboFor As System.Windows.Forms.ComboBox
    Friend WithEvents matFacts As crm.MaterialFacts
    Friend WithEvents optWaiver As crm.OptionYesNo
    Friend WithEvents optExcess As crm.OptionYesNo
    Friend WithEvents cboFreq As System.Windows.Forms.ComboBox
    Friend WithEvents PanelExcess As System.Windows.Forms.Panel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cboFor = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.cboFreq = New System.Windows.Forms.ComboBox
        Me.PanelExcess = New System.Windows.Forms.Panel
        Me.txtTermCover = New System.Windows.Forms.TextBox
        Me.optExcess = New crm.OptionYesNo
        Me.optWaiver = New crm.OptionYesNo
        Me.matFacts = New crm.MaterialFacts
        Me.PanelExcess.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboFor
        '
        Me.cboFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFor.Items.AddRange(New Object() {"1st App", "2nd App", "Joint", "Family"})
        Me.cboFor.Location = New System.Drawing.Point(224, 8)
        Me.cboFor.Name = "cboFor"
        Me.cboFor.Size = New System.Drawing.Size(112, 21)
        Me.cboFor.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(152, 16)
        Me.Label12.TabIndex = 52
        Me.Label12.Text = "Who is the protection for?"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(224, 16)
        Me.Label1.TabIndex = 55
        Me.Label1.Text = "Frequency of premium required"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(216, 16)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Are you prepared to accept an excess?"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(216, 16)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "If Yes specify client requirements:"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 56)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(216, 16)
        Me.Label20.TabIndex = 69
        Me.Label20.Text = "Do you require Waiver of Premium?"
        '
        'cboFreq
        '
        Me.cboFreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFreq.Items.AddRange(New Object() {"Annual", "Monthly", ""})
        Me.cboFreq.Location = New System.Drawing.Point(224, 32)
        Me.cboFreq.Name = "cboFreq"
        Me.cboFreq.Size = New System.Drawing.Size(112, 21)
        Me.cboFreq.TabIndex = 1
        '
        'PanelExcess
        '
        Me.PanelExcess.Controls.Add(Me.txtTermCover)
        Me.PanelExcess.Controls.Add(Me.Label5)
        Me.PanelExcess.Enabled = False
        Me.PanelExcess.Location = New System.Drawing.Point(24, 104)
        Me.PanelExcess.Name = "PanelExcess"
        Me.PanelExcess.Size = New System.Drawing.Size(424, 72)
        Me.PanelExcess.TabIndex = 4
        Me.PanelExcess.Visible = False
        '
        'txtTermCover
        '
        Me.txtTermCover.Location = New System.Drawing.Point(0, 24)
        Me.txtTermCover.MaxLength = 200
        Me.txtTermCover.Multiline = True
        Me.txtTermCover.Name = "txtTermCover"
        Me.txtTermCover.Size = New System.Drawing.Size(392, 40)
        Me.txtTermCover.TabIndex = 0
        '
        'optExcess
        '
        Me.optExcess.BackColor = System.Drawing.Color.Transparent
        Me.optExcess.Location = New System.Drawing.Point(224, 80)
        Me.optExcess.Name = "optExcess"
        Me.optExcess.Size = New System.Drawing.Size(96, 16)
        Me.optExcess.TabIndex = 3
        '
        'optWaiver
        '
        Me.optWaiver.BackColor = System.Drawing.Color.Transparent
        Me.optWaiver.Location = New System.Drawing.Point(224, 56)
        Me.optWaiver.Name = "optWaiver"
        Me.optWaiver.Size = New System.Drawing.Size(96, 16)
        Me.optWaiver.TabIndex = 2
        '
        'matFacts
        '
        Me.matFacts.Location = New System.Drawing.Point(8, 192)
        Me.matFacts.Name = "matFacts"
        Me.matFacts.Size = New System.Drawing.Size(524, 32)
        Me.matFacts.TabIndex = 5
        '
        'PMI
        '
        Me.Controls.Add(Me.PanelExcess)
        Me.Controls.Add(Me.cboFreq)
        Me.Controls.Add(Me.optExcess)
        Me.Controls.Add(Me.optWaiver)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.matFacts)
        Me.Controls.Add(Me.cboFor)
        Me.Controls.Add(Me.Label12)
        Me.Name = "PMI"
        Me.Size = New System.Drawing.Size(560, 320)
        Me.PanelExcess.ResumeLayout(False)
        Me.PanelExcess.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
