<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewSourcingSystemProviderDetailEdit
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
        Me.cboSourcingSystem = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtProviderDescription = New System.Windows.Forms.TextBox()
        Me.txtProviderCode = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'cboSourcingSystem
        '
        Me.cboSourcingSystem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSourcingSystem.Enabled = False
        Me.cboSourcingSystem.FormattingEnabled = True
        Me.cboSourcingSystem.Location = New System.Drawing.Point(126, 1)
        Me.cboSourcingSystem.Name = "cboSourcingSystem"
        Me.cboSourcingSystem.Size = New System.Drawing.Size(200, 21)
        Me.cboSourcingSystem.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Sourcing System"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Provider Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Provider ID"
        '
        'txtProviderDescription
        '
        Me.txtProviderDescription.Location = New System.Drawing.Point(126, 32)
        Me.txtProviderDescription.MaxLength = 64
        Me.txtProviderDescription.Name = "txtProviderDescription"
        Me.txtProviderDescription.ReadOnly = True
        Me.txtProviderDescription.Size = New System.Drawing.Size(200, 20)
        Me.txtProviderDescription.TabIndex = 3
        '
        'txtProviderCode
        '
        Me.txtProviderCode.Location = New System.Drawing.Point(126, 63)
        Me.txtProviderCode.MaxLength = 20
        Me.txtProviderCode.Name = "txtProviderCode"
        Me.txtProviderCode.ReadOnly = True
        Me.txtProviderCode.Size = New System.Drawing.Size(200, 20)
        Me.txtProviderCode.TabIndex = 5
        '
        'ViewSourcingSystemProviderDetailEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.txtProviderCode)
        Me.Controls.Add(Me.txtProviderDescription)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboSourcingSystem)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ViewSourcingSystemProviderDetailEdit"
        Me.Size = New System.Drawing.Size(330, 89)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboSourcingSystem As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtProviderDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtProviderCode As System.Windows.Forms.TextBox

End Class
