<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewCorporateProviderDetailList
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
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.dv = New System.Data.DataView
        Me.ds = New crmDBA.dsCorporate
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboDescription = New System.Windows.Forms.ComboBox
        Me.cbxGINetwork = New System.Windows.Forms.CheckBox
        Me.cbxPackager = New System.Windows.Forms.CheckBox
        Me.cbxInsurer = New System.Windows.Forms.CheckBox
        Me.cbxLender = New System.Windows.Forms.CheckBox
        Me.cbxActive = New System.Windows.Forms.CheckBox
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bs
        '
        Me.bs.DataSource = Me.dv
        '
        'dv
        '
        Me.dv.Table = Me.ds.CorporateProvider
        '
        'ds
        '
        Me.ds.DataSetName = "dsCorporate"
        Me.ds.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtCode
        '
        Me.txtCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bs, "Code", True))
        Me.txtCode.Enabled = False
        Me.txtCode.Location = New System.Drawing.Point(129, 32)
        Me.txtCode.MaxLength = 64
        Me.txtCode.Name = "txtCode"
        Me.txtCode.ReadOnly = True
        Me.txtCode.Size = New System.Drawing.Size(200, 20)
        Me.txtCode.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Provider Description"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Corporate Provider Code"
        '
        'cboDescription
        '
        Me.cboDescription.DataSource = Me.bs
        Me.cboDescription.DisplayMember = "Description"
        Me.cboDescription.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDescription.FormattingEnabled = True
        Me.cboDescription.Location = New System.Drawing.Point(129, 2)
        Me.cboDescription.Name = "cboDescription"
        Me.cboDescription.Size = New System.Drawing.Size(200, 21)
        Me.cboDescription.TabIndex = 1
        Me.cboDescription.ValueMember = "Description"
        '
        'cbxGINetwork
        '
        Me.cbxGINetwork.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxGINetwork.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bs, "GINetwork", True))
        Me.cbxGINetwork.Enabled = False
        Me.cbxGINetwork.Location = New System.Drawing.Point(3, 159)
        Me.cbxGINetwork.Name = "cbxGINetwork"
        Me.cbxGINetwork.Size = New System.Drawing.Size(140, 24)
        Me.cbxGINetwork.TabIndex = 7
        Me.cbxGINetwork.Text = "GI Network"
        Me.cbxGINetwork.UseVisualStyleBackColor = True
        '
        'cbxPackager
        '
        Me.cbxPackager.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxPackager.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bs, "Packager", True))
        Me.cbxPackager.Enabled = False
        Me.cbxPackager.Location = New System.Drawing.Point(3, 99)
        Me.cbxPackager.Name = "cbxPackager"
        Me.cbxPackager.Size = New System.Drawing.Size(140, 24)
        Me.cbxPackager.TabIndex = 5
        Me.cbxPackager.Text = "Packager"
        Me.cbxPackager.UseVisualStyleBackColor = True
        '
        'cbxInsurer
        '
        Me.cbxInsurer.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxInsurer.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bs, "Insurer", True))
        Me.cbxInsurer.Enabled = False
        Me.cbxInsurer.Location = New System.Drawing.Point(3, 129)
        Me.cbxInsurer.Name = "cbxInsurer"
        Me.cbxInsurer.Size = New System.Drawing.Size(140, 24)
        Me.cbxInsurer.TabIndex = 6
        Me.cbxInsurer.Text = "Insurer"
        Me.cbxInsurer.UseVisualStyleBackColor = True
        '
        'cbxLender
        '
        Me.cbxLender.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxLender.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bs, "Lender", True))
        Me.cbxLender.Enabled = False
        Me.cbxLender.Location = New System.Drawing.Point(3, 69)
        Me.cbxLender.Name = "cbxLender"
        Me.cbxLender.Size = New System.Drawing.Size(140, 24)
        Me.cbxLender.TabIndex = 4
        Me.cbxLender.Text = "Lender"
        Me.cbxLender.UseVisualStyleBackColor = True
        '
        'cbxActive
        '
        Me.cbxActive.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bs, "Active", True))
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
        'ViewCorporateProviderDetailList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.cbxGINetwork)
        Me.Controls.Add(Me.cbxPackager)
        Me.Controls.Add(Me.cbxInsurer)
        Me.Controls.Add(Me.cbxLender)
        Me.Controls.Add(Me.cbxActive)
        Me.Controls.Add(Me.cboDescription)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Name = "ViewCorporateProviderDetailList"
        Me.Size = New System.Drawing.Size(336, 187)
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents txtCode As System.Windows.Forms.TextBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents bs As BindingSource
    Private WithEvents ds As crmDBA.dsCorporate
    Friend WithEvents cboDescription As System.Windows.Forms.ComboBox
    Friend WithEvents dv As System.Data.DataView
    Friend WithEvents cbxGINetwork As System.Windows.Forms.CheckBox
    Friend WithEvents cbxPackager As System.Windows.Forms.CheckBox
    Friend WithEvents cbxInsurer As System.Windows.Forms.CheckBox
    Friend WithEvents cbxLender As System.Windows.Forms.CheckBox
    Private WithEvents cbxActive As System.Windows.Forms.CheckBox

End Class
