<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class eNBSAddress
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Address1 = New crm.Address
        Me.SuspendLayout()
        '
        'Address1
        '
        Me.Address1.Applicant = crmDBA.Applicant.App1
        Me.Address1.Location = New System.Drawing.Point(3, 3)
        Me.Address1.Name = "Address1"
        Me.Address1.PostCode = ""
        Me.Address1.Size = New System.Drawing.Size(217, 167)
        Me.Address1.TabIndex = 0
        Me.Address1.Title = "Address"
        '
        'eNBSAddress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Address1)
        Me.Name = "eNBSAddress"
        Me.Size = New System.Drawing.Size(220, 163)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Address1 As Address

End Class
