<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PropertyDetails
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents LabelCopyAddress As System.Windows.Forms.Label
    Friend WithEvents CopyAddressToPresent As System.Windows.Forms.LinkLabel
    Public WithEvents pAddress As crm.Address
    Friend WithEvents CopyAddressFromPresent As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents PropType As System.Windows.Forms.ComboBox
    Public WithEvents CopyPropFrom As System.Windows.Forms.ComboBox
    Public WithEvents YearBuilt As crm.NumberBox
    Public WithEvents mandatoryExtenderProperty As crm.MandatoryExtender
    Public WithEvents Bedrooms As crm.NumberBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.LabelCopyAddress = New System.Windows.Forms.Label
        Me.CopyPropFrom = New System.Windows.Forms.ComboBox
        Me.CopyAddressToPresent = New System.Windows.Forms.LinkLabel
        Me.pAddress = New crm.Address
        Me.CopyAddressFromPresent = New System.Windows.Forms.LinkLabel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.YearBuilt = New crm.NumberBox
        Me.Bedrooms = New crm.NumberBox
        Me.PropType = New System.Windows.Forms.ComboBox
        Me.mandatoryExtenderProperty = New crm.MandatoryExtender(Me.components)
        Me.SuspendLayout()
        '
        'LabelCopyAddress
        '
        Me.LabelCopyAddress.Location = New System.Drawing.Point(8, 11)
        Me.LabelCopyAddress.Name = "LabelCopyAddress"
        Me.LabelCopyAddress.Size = New System.Drawing.Size(144, 16)
        Me.LabelCopyAddress.TabIndex = 1
        Me.LabelCopyAddress.Text = "Copy from existing product"
        '
        'CopyPropFrom
        '
        Me.mandatoryExtenderProperty.SetAlertStyle(Me.CopyPropFrom, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderProperty.SetClients(Me.CopyPropFrom, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.mandatoryExtenderProperty.SetContainer(Me.CopyPropFrom, Nothing)
        Me.CopyPropFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CopyPropFrom.Location = New System.Drawing.Point(144, 8)
        Me.CopyPropFrom.Name = "CopyPropFrom"
        Me.CopyPropFrom.Size = New System.Drawing.Size(288, 21)
        Me.CopyPropFrom.TabIndex = 0
        '
        'CopyAddressToPresent
        '
        Me.CopyAddressToPresent.Location = New System.Drawing.Point(237, 176)
        Me.CopyAddressToPresent.Name = "CopyAddressToPresent"
        Me.CopyAddressToPresent.Size = New System.Drawing.Size(208, 16)
        Me.CopyAddressToPresent.TabIndex = 6
        Me.CopyAddressToPresent.TabStop = True
        Me.CopyAddressToPresent.Text = "Update client address with this address"
        '
        'pAddress
        '
        Me.pAddress.Applicant = crmDBA.Applicant.App1
        Me.pAddress.Location = New System.Drawing.Point(0, 27)
        Me.pAddress.Name = "pAddress"
        Me.pAddress.PostCode = ""
        Me.pAddress.Size = New System.Drawing.Size(239, 173)
        Me.pAddress.TabIndex = 1
        Me.pAddress.Title = "Property  Address"
        '
        'CopyAddressFromPresent
        '
        Me.CopyAddressFromPresent.Location = New System.Drawing.Point(237, 152)
        Me.CopyAddressFromPresent.Name = "CopyAddressFromPresent"
        Me.CopyAddressFromPresent.Size = New System.Drawing.Size(144, 16)
        Me.CopyAddressFromPresent.TabIndex = 5
        Me.CopyAddressFromPresent.TabStop = True
        Me.CopyAddressFromPresent.Text = "Use Main client address"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(245, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "Year Built"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(245, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 13)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "No. of bedrooms"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(245, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 53
        Me.Label4.Text = "Type"
        '
        'YearBuilt
        '
        Me.mandatoryExtenderProperty.SetAlertStyle(Me.YearBuilt, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderProperty.SetClients(Me.YearBuilt, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.mandatoryExtenderProperty.SetContainer(Me.YearBuilt, Nothing)
        Me.YearBuilt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YearBuilt.Location = New System.Drawing.Point(309, 55)
        Me.YearBuilt.LostFocusFormat = "###0"
        Me.YearBuilt.MaxLength = 4
        Me.YearBuilt.Name = "YearBuilt"
        Me.YearBuilt.Readonly = False
        Me.YearBuilt.Size = New System.Drawing.Size(72, 20)
        Me.YearBuilt.TabIndex = 2
        Me.YearBuilt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YearBuilt.Value = Nothing
        '
        'Bedrooms
        '
        Me.mandatoryExtenderProperty.SetAlertStyle(Me.Bedrooms, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderProperty.SetClients(Me.Bedrooms, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.mandatoryExtenderProperty.SetContainer(Me.Bedrooms, Nothing)
        Me.Bedrooms.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Bedrooms.Location = New System.Drawing.Point(341, 87)
        Me.Bedrooms.MaxLength = 2
        Me.Bedrooms.Name = "Bedrooms"
        Me.Bedrooms.Readonly = False
        Me.Bedrooms.Size = New System.Drawing.Size(72, 20)
        Me.Bedrooms.TabIndex = 3
        Me.Bedrooms.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Bedrooms.Value = Nothing
        '
        'PropType
        '
        Me.mandatoryExtenderProperty.SetAlertStyle(Me.PropType, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderProperty.SetClients(Me.PropType, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.mandatoryExtenderProperty.SetContainer(Me.PropType, Nothing)
        Me.PropType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PropType.Items.AddRange(New Object() {"House Detached", "House Semi-Detached", "House Terraced", "Flat", "Bungalow", "Maisonette"})
        Me.PropType.Location = New System.Drawing.Point(285, 119)
        Me.PropType.Name = "PropType"
        Me.PropType.Size = New System.Drawing.Size(168, 21)
        Me.PropType.TabIndex = 4
        '
        'PropertyDetails
        '
        Me.Controls.Add(Me.PropType)
        Me.Controls.Add(Me.Bedrooms)
        Me.Controls.Add(Me.YearBuilt)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CopyAddressToPresent)
        Me.Controls.Add(Me.CopyAddressFromPresent)
        Me.Controls.Add(Me.CopyPropFrom)
        Me.Controls.Add(Me.LabelCopyAddress)
        Me.Controls.Add(Me.pAddress)
        Me.Name = "PropertyDetails"
        Me.Size = New System.Drawing.Size(456, 208)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
