Partial Class OptionYesNo
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected WithEvents cboYes As System.Windows.Forms.RadioButton
    Protected WithEvents cboNo As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cboYes = New System.Windows.Forms.RadioButton
        Me.cboNo = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'cboYes
        '
        Me.cboYes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboYes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cboYes.Location = New System.Drawing.Point(0, -3)
        Me.cboYes.Name = "cboYes"
        Me.cboYes.Size = New System.Drawing.Size(48, 24)
        Me.cboYes.TabIndex = 0
        Me.cboYes.Text = _YES
        '
        'cboNo
        '
        Me.cboNo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cboNo.Location = New System.Drawing.Point(56, -3)
        Me.cboNo.Name = "cboNo"
        Me.cboNo.Size = New System.Drawing.Size(48, 24)
        Me.cboNo.TabIndex = 1
        Me.cboNo.Text = _NO
        '
        'OptionYesNo
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.cboNo)
        Me.Controls.Add(Me.cboYes)
        Me.Name = "OptionYesNo"
        Me.Size = New System.Drawing.Size(120, 16)
        Me.ResumeLayout(False)

    End Sub

End Class
