Namespace FactFindNew
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IncomeDetails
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
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblLanvalorMessage = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.IncomeOfApplicant1 = New crm.IncomeOfApplicant
        Me.IncomeOfApplicant2 = New crm.IncomeOfApplicant
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(463, 491)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 20
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(559, 491)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 21
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblLanvalorMessage
        '
        Me.lblLanvalorMessage.AutoSize = True
        Me.lblLanvalorMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLanvalorMessage.Location = New System.Drawing.Point(5, 491)
        Me.lblLanvalorMessage.Name = "lblLanvalorMessage"
        Me.lblLanvalorMessage.Size = New System.Drawing.Size(221, 13)
        Me.lblLanvalorMessage.TabIndex = 15
        Me.lblLanvalorMessage.Text = "Evidence of earnings will be required."
        Me.lblLanvalorMessage.Visible = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(465, 5)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 16)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "Applicant 2"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(276, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 16)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Applicant 1"
        '
        'IncomeOfApplicant1
        '
        Me.IncomeOfApplicant1.Location = New System.Drawing.Point(8, 24)
        Me.IncomeOfApplicant1.Name = "IncomeOfApplicant1"
        Me.IncomeOfApplicant1.Size = New System.Drawing.Size(449, 428)
        Me.IncomeOfApplicant1.TabIndex = 18
        '
        'IncomeOfApplicant2
        '
        Me.IncomeOfApplicant2.Location = New System.Drawing.Point(201, 24)
        Me.IncomeOfApplicant2.Name = "IncomeOfApplicant2"
        Me.IncomeOfApplicant2.Size = New System.Drawing.Size(440, 428)
        Me.IncomeOfApplicant2.TabIndex = 19
        '
        'IncomeDetails
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(646, 527)
        Me.Controls.Add(Me.IncomeOfApplicant1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblLanvalorMessage)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.IncomeOfApplicant2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "IncomeDetails"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Income Details"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblLanvalorMessage As System.Windows.Forms.Label
    Friend WithEvents IncomeOfApplicant2 As crm.IncomeOfApplicant
    Friend WithEvents IncomeOfApplicant1 As crm.IncomeOfApplicant
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
End Class
End Namespace
