Namespace CorporateProductDetail.TelbeRel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControl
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
        Me.components = New System.ComponentModel.Container
        Me.LabelCorporateProductCode = New System.Windows.Forms.Label
        Me.ComboBoxCorporateProductCode = New System.Windows.Forms.ComboBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelCorporateProductCode
        '
        Me.LabelCorporateProductCode.AutoSize = True
        Me.LabelCorporateProductCode.Location = New System.Drawing.Point(-3, 5)
        Me.LabelCorporateProductCode.Name = "LabelCorporateProductCode"
        Me.LabelCorporateProductCode.Size = New System.Drawing.Size(71, 13)
        Me.LabelCorporateProductCode.TabIndex = 32
        Me.LabelCorporateProductCode.Text = "Product Type"
        '
        'ComboBoxCorporateProductCode
        '
        Me.ComboBoxCorporateProductCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCorporateProductCode.FormattingEnabled = True
        Me.ComboBoxCorporateProductCode.Location = New System.Drawing.Point(74, 2)
        Me.ComboBoxCorporateProductCode.Name = "ComboBoxCorporateProductCode"
        Me.ComboBoxCorporateProductCode.Size = New System.Drawing.Size(323, 21)
        Me.ComboBoxCorporateProductCode.TabIndex = 0
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ErrorProvider1.ContainerControl = Me
        '
        'UserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LabelCorporateProductCode)
        Me.Controls.Add(Me.ComboBoxCorporateProductCode)
        Me.Name = "UserControl"
        Me.Size = New System.Drawing.Size(430, 26)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelCorporateProductCode As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCorporateProductCode As System.Windows.Forms.ComboBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider

End Class
End Namespace
