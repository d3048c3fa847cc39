Partial Class Address
    Inherits System.Windows.Forms.UserControl

    ' UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.ButtonPostalAddress = New System.Windows.Forms.Button
        Me.chkNonUK = New System.Windows.Forms.CheckBox
        Me.LookupBtn = New System.Windows.Forms.Button
        Me.TxtPostCode = New System.Windows.Forms.TextBox
        Me.Line4 = New System.Windows.Forms.TextBox
        Me.Line3 = New System.Windows.Forms.TextBox
        Me.Line2 = New System.Windows.Forms.TextBox
        Me.Line1 = New System.Windows.Forms.TextBox
        Me.addr = New System.Windows.Forms.TextBox
        Me.mandatoryExtenderAddress = New MandatoryExtender(Me.components)
        Me.GroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.ButtonPostalAddress)
        Me.GroupBox.Controls.Add(Me.chkNonUK)
        Me.GroupBox.Controls.Add(Me.LookupBtn)
        Me.GroupBox.Controls.Add(Me.TxtPostCode)
        Me.GroupBox.Controls.Add(Me.Line4)
        Me.GroupBox.Controls.Add(Me.Line3)
        Me.GroupBox.Controls.Add(Me.Line2)
        Me.GroupBox.Controls.Add(Me.Line1)
        Me.GroupBox.Controls.Add(Me.addr)
        Me.GroupBox.Location = New System.Drawing.Point(8, 2)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(202, 154)
        Me.GroupBox.TabIndex = 0
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "Address"
        '
        'ButtonPostalAddress
        '
        Me.ButtonPostalAddress.Location = New System.Drawing.Point(8, 120)
        Me.ButtonPostalAddress.Name = "ButtonPostalAddress"
        Me.ButtonPostalAddress.Size = New System.Drawing.Size(125, 24)
        Me.ButtonPostalAddress.TabIndex = 8
        Me.ButtonPostalAddress.Text = " Postal Address"
        Me.ButtonPostalAddress.UseVisualStyleBackColor = True
        Me.ButtonPostalAddress.Visible = False
        '
        'chkNonUK
        '
        Me.mandatoryExtenderAddress.SetAlertStyle(Me.chkNonUK, MandatoryExtender.AlertStyle.BackColour)
        Me.chkNonUK.AutoSize = True
        Me.chkNonUK.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderAddress.SetClients(Me.chkNonUK, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.mandatoryExtenderAddress.SetContainer(Me.chkNonUK, Nothing)
        Me.chkNonUK.Location = New System.Drawing.Point(136, 120)
        Me.chkNonUK.Name = "chkNonUK"
        Me.chkNonUK.Size = New System.Drawing.Size(64, 17)
        Me.chkNonUK.TabIndex = 6
        Me.chkNonUK.Text = "Non UK"
        Me.chkNonUK.UseVisualStyleBackColor = False
        '
        'LookupBtn
        '
        Me.LookupBtn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LookupBtn.Location = New System.Drawing.Point(98, 119)
        Me.LookupBtn.Name = "LookupBtn"
        Me.LookupBtn.Size = New System.Drawing.Size(35, 24)
        Me.LookupBtn.TabIndex = 5
        Me.LookupBtn.Text = "PAF"
        Me.LookupBtn.Visible = False
        '
        'TxtPostCode
        '
        Me.mandatoryExtenderAddress.SetAlertStyle(Me.TxtPostCode, MandatoryExtender.AlertStyle.BackColour)
        Me.TxtPostCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.mandatoryExtenderAddress.SetClients(Me.TxtPostCode, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.mandatoryExtenderAddress.SetContainer(Me.TxtPostCode, Nothing)
        Me.TxtPostCode.Location = New System.Drawing.Point(8, 120)
        Me.TxtPostCode.MaxLength = 10
        Me.TxtPostCode.Name = "TxtPostCode"
        Me.TxtPostCode.Size = New System.Drawing.Size(70, 20)
        Me.TxtPostCode.TabIndex = 4
        '
        'Line4
        '
        Me.mandatoryExtenderAddress.SetAlertStyle(Me.Line4, MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderAddress.SetClients(Me.Line4, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.mandatoryExtenderAddress.SetContainer(Me.Line4, Nothing)
        Me.Line4.Location = New System.Drawing.Point(8, 96)
        Me.Line4.MaxLength = 50
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(160, 20)
        Me.Line4.TabIndex = 3
        '
        'Line3
        '
        Me.mandatoryExtenderAddress.SetAlertStyle(Me.Line3, MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderAddress.SetClients(Me.Line3, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.mandatoryExtenderAddress.SetContainer(Me.Line3, Nothing)
        Me.Line3.Location = New System.Drawing.Point(8, 70)
        Me.Line3.MaxLength = 50
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(160, 20)
        Me.Line3.TabIndex = 2
        '
        'Line2
        '
        Me.mandatoryExtenderAddress.SetAlertStyle(Me.Line2, MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderAddress.SetClients(Me.Line2, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.mandatoryExtenderAddress.SetContainer(Me.Line2, Nothing)
        Me.Line2.Location = New System.Drawing.Point(8, 45)
        Me.Line2.MaxLength = 50
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(160, 20)
        Me.Line2.TabIndex = 1
        '
        'Line1
        '
        Me.mandatoryExtenderAddress.SetAlertStyle(Me.Line1, MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderAddress.SetClients(Me.Line1, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.mandatoryExtenderAddress.SetContainer(Me.Line1, Nothing)
        Me.Line1.Location = New System.Drawing.Point(8, 19)
        Me.Line1.MaxLength = 50
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(160, 20)
        Me.Line1.TabIndex = 0
        '
        'addr
        '
        Me.mandatoryExtenderAddress.SetAlertStyle(Me.addr, MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderAddress.SetClients(Me.addr, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.mandatoryExtenderAddress.SetContainer(Me.addr, Nothing)
        Me.addr.Location = New System.Drawing.Point(174, 28)
        Me.addr.Multiline = True
        Me.addr.Name = "addr"
        Me.addr.Size = New System.Drawing.Size(16, 88)
        Me.addr.TabIndex = 7
        Me.addr.Visible = False
        '
        'Address
        '
        Me.Controls.Add(Me.GroupBox)
        Me.Name = "Address"
        Me.Size = New System.Drawing.Size(219, 167)
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ButtonPostalAddress As System.Windows.Forms.Button
    Private WithEvents mandatoryExtenderAddress As MandatoryExtender

#Region " Controls"
    Public WithEvents TxtPostCode As System.Windows.Forms.TextBox
    Friend WithEvents LookupBtn As System.Windows.Forms.Button
    Public WithEvents Line1 As System.Windows.Forms.TextBox
    Public WithEvents Line4 As System.Windows.Forms.TextBox
    Public WithEvents Line3 As System.Windows.Forms.TextBox
    Public WithEvents Line2 As System.Windows.Forms.TextBox
    Friend WithEvents chkNonUK As System.Windows.Forms.CheckBox
    Friend WithEvents addr As System.Windows.Forms.TextBox
#End Region

End Class
