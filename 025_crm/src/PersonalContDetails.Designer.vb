<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PersonalContDetails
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

    Friend WithEvents lblMarital As System.Windows.Forms.Label
    Friend WithEvents Marital As System.Windows.Forms.ComboBox
    Friend WithEvents lblPreviousName As System.Windows.Forms.Label
    Friend WithEvents PreviousName As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblMarital = New System.Windows.Forms.Label
        Me.Marital = New System.Windows.Forms.ComboBox
        Me.lblPreviousName = New System.Windows.Forms.Label
        Me.PreviousName = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'lblMarital
        '
        Me.lblMarital.Location = New System.Drawing.Point(4, 7)
        Me.lblMarital.Name = "lblMarital"
        Me.lblMarital.Size = New System.Drawing.Size(100, 16)
        Me.lblMarital.TabIndex = 0
        Me.lblMarital.Text = "Marital status"
        '
        'Marital
        '
        Me.Marital.Location = New System.Drawing.Point(112, 4)
        Me.Marital.Name = "Marital"
        Me.Marital.Size = New System.Drawing.Size(176, 21)
        Me.Marital.TabIndex = 1
        Me.Marital.Items.AddRange(New Object() {"", "Single", "Married", "Civil Partnership", "Cohabiting", "Separated", "Divorced", "Widowed"})
        '
        'lblPreviousName
        '
        Me.lblPreviousName.Location = New System.Drawing.Point(4, 35)
        Me.lblPreviousName.Name = "lblPreviousName"
        Me.lblPreviousName.Size = New System.Drawing.Size(100, 16)
        Me.lblPreviousName.TabIndex = 2
        Me.lblPreviousName.Text = "Previous surname"
        '
        'PreviousName
        '
        Me.PreviousName.Location = New System.Drawing.Point(112, 32)
        Me.PreviousName.Name = "PreviousName"
        Me.PreviousName.Size = New System.Drawing.Size(176, 20)
        Me.PreviousName.TabIndex = 3
        Me.PreviousName.MaxLength = 50
        '
        'PersonalContDetails
        '
        Me.Controls.Add(Me.PreviousName)
        Me.Controls.Add(Me.lblPreviousName)
        Me.Controls.Add(Me.Marital)
        Me.Controls.Add(Me.lblMarital)
        Me.ClientSize = New System.Drawing.Size(296, 256)
        Me.Text = ""
        Me.Name = "PersonalContDetails"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
