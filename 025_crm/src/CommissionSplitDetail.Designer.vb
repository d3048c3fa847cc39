<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CommissionSplitDetail
    Inherits System.Windows.Forms.UserControl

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
        Me.ComboBoxType = New System.Windows.Forms.ComboBox()
        Me.ComboBoxSplitType = New System.Windows.Forms.ComboBox()
        Me.lblNetWorktotal = New System.Windows.Forms.Label()
        Me.TextboxFee = New crm.NumberBox()
        Me.TextboxPercentage = New crm.NumberBox()
        Me.LabelCommsNetwork = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LabelAmount = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ComboBoxType
        '
        Me.ComboBoxType.FormattingEnabled = True
        Me.ComboBoxType.Items.AddRange(New Object() {"", "Network", "Packager"})
        Me.ComboBoxType.Location = New System.Drawing.Point(3, 2)
        Me.ComboBoxType.Name = "ComboBoxType"
        Me.ComboBoxType.Size = New System.Drawing.Size(158, 21)
        Me.ComboBoxType.TabIndex = 0
        '
        'ComboBoxSplitType
        '
        Me.ComboBoxSplitType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSplitType.Enabled = False
        Me.ComboBoxSplitType.FormattingEnabled = True
        Me.ComboBoxSplitType.Items.AddRange(New Object() {"Gross Fee", "Loan Amount", "After above deduction"})
        Me.ComboBoxSplitType.Location = New System.Drawing.Point(370, 2)
        Me.ComboBoxSplitType.Name = "ComboBoxSplitType"
        Me.ComboBoxSplitType.Size = New System.Drawing.Size(140, 21)
        Me.ComboBoxSplitType.TabIndex = 3
        '
        'lblNetWorktotal
        '
        Me.lblNetWorktotal.Location = New System.Drawing.Point(335, 5)
        Me.lblNetWorktotal.Name = "lblNetWorktotal"
        Me.lblNetWorktotal.Size = New System.Drawing.Size(88, 16)
        Me.lblNetWorktotal.TabIndex = 40
        Me.lblNetWorktotal.Text = "% of"
        '
        'TextboxFee
        '
        Me.TextboxFee.DecimalPlaces = 2
        Me.TextboxFee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextboxFee.Location = New System.Drawing.Point(193, 2)
        Me.TextboxFee.MaxLength = 9
        Me.TextboxFee.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TextboxFee.Name = "TextboxFee"
        Me.TextboxFee.Readonly = False
        Me.TextboxFee.Size = New System.Drawing.Size(56, 20)
        Me.TextboxFee.TabIndex = 1
        Me.TextboxFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextboxFee.Value = Nothing
        '
        'TextboxPercentage
        '
        Me.TextboxPercentage.DecimalPlaces = 2
        Me.TextboxPercentage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextboxPercentage.Location = New System.Drawing.Point(273, 3)
        Me.TextboxPercentage.MaxLength = 5
        Me.TextboxPercentage.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TextboxPercentage.Name = "TextboxPercentage"
        Me.TextboxPercentage.Readonly = False
        Me.TextboxPercentage.Size = New System.Drawing.Size(56, 20)
        Me.TextboxPercentage.TabIndex = 2
        Me.TextboxPercentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextboxPercentage.Value = Nothing
        '
        'LabelCommsNetwork
        '
        Me.LabelCommsNetwork.Location = New System.Drawing.Point(167, 2)
        Me.LabelCommsNetwork.Name = "LabelCommsNetwork"
        Me.LabelCommsNetwork.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCommsNetwork.Size = New System.Drawing.Size(20, 16)
        Me.LabelCommsNetwork.TabIndex = 37
        Me.LabelCommsNetwork.Text = "£"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(255, 3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 16)
        Me.Label11.TabIndex = 41
        Me.Label11.Text = "+"
        '
        'LabelAmount
        '
        Me.LabelAmount.AutoSize = True
        Me.LabelAmount.Location = New System.Drawing.Point(516, 3)
        Me.LabelAmount.Name = "LabelAmount"
        Me.LabelAmount.Size = New System.Drawing.Size(25, 13)
        Me.LabelAmount.TabIndex = 44
        Me.LabelAmount.Text = "(£0)"
        '
        'CommissionSplitDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LabelAmount)
        Me.Controls.Add(Me.ComboBoxType)
        Me.Controls.Add(Me.ComboBoxSplitType)
        Me.Controls.Add(Me.lblNetWorktotal)
        Me.Controls.Add(Me.TextboxFee)
        Me.Controls.Add(Me.TextboxPercentage)
        Me.Controls.Add(Me.LabelCommsNetwork)
        Me.Controls.Add(Me.Label11)
        Me.Name = "CommissionSplitDetail"
        Me.Size = New System.Drawing.Size(631, 26)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBoxType As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxSplitType As System.Windows.Forms.ComboBox
    Friend WithEvents lblNetWorktotal As System.Windows.Forms.Label
    Friend WithEvents LabelCommsNetwork As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LabelAmount As System.Windows.Forms.Label
    Friend WithEvents TextboxFee As crm.NumberBox
    Friend WithEvents TextboxPercentage As crm.NumberBox
End Class
