<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewCorporateProviderDetailEdit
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
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.cbxActive = New System.Windows.Forms.CheckBox
        Me.cbxLender = New System.Windows.Forms.CheckBox
        Me.cbxInsurer = New System.Windows.Forms.CheckBox
        Me.cbxPackager = New System.Windows.Forms.CheckBox
        Me.cbxGINetwork = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Corporate Provider Code"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Provider Description"
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(137, 2)
        Me.txtCode.MaxLength = 20
        Me.txtCode.Name = "txtCode"
        Me.txtCode.ReadOnly = True
        Me.txtCode.Size = New System.Drawing.Size(200, 20)
        Me.txtCode.TabIndex = 1
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(137, 32)
        Me.txtDescription.MaxLength = 64
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ReadOnly = True
        Me.txtDescription.Size = New System.Drawing.Size(200, 20)
        Me.txtDescription.TabIndex = 3
        '
        'cbxActive
        '
        Me.cbxActive.Enabled = False
        Me.cbxActive.Location = New System.Drawing.Point(265, 159)
        Me.cbxActive.Name = "cbxActive"
        Me.cbxActive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cbxActive.Size = New System.Drawing.Size(60, 24)
        Me.cbxActive.TabIndex = 8
        Me.cbxActive.Text = "Active"
        Me.cbxActive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxActive.UseVisualStyleBackColor = True
        '
        'cbxLender
        '
        Me.cbxLender.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxLender.Enabled = False
        Me.cbxLender.Location = New System.Drawing.Point(3, 69)
        Me.cbxLender.Name = "cbxLender"
        Me.cbxLender.Size = New System.Drawing.Size(146, 24)
        Me.cbxLender.TabIndex = 4
        Me.cbxLender.Text = "Lender"
        Me.cbxLender.UseVisualStyleBackColor = True
        '
        'cbxInsurer
        '
        Me.cbxInsurer.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxInsurer.Enabled = False
        Me.cbxInsurer.Location = New System.Drawing.Point(3, 129)
        Me.cbxInsurer.Name = "cbxInsurer"
        Me.cbxInsurer.Size = New System.Drawing.Size(146, 24)
        Me.cbxInsurer.TabIndex = 6
        Me.cbxInsurer.Text = "Insurer"
        Me.cbxInsurer.UseVisualStyleBackColor = True
        '
        'cbxPackager
        '
        Me.cbxPackager.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxPackager.Enabled = False
        Me.cbxPackager.Location = New System.Drawing.Point(3, 99)
        Me.cbxPackager.Name = "cbxPackager"
        Me.cbxPackager.Size = New System.Drawing.Size(146, 24)
        Me.cbxPackager.TabIndex = 5
        Me.cbxPackager.Text = "Packager"
        Me.cbxPackager.UseVisualStyleBackColor = True
        '
        'cbxGINetwork
        '
        Me.cbxGINetwork.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxGINetwork.Enabled = False
        Me.cbxGINetwork.Location = New System.Drawing.Point(3, 159)
        Me.cbxGINetwork.Name = "cbxGINetwork"
        Me.cbxGINetwork.Size = New System.Drawing.Size(146, 24)
        Me.cbxGINetwork.TabIndex = 7
        Me.cbxGINetwork.Text = "GI Network"
        Me.cbxGINetwork.UseVisualStyleBackColor = True
        '
        'ViewCorporateProviderDetailEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.cbxGINetwork)
        Me.Controls.Add(Me.cbxPackager)
        Me.Controls.Add(Me.cbxInsurer)
        Me.Controls.Add(Me.cbxLender)
        Me.Controls.Add(Me.cbxActive)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Name = "ViewCorporateProviderDetailEdit"
        Me.Size = New System.Drawing.Size(341, 182)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents txtCode As System.Windows.Forms.TextBox
    Private WithEvents txtDescription As System.Windows.Forms.TextBox
    Private WithEvents cbxActive As System.Windows.Forms.CheckBox
    Friend WithEvents cbxLender As System.Windows.Forms.CheckBox
    Friend WithEvents cbxInsurer As System.Windows.Forms.CheckBox
    Friend WithEvents cbxPackager As System.Windows.Forms.CheckBox
    Friend WithEvents cbxGINetwork As System.Windows.Forms.CheckBox
End Class
