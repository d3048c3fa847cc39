<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewSesameMortgageDetailEdit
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

    Friend WithEvents lblcboLender As System.Windows.Forms.Label
    Friend WithEvents cboLender As System.Windows.Forms.ComboBox
    Friend WithEvents lblcboPackager As System.Windows.Forms.Label
    Friend WithEvents cboPackager As System.Windows.Forms.ComboBox
    Friend WithEvents lblcboRepaymentType As System.Windows.Forms.Label
    Friend WithEvents cboRepaymentType As System.Windows.Forms.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblcboLender = New System.Windows.Forms.Label
        Me.cboLender = New System.Windows.Forms.ComboBox
        Me.lblcboPackager = New System.Windows.Forms.Label
        Me.cboPackager = New System.Windows.Forms.ComboBox
        Me.lblcboRepaymentType = New System.Windows.Forms.Label
        Me.cboRepaymentType = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'lblcboLender
        '
        Me.lblcboLender.Location = New System.Drawing.Point(4, 11)
        Me.lblcboLender.Name = "lblcboLender"
        Me.lblcboLender.Size = New System.Drawing.Size(108, 16)
        Me.lblcboLender.TabIndex = 0
        Me.lblcboLender.Text = "Lender"
        '
        'cboLender
        '
        Me.cboLender.Location = New System.Drawing.Point(120, 8)
        Me.cboLender.Name = "cboLender"
        Me.cboLender.Size = New System.Drawing.Size(220, 21)
        Me.cboLender.TabIndex = 1
        Me.cboLender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblcboPackager
        '
        Me.lblcboPackager.Location = New System.Drawing.Point(4, 39)
        Me.lblcboPackager.Name = "lblcboPackager"
        Me.lblcboPackager.Size = New System.Drawing.Size(108, 16)
        Me.lblcboPackager.TabIndex = 2
        Me.lblcboPackager.Text = "Packager"
        '
        'cboPackager
        '
        Me.cboPackager.Location = New System.Drawing.Point(120, 36)
        Me.cboPackager.Name = "cboPackager"
        Me.cboPackager.Size = New System.Drawing.Size(220, 21)
        Me.cboPackager.TabIndex = 3
        Me.cboPackager.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblcboRepaymentType
        '
        Me.lblcboRepaymentType.Location = New System.Drawing.Point(4, 67)
        Me.lblcboRepaymentType.Name = "lblcboRepaymentType"
        Me.lblcboRepaymentType.Size = New System.Drawing.Size(108, 16)
        Me.lblcboRepaymentType.TabIndex = 4
        Me.lblcboRepaymentType.Text = "Repayment type"
        '
        'cboRepaymentType
        '
        Me.cboRepaymentType.Location = New System.Drawing.Point(120, 64)
        Me.cboRepaymentType.Name = "cboRepaymentType"
        Me.cboRepaymentType.Size = New System.Drawing.Size(220, 21)
        Me.cboRepaymentType.TabIndex = 5
        Me.cboRepaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'ViewSesameMortgageDetailEdit
        '
        Me.Controls.Add(Me.cboRepaymentType)
        Me.Controls.Add(Me.lblcboRepaymentType)
        Me.Controls.Add(Me.cboPackager)
        Me.Controls.Add(Me.lblcboPackager)
        Me.Controls.Add(Me.cboLender)
        Me.Controls.Add(Me.lblcboLender)
        Me.ClientSize = New System.Drawing.Size(352, 96)
        Me.Text = ""
        Me.Name = "ViewSesameMortgageDetailEdit"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
