<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TimeLookup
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
        Me.txtBlanker = New System.Windows.Forms.TextBox
        Me.cboTimes = New System.Windows.Forms.ComboBox
        Me.dtp = New System.Windows.Forms.DateTimePicker
        Me.dtpDropdownTrigger = New crm.dtpDropDown
        Me.SuspendLayout()
        '
        'txtBlanker
        '
        Me.txtBlanker.Location = New System.Drawing.Point(0, 0)
        Me.txtBlanker.Name = "txtBlanker"
        Me.txtBlanker.Size = New System.Drawing.Size(37, 20)
        Me.txtBlanker.TabIndex = 0
        '
        'cboTimes
        '
        Me.cboTimes.FormattingEnabled = True
        Me.cboTimes.Location = New System.Drawing.Point(0, -1)
        Me.cboTimes.Name = "cboTimes"
        Me.cboTimes.Size = New System.Drawing.Size(78, 21)
        Me.cboTimes.TabIndex = 3
        Me.cboTimes.TabStop = False
        '
        'dtp
        '
        Me.dtp.CustomFormat = "HH:mm"
        Me.dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp.Location = New System.Drawing.Point(0, 0)
        Me.dtp.Name = "dtp"
        Me.dtp.ShowUpDown = True
        Me.dtp.Size = New System.Drawing.Size(57, 20)
        Me.dtp.TabIndex = 1
        '
        'dtpDropdownTrigger
        '
        Me.dtpDropdownTrigger.Location = New System.Drawing.Point(56, 0)
        Me.dtpDropdownTrigger.Name = "dtpDropdownTrigger"
        Me.dtpDropdownTrigger.Size = New System.Drawing.Size(22, 20)
        Me.dtpDropdownTrigger.TabIndex = 2
        Me.dtpDropdownTrigger.TabStop = False
        '
        'TimeLookup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.dtpDropdownTrigger)
        Me.Controls.Add(Me.txtBlanker)
        Me.Controls.Add(Me.dtp)
        Me.Controls.Add(Me.cboTimes)
        Me.Name = "TimeLookup"
        Me.Size = New System.Drawing.Size(78, 20)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtBlanker As System.Windows.Forms.TextBox
    Friend WithEvents cboTimes As System.Windows.Forms.ComboBox
    Friend WithEvents dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDropdownTrigger As crm.dtpDropDown

End Class
