<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OurServices
    Inherits BaseScreen


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ClientSummary1 = New crm.ClientSummary()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cboClientPosition = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbxPurchase = New System.Windows.Forms.GroupBox()
        Me.lblServicesPropertyFound = New System.Windows.Forms.Label()
        Me.lblServicesLookingForProperty = New System.Windows.Forms.Label()
        Me.rbPropertyFound = New System.Windows.Forms.RadioButton()
        Me.rbLookingForProperty = New System.Windows.Forms.RadioButton()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.gbxRemortProt = New System.Windows.Forms.GroupBox()
        Me.lblServicesRemortAndProt = New System.Windows.Forms.Label()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.gbxPurchase.SuspendLayout()
        Me.gbxRemortProt.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ClientSummary1
        '
        Me.ClientSummary1.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSummary1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ClientSummary1.Location = New System.Drawing.Point(0, 0)
        Me.ClientSummary1.Name = "ClientSummary1"
        Me.ClientSummary1.Size = New System.Drawing.Size(795, 64)
        Me.ClientSummary1.TabIndex = 16
        '
        'cmdNext
        '
        Me.cmdNext.BackColor = System.Drawing.Color.LightCyan
        Me.cmdNext.Enabled = False
        Me.cmdNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNext.Location = New System.Drawing.Point(656, 662)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(80, 24)
        Me.cmdNext.TabIndex = 22
        Me.cmdNext.Text = "Next >>"
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'cboClientPosition
        '
        Me.cboClientPosition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClientPosition.Location = New System.Drawing.Point(130, 79)
        Me.cboClientPosition.Name = "cboClientPosition"
        Me.cboClientPosition.Size = New System.Drawing.Size(176, 21)
        Me.cboClientPosition.TabIndex = 23
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 82)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Client Position"
        '
        'gbxPurchase
        '
        Me.gbxPurchase.Controls.Add(Me.lblServicesPropertyFound)
        Me.gbxPurchase.Controls.Add(Me.lblServicesLookingForProperty)
        Me.gbxPurchase.Controls.Add(Me.rbPropertyFound)
        Me.gbxPurchase.Controls.Add(Me.rbLookingForProperty)
        Me.gbxPurchase.Controls.Add(Me.lblStatus)
        Me.gbxPurchase.Location = New System.Drawing.Point(13, 130)
        Me.gbxPurchase.Name = "gbxPurchase"
        Me.gbxPurchase.Size = New System.Drawing.Size(642, 162)
        Me.gbxPurchase.TabIndex = 25
        Me.gbxPurchase.TabStop = False
        Me.gbxPurchase.Text = "Purchase"
        '
        'lblServicesPropertyFound
        '
        Me.lblServicesPropertyFound.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServicesPropertyFound.Location = New System.Drawing.Point(209, 108)
        Me.lblServicesPropertyFound.Name = "lblServicesPropertyFound"
        Me.lblServicesPropertyFound.Size = New System.Drawing.Size(415, 32)
        Me.lblServicesPropertyFound.TabIndex = 29
        '
        'lblServicesLookingForProperty
        '
        Me.lblServicesLookingForProperty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServicesLookingForProperty.Location = New System.Drawing.Point(209, 63)
        Me.lblServicesLookingForProperty.Name = "lblServicesLookingForProperty"
        Me.lblServicesLookingForProperty.Size = New System.Drawing.Size(415, 32)
        Me.lblServicesLookingForProperty.TabIndex = 28
        '
        'rbPropertyFound
        '
        Me.rbPropertyFound.AutoSize = True
        Me.rbPropertyFound.Location = New System.Drawing.Point(23, 108)
        Me.rbPropertyFound.Name = "rbPropertyFound"
        Me.rbPropertyFound.Size = New System.Drawing.Size(94, 17)
        Me.rbPropertyFound.TabIndex = 27
        Me.rbPropertyFound.TabStop = True
        Me.rbPropertyFound.Text = "Property found"
        Me.rbPropertyFound.UseVisualStyleBackColor = True
        '
        'rbLookingForProperty
        '
        Me.rbLookingForProperty.AutoSize = True
        Me.rbLookingForProperty.Location = New System.Drawing.Point(23, 61)
        Me.rbLookingForProperty.Name = "rbLookingForProperty"
        Me.rbLookingForProperty.Size = New System.Drawing.Size(143, 17)
        Me.rbLookingForProperty.TabIndex = 26
        Me.rbLookingForProperty.TabStop = True
        Me.rbLookingForProperty.Text = "Still looking for a property"
        Me.rbLookingForProperty.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(6, 26)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(341, 13)
        Me.lblStatus.TabIndex = 25
        Me.lblStatus.Text = "Is your client still looking for a property or have they already found one?"
        '
        'gbxRemortProt
        '
        Me.gbxRemortProt.Controls.Add(Me.lblServicesRemortAndProt)
        Me.gbxRemortProt.Location = New System.Drawing.Point(13, 312)
        Me.gbxRemortProt.Name = "gbxRemortProt"
        Me.gbxRemortProt.Size = New System.Drawing.Size(642, 108)
        Me.gbxRemortProt.TabIndex = 26
        Me.gbxRemortProt.TabStop = False
        Me.gbxRemortProt.Text = "Remortgage / Protection only"
        '
        'lblServicesRemortAndProt
        '
        Me.lblServicesRemortAndProt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServicesRemortAndProt.Location = New System.Drawing.Point(209, 47)
        Me.lblServicesRemortAndProt.Name = "lblServicesRemortAndProt"
        Me.lblServicesRemortAndProt.Size = New System.Drawing.Size(415, 32)
        Me.lblServicesRemortAndProt.TabIndex = 30
        '
        'ep
        '
        Me.ep.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ep.ContainerControl = Me
        '
        'OurServices
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbxRemortProt)
        Me.Controls.Add(Me.gbxPurchase)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboClientPosition)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.ClientSummary1)
        Me.Name = "OurServices"
        Me.Size = New System.Drawing.Size(795, 708)
        Me.gbxPurchase.ResumeLayout(False)
        Me.gbxPurchase.PerformLayout()
        Me.gbxRemortProt.ResumeLayout(False)
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ClientSummary1 As crm.ClientSummary
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cboClientPosition As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbxPurchase As System.Windows.Forms.GroupBox
    Friend WithEvents gbxRemortProt As System.Windows.Forms.GroupBox
    Friend WithEvents rbPropertyFound As System.Windows.Forms.RadioButton
    Friend WithEvents rbLookingForProperty As System.Windows.Forms.RadioButton
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblServicesLookingForProperty As System.Windows.Forms.Label
    Friend WithEvents lblServicesPropertyFound As System.Windows.Forms.Label
    Friend WithEvents lblServicesRemortAndProt As System.Windows.Forms.Label
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
End Class
