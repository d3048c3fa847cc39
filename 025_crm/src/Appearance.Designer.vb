<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Appearance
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Appearance))
        Me.Setting = New System.Windows.Forms.Label()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.ComboBoxSettings = New System.Windows.Forms.ComboBox()
        Me.RgbColourPicker1 = New RGBColourPicker()
        Me.SuspendLayout()
        '
        'Setting
        '
        Me.Setting.AutoSize = True
        Me.Setting.Location = New System.Drawing.Point(12, 223)
        Me.Setting.Name = "Setting"
        Me.Setting.Size = New System.Drawing.Size(40, 13)
        Me.Setting.TabIndex = 2
        Me.Setting.Text = "Setting"
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(385, 218)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(73, 23)
        Me.ButtonClose.TabIndex = 4
        Me.ButtonClose.Text = "Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'ComboBoxSettings
        '
        Me.ComboBoxSettings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSettings.FormattingEnabled = True
        Me.ComboBoxSettings.Location = New System.Drawing.Point(72, 220)
        Me.ComboBoxSettings.Name = "ComboBoxSettings"
        Me.ComboBoxSettings.Size = New System.Drawing.Size(191, 21)
        Me.ComboBoxSettings.TabIndex = 6
        '
        'RgbColourPicker1
        '
        Me.RgbColourPicker1.Colour = System.Drawing.Color.Empty
        Me.RgbColourPicker1.Description = Nothing
        Me.RgbColourPicker1.Location = New System.Drawing.Point(3, 3)
        Me.RgbColourPicker1.Name = "RgbColourPicker1"
        Me.RgbColourPicker1.ReadOnly = False
        Me.RgbColourPicker1.Size = New System.Drawing.Size(480, 205)
        Me.RgbColourPicker1.TabIndex = 5
        '
        'frmAppearance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(487, 249)
        Me.Controls.Add(Me.ComboBoxSettings)
        Me.Controls.Add(Me.RgbColourPicker1)
        Me.Controls.Add(Me.Setting)
        Me.Controls.Add(Me.ButtonClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAppearance"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Appearance"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Setting As System.Windows.Forms.Label
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ComboBoxSettings As System.Windows.Forms.ComboBox
    Friend WithEvents RgbColourPicker1 As crm.RGBColourPicker
End Class
