<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSelect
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
        Me.BClose = New System.Windows.Forms.Button
        Me.Bok = New System.Windows.Forms.Button
        Me.ListBox = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'BClose
        '
        Me.BClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BClose.Location = New System.Drawing.Point(215, 287)
        Me.BClose.Name = "BClose"
        Me.BClose.Size = New System.Drawing.Size(75, 23)
        Me.BClose.TabIndex = 0
        Me.BClose.Text = "Close"
        Me.BClose.UseVisualStyleBackColor = True
        '
        'Bok
        '
        Me.Bok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Bok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Bok.Location = New System.Drawing.Point(12, 287)
        Me.Bok.Name = "Bok"
        Me.Bok.Size = New System.Drawing.Size(75, 23)
        Me.Bok.TabIndex = 1
        Me.Bok.Text = "OK"
        Me.Bok.UseVisualStyleBackColor = True
        '
        'ListBox
        '
        Me.ListBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox.FormattingEnabled = True
        Me.ListBox.ItemHeight = 18
        Me.ListBox.Location = New System.Drawing.Point(12, 13)
        Me.ListBox.Name = "ListBox"
        Me.ListBox.Size = New System.Drawing.Size(278, 256)
        Me.ListBox.TabIndex = 2
        '
        'FrmSelect
        '
        Me.AcceptButton = Me.Bok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(302, 320)
        Me.Controls.Add(Me.ListBox)
        Me.Controls.Add(Me.Bok)
        Me.Controls.Add(Me.BClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSelect"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BClose As System.Windows.Forms.Button
    Friend WithEvents Bok As System.Windows.Forms.Button
    Public WithEvents ListBox As System.Windows.Forms.ListBox
End Class
