<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogWait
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
        Me.DisplayText = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'DisplayText
        '
        Me.DisplayText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DisplayText.Location = New System.Drawing.Point(0, 0)
        Me.DisplayText.Name = "DisplayText"
        Me.DisplayText.Size = New System.Drawing.Size(324, 62)
        Me.DisplayText.TabIndex = 0
        Me.DisplayText.Text = "Please wait"
        Me.DisplayText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DialogWait
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 62)
        Me.ControlBox = False
        Me.Controls.Add(Me.DisplayText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "DialogWait"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reports"
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents DisplayText As System.Windows.Forms.Label

End Class
