Namespace FactFindNew.Insurance.Lanvalor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BuildingsContents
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
        Me.components = New System.ComponentModel.Container
        Me.MandatoryExtender = New crm.MandatoryExtender(Me.components)
        Me.optCfacts = New crm.OptMore
        Me.optCexcess = New crm.OptMore
        Me.cboExcess = New System.Windows.Forms.ComboBox
        Me.optBCcoverExists = New crm.OptionYesNo
        Me.numCcover = New crm.NumberBox
        Me.grpContents = New System.Windows.Forms.GroupBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblCexcess = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.grpBuildings = New System.Windows.Forms.GroupBox
        Me.lblBCCoverExistsMessage = New System.Windows.Forms.Label
        Me.lblExcess = New System.Windows.Forms.Label
        Me.lblBCCoverExists = New System.Windows.Forms.Label
        Me.grpContents.SuspendLayout()
        Me.grpBuildings.SuspendLayout()
        Me.SuspendLayout()
        '
        'MandatoryExtender
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optCfacts, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optCfacts.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optCfacts, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender.SetContainer(Me.optCfacts, Nothing)
        Me.optCfacts.Location = New System.Drawing.Point(260, 91)
        Me.optCfacts.Name = "optCfacts"
        Me.optCfacts.NotesDescription = "Contents Disclose"
        Me.optCfacts.NotesRef = "ConMF"
        Me.optCfacts.Size = New System.Drawing.Size(184, 16)
        Me.optCfacts.TabIndex = 2
        '
        'MandatoryExtender
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optCexcess, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optCexcess.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optCexcess, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender.SetContainer(Me.optCexcess, Nothing)
        Me.optCexcess.Location = New System.Drawing.Point(260, 59)
        Me.optCexcess.Name = "optCexcess"
        Me.optCexcess.NotesDescription = "Contents Voluntary Excess"
        Me.optCexcess.NotesRef = "ContentsVE"
        Me.optCexcess.Size = New System.Drawing.Size(184, 16)
        Me.optCexcess.TabIndex = 1
        '
        'MandatoryExtender
        '
        Me.MandatoryExtender.SetAlertStyle(Me.cboExcess, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.cboExcess.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.cboExcess, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender.SetContainer(Me.cboExcess, Nothing)
        Me.cboExcess.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExcess.FormattingEnabled = True
        Me.cboExcess.Items.AddRange(New Object() {"Prefer lower monthly premium and higher excess when you claim", "Prefer higher monthly premium and lower excess when you claim"})
        Me.cboExcess.Location = New System.Drawing.Point(260, 81)
        Me.cboExcess.Name = "cboExcess"
        Me.cboExcess.Size = New System.Drawing.Size(347, 21)
        Me.cboExcess.TabIndex = 1
        '
        'MandatoryExtender
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optBCcoverExists, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optBCcoverExists.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optBCcoverExists, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender.SetContainer(Me.optBCcoverExists, Nothing)
        Me.optBCcoverExists.Location = New System.Drawing.Point(260, 30)
        Me.optBCcoverExists.Name = "optBCcoverExists"
        Me.optBCcoverExists.Size = New System.Drawing.Size(89, 16)
        Me.optBCcoverExists.TabIndex = 0
        '
        'MandatoryExtender
        '
        Me.MandatoryExtender.SetAlertStyle(Me.numCcover, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.numCcover.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.numCcover, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender.SetContainer(Me.numCcover, Nothing)
        Me.numCcover.Location = New System.Drawing.Point(260, 23)
        Me.numCcover.MaxLength = 8
        Me.numCcover.Name = "numCcover"
        Me.numCcover.Readonly = False
        Me.numCcover.Size = New System.Drawing.Size(89, 20)
        Me.numCcover.TabIndex = 0
        Me.numCcover.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCcover.Value = Nothing
        '
        'grpContents
        '
        Me.grpContents.Controls.Add(Me.Label25)
        Me.grpContents.Controls.Add(Me.optCfacts)
        Me.grpContents.Controls.Add(Me.optCexcess)
        Me.grpContents.Controls.Add(Me.lblCexcess)
        Me.grpContents.Controls.Add(Me.numCcover)
        Me.grpContents.Controls.Add(Me.Label14)
        Me.grpContents.Location = New System.Drawing.Point(10, 172)
        Me.grpContents.Name = "grpContents"
        Me.grpContents.Size = New System.Drawing.Size(629, 137)
        Me.grpContents.TabIndex = 1
        Me.grpContents.TabStop = False
        Me.grpContents.Text = "Contents"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(5, 90)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(237, 31)
        Me.Label25.TabIndex = 73
        Me.Label25.Text = "Are there any other material facts to disclose which may affect your insurance?"
        '
        'lblCexcess
        '
        Me.lblCexcess.Location = New System.Drawing.Point(5, 58)
        Me.lblCexcess.Name = "lblCexcess"
        Me.lblCexcess.Size = New System.Drawing.Size(200, 16)
        Me.lblCexcess.TabIndex = 53
        Me.lblCexcess.Text = "Do you require a voluntary excess?"
        Me.lblCexcess.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label14.Location = New System.Drawing.Point(5, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(173, 16)
        Me.Label14.TabIndex = 50
        Me.Label14.Text = "What level of cover is required £"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpBuildings
        '
        Me.grpBuildings.Controls.Add(Me.cboExcess)
        Me.grpBuildings.Controls.Add(Me.lblBCCoverExistsMessage)
        Me.grpBuildings.Controls.Add(Me.lblExcess)
        Me.grpBuildings.Controls.Add(Me.lblBCCoverExists)
        Me.grpBuildings.Controls.Add(Me.optBCcoverExists)
        Me.grpBuildings.Location = New System.Drawing.Point(10, 14)
        Me.grpBuildings.Name = "grpBuildings"
        Me.grpBuildings.Size = New System.Drawing.Size(629, 135)
        Me.grpBuildings.TabIndex = 0
        Me.grpBuildings.TabStop = False
        Me.grpBuildings.Text = "Buildings"
        '
        'lblBCCoverExistsMessage
        '
        Me.lblBCCoverExistsMessage.Location = New System.Drawing.Point(376, 27)
        Me.lblBCCoverExistsMessage.Name = "lblBCCoverExistsMessage"
        Me.lblBCCoverExistsMessage.Size = New System.Drawing.Size(247, 44)
        Me.lblBCCoverExistsMessage.TabIndex = 27
        Me.lblBCCoverExistsMessage.Text = "Remember to enter details of all existing policies in the Existing Plans tab of t" & _
            "he Fact Find"
        Me.lblBCCoverExistsMessage.Visible = False
        '
        'lblExcess
        '
        Me.lblExcess.Location = New System.Drawing.Point(5, 84)
        Me.lblExcess.Name = "lblExcess"
        Me.lblExcess.Size = New System.Drawing.Size(237, 28)
        Me.lblExcess.TabIndex = 26
        Me.lblExcess.Text = "What is your view in relation to policy excesses?"
        '
        'lblBCCoverExists
        '
        Me.lblBCCoverExists.Location = New System.Drawing.Point(5, 30)
        Me.lblBCCoverExists.Name = "lblBCCoverExists"
        Me.lblBCCoverExists.Size = New System.Drawing.Size(237, 30)
        Me.lblBCCoverExists.TabIndex = 25
        Me.lblBCCoverExists.Text = "Do you have any existing buildings and contents cover in place already?"
        '
        'BuildingsContents
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpContents)
        Me.Controls.Add(Me.grpBuildings)
        Me.Name = "BuildingsContents"
        Me.Size = New System.Drawing.Size(642, 418)
        Me.grpContents.ResumeLayout(False)
        Me.grpContents.PerformLayout()
        Me.grpBuildings.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MandatoryExtender As crm.MandatoryExtender
    Friend WithEvents grpContents As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents optCfacts As crm.OptMore
    Friend WithEvents optCexcess As crm.OptMore
    Friend WithEvents lblCexcess As System.Windows.Forms.Label
    Friend WithEvents numCcover As crm.NumberBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents grpBuildings As System.Windows.Forms.GroupBox
    Friend WithEvents cboExcess As System.Windows.Forms.ComboBox
    Friend WithEvents lblBCCoverExistsMessage As System.Windows.Forms.Label
    Friend WithEvents lblExcess As System.Windows.Forms.Label
    Friend WithEvents lblBCCoverExists As System.Windows.Forms.Label
    Friend WithEvents optBCcoverExists As crm.OptionYesNo

End Class
End Namespace
