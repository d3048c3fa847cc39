<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewCorporateProductDetailEdit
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
        Me.cbxActive = New System.Windows.Forms.CheckBox()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbxGIProduct = New System.Windows.Forms.CheckBox()
        Me.cbxRepaymentType = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'cbxActive
        '
        Me.cbxActive.Enabled = False
        Me.cbxActive.Location = New System.Drawing.Point(262, 92)
        Me.cbxActive.Name = "cbxActive"
        Me.cbxActive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cbxActive.Size = New System.Drawing.Size(60, 24)
        Me.cbxActive.TabIndex = 6
        Me.cbxActive.Text = "Active"
        Me.cbxActive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxActive.UseVisualStyleBackColor = True
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(122, 3)
        Me.txtDescription.MaxLength = 64
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ReadOnly = True
        Me.txtDescription.Size = New System.Drawing.Size(200, 20)
        Me.txtDescription.TabIndex = 1
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(122, 36)
        Me.txtCode.MaxLength = 20
        Me.txtCode.Name = "txtCode"
        Me.txtCode.ReadOnly = True
        Me.txtCode.Size = New System.Drawing.Size(200, 20)
        Me.txtCode.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(0, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Product Description"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(0, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Product Code"
        '
        'cbxGIProduct
        '
        Me.cbxGIProduct.Enabled = False
        Me.cbxGIProduct.Location = New System.Drawing.Point(0, 62)
        Me.cbxGIProduct.Name = "cbxGIProduct"
        Me.cbxGIProduct.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cbxGIProduct.Size = New System.Drawing.Size(136, 24)
        Me.cbxGIProduct.TabIndex = 4
        Me.cbxGIProduct.Text = "GI Product"
        Me.cbxGIProduct.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxGIProduct.UseVisualStyleBackColor = True
        '
        'cbxRepaymentType
        '
        Me.cbxRepaymentType.Enabled = False
        Me.cbxRepaymentType.Location = New System.Drawing.Point(0, 92)
        Me.cbxRepaymentType.Name = "cbxRepaymentType"
        Me.cbxRepaymentType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cbxRepaymentType.Size = New System.Drawing.Size(136, 24)
        Me.cbxRepaymentType.TabIndex = 5
        Me.cbxRepaymentType.Text = "Repayment Type"
        Me.cbxRepaymentType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxRepaymentType.UseVisualStyleBackColor = True
        '
        'ViewCorporateProductDetailEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.cbxRepaymentType)
        Me.Controls.Add(Me.cbxGIProduct)
        Me.Controls.Add(Me.cbxActive)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Name = "ViewCorporateProductDetailEdit"
        Me.Size = New System.Drawing.Size(330, 114)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents cbxActive As System.Windows.Forms.CheckBox
    Private WithEvents txtDescription As System.Windows.Forms.TextBox
    Private WithEvents txtCode As System.Windows.Forms.TextBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbxGIProduct As System.Windows.Forms.CheckBox
    Friend WithEvents cbxRepaymentType As System.Windows.Forms.CheckBox

End Class
