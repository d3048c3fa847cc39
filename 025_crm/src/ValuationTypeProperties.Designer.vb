<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ValuationTypeProperties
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.PropertyValueFromTextBox = New System.Windows.Forms.TextBox
        Me.PropertyValueToTextBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ClientFeeTextBox = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.InstructionFeeTextBox = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.FeeTypeComboBox = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Property  Value From"
        '
        'PropertyValueFromTextBox
        '
        Me.PropertyValueFromTextBox.Location = New System.Drawing.Point(135, 21)
        Me.PropertyValueFromTextBox.Name = "PropertyValueFromTextBox"
        Me.PropertyValueFromTextBox.Size = New System.Drawing.Size(180, 20)
        Me.PropertyValueFromTextBox.TabIndex = 1
        '
        'PropertyValueToTextBox
        '
        Me.PropertyValueToTextBox.Location = New System.Drawing.Point(135, 47)
        Me.PropertyValueToTextBox.Name = "PropertyValueToTextBox"
        Me.PropertyValueToTextBox.Size = New System.Drawing.Size(180, 20)
        Me.PropertyValueToTextBox.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(24, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Property Value To"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(24, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Valuation Fee Type"
        '
        'ClientFeeTextBox
        '
        Me.ClientFeeTextBox.Location = New System.Drawing.Point(135, 100)
        Me.ClientFeeTextBox.Name = "ClientFeeTextBox"
        Me.ClientFeeTextBox.Size = New System.Drawing.Size(180, 20)
        Me.ClientFeeTextBox.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(24, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Client Fee"
        '
        'InstructionFeeTextBox
        '
        Me.InstructionFeeTextBox.Location = New System.Drawing.Point(135, 126)
        Me.InstructionFeeTextBox.Name = "InstructionFeeTextBox"
        Me.InstructionFeeTextBox.Size = New System.Drawing.Size(180, 20)
        Me.InstructionFeeTextBox.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Intruction Fee"
        '
        'FeeTypeComboBox
        '
        Me.FeeTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FeeTypeComboBox.FormattingEnabled = True
        Me.FeeTypeComboBox.Items.AddRange(New Object() {"Flat Fee", "Percentage"})
        Me.FeeTypeComboBox.Location = New System.Drawing.Point(135, 73)
        Me.FeeTypeComboBox.Name = "FeeTypeComboBox"
        Me.FeeTypeComboBox.Size = New System.Drawing.Size(121, 21)
        Me.FeeTypeComboBox.TabIndex = 10
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.Location = New System.Drawing.Point(159, 166)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(240, 166)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 12
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ValuationTypeProperties
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(336, 212)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.FeeTypeComboBox)
        Me.Controls.Add(Me.InstructionFeeTextBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ClientFeeTextBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PropertyValueToTextBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PropertyValueFromTextBox)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ValuationTypeProperties"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Valuation Type Properties"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Private WithEvents PropertyValueFromTextBox As System.Windows.Forms.TextBox
    Private WithEvents PropertyValueToTextBox As System.Windows.Forms.TextBox
    Private WithEvents ClientFeeTextBox As System.Windows.Forms.TextBox
    Private WithEvents InstructionFeeTextBox As System.Windows.Forms.TextBox
    Private WithEvents FeeTypeComboBox As System.Windows.Forms.ComboBox
End Class
