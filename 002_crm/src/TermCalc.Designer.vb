<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TermCalc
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
        Me.lblMortgage = New System.Windows.Forms.Label
        Me.numMortgage = New crm.NumberBox
        Me.lblDebts = New System.Windows.Forms.Label
        Me.numDebts = New crm.NumberBox
        Me.lblLumpSum = New System.Windows.Forms.Label
        Me.numLumpSum = New crm.NumberBox
        Me.lblTotal = New System.Windows.Forms.Label
        Me.txtTotal = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblMortgage
        '
        Me.lblMortgage.Location = New System.Drawing.Point(8, 12)
        Me.lblMortgage.Name = "lblMortgage"
        Me.lblMortgage.Size = New System.Drawing.Size(160, 16)
        Me.lblMortgage.Text = "Mortgage to be repaid"
        '
        'numMortgage
        '
        Me.numMortgage.Location = New System.Drawing.Point(176, 10)
        Me.numMortgage.Name = "numMortgage"
        Me.numMortgage.Size = New System.Drawing.Size(100, 20)
        Me.numMortgage.TabIndex = 0
        '
        'lblDebts
        '
        Me.lblDebts.Location = New System.Drawing.Point(8, 40)
        Me.lblDebts.Name = "lblDebts"
        Me.lblDebts.Size = New System.Drawing.Size(160, 16)
        Me.lblDebts.Text = "Other debts to be cleared"
        '
        'numDebts
        '
        Me.numDebts.Location = New System.Drawing.Point(176, 38)
        Me.numDebts.Name = "numDebts"
        Me.numDebts.Size = New System.Drawing.Size(100, 20)
        Me.numDebts.TabIndex = 1
        '
        'lblLumpSum
        '
        Me.lblLumpSum.Location = New System.Drawing.Point(8, 68)
        Me.lblLumpSum.Name = "lblLumpSum"
        Me.lblLumpSum.Size = New System.Drawing.Size(160, 16)
        Me.lblLumpSum.Text = "Other lump sums needed"
        '
        'numLumpSum
        '
        Me.numLumpSum.Location = New System.Drawing.Point(176, 66)
        Me.numLumpSum.Name = "numLumpSum"
        Me.numLumpSum.Size = New System.Drawing.Size(100, 20)
        Me.numLumpSum.TabIndex = 2
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(8, 100)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(160, 16)
        Me.lblTotal.Text = "Cover required"
        '
        'txtTotal
        '
        Me.txtTotal.Location = New System.Drawing.Point(176, 98)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(100, 20)
        Me.txtTotal.TabStop = False
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(104, 132)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(84, 24)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(192, 132)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(84, 24)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'TermCalc
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(288, 166)
        Me.Controls.Add(Me.lblMortgage)
        Me.Controls.Add(Me.numMortgage)
        Me.Controls.Add(Me.lblDebts)
        Me.Controls.Add(Me.numDebts)
        Me.Controls.Add(Me.lblLumpSum)
        Me.Controls.Add(Me.numLumpSum)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TermCalc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Term Cover Calculator"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMortgage As System.Windows.Forms.Label
    Friend WithEvents numMortgage As crm.NumberBox
    Friend WithEvents lblDebts As System.Windows.Forms.Label
    Friend WithEvents numDebts As crm.NumberBox
    Friend WithEvents lblLumpSum As System.Windows.Forms.Label
    Friend WithEvents numLumpSum As crm.NumberBox
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
