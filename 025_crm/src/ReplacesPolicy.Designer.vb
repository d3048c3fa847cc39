Partial Class ReplacesPolicy
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents LbProductReplacement As System.Windows.Forms.Label
    Friend WithEvents PanelDiscontinued As System.Windows.Forms.Panel
    Friend WithEvents btnDisConPlans As System.Windows.Forms.Button
    Private WithEvents cboProduct As System.Windows.Forms.ComboBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboProduct = New System.Windows.Forms.ComboBox()
        Me.LbProductReplacement = New System.Windows.Forms.Label()
        Me.PanelDiscontinued = New System.Windows.Forms.Panel()
        Me.btnDisConPlans = New System.Windows.Forms.Button()
        Me.PanelDiscontinued.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "This product replaces the following product"
        '
        'cboProduct
        '
        Me.cboProduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProduct.Items.AddRange(New Object() {"None"})
        Me.cboProduct.Location = New System.Drawing.Point(231, 8)
        Me.cboProduct.Name = "cboProduct"
        Me.cboProduct.Size = New System.Drawing.Size(420, 21)
        Me.cboProduct.TabIndex = 0
        '
        'LbProductReplacement
        '
        Me.LbProductReplacement.AutoSize = True
        Me.LbProductReplacement.Location = New System.Drawing.Point(12, 13)
        Me.LbProductReplacement.Name = "LbProductReplacement"
        Me.LbProductReplacement.Size = New System.Drawing.Size(173, 13)
        Me.LbProductReplacement.TabIndex = 2
        Me.LbProductReplacement.Text = "Please ensure that you complete a "
        '
        'PanelDiscontinued
        '
        Me.PanelDiscontinued.Controls.Add(Me.btnDisConPlans)
        Me.PanelDiscontinued.Controls.Add(Me.LbProductReplacement)
        Me.PanelDiscontinued.Location = New System.Drawing.Point(231, 35)
        Me.PanelDiscontinued.Name = "PanelDiscontinued"
        Me.PanelDiscontinued.Size = New System.Drawing.Size(420, 40)
        Me.PanelDiscontinued.TabIndex = 1
        Me.PanelDiscontinued.Visible = False
        '
        'btnDisConPlans
        '
        Me.btnDisConPlans.Location = New System.Drawing.Point(191, 8)
        Me.btnDisConPlans.Name = "btnDisConPlans"
        Me.btnDisConPlans.Size = New System.Drawing.Size(155, 23)
        Me.btnDisConPlans.TabIndex = 0
        Me.btnDisConPlans.Text = "Discontinued Plans form"
        Me.btnDisConPlans.UseVisualStyleBackColor = True
        '
        'ReplacesPolicy
        '
        Me.Controls.Add(Me.PanelDiscontinued)
        Me.Controls.Add(Me.cboProduct)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ReplacesPolicy"
        Me.Size = New System.Drawing.Size(657, 336)
        Me.PanelDiscontinued.ResumeLayout(False)
        Me.PanelDiscontinued.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
