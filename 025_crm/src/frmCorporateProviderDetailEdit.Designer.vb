<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCorporateProviderDetailEdit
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
        Me.EditStrip = New crm.ViewEditStrip
        Me.ProviderDetailEdit = New crm.ViewCorporateProviderDetailEdit
        Me.SuspendLayout()
        '
        'EditStrip
        '
        Me.EditStrip.CancelEnabled = True
        Me.EditStrip.DeleteEnabled = False
        Me.EditStrip.DeleteVisible = False
        Me.EditStrip.EditEnabled = False
        Me.EditStrip.EditMode = True
        Me.EditStrip.EditVisible = False
        Me.EditStrip.Location = New System.Drawing.Point(-164, 201)
        Me.EditStrip.Name = "EditStrip"
        Me.EditStrip.NewEnabled = False
        Me.EditStrip.NewVisible = False
        Me.EditStrip.SaveCancelVisible = True
        Me.EditStrip.SaveEnabled = False
        Me.EditStrip.Size = New System.Drawing.Size(275, 23)
        Me.EditStrip.TabIndex = 1
        '
        'ProviderDetailEdit
        '
        Me.ProviderDetailEdit.EditMode = False
        Me.ProviderDetailEdit.Location = New System.Drawing.Point(2, 6)
        Me.ProviderDetailEdit.Name = "ProviderDetailEdit"
        Me.ProviderDetailEdit.Size = New System.Drawing.Size(329, 183)
        Me.ProviderDetailEdit.TabIndex = 0
        '
        'frmCorporateProviderDetailEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(345, 237)
        Me.ControlBox = False
        Me.Controls.Add(Me.EditStrip)
        Me.Controls.Add(Me.ProviderDetailEdit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCorporateProviderDetailEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Provider"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ProviderDetailEdit As crm.ViewCorporateProviderDetailEdit
    Friend WithEvents EditStrip As crm.ViewEditStrip
End Class
