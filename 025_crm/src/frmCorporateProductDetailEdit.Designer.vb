<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCorporateProductDetailEdit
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
        Me.ProductDetailEdit = New crm.ViewCorporateProductDetailEdit
        Me.EditStrip = New crm.ViewEditStrip
        Me.SuspendLayout()
        '
        'ProductDetailEdit
        '
        Me.ProductDetailEdit.EditMode = False
        Me.ProductDetailEdit.Location = New System.Drawing.Point(3, 8)
        Me.ProductDetailEdit.Name = "ProductDetailEdit"
        Me.ProductDetailEdit.Size = New System.Drawing.Size(327, 115)
        Me.ProductDetailEdit.TabIndex = 0
        '
        'EditStrip
        '
        Me.EditStrip.CancelEnabled = True
        Me.EditStrip.DeleteEnabled = False
        Me.EditStrip.DeleteVisible = False
        Me.EditStrip.EditEnabled = False
        Me.EditStrip.EditMode = True
        Me.EditStrip.EditVisible = False
        Me.EditStrip.Location = New System.Drawing.Point(-162, 137)
        Me.EditStrip.Name = "EditStrip"
        Me.EditStrip.NewEnabled = False
        Me.EditStrip.NewVisible = False
        Me.EditStrip.SaveCancelVisible = True
        Me.EditStrip.SaveEnabled = False
        Me.EditStrip.Size = New System.Drawing.Size(275, 23)
        Me.EditStrip.TabIndex = 1
        '
        'frmCorporateProductDetailEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(342, 172)
        Me.ControlBox = False
        Me.Controls.Add(Me.EditStrip)
        Me.Controls.Add(Me.ProductDetailEdit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCorporateProductDetailEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Product"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ProductDetailEdit As crm.ViewCorporateProductDetailEdit
    Friend WithEvents EditStrip As crm.ViewEditStrip
End Class
