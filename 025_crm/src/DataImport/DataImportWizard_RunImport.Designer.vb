Namespace DataImport
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataImportWizard_RunImport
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.DataImportErrorMessageText = New System.Windows.Forms.TextBox
        Me.SaveImportSpecificationOnly = New System.Windows.Forms.CheckBox
        Me.CopyDataImportErrorMessageText = New System.Windows.Forms.Button
        Me.DataImportErrorMessage = New System.Windows.Forms.Panel
        Me.DataImportErrorMessage.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoEllipsis = True
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(413, 39)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "The wizard now has all the information it needs to perform an import of your data" & _
            ", if you wish to save this import specification only for later use please check " & _
            "the check box below:"
        '
        'DataImportErrorMessageText
        '
        Me.DataImportErrorMessageText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataImportErrorMessageText.Location = New System.Drawing.Point(0, 0)
        Me.DataImportErrorMessageText.Multiline = True
        Me.DataImportErrorMessageText.Name = "DataImportErrorMessageText"
        Me.DataImportErrorMessageText.ReadOnly = True
        Me.DataImportErrorMessageText.Size = New System.Drawing.Size(407, 86)
        Me.DataImportErrorMessageText.TabIndex = 1
        '
        'SaveImportSpecificationOnly
        '
        Me.SaveImportSpecificationOnly.AutoSize = True
        Me.SaveImportSpecificationOnly.Location = New System.Drawing.Point(6, 60)
        Me.SaveImportSpecificationOnly.Name = "SaveImportSpecificationOnly"
        Me.SaveImportSpecificationOnly.Size = New System.Drawing.Size(171, 17)
        Me.SaveImportSpecificationOnly.TabIndex = 2
        Me.SaveImportSpecificationOnly.Text = "Save Import Specification Only"
        Me.SaveImportSpecificationOnly.UseVisualStyleBackColor = True
        '
        'CopyDataImportErrorMessageText
        '
        Me.CopyDataImportErrorMessageText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CopyDataImportErrorMessageText.Location = New System.Drawing.Point(0, 92)
        Me.CopyDataImportErrorMessageText.Name = "CopyDataImportErrorMessageText"
        Me.CopyDataImportErrorMessageText.Size = New System.Drawing.Size(75, 23)
        Me.CopyDataImportErrorMessageText.TabIndex = 3
        Me.CopyDataImportErrorMessageText.Text = "Copy"
        Me.CopyDataImportErrorMessageText.UseVisualStyleBackColor = True
        '
        'DataImportErrorMessage
        '
        Me.DataImportErrorMessage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataImportErrorMessage.Controls.Add(Me.DataImportErrorMessageText)
        Me.DataImportErrorMessage.Controls.Add(Me.CopyDataImportErrorMessageText)
        Me.DataImportErrorMessage.Location = New System.Drawing.Point(6, 92)
        Me.DataImportErrorMessage.Name = "DataImportErrorMessage"
        Me.DataImportErrorMessage.Size = New System.Drawing.Size(410, 115)
        Me.DataImportErrorMessage.TabIndex = 4
        Me.DataImportErrorMessage.Visible = False
        '
        'DataImportWizard_RunImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.DataImportErrorMessage)
        Me.Controls.Add(Me.SaveImportSpecificationOnly)
        Me.Controls.Add(Me.Label1)
        Me.Name = "DataImportWizard_RunImport"
        Me.Size = New System.Drawing.Size(419, 210)
        Me.DataImportErrorMessage.ResumeLayout(False)
        Me.DataImportErrorMessage.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataImportErrorMessageText As System.Windows.Forms.TextBox
    Friend WithEvents SaveImportSpecificationOnly As System.Windows.Forms.CheckBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents CopyDataImportErrorMessageText As System.Windows.Forms.Button
    Friend WithEvents DataImportErrorMessage As System.Windows.Forms.Panel

End Class
End Namespace
