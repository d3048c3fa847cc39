<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Debug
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
        Me.CheckBoxSecond = New System.Windows.Forms.CheckBox
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.CheckBoxClientMode = New System.Windows.Forms.CheckBox
        Me.CheckBoxClientReadOnly = New System.Windows.Forms.CheckBox
        Me.CheckBoxOffline = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'CheckBoxSecond
        '
        Me.CheckBoxSecond.AutoSize = True
        Me.CheckBoxSecond.Location = New System.Drawing.Point(12, 12)
        Me.CheckBoxSecond.Name = "CheckBoxSecond"
        Me.CheckBoxSecond.Size = New System.Drawing.Size(170, 17)
        Me.CheckBoxSecond.TabIndex = 0
        Me.CheckBoxSecond.Text = "GlobalApp.SecondaryInstance"
        Me.CheckBoxSecond.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonClose.Location = New System.Drawing.Point(360, 223)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(75, 23)
        Me.ButtonClose.TabIndex = 1
        Me.ButtonClose.Text = "Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'CheckBoxClientMode
        '
        Me.CheckBoxClientMode.AutoSize = True
        Me.CheckBoxClientMode.Location = New System.Drawing.Point(12, 58)
        Me.CheckBoxClientMode.Name = "CheckBoxClientMode"
        Me.CheckBoxClientMode.Size = New System.Drawing.Size(183, 17)
        Me.CheckBoxClientMode.TabIndex = 2
        Me.CheckBoxClientMode.Text = "GlobalApp.ClientData.ClientMode"
        Me.CheckBoxClientMode.UseVisualStyleBackColor = True
        '
        'CheckBoxClientReadOnly
        '
        Me.CheckBoxClientReadOnly.AutoSize = True
        Me.CheckBoxClientReadOnly.Location = New System.Drawing.Point(12, 35)
        Me.CheckBoxClientReadOnly.Name = "CheckBoxClientReadOnly"
        Me.CheckBoxClientReadOnly.Size = New System.Drawing.Size(203, 17)
        Me.CheckBoxClientReadOnly.TabIndex = 3
        Me.CheckBoxClientReadOnly.Text = "GlobalApp.ClientData.ClientReadOnly" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.CheckBoxClientReadOnly.UseVisualStyleBackColor = True
        '
        'CheckBoxOffline
        '
        Me.CheckBoxOffline.AutoSize = True
        Me.CheckBoxOffline.Location = New System.Drawing.Point(12, 81)
        Me.CheckBoxOffline.Name = "CheckBoxOffline"
        Me.CheckBoxOffline.Size = New System.Drawing.Size(148, 17)
        Me.CheckBoxOffline.TabIndex = 4
        Me.CheckBoxOffline.Text = "GlobalApp.WorkingOffline"
        Me.CheckBoxOffline.UseVisualStyleBackColor = True
        '
        'Debug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(447, 258)
        Me.Controls.Add(Me.CheckBoxOffline)
        Me.Controls.Add(Me.CheckBoxClientReadOnly)
        Me.Controls.Add(Me.CheckBoxClientMode)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.CheckBoxSecond)
        Me.Name = "Debug"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Debug"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBoxSecond As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents CheckBoxClientMode As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxClientReadOnly As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxOffline As System.Windows.Forms.CheckBox
End Class
