<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MortgagePreferencesRateTypes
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
        Me.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.PanelAlranixFullOptions = New System.Windows.Forms.Panel
        Me.optFullExplanation = New OptionYesNo
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.optMinPayment = New OptionYesNo
        Me.txtMinPayment = New System.Windows.Forms.TextBox
        Me.lblMinPayment = New System.Windows.Forms.Label
        Me.txtPrefs3 = New System.Windows.Forms.TextBox
        Me.txtPrefs2 = New System.Windows.Forms.TextBox
        Me.txtPrefs1 = New System.Windows.Forms.TextBox
        Me.optPrefs3 = New OptionYesNo
        Me.optPrefs2 = New OptionYesNo
        Me.optPrefs1 = New OptionYesNo
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txtPrefs11 = New System.Windows.Forms.TextBox
        Me.optPrefs11 = New OptionYesNo
        Me.LabelLimitedOverPay = New System.Windows.Forms.Label
        Me.txtPrefs9 = New System.Windows.Forms.TextBox
        Me.txtPrefs8 = New System.Windows.Forms.TextBox
        Me.txtPrefs7 = New System.Windows.Forms.TextBox
        Me.txtPrefs6 = New System.Windows.Forms.TextBox
        Me.txtPrefs5 = New System.Windows.Forms.TextBox
        Me.txtPrefs4 = New System.Windows.Forms.TextBox
        Me.optPrefs9 = New OptionYesNo
        Me.optPrefs8 = New OptionYesNo
        Me.optPrefs7 = New OptionYesNo
        Me.optPrefs6 = New OptionYesNo
        Me.optPrefs5 = New OptionYesNo
        Me.optPrefs4 = New OptionYesNo
        Me.LabelVaryPayments = New System.Windows.Forms.Label
        Me.LabelAddFees = New System.Windows.Forms.Label
        Me.LabelSpeed = New System.Windows.Forms.Label
        Me.LabelLendingCharge = New System.Windows.Forms.Label
        Me.LabelNOTie = New System.Windows.Forms.Label
        Me.LabelNo_ERP = New System.Windows.Forms.Label
        Me.PanelLinkSavings = New System.Windows.Forms.Panel
        Me.txtPrefs10 = New System.Windows.Forms.TextBox
        Me.optPrefs10 = New OptionYesNo
        Me.Label10 = New System.Windows.Forms.Label
        Me.Panellanvalor2 = New System.Windows.Forms.Panel
        Me.rbNoTie = New System.Windows.Forms.RadioButton
        Me.rbNoExtTie = New System.Windows.Forms.RadioButton
        Me.rbTieIn = New System.Windows.Forms.RadioButton
        Me.LabelHowLong = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rbOverFiveYears = New System.Windows.Forms.RadioButton
        Me.rbBetweenTwoAndFive = New System.Windows.Forms.RadioButton
        Me.rbUpToTwoYears = New System.Windows.Forms.RadioButton
        Me.LabelIntialBenefit = New System.Windows.Forms.Label
        Me.MandatoryExtender = New MandatoryExtender(Me.components)
        Me.FlowLayoutPanel.SuspendLayout()
        Me.PanelAlranixFullOptions.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PanelLinkSavings.SuspendLayout()
        Me.Panellanvalor2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel
        '
        Me.FlowLayoutPanel.Controls.Add(Me.PanelAlranixFullOptions)
        Me.FlowLayoutPanel.Controls.Add(Me.Panel2)
        Me.FlowLayoutPanel.Controls.Add(Me.Panel3)
        Me.FlowLayoutPanel.Controls.Add(Me.PanelLinkSavings)
        Me.FlowLayoutPanel.Controls.Add(Me.Panellanvalor2)
        Me.FlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel.Name = "FlowLayoutPanel"
        Me.FlowLayoutPanel.Size = New System.Drawing.Size(763, 653)
        Me.FlowLayoutPanel.TabIndex = 0
        '
        'PanelAlranixFullOptions
        '
        Me.PanelAlranixFullOptions.Controls.Add(Me.optFullExplanation)
        Me.PanelAlranixFullOptions.Controls.Add(Me.Label1)
        Me.PanelAlranixFullOptions.Location = New System.Drawing.Point(0, 0)
        Me.PanelAlranixFullOptions.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelAlranixFullOptions.Name = "PanelAlranixFullOptions"
        Me.PanelAlranixFullOptions.Size = New System.Drawing.Size(746, 24)
        Me.PanelAlranixFullOptions.TabIndex = 0
        Me.PanelAlranixFullOptions.Visible = False
        '
        'optFullExplanation
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optFullExplanation, MandatoryExtender.AlertStyle.IconRight)
        Me.optFullExplanation.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optFullExplanation, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor})
        Me.MandatoryExtender.SetContainer(Me.optFullExplanation, Me.PanelAlranixFullOptions)
        Me.optFullExplanation.Location = New System.Drawing.Point(585, 3)
        Me.MandatoryExtender.SetMandatory(Me.optFullExplanation, True)
        Me.optFullExplanation.Name = "optFullExplanation"
        Me.optFullExplanation.Size = New System.Drawing.Size(96, 20)
        Me.optFullExplanation.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(447, 20)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "Do you require a full explanation of all the mortgage options available to you to" & _
            "day?"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.optMinPayment)
        Me.Panel2.Controls.Add(Me.txtMinPayment)
        Me.Panel2.Controls.Add(Me.lblMinPayment)
        Me.Panel2.Controls.Add(Me.txtPrefs3)
        Me.Panel2.Controls.Add(Me.txtPrefs2)
        Me.Panel2.Controls.Add(Me.txtPrefs1)
        Me.Panel2.Controls.Add(Me.optPrefs3)
        Me.Panel2.Controls.Add(Me.optPrefs2)
        Me.Panel2.Controls.Add(Me.optPrefs1)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Location = New System.Drawing.Point(0, 24)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(746, 113)
        Me.Panel2.TabIndex = 1
        '
        'optMinPayment
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optMinPayment, MandatoryExtender.AlertStyle.IconRight)
        Me.optMinPayment.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optMinPayment, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(-1, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.optMinPayment, Me.Panel2)
        Me.optMinPayment.Location = New System.Drawing.Point(321, 66)
        Me.MandatoryExtender.SetMandatory(Me.optMinPayment, True)
        Me.optMinPayment.Name = "optMinPayment"
        Me.optMinPayment.Size = New System.Drawing.Size(96, 16)
        Me.optMinPayment.TabIndex = 4
        '
        'txtMinPayment
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtMinPayment, MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtMinPayment, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.txtMinPayment, Nothing)
        Me.txtMinPayment.Location = New System.Drawing.Point(417, 66)
        Me.txtMinPayment.MaxLength = 100
        Me.txtMinPayment.Name = "txtMinPayment"
        Me.txtMinPayment.Size = New System.Drawing.Size(264, 20)
        Me.txtMinPayment.TabIndex = 5
        Me.txtMinPayment.Visible = False
        '
        'lblMinPayment
        '
        Me.lblMinPayment.Location = New System.Drawing.Point(1, 66)
        Me.lblMinPayment.Name = "lblMinPayment"
        Me.lblMinPayment.Size = New System.Drawing.Size(304, 21)
        Me.lblMinPayment.TabIndex = 72
        Me.lblMinPayment.Text = "Minimising monthly payments"
        '
        'txtPrefs3
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtPrefs3, MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtPrefs3, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.txtPrefs3, Nothing)
        Me.txtPrefs3.Location = New System.Drawing.Point(417, 90)
        Me.txtPrefs3.MaxLength = 100
        Me.txtPrefs3.Name = "txtPrefs3"
        Me.txtPrefs3.Size = New System.Drawing.Size(264, 20)
        Me.txtPrefs3.TabIndex = 7
        Me.txtPrefs3.Visible = False
        '
        'txtPrefs2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtPrefs2, MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtPrefs2, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.txtPrefs2, Nothing)
        Me.txtPrefs2.Location = New System.Drawing.Point(417, 42)
        Me.txtPrefs2.MaxLength = 100
        Me.txtPrefs2.Name = "txtPrefs2"
        Me.txtPrefs2.Size = New System.Drawing.Size(264, 20)
        Me.txtPrefs2.TabIndex = 3
        Me.txtPrefs2.Visible = False
        '
        'txtPrefs1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtPrefs1, MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtPrefs1, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.txtPrefs1, Nothing)
        Me.txtPrefs1.Location = New System.Drawing.Point(417, 18)
        Me.txtPrefs1.MaxLength = 100
        Me.txtPrefs1.Name = "txtPrefs1"
        Me.txtPrefs1.Size = New System.Drawing.Size(264, 20)
        Me.txtPrefs1.TabIndex = 1
        Me.txtPrefs1.Visible = False
        '
        'optPrefs3
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optPrefs3, MandatoryExtender.AlertStyle.IconRight)
        Me.optPrefs3.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optPrefs3, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(-1, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.optPrefs3, Me.Panel2)
        Me.optPrefs3.Location = New System.Drawing.Point(321, 90)
        Me.MandatoryExtender.SetMandatory(Me.optPrefs3, True)
        Me.optPrefs3.Name = "optPrefs3"
        Me.optPrefs3.Size = New System.Drawing.Size(96, 24)
        Me.optPrefs3.TabIndex = 6
        '
        'optPrefs2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optPrefs2, MandatoryExtender.AlertStyle.IconRight)
        Me.optPrefs2.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optPrefs2, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(-1, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.optPrefs2, Me.Panel2)
        Me.optPrefs2.Location = New System.Drawing.Point(321, 42)
        Me.MandatoryExtender.SetMandatory(Me.optPrefs2, True)
        Me.optPrefs2.Name = "optPrefs2"
        Me.optPrefs2.Size = New System.Drawing.Size(96, 24)
        Me.optPrefs2.TabIndex = 2
        '
        'optPrefs1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optPrefs1, MandatoryExtender.AlertStyle.IconRight)
        Me.optPrefs1.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optPrefs1, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(-1, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.optPrefs1, Me.Panel2)
        Me.optPrefs1.Location = New System.Drawing.Point(321, 18)
        Me.MandatoryExtender.SetMandatory(Me.optPrefs1, True)
        Me.optPrefs1.Name = "optPrefs1"
        Me.optPrefs1.Size = New System.Drawing.Size(96, 20)
        Me.optPrefs1.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(529, 2)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(144, 16)
        Me.Label11.TabIndex = 68
        Me.Label11.Text = "Reason and/or timescale"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(1, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(304, 16)
        Me.Label3.TabIndex = 66
        Me.Label3.Text = "Access to an initial cash sum (Cashback)"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(1, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(304, 16)
        Me.Label2.TabIndex = 64
        Me.Label2.Text = "To fix your mortgage costs for a certain period"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(1, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(304, 20)
        Me.Label4.TabIndex = 62
        Me.Label4.Text = "An upper limit on your mortgage costs for a specific period"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtPrefs11)
        Me.Panel3.Controls.Add(Me.optPrefs11)
        Me.Panel3.Controls.Add(Me.LabelLimitedOverPay)
        Me.Panel3.Controls.Add(Me.txtPrefs9)
        Me.Panel3.Controls.Add(Me.txtPrefs8)
        Me.Panel3.Controls.Add(Me.txtPrefs7)
        Me.Panel3.Controls.Add(Me.txtPrefs6)
        Me.Panel3.Controls.Add(Me.txtPrefs5)
        Me.Panel3.Controls.Add(Me.txtPrefs4)
        Me.Panel3.Controls.Add(Me.optPrefs9)
        Me.Panel3.Controls.Add(Me.optPrefs8)
        Me.Panel3.Controls.Add(Me.optPrefs7)
        Me.Panel3.Controls.Add(Me.optPrefs6)
        Me.Panel3.Controls.Add(Me.optPrefs5)
        Me.Panel3.Controls.Add(Me.optPrefs4)
        Me.Panel3.Controls.Add(Me.LabelVaryPayments)
        Me.Panel3.Controls.Add(Me.LabelAddFees)
        Me.Panel3.Controls.Add(Me.LabelSpeed)
        Me.Panel3.Controls.Add(Me.LabelLendingCharge)
        Me.Panel3.Controls.Add(Me.LabelNOTie)
        Me.Panel3.Controls.Add(Me.LabelNo_ERP)
        Me.Panel3.Location = New System.Drawing.Point(0, 137)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(746, 174)
        Me.Panel3.TabIndex = 2
        '
        'txtPrefs11
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtPrefs11, MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtPrefs11, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.txtPrefs11, Nothing)
        Me.txtPrefs11.Location = New System.Drawing.Point(417, 27)
        Me.txtPrefs11.MaxLength = 100
        Me.txtPrefs11.Name = "txtPrefs11"
        Me.txtPrefs11.Size = New System.Drawing.Size(264, 20)
        Me.txtPrefs11.TabIndex = 3
        Me.txtPrefs11.Visible = False
        '
        'optPrefs11
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optPrefs11, MandatoryExtender.AlertStyle.IconRight)
        Me.optPrefs11.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optPrefs11, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(-1, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.optPrefs11, Me.Panel3)
        Me.optPrefs11.Location = New System.Drawing.Point(321, 28)
        Me.MandatoryExtender.SetMandatory(Me.optPrefs11, True)
        Me.optPrefs11.Name = "optPrefs11"
        Me.optPrefs11.Size = New System.Drawing.Size(96, 24)
        Me.optPrefs11.TabIndex = 2
        '
        'LabelLimitedOverPay
        '
        Me.LabelLimitedOverPay.Location = New System.Drawing.Point(1, 30)
        Me.LabelLimitedOverPay.Name = "LabelLimitedOverPay"
        Me.LabelLimitedOverPay.Size = New System.Drawing.Size(344, 14)
        Me.LabelLimitedOverPay.TabIndex = 85
        Me.LabelLimitedOverPay.Text = "Making limited overpayments without early repayment charges"
        '
        'txtPrefs9
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtPrefs9, MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtPrefs9, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.txtPrefs9, Nothing)
        Me.txtPrefs9.Location = New System.Drawing.Point(417, 149)
        Me.txtPrefs9.MaxLength = 100
        Me.txtPrefs9.Name = "txtPrefs9"
        Me.txtPrefs9.Size = New System.Drawing.Size(264, 20)
        Me.txtPrefs9.TabIndex = 13
        Me.txtPrefs9.Visible = False
        '
        'txtPrefs8
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtPrefs8, MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtPrefs8, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.txtPrefs8, Nothing)
        Me.txtPrefs8.Location = New System.Drawing.Point(417, 125)
        Me.txtPrefs8.MaxLength = 100
        Me.txtPrefs8.Name = "txtPrefs8"
        Me.txtPrefs8.Size = New System.Drawing.Size(264, 20)
        Me.txtPrefs8.TabIndex = 11
        Me.txtPrefs8.Visible = False
        '
        'txtPrefs7
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtPrefs7, MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtPrefs7, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.txtPrefs7, Nothing)
        Me.txtPrefs7.Location = New System.Drawing.Point(417, 101)
        Me.txtPrefs7.MaxLength = 100
        Me.txtPrefs7.Name = "txtPrefs7"
        Me.txtPrefs7.Size = New System.Drawing.Size(264, 20)
        Me.txtPrefs7.TabIndex = 9
        Me.txtPrefs7.Visible = False
        '
        'txtPrefs6
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtPrefs6, MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtPrefs6, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.txtPrefs6, Nothing)
        Me.txtPrefs6.Location = New System.Drawing.Point(417, 77)
        Me.txtPrefs6.MaxLength = 100
        Me.txtPrefs6.Name = "txtPrefs6"
        Me.txtPrefs6.Size = New System.Drawing.Size(264, 20)
        Me.txtPrefs6.TabIndex = 7
        Me.txtPrefs6.Visible = False
        '
        'txtPrefs5
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtPrefs5, MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtPrefs5, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.txtPrefs5, Nothing)
        Me.txtPrefs5.Location = New System.Drawing.Point(417, 53)
        Me.txtPrefs5.MaxLength = 100
        Me.txtPrefs5.Name = "txtPrefs5"
        Me.txtPrefs5.Size = New System.Drawing.Size(264, 20)
        Me.txtPrefs5.TabIndex = 5
        Me.txtPrefs5.Visible = False
        '
        'txtPrefs4
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtPrefs4, MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtPrefs4, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.txtPrefs4, Nothing)
        Me.txtPrefs4.Location = New System.Drawing.Point(417, 3)
        Me.txtPrefs4.MaxLength = 100
        Me.txtPrefs4.Name = "txtPrefs4"
        Me.txtPrefs4.Size = New System.Drawing.Size(264, 20)
        Me.txtPrefs4.TabIndex = 1
        Me.txtPrefs4.Visible = False
        '
        'optPrefs9
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optPrefs9, MandatoryExtender.AlertStyle.IconRight)
        Me.optPrefs9.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optPrefs9, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(-1, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.optPrefs9, Me.Panel3)
        Me.optPrefs9.Location = New System.Drawing.Point(321, 149)
        Me.MandatoryExtender.SetMandatory(Me.optPrefs9, True)
        Me.optPrefs9.Name = "optPrefs9"
        Me.optPrefs9.Size = New System.Drawing.Size(96, 16)
        Me.optPrefs9.TabIndex = 12
        '
        'optPrefs8
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optPrefs8, MandatoryExtender.AlertStyle.IconRight)
        Me.optPrefs8.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optPrefs8, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(-1, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.optPrefs8, Me.Panel3)
        Me.optPrefs8.Location = New System.Drawing.Point(321, 125)
        Me.MandatoryExtender.SetMandatory(Me.optPrefs8, True)
        Me.optPrefs8.Name = "optPrefs8"
        Me.optPrefs8.Size = New System.Drawing.Size(96, 16)
        Me.optPrefs8.TabIndex = 10
        '
        'optPrefs7
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optPrefs7, MandatoryExtender.AlertStyle.IconRight)
        Me.optPrefs7.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optPrefs7, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(-1, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.optPrefs7, Me.Panel3)
        Me.optPrefs7.Location = New System.Drawing.Point(321, 101)
        Me.MandatoryExtender.SetMandatory(Me.optPrefs7, True)
        Me.optPrefs7.Name = "optPrefs7"
        Me.optPrefs7.Size = New System.Drawing.Size(96, 16)
        Me.optPrefs7.TabIndex = 8
        '
        'optPrefs6
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optPrefs6, MandatoryExtender.AlertStyle.IconRight)
        Me.optPrefs6.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optPrefs6, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(-1, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.optPrefs6, Me.Panel3)
        Me.optPrefs6.Location = New System.Drawing.Point(321, 77)
        Me.MandatoryExtender.SetMandatory(Me.optPrefs6, True)
        Me.optPrefs6.Name = "optPrefs6"
        Me.optPrefs6.Size = New System.Drawing.Size(96, 16)
        Me.optPrefs6.TabIndex = 6
        '
        'optPrefs5
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optPrefs5, MandatoryExtender.AlertStyle.IconRight)
        Me.optPrefs5.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optPrefs5, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(-1, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.optPrefs5, Me.Panel3)
        Me.optPrefs5.Location = New System.Drawing.Point(321, 53)
        Me.MandatoryExtender.SetMandatory(Me.optPrefs5, True)
        Me.optPrefs5.Name = "optPrefs5"
        Me.optPrefs5.Size = New System.Drawing.Size(96, 16)
        Me.optPrefs5.TabIndex = 4
        '
        'optPrefs4
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optPrefs4, MandatoryExtender.AlertStyle.IconRight)
        Me.optPrefs4.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optPrefs4, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(-1, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.optPrefs4, Me.Panel3)
        Me.optPrefs4.Location = New System.Drawing.Point(321, 3)
        Me.MandatoryExtender.SetMandatory(Me.optPrefs4, True)
        Me.optPrefs4.Name = "optPrefs4"
        Me.optPrefs4.Size = New System.Drawing.Size(96, 24)
        Me.optPrefs4.TabIndex = 0
        '
        'LabelVaryPayments
        '
        Me.LabelVaryPayments.Location = New System.Drawing.Point(1, 149)
        Me.LabelVaryPayments.Name = "LabelVaryPayments"
        Me.LabelVaryPayments.Size = New System.Drawing.Size(344, 16)
        Me.LabelVaryPayments.TabIndex = 73
        Me.LabelVaryPayments.Text = "Ability to vary the repayment amount or take repayment holidays"
        '
        'LabelAddFees
        '
        Me.LabelAddFees.Location = New System.Drawing.Point(1, 125)
        Me.LabelAddFees.Name = "LabelAddFees"
        Me.LabelAddFees.Size = New System.Drawing.Size(304, 16)
        Me.LabelAddFees.TabIndex = 72
        Me.LabelAddFees.Text = "Ability to add fees to the loan"
        '
        'LabelSpeed
        '
        Me.LabelSpeed.Location = New System.Drawing.Point(1, 101)
        Me.LabelSpeed.Name = "LabelSpeed"
        Me.LabelSpeed.Size = New System.Drawing.Size(304, 16)
        Me.LabelSpeed.TabIndex = 70
        Me.LabelSpeed.Text = "Speed of mortgage completion"
        '
        'LabelLendingCharge
        '
        Me.LabelLendingCharge.Location = New System.Drawing.Point(1, 77)
        Me.LabelLendingCharge.Name = "LabelLendingCharge"
        Me.LabelLendingCharge.Size = New System.Drawing.Size(304, 16)
        Me.LabelLendingCharge.TabIndex = 69
        Me.LabelLendingCharge.Text = "No higher lending charge"
        '
        'LabelNOTie
        '
        Me.LabelNOTie.Location = New System.Drawing.Point(1, 53)
        Me.LabelNOTie.Name = "LabelNOTie"
        Me.LabelNOTie.Size = New System.Drawing.Size(304, 16)
        Me.LabelNOTie.TabIndex = 68
        Me.LabelNOTie.Text = "No tie-in after a fixed, discounted or capped interest period"
        '
        'LabelNo_ERP
        '
        Me.LabelNo_ERP.Location = New System.Drawing.Point(1, 3)
        Me.LabelNo_ERP.Name = "LabelNo_ERP"
        Me.LabelNo_ERP.Size = New System.Drawing.Size(304, 16)
        Me.LabelNo_ERP.TabIndex = 67
        Me.LabelNo_ERP.Text = "No Early Repayment Charge on full or part repayment"
        '
        'PanelLinkSavings
        '
        Me.PanelLinkSavings.Controls.Add(Me.txtPrefs10)
        Me.PanelLinkSavings.Controls.Add(Me.optPrefs10)
        Me.PanelLinkSavings.Controls.Add(Me.Label10)
        Me.PanelLinkSavings.Location = New System.Drawing.Point(0, 311)
        Me.PanelLinkSavings.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelLinkSavings.Name = "PanelLinkSavings"
        Me.PanelLinkSavings.Size = New System.Drawing.Size(746, 37)
        Me.PanelLinkSavings.TabIndex = 3
        '
        'txtPrefs10
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtPrefs10, MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtPrefs10, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.txtPrefs10, Nothing)
        Me.txtPrefs10.Location = New System.Drawing.Point(417, 0)
        Me.txtPrefs10.MaxLength = 100
        Me.txtPrefs10.Name = "txtPrefs10"
        Me.txtPrefs10.Size = New System.Drawing.Size(264, 20)
        Me.txtPrefs10.TabIndex = 1
        Me.txtPrefs10.Visible = False
        '
        'optPrefs10
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optPrefs10, MandatoryExtender.AlertStyle.IconRight)
        Me.optPrefs10.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optPrefs10, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(-1, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender.SetContainer(Me.optPrefs10, Me.PanelLinkSavings)
        Me.optPrefs10.Location = New System.Drawing.Point(321, 0)
        Me.MandatoryExtender.SetMandatory(Me.optPrefs10, True)
        Me.optPrefs10.Name = "optPrefs10"
        Me.optPrefs10.Size = New System.Drawing.Size(96, 16)
        Me.optPrefs10.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(1, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(304, 32)
        Me.Label10.TabIndex = 51
        Me.Label10.Text = "Ability to link your finances (e.g. bank account, savings, mortgage)"
        '
        'Panellanvalor2
        '
        Me.Panellanvalor2.Controls.Add(Me.rbNoTie)
        Me.Panellanvalor2.Controls.Add(Me.rbNoExtTie)
        Me.Panellanvalor2.Controls.Add(Me.rbTieIn)
        Me.Panellanvalor2.Controls.Add(Me.LabelHowLong)
        Me.Panellanvalor2.Controls.Add(Me.Panel1)
        Me.Panellanvalor2.Controls.Add(Me.LabelIntialBenefit)
        Me.Panellanvalor2.Location = New System.Drawing.Point(0, 348)
        Me.Panellanvalor2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panellanvalor2.Name = "Panellanvalor2"
        Me.Panellanvalor2.Size = New System.Drawing.Size(763, 148)
        Me.Panellanvalor2.TabIndex = 4
        Me.Panellanvalor2.Visible = False
        '
        'rbNoTie
        '
        Me.rbNoTie.AutoSize = True
        Me.rbNoTie.Location = New System.Drawing.Point(9, 124)
        Me.rbNoTie.Name = "rbNoTie"
        Me.rbNoTie.Size = New System.Drawing.Size(685, 17)
        Me.rbNoTie.TabIndex = 3
        Me.rbNoTie.TabStop = True
        Me.rbNoTie.Text = "You want a rate that does not lock you into the lender at any time and accept that" & _
            " you may not get the lowest rate on the market (No tie in)   "
        Me.rbNoTie.UseVisualStyleBackColor = True
        '
        'rbNoExtTie
        '
        Me.rbNoExtTie.AutoSize = True
        Me.rbNoExtTie.Location = New System.Drawing.Point(9, 101)
        Me.rbNoExtTie.Name = "rbNoExtTie"
        Me.rbNoExtTie.Size = New System.Drawing.Size(635, 17)
        Me.rbNoExtTie.TabIndex = 2
        Me.rbNoExtTie.TabStop = True
        Me.rbNoExtTie.Text = "You want a competitive rate that will not lock you into the lenders standard rate " & _
            "after the initial rate has expired (no extended tie in)"
        Me.rbNoExtTie.UseVisualStyleBackColor = True
        '
        'rbTieIn
        '
        Me.rbTieIn.AutoSize = True
        Me.rbTieIn.Location = New System.Drawing.Point(9, 78)
        Me.rbTieIn.Name = "rbTieIn"
        Me.rbTieIn.Size = New System.Drawing.Size(697, 17)
        Me.rbTieIn.TabIndex = 1
        Me.rbTieIn.TabStop = True
        Me.rbTieIn.Text = "You want the lowest possible rate and would accept being locked into the lenders s" & _
            "tandard variable rate after the initial rate has expired (Tie In)"
        Me.rbTieIn.UseVisualStyleBackColor = True
        '
        'LabelHowLong
        '
        Me.LabelHowLong.AutoSize = True
        Me.LabelHowLong.Location = New System.Drawing.Point(3, 60)
        Me.LabelHowLong.Name = "LabelHowLong"
        Me.LabelHowLong.Size = New System.Drawing.Size(621, 13)
        Me.LabelHowLong.TabIndex = 73
        Me.LabelHowLong.Text = "Which of the following describes your preferences in relation to any Early Repaym" & _
            "ent Charge (ERC) your new mortgage may have?"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbOverFiveYears)
        Me.Panel1.Controls.Add(Me.rbBetweenTwoAndFive)
        Me.Panel1.Controls.Add(Me.rbUpToTwoYears)
        Me.Panel1.Location = New System.Drawing.Point(6, 26)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(713, 22)
        Me.Panel1.TabIndex = 0
        '
        'rbOverFiveYears
        '
        Me.rbOverFiveYears.AutoSize = True
        Me.rbOverFiveYears.Location = New System.Drawing.Point(397, 3)
        Me.rbOverFiveYears.Name = "rbOverFiveYears"
        Me.rbOverFiveYears.Size = New System.Drawing.Size(128, 17)
        Me.rbOverFiveYears.TabIndex = 2
        Me.rbOverFiveYears.TabStop = True
        Me.rbOverFiveYears.Text = "From 5 years upwards"
        Me.rbOverFiveYears.UseVisualStyleBackColor = True
        '
        'rbBetweenTwoAndFive
        '
        Me.rbBetweenTwoAndFive.AutoSize = True
        Me.rbBetweenTwoAndFive.Location = New System.Drawing.Point(215, 3)
        Me.rbBetweenTwoAndFive.Name = "rbBetweenTwoAndFive"
        Me.rbBetweenTwoAndFive.Size = New System.Drawing.Size(134, 17)
        Me.rbBetweenTwoAndFive.TabIndex = 1
        Me.rbBetweenTwoAndFive.TabStop = True
        Me.rbBetweenTwoAndFive.Text = "Between 2 and 5 years"
        Me.rbBetweenTwoAndFive.UseVisualStyleBackColor = True
        '
        'rbUpToTwoYears
        '
        Me.rbUpToTwoYears.AutoSize = True
        Me.rbUpToTwoYears.Location = New System.Drawing.Point(3, 3)
        Me.rbUpToTwoYears.Name = "rbUpToTwoYears"
        Me.rbUpToTwoYears.Size = New System.Drawing.Size(154, 17)
        Me.rbUpToTwoYears.TabIndex = 0
        Me.rbUpToTwoYears.TabStop = True
        Me.rbUpToTwoYears.Text = "Up to and including 2 years"
        Me.rbUpToTwoYears.UseVisualStyleBackColor = True
        '
        'LabelIntialBenefit
        '
        Me.LabelIntialBenefit.AutoSize = True
        Me.LabelIntialBenefit.Location = New System.Drawing.Point(1, 10)
        Me.LabelIntialBenefit.Name = "LabelIntialBenefit"
        Me.LabelIntialBenefit.Size = New System.Drawing.Size(550, 13)
        Me.LabelIntialBenefit.TabIndex = 71
        Me.LabelIntialBenefit.Text = "Which of the following best describes how long you want any initial benefit perio" & _
            "d to run for on your new mortgage? "
        '
        'MortgagePreferencesRateTypes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.FlowLayoutPanel)
        Me.Name = "MortgagePreferencesRateTypes"
        Me.Size = New System.Drawing.Size(763, 653)
        Me.FlowLayoutPanel.ResumeLayout(False)
        Me.PanelAlranixFullOptions.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.PanelLinkSavings.ResumeLayout(False)
        Me.PanelLinkSavings.PerformLayout()
        Me.Panellanvalor2.ResumeLayout(False)
        Me.Panellanvalor2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PanelAlranixFullOptions As System.Windows.Forms.Panel
    Friend WithEvents optFullExplanation As OptionYesNo
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents optMinPayment As OptionYesNo
    Friend WithEvents txtMinPayment As System.Windows.Forms.TextBox
    Friend WithEvents lblMinPayment As System.Windows.Forms.Label
    Friend WithEvents txtPrefs3 As System.Windows.Forms.TextBox
    Friend WithEvents txtPrefs2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPrefs1 As System.Windows.Forms.TextBox
    Friend WithEvents optPrefs3 As OptionYesNo
    Friend WithEvents optPrefs2 As OptionYesNo
    Friend WithEvents optPrefs1 As OptionYesNo
    Private WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents MandatoryExtender As MandatoryExtender
    Friend WithEvents txtPrefs11 As System.Windows.Forms.TextBox
    Friend WithEvents optPrefs11 As OptionYesNo
    Private WithEvents LabelLimitedOverPay As System.Windows.Forms.Label
    Friend WithEvents txtPrefs9 As System.Windows.Forms.TextBox
    Friend WithEvents txtPrefs8 As System.Windows.Forms.TextBox
    Friend WithEvents txtPrefs7 As System.Windows.Forms.TextBox
    Friend WithEvents txtPrefs6 As System.Windows.Forms.TextBox
    Friend WithEvents txtPrefs5 As System.Windows.Forms.TextBox
    Friend WithEvents txtPrefs4 As System.Windows.Forms.TextBox
    Friend WithEvents optPrefs9 As OptionYesNo
    Friend WithEvents optPrefs8 As OptionYesNo
    Friend WithEvents optPrefs7 As OptionYesNo
    Friend WithEvents optPrefs6 As OptionYesNo
    Friend WithEvents optPrefs5 As OptionYesNo
    Friend WithEvents optPrefs4 As OptionYesNo
    Private WithEvents LabelVaryPayments As System.Windows.Forms.Label
    Private WithEvents LabelAddFees As System.Windows.Forms.Label
    Private WithEvents LabelSpeed As System.Windows.Forms.Label
    Private WithEvents LabelLendingCharge As System.Windows.Forms.Label
    Private WithEvents LabelNOTie As System.Windows.Forms.Label
    Friend WithEvents PanelLinkSavings As System.Windows.Forms.Panel
    Friend WithEvents txtPrefs10 As System.Windows.Forms.TextBox
    Friend WithEvents optPrefs10 As OptionYesNo
    Private WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LabelNo_ERP As System.Windows.Forms.Label
    Friend WithEvents Panellanvalor2 As System.Windows.Forms.Panel
    Private WithEvents LabelIntialBenefit As System.Windows.Forms.Label
    Private WithEvents LabelHowLong As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbUpToTwoYears As System.Windows.Forms.RadioButton
    Friend WithEvents rbNoExtTie As System.Windows.Forms.RadioButton
    Friend WithEvents rbTieIn As System.Windows.Forms.RadioButton
    Friend WithEvents rbOverFiveYears As System.Windows.Forms.RadioButton
    Friend WithEvents rbBetweenTwoAndFive As System.Windows.Forms.RadioButton
    Friend WithEvents rbNoTie As System.Windows.Forms.RadioButton

End Class
