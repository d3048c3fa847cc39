<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HealthDetails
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

    Friend WithEvents lblNI As System.Windows.Forms.Label
    Friend WithEvents NI As System.Windows.Forms.TextBox
    Friend WithEvents lblSmoker As System.Windows.Forms.Label
    Friend WithEvents Smoker As System.Windows.Forms.ComboBox
    Friend WithEvents lblDoctor As System.Windows.Forms.Label
    Friend WithEvents Address As crm.Address
    Friend WithEvents lblTel As System.Windows.Forms.Label
    Friend WithEvents Tel As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblNI = New System.Windows.Forms.Label
        Me.NI = New System.Windows.Forms.TextBox
        Me.lblSmoker = New System.Windows.Forms.Label
        Me.Smoker = New System.Windows.Forms.ComboBox
        Me.lblDoctor = New System.Windows.Forms.Label
        Me.Address = New crm.Address
        Me.lblTel = New System.Windows.Forms.Label
        Me.Tel = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'lblNI
        '
        Me.lblNI.Location = New System.Drawing.Point(4, 7)
        Me.lblNI.Name = "lblNI"
        Me.lblNI.Size = New System.Drawing.Size(84, 16)
        Me.lblNI.TabIndex = 0
        Me.lblNI.Text = "NI number"
        '
        'NI
        '
        Me.NI.Location = New System.Drawing.Point(96, 4)
        Me.NI.Name = "NI"
        Me.NI.Size = New System.Drawing.Size(120, 20)
        Me.NI.TabIndex = 1
        Me.NI.MaxLength = 20
        '
        'lblSmoker
        '
        Me.lblSmoker.Location = New System.Drawing.Point(4, 33)
        Me.lblSmoker.Name = "lblSmoker"
        Me.lblSmoker.Size = New System.Drawing.Size(84, 16)
        Me.lblSmoker.TabIndex = 2
        Me.lblSmoker.Text = "Smoker"
        '
        'Smoker
        '
        Me.Smoker.Location = New System.Drawing.Point(96, 30)
        Me.Smoker.Name = "Smoker"
        Me.Smoker.Size = New System.Drawing.Size(120, 21)
        Me.Smoker.TabIndex = 3
        Me.Smoker.Items.AddRange(New Object() {"", "Yes", "No"})
        '
        'lblDoctor
        '
        Me.lblDoctor.Location = New System.Drawing.Point(4, 58)
        Me.lblDoctor.Name = "lblDoctor"
        Me.lblDoctor.Size = New System.Drawing.Size(200, 16)
        Me.lblDoctor.TabIndex = 4
        Me.lblDoctor.Text = "Doctor's address"
        '
        'Address
        '
        Me.Address.Location = New System.Drawing.Point(4, 76)
        Me.Address.Name = "Address"
        Me.Address.Size = New System.Drawing.Size(219, 167)
        Me.Address.TabIndex = 5
        '
        'lblTel
        '
        Me.lblTel.Location = New System.Drawing.Point(4, 253)
        Me.lblTel.Name = "lblTel"
        Me.lblTel.Size = New System.Drawing.Size(84, 16)
        Me.lblTel.TabIndex = 6
        Me.lblTel.Text = "Doctor's tel."
        '
        'Tel
        '
        Me.Tel.Location = New System.Drawing.Point(96, 250)
        Me.Tel.Name = "Tel"
        Me.Tel.Size = New System.Drawing.Size(120, 20)
        Me.Tel.TabIndex = 7
        Me.Tel.MaxLength = 30
        '
        'HealthDetails
        '
        Me.Controls.Add(Me.Tel)
        Me.Controls.Add(Me.lblTel)
        Me.Controls.Add(Me.Address)
        Me.Controls.Add(Me.lblDoctor)
        Me.Controls.Add(Me.Smoker)
        Me.Controls.Add(Me.lblSmoker)
        Me.Controls.Add(Me.NI)
        Me.Controls.Add(Me.lblNI)
        Me.ClientSize = New System.Drawing.Size(224, 306)
        Me.Text = ""
        Me.Name = "HealthDetails"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
