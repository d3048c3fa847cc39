<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddressList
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
        Me.Addresses = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Addresses
        '
        Me.Addresses.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Addresses.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Addresses.FormattingEnabled = True
        Me.Addresses.Location = New System.Drawing.Point(0, 0)
        Me.Addresses.Name = "Addresses"
        Me.Addresses.Size = New System.Drawing.Size(209, 21)
        Me.Addresses.TabIndex = 16
        '
        'AddressList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Addresses)
        Me.Name = "AddressList"
        Me.Size = New System.Drawing.Size(209, 22)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Addresses As System.Windows.Forms.ComboBox

End Class
