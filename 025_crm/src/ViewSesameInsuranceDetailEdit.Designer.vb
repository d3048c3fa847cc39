<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewSesameInsuranceDetailEdit
    Inherits System.Windows.Forms.UserControl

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

    Friend WithEvents lblcboInsurer As System.Windows.Forms.Label
    Friend WithEvents cboInsurer As System.Windows.Forms.ComboBox
    Friend WithEvents lblcboGINetwork As System.Windows.Forms.Label
    Friend WithEvents cboGINetwork As System.Windows.Forms.ComboBox
    Friend WithEvents lblcboProductID As System.Windows.Forms.Label
    Friend WithEvents cboProductID As System.Windows.Forms.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblcboInsurer = New System.Windows.Forms.Label
        Me.cboInsurer = New System.Windows.Forms.ComboBox
        Me.lblcboGINetwork = New System.Windows.Forms.Label
        Me.cboGINetwork = New System.Windows.Forms.ComboBox
        Me.lblcboProductID = New System.Windows.Forms.Label
        Me.cboProductID = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'lblcboInsurer
        '
        Me.lblcboInsurer.Location = New System.Drawing.Point(4, 11)
        Me.lblcboInsurer.Name = "lblcboInsurer"
        Me.lblcboInsurer.Size = New System.Drawing.Size(108, 16)
        Me.lblcboInsurer.TabIndex = 0
        Me.lblcboInsurer.Text = "Insurer"
        '
        'cboInsurer
        '
        Me.cboInsurer.Location = New System.Drawing.Point(120, 8)
        Me.cboInsurer.Name = "cboInsurer"
        Me.cboInsurer.Size = New System.Drawing.Size(220, 21)
        Me.cboInsurer.TabIndex = 1
        Me.cboInsurer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblcboGINetwork
        '
        Me.lblcboGINetwork.Location = New System.Drawing.Point(4, 39)
        Me.lblcboGINetwork.Name = "lblcboGINetwork"
        Me.lblcboGINetwork.Size = New System.Drawing.Size(108, 16)
        Me.lblcboGINetwork.TabIndex = 2
        Me.lblcboGINetwork.Text = "GI network"
        '
        'cboGINetwork
        '
        Me.cboGINetwork.Location = New System.Drawing.Point(120, 36)
        Me.cboGINetwork.Name = "cboGINetwork"
        Me.cboGINetwork.Size = New System.Drawing.Size(220, 21)
        Me.cboGINetwork.TabIndex = 3
        Me.cboGINetwork.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblcboProductID
        '
        Me.lblcboProductID.Location = New System.Drawing.Point(4, 67)
        Me.lblcboProductID.Name = "lblcboProductID"
        Me.lblcboProductID.Size = New System.Drawing.Size(108, 16)
        Me.lblcboProductID.TabIndex = 4
        Me.lblcboProductID.Text = "Product"
        '
        'cboProductID
        '
        Me.cboProductID.Location = New System.Drawing.Point(120, 64)
        Me.cboProductID.Name = "cboProductID"
        Me.cboProductID.Size = New System.Drawing.Size(220, 21)
        Me.cboProductID.TabIndex = 5
        Me.cboProductID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'ViewSesameInsuranceDetailEdit
        '
        Me.Controls.Add(Me.cboProductID)
        Me.Controls.Add(Me.lblcboProductID)
        Me.Controls.Add(Me.cboGINetwork)
        Me.Controls.Add(Me.lblcboGINetwork)
        Me.Controls.Add(Me.cboInsurer)
        Me.Controls.Add(Me.lblcboInsurer)
        Me.ClientSize = New System.Drawing.Size(352, 96)
        Me.Text = ""
        Me.Name = "ViewSesameInsuranceDetailEdit"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
