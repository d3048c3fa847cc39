Namespace FactFindNew
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AssetsOverview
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtCurrentTotalAssets = New System.Windows.Forms.TextBox
        Me.btnAssets = New System.Windows.Forms.Button
        Me.lblCurrent = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtCurrentTotalAssets)
        Me.GroupBox1.Controls.Add(Me.btnAssets)
        Me.GroupBox1.Controls.Add(Me.lblCurrent)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(453, 62)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Assets Overview"
        '
        'txtCurrentTotalAssets
        '
        Me.txtCurrentTotalAssets.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCurrentTotalAssets.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtCurrentTotalAssets.Location = New System.Drawing.Point(209, 26)
        Me.txtCurrentTotalAssets.Name = "txtCurrentTotalAssets"
        Me.txtCurrentTotalAssets.ReadOnly = True
        Me.txtCurrentTotalAssets.Size = New System.Drawing.Size(100, 20)
        Me.txtCurrentTotalAssets.TabIndex = 2
        '
        'btnAssets
        '
        Me.btnAssets.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAssets.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAssets.Location = New System.Drawing.Point(344, 24)
        Me.btnAssets.Name = "btnAssets"
        Me.btnAssets.Size = New System.Drawing.Size(75, 23)
        Me.btnAssets.TabIndex = 1
        Me.btnAssets.Text = "Assets"
        Me.btnAssets.UseVisualStyleBackColor = True
        '
        'lblCurrent
        '
        Me.lblCurrent.AutoSize = True
        Me.lblCurrent.Location = New System.Drawing.Point(22, 29)
        Me.lblCurrent.Name = "lblCurrent"
        Me.lblCurrent.Size = New System.Drawing.Size(41, 13)
        Me.lblCurrent.TabIndex = 0
        Me.lblCurrent.Text = "Current"
        Me.lblCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AssetsOverview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "AssetsOverview"
        Me.Size = New System.Drawing.Size(456, 62)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCurrentTotalAssets As System.Windows.Forms.TextBox
    Friend WithEvents btnAssets As System.Windows.Forms.Button
    Friend WithEvents lblCurrent As System.Windows.Forms.Label

End Class
End Namespace
