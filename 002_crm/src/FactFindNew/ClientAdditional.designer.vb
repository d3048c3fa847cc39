Option Strict On
Option Explicit On 

Namespace FactFindNew
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientAdditional
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Not components Is Nothing Then
                components.Dispose()
            End If
            If disposing AndAlso Not Controller Is Nothing Then
                RemoveHandler Controller.FieldChange, AddressOf FieldChangeHandler
                Controller.Dispose()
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboResidentStatus1 = New System.Windows.Forms.ComboBox
        Me.cboRentFeq1 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnPrevAddr1 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboRelas1 = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboTax1 = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.MortPanel = New System.Windows.Forms.Panel
        Me.optMoreReligious1 = New crm.OptMore
        Me.Label15 = New System.Windows.Forms.Label
        Me.optMoreHealth1 = New crm.OptMore
        Me.Label14 = New System.Windows.Forms.Label
        Me.ElectoralRoleApp1 = New System.Windows.Forms.Panel
        Me.optElecRoll1 = New crm.OptionYesNo
        Me.RentingApp1 = New System.Windows.Forms.Panel
        Me.txtRentAmount1 = New crm.NumberBox
        Me.dteMoved1 = New crm.DateLookup
        Me.PanelApp2Mort = New System.Windows.Forms.Panel
        Me.optMoreReligious2 = New crm.OptMore
        Me.optMoreHealth2 = New crm.OptMore
        Me.ElectoralRoleApp2 = New System.Windows.Forms.Panel
        Me.optElecRoll2 = New crm.OptionYesNo
        Me.RentingApp2 = New System.Windows.Forms.Panel
        Me.txtRentAmount2 = New crm.NumberBox
        Me.cboRentFeq2 = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.dteMoved2 = New crm.DateLookup
        Me.cboResidentStatus2 = New System.Windows.Forms.ComboBox
        Me.btnPrevAddr2 = New System.Windows.Forms.Button
        Me.lblDepends = New System.Windows.Forms.Label
        Me.txtDepend1 = New System.Windows.Forms.TextBox
        Me.PanelApp2 = New System.Windows.Forms.Panel
        Me.cboNationality2 = New System.Windows.Forms.ComboBox
        Me.TaxRateApp2 = New System.Windows.Forms.Panel
        Me.cboTax2 = New System.Windows.Forms.ComboBox
        Me.txtDepend2 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboRelas2 = New System.Windows.Forms.ComboBox
        Me.optDependants2 = New crm.OptionYesNo
        Me.PanelGI = New System.Windows.Forms.Panel
        Me.Smokers = New System.Windows.Forms.Panel
        Me.optMoreSmoking1 = New crm.OptMore
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblNationality1 = New System.Windows.Forms.Label
        Me.TaxRateApp1 = New System.Windows.Forms.Panel
        Me.Nationality = New System.Windows.Forms.Panel
        Me.cboNationality1 = New System.Windows.Forms.ComboBox
        Me.optMoreSmoking2 = New crm.OptMore
        Me.optDependants1 = New crm.OptionYesNo
        Me.mandatoryExtenderClientAdditional = New crm.MandatoryExtender(Me.components)
        Me.MortPanel.SuspendLayout()
        Me.ElectoralRoleApp1.SuspendLayout()
        Me.RentingApp1.SuspendLayout()
        Me.PanelApp2Mort.SuspendLayout()
        Me.ElectoralRoleApp2.SuspendLayout()
        Me.RentingApp2.SuspendLayout()
        Me.PanelApp2.SuspendLayout()
        Me.TaxRateApp2.SuspendLayout()
        Me.PanelGI.SuspendLayout()
        Me.Smokers.SuspendLayout()
        Me.TaxRateApp1.SuspendLayout()
        Me.Nationality.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Current residential status?"
        '
        'cboResidentStatus1
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.cboResidentStatus1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderClientAdditional.SetClients(Me.cboResidentStatus1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.cboResidentStatus1, Nothing)
        Me.cboResidentStatus1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResidentStatus1.Items.AddRange(New Object() {"Owner", "Tenant", "Living with parents", "Other"})
        Me.cboResidentStatus1.Location = New System.Drawing.Point(216, 72)
        Me.cboResidentStatus1.Name = "cboResidentStatus1"
        Me.cboResidentStatus1.Size = New System.Drawing.Size(128, 21)
        Me.cboResidentStatus1.TabIndex = 2
        '
        'cboRentFeq1
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.cboRentFeq1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderClientAdditional.SetClients(Me.cboRentFeq1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.cboRentFeq1, Nothing)
        Me.cboRentFeq1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRentFeq1.Items.AddRange(New Object() {"Week", "Month", "Other"})
        Me.cboRentFeq1.Location = New System.Drawing.Point(315, 6)
        Me.cboRentFeq1.Name = "cboRentFeq1"
        Me.cboRentFeq1.Size = New System.Drawing.Size(80, 21)
        Me.cboRentFeq1.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(285, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 16)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "per"
        '
        'btnPrevAddr1
        '
        Me.btnPrevAddr1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrevAddr1.Location = New System.Drawing.Point(216, 40)
        Me.btnPrevAddr1.Name = "btnPrevAddr1"
        Me.btnPrevAddr1.Size = New System.Drawing.Size(104, 24)
        Me.btnPrevAddr1.TabIndex = 1
        Me.btnPrevAddr1.Text = "Previous address "
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Date moved into your current address"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(-3, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(176, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "If renting, how much do you pay £"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(-3, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(184, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Are you on the electoral roll there"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(176, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Do you have any Dependants"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(176, 16)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Relationship to other applicant"
        '
        'cboRelas1
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.cboRelas1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderClientAdditional.SetClients(Me.cboRelas1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.cboRelas1, Nothing)
        Me.cboRelas1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRelas1.Items.AddRange(New Object() {"Spouse", "Civil Partner", "Partner", "Son", "Daughter", "Mother", "Father", "Other"})
        Me.cboRelas1.Location = New System.Drawing.Point(216, 32)
        Me.cboRelas1.Name = "cboRelas1"
        Me.cboRelas1.Size = New System.Drawing.Size(152, 21)
        Me.cboRelas1.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(-3, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 16)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Tax Rate %"
        '
        'cboTax1
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.cboTax1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderClientAdditional.SetClients(Me.cboTax1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.cboTax1, Nothing)
        Me.cboTax1.Location = New System.Drawing.Point(205, 6)
        Me.cboTax1.MaxLength = 2
        Me.cboTax1.Name = "cboTax1"
        Me.cboTax1.Size = New System.Drawing.Size(80, 21)
        Me.cboTax1.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(216, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(176, 16)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Applicant 1"
        '
        'MortPanel
        '
        Me.MortPanel.Controls.Add(Me.optMoreReligious1)
        Me.MortPanel.Controls.Add(Me.Label15)
        Me.MortPanel.Controls.Add(Me.optMoreHealth1)
        Me.MortPanel.Controls.Add(Me.Label14)
        Me.MortPanel.Controls.Add(Me.ElectoralRoleApp1)
        Me.MortPanel.Controls.Add(Me.RentingApp1)
        Me.MortPanel.Controls.Add(Me.dteMoved1)
        Me.MortPanel.Controls.Add(Me.Label2)
        Me.MortPanel.Controls.Add(Me.Label1)
        Me.MortPanel.Controls.Add(Me.cboResidentStatus1)
        Me.MortPanel.Controls.Add(Me.btnPrevAddr1)
        Me.MortPanel.Location = New System.Drawing.Point(0, 183)
        Me.MortPanel.Name = "MortPanel"
        Me.MortPanel.Size = New System.Drawing.Size(417, 217)
        Me.MortPanel.TabIndex = 5
        '
        'optMoreReligious1
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.optMoreReligious1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optMoreReligious1.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderClientAdditional.SetClients(Me.optMoreReligious1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.optMoreReligious1, Nothing)
        Me.optMoreReligious1.Location = New System.Drawing.Point(216, 192)
        Me.optMoreReligious1.Name = "optMoreReligious1"
        Me.optMoreReligious1.NotesDescription = "Religious Beliefs"
        Me.optMoreReligious1.NotesRef = "RelNote1"
        Me.optMoreReligious1.SalesInfoUID = Nothing
        Me.optMoreReligious1.Size = New System.Drawing.Size(184, 16)
        Me.optMoreReligious1.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 168)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(184, 16)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "Are you in good health?"
        '
        'optMoreHealth1
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.optMoreHealth1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optMoreHealth1.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderClientAdditional.SetClients(Me.optMoreHealth1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.optMoreHealth1, Nothing)
        Me.optMoreHealth1.Location = New System.Drawing.Point(216, 168)
        Me.optMoreHealth1.Name = "optMoreHealth1"
        Me.optMoreHealth1.NotesDescription = "Good Health"
        Me.optMoreHealth1.NotesRef = "HealthNote1"
        Me.optMoreHealth1.SalesInfoUID = Nothing
        Me.optMoreHealth1.ShowMoreOnNo = True
        Me.optMoreHealth1.Size = New System.Drawing.Size(184, 16)
        Me.optMoreHealth1.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 189)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(183, 26)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Do you have any religious beliefs that" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "could affect " & _
            "mortgage planning?"
        '
        'ElectoralRoleApp1
        '
        Me.ElectoralRoleApp1.Controls.Add(Me.optElecRoll1)
        Me.ElectoralRoleApp1.Controls.Add(Me.Label4)
        Me.ElectoralRoleApp1.Location = New System.Drawing.Point(11, 132)
        Me.ElectoralRoleApp1.Name = "ElectoralRoleApp1"
        Me.ElectoralRoleApp1.Size = New System.Drawing.Size(399, 28)
        Me.ElectoralRoleApp1.TabIndex = 4
        '
        'optElecRoll1
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.optElecRoll1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optElecRoll1.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderClientAdditional.SetClients(Me.optElecRoll1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.optElecRoll1, Nothing)
        Me.optElecRoll1.Location = New System.Drawing.Point(205, 6)
        Me.optElecRoll1.Name = "optElecRoll1"
        Me.optElecRoll1.Size = New System.Drawing.Size(120, 16)
        Me.optElecRoll1.TabIndex = 0
        '
        'RentingApp1
        '
        Me.RentingApp1.Controls.Add(Me.txtRentAmount1)
        Me.RentingApp1.Controls.Add(Me.Label6)
        Me.RentingApp1.Controls.Add(Me.cboRentFeq1)
        Me.RentingApp1.Controls.Add(Me.Label3)
        Me.RentingApp1.Location = New System.Drawing.Point(11, 99)
        Me.RentingApp1.Name = "RentingApp1"
        Me.RentingApp1.Size = New System.Drawing.Size(399, 27)
        Me.RentingApp1.TabIndex = 3
        '
        'txtRentAmount1
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.txtRentAmount1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderClientAdditional.SetClients(Me.txtRentAmount1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.txtRentAmount1, Nothing)
        Me.txtRentAmount1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRentAmount1.Location = New System.Drawing.Point(205, 7)
        Me.txtRentAmount1.MaxLength = 5
        Me.txtRentAmount1.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtRentAmount1.Name = "txtRentAmount1"
        Me.txtRentAmount1.Readonly = False
        Me.txtRentAmount1.Size = New System.Drawing.Size(72, 20)
        Me.txtRentAmount1.TabIndex = 0
        Me.txtRentAmount1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRentAmount1.Value = Nothing
        '
        'dteMoved1
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.dteMoved1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.dteMoved1.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderClientAdditional.SetClients(Me.dteMoved1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.dteMoved1, Nothing)
        Me.dteMoved1.DateString = ""
        Me.dteMoved1.DisplayTime = False
        Me.dteMoved1.DontAllowFutureDates = True
        Me.dteMoved1.FutureDate = False
        Me.dteMoved1.Location = New System.Drawing.Point(216, 8)
        Me.dteMoved1.Name = "dteMoved1"
        Me.dteMoved1.NotMoreThan12MonthsAgo = False
        Me.dteMoved1.Size = New System.Drawing.Size(136, 24)
        Me.dteMoved1.TabIndex = 0
        '
        'PanelApp2Mort
        '
        Me.PanelApp2Mort.Controls.Add(Me.optMoreReligious2)
        Me.PanelApp2Mort.Controls.Add(Me.optMoreHealth2)
        Me.PanelApp2Mort.Controls.Add(Me.ElectoralRoleApp2)
        Me.PanelApp2Mort.Controls.Add(Me.RentingApp2)
        Me.PanelApp2Mort.Controls.Add(Me.dteMoved2)
        Me.PanelApp2Mort.Controls.Add(Me.cboResidentStatus2)
        Me.PanelApp2Mort.Controls.Add(Me.btnPrevAddr2)
        Me.PanelApp2Mort.Location = New System.Drawing.Point(423, 183)
        Me.PanelApp2Mort.Name = "PanelApp2Mort"
        Me.PanelApp2Mort.Size = New System.Drawing.Size(280, 217)
        Me.PanelApp2Mort.TabIndex = 8
        '
        'optMoreReligious2
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.optMoreReligious2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optMoreReligious2.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderClientAdditional.SetClients(Me.optMoreReligious2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.optMoreReligious2, Nothing)
        Me.optMoreReligious2.Location = New System.Drawing.Point(17, 192)
        Me.optMoreReligious2.Name = "optMoreReligious2"
        Me.optMoreReligious2.NotesDescription = "Religious Beliefs"
        Me.optMoreReligious2.NotesRef = "RelNote2"
        Me.optMoreReligious2.SalesInfoUID = Nothing
        Me.optMoreReligious2.Size = New System.Drawing.Size(184, 16)
        Me.optMoreReligious2.TabIndex = 6
        '
        'optMoreHealth2
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.optMoreHealth2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optMoreHealth2.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderClientAdditional.SetClients(Me.optMoreHealth2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.optMoreHealth2, Nothing)
        Me.optMoreHealth2.Location = New System.Drawing.Point(17, 168)
        Me.optMoreHealth2.Name = "optMoreHealth2"
        Me.optMoreHealth2.NotesDescription = "Good Health"
        Me.optMoreHealth2.NotesRef = "HealthNote2"
        Me.optMoreHealth2.SalesInfoUID = Nothing
        Me.optMoreHealth2.ShowMoreOnNo = True
        Me.optMoreHealth2.Size = New System.Drawing.Size(184, 16)
        Me.optMoreHealth2.TabIndex = 5
        '
        'ElectoralRoleApp2
        '
        Me.ElectoralRoleApp2.Controls.Add(Me.optElecRoll2)
        Me.ElectoralRoleApp2.Location = New System.Drawing.Point(17, 132)
        Me.ElectoralRoleApp2.Name = "ElectoralRoleApp2"
        Me.ElectoralRoleApp2.Size = New System.Drawing.Size(228, 28)
        Me.ElectoralRoleApp2.TabIndex = 4
        '
        'optElecRoll2
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.optElecRoll2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optElecRoll2.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderClientAdditional.SetClients(Me.optElecRoll2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.optElecRoll2, Nothing)
        Me.optElecRoll2.Location = New System.Drawing.Point(0, 4)
        Me.optElecRoll2.Name = "optElecRoll2"
        Me.optElecRoll2.Size = New System.Drawing.Size(120, 16)
        Me.optElecRoll2.TabIndex = 0
        '
        'RentingApp2
        '
        Me.RentingApp2.Controls.Add(Me.txtRentAmount2)
        Me.RentingApp2.Controls.Add(Me.cboRentFeq2)
        Me.RentingApp2.Controls.Add(Me.Label12)
        Me.RentingApp2.Location = New System.Drawing.Point(17, 99)
        Me.RentingApp2.Name = "RentingApp2"
        Me.RentingApp2.Size = New System.Drawing.Size(228, 27)
        Me.RentingApp2.TabIndex = 3
        '
        'txtRentAmount2
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.txtRentAmount2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderClientAdditional.SetClients(Me.txtRentAmount2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.txtRentAmount2, Nothing)
        Me.txtRentAmount2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRentAmount2.Location = New System.Drawing.Point(0, 6)
        Me.txtRentAmount2.MaxLength = 5
        Me.txtRentAmount2.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtRentAmount2.Name = "txtRentAmount2"
        Me.txtRentAmount2.Readonly = False
        Me.txtRentAmount2.Size = New System.Drawing.Size(72, 20)
        Me.txtRentAmount2.TabIndex = 0
        Me.txtRentAmount2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRentAmount2.Value = Nothing
        '
        'cboRentFeq2
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.cboRentFeq2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderClientAdditional.SetClients(Me.cboRentFeq2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.cboRentFeq2, Nothing)
        Me.cboRentFeq2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRentFeq2.Items.AddRange(New Object() {"Week", "Month", "Other"})
        Me.cboRentFeq2.Location = New System.Drawing.Point(104, 6)
        Me.cboRentFeq2.Name = "cboRentFeq2"
        Me.cboRentFeq2.Size = New System.Drawing.Size(80, 21)
        Me.cboRentFeq2.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(80, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 16)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "per"
        '
        'dteMoved2
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.dteMoved2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.dteMoved2.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderClientAdditional.SetClients(Me.dteMoved2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.dteMoved2, Nothing)
        Me.dteMoved2.DateString = ""
        Me.dteMoved2.DisplayTime = False
        Me.dteMoved2.DontAllowFutureDates = True
        Me.dteMoved2.FutureDate = False
        Me.dteMoved2.Location = New System.Drawing.Point(17, 8)
        Me.dteMoved2.Name = "dteMoved2"
        Me.dteMoved2.NotMoreThan12MonthsAgo = False
        Me.dteMoved2.Size = New System.Drawing.Size(136, 24)
        Me.dteMoved2.TabIndex = 0
        '
        'cboResidentStatus2
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.cboResidentStatus2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderClientAdditional.SetClients(Me.cboResidentStatus2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.cboResidentStatus2, Nothing)
        Me.cboResidentStatus2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResidentStatus2.Items.AddRange(New Object() {"Owner", "Tenant", "Living with parents", "Other"})
        Me.cboResidentStatus2.Location = New System.Drawing.Point(17, 72)
        Me.cboResidentStatus2.Name = "cboResidentStatus2"
        Me.cboResidentStatus2.Size = New System.Drawing.Size(128, 21)
        Me.cboResidentStatus2.TabIndex = 2
        '
        'btnPrevAddr2
        '
        Me.btnPrevAddr2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrevAddr2.Location = New System.Drawing.Point(17, 40)
        Me.btnPrevAddr2.Name = "btnPrevAddr2"
        Me.btnPrevAddr2.Size = New System.Drawing.Size(104, 24)
        Me.btnPrevAddr2.TabIndex = 1
        Me.btnPrevAddr2.Text = "Previous address "
        '
        'lblDepends
        '
        Me.lblDepends.Location = New System.Drawing.Point(48, 147)
        Me.lblDepends.Name = "lblDepends"
        Me.lblDepends.Size = New System.Drawing.Size(112, 30)
        Me.lblDepends.TabIndex = 18
        Me.lblDepends.Text = "Please enter Names and Ages"
        Me.lblDepends.Visible = False
        '
        'txtDepend1
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.txtDepend1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderClientAdditional.SetClients(Me.txtDepend1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.txtDepend1, Nothing)
        Me.txtDepend1.Location = New System.Drawing.Point(216, 147)
        Me.txtDepend1.MaxLength = 200
        Me.txtDepend1.Multiline = True
        Me.txtDepend1.Name = "txtDepend1"
        Me.txtDepend1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDepend1.Size = New System.Drawing.Size(152, 27)
        Me.txtDepend1.TabIndex = 4
        Me.txtDepend1.Visible = False
        '
        'PanelApp2
        '
        Me.PanelApp2.Controls.Add(Me.cboNationality2)
        Me.PanelApp2.Controls.Add(Me.TaxRateApp2)
        Me.PanelApp2.Controls.Add(Me.txtDepend2)
        Me.PanelApp2.Controls.Add(Me.Label11)
        Me.PanelApp2.Controls.Add(Me.cboRelas2)
        Me.PanelApp2.Controls.Add(Me.optDependants2)
        Me.PanelApp2.Location = New System.Drawing.Point(416, 0)
        Me.PanelApp2.Name = "PanelApp2"
        Me.PanelApp2.Size = New System.Drawing.Size(280, 177)
        Me.PanelApp2.TabIndex = 7
        '
        'cboNationality2
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.cboNationality2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderClientAdditional.SetClients(Me.cboNationality2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.cboNationality2, Nothing)
        Me.cboNationality2.Items.AddRange(New Object() {"British"})
        Me.cboNationality2.Location = New System.Drawing.Point(24, 93)
        Me.cboNationality2.MaxLength = 50
        Me.cboNationality2.Name = "cboNationality2"
        Me.cboNationality2.Size = New System.Drawing.Size(152, 21)
        Me.cboNationality2.TabIndex = 2
        '
        'TaxRateApp2
        '
        Me.TaxRateApp2.Controls.Add(Me.cboTax2)
        Me.TaxRateApp2.Location = New System.Drawing.Point(24, 58)
        Me.TaxRateApp2.Name = "TaxRateApp2"
        Me.TaxRateApp2.Size = New System.Drawing.Size(228, 27)
        Me.TaxRateApp2.TabIndex = 1
        '
        'cboTax2
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.cboTax2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderClientAdditional.SetClients(Me.cboTax2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.cboTax2, Nothing)
        Me.cboTax2.Location = New System.Drawing.Point(0, 6)
        Me.cboTax2.MaxLength = 2
        Me.cboTax2.Name = "cboTax2"
        Me.cboTax2.Size = New System.Drawing.Size(80, 21)
        Me.cboTax2.TabIndex = 0
        '
        'txtDepend2
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.txtDepend2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderClientAdditional.SetClients(Me.txtDepend2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.txtDepend2, Nothing)
        Me.txtDepend2.Location = New System.Drawing.Point(24, 147)
        Me.txtDepend2.MaxLength = 200
        Me.txtDepend2.Multiline = True
        Me.txtDepend2.Name = "txtDepend2"
        Me.txtDepend2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDepend2.Size = New System.Drawing.Size(152, 27)
        Me.txtDepend2.TabIndex = 4
        Me.txtDepend2.Visible = False
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(24, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(176, 16)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Applicant 2"
        '
        'cboRelas2
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.cboRelas2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderClientAdditional.SetClients(Me.cboRelas2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.cboRelas2, Nothing)
        Me.cboRelas2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRelas2.Items.AddRange(New Object() {"Spouse", "Civil Partner", "Partner", "Son", "Daughter", "Mother", "Father", "Other"})
        Me.cboRelas2.Location = New System.Drawing.Point(24, 32)
        Me.cboRelas2.Name = "cboRelas2"
        Me.cboRelas2.Size = New System.Drawing.Size(152, 21)
        Me.cboRelas2.TabIndex = 0
        '
        'optDependants2
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.optDependants2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optDependants2.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderClientAdditional.SetClients(Me.optDependants2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.optDependants2, Nothing)
        Me.optDependants2.Location = New System.Drawing.Point(24, 123)
        Me.optDependants2.Name = "optDependants2"
        Me.optDependants2.Size = New System.Drawing.Size(120, 16)
        Me.optDependants2.TabIndex = 3
        '
        'PanelGI
        '
        Me.PanelGI.Controls.Add(Me.Smokers)
        Me.PanelGI.Location = New System.Drawing.Point(0, 406)
        Me.PanelGI.Name = "PanelGI"
        Me.PanelGI.Size = New System.Drawing.Size(417, 28)
        Me.PanelGI.TabIndex = 6
        '
        'Smokers
        '
        Me.Smokers.Controls.Add(Me.optMoreSmoking1)
        Me.Smokers.Controls.Add(Me.Label13)
        Me.Smokers.Location = New System.Drawing.Point(11, 0)
        Me.Smokers.Name = "Smokers"
        Me.Smokers.Size = New System.Drawing.Size(406, 28)
        Me.Smokers.TabIndex = 0
        '
        'optMoreSmoking1
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.optMoreSmoking1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optMoreSmoking1.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderClientAdditional.SetClients(Me.optMoreSmoking1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.optMoreSmoking1, Nothing)
        Me.optMoreSmoking1.Location = New System.Drawing.Point(205, 7)
        Me.optMoreSmoking1.Name = "optMoreSmoking1"
        Me.optMoreSmoking1.NotesDescription = "Smoking"
        Me.optMoreSmoking1.NotesRef = "SmkNote1"
        Me.optMoreSmoking1.SalesInfoUID = Nothing
        Me.optMoreSmoking1.Size = New System.Drawing.Size(184, 16)
        Me.optMoreSmoking1.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(-3, 11)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(208, 16)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Have you smoked in the last 12 months"
        '
        'lblNationality1
        '
        Me.lblNationality1.Location = New System.Drawing.Point(-3, 0)
        Me.lblNationality1.Name = "lblNationality1"
        Me.lblNationality1.Size = New System.Drawing.Size(64, 16)
        Me.lblNationality1.TabIndex = 38
        Me.lblNationality1.Text = "Nationality"
        '
        'TaxRateApp1
        '
        Me.TaxRateApp1.Controls.Add(Me.cboTax1)
        Me.TaxRateApp1.Controls.Add(Me.Label9)
        Me.TaxRateApp1.Location = New System.Drawing.Point(11, 58)
        Me.TaxRateApp1.Name = "TaxRateApp1"
        Me.TaxRateApp1.Size = New System.Drawing.Size(399, 27)
        Me.TaxRateApp1.TabIndex = 1
        '
        'Nationality
        '
        Me.Nationality.Controls.Add(Me.cboNationality1)
        Me.Nationality.Controls.Add(Me.lblNationality1)
        Me.Nationality.Location = New System.Drawing.Point(11, 90)
        Me.Nationality.Name = "Nationality"
        Me.Nationality.Size = New System.Drawing.Size(399, 26)
        Me.Nationality.TabIndex = 2
        '
        'cboNationality1
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.cboNationality1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderClientAdditional.SetClients(Me.cboNationality1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.cboNationality1, Nothing)
        Me.cboNationality1.Items.AddRange(New Object() {"British"})
        Me.cboNationality1.Location = New System.Drawing.Point(205, 1)
        Me.cboNationality1.MaxLength = 50
        Me.cboNationality1.Name = "cboNationality1"
        Me.cboNationality1.Size = New System.Drawing.Size(152, 21)
        Me.cboNationality1.TabIndex = 0
        '
        'optMoreSmoking2
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.optMoreSmoking2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optMoreSmoking2.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderClientAdditional.SetClients(Me.optMoreSmoking2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.optMoreSmoking2, Nothing)
        Me.optMoreSmoking2.Location = New System.Drawing.Point(440, 413)
        Me.optMoreSmoking2.Name = "optMoreSmoking2"
        Me.optMoreSmoking2.NotesDescription = "Smoking"
        Me.optMoreSmoking2.NotesRef = "SmkNote2"
        Me.optMoreSmoking2.SalesInfoUID = Nothing
        Me.optMoreSmoking2.Size = New System.Drawing.Size(184, 16)
        Me.optMoreSmoking2.TabIndex = 9
        '
        'optDependants1
        '
        Me.mandatoryExtenderClientAdditional.SetAlertStyle(Me.optDependants1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optDependants1.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderClientAdditional.SetClients(Me.optDependants1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderClientAdditional.SetContainer(Me.optDependants1, Nothing)
        Me.optDependants1.Location = New System.Drawing.Point(216, 123)
        Me.optDependants1.Name = "optDependants1"
        Me.optDependants1.Size = New System.Drawing.Size(120, 16)
        Me.optDependants1.TabIndex = 3
        '
        'ClientAdditional
        '
        Me.Controls.Add(Me.optMoreSmoking2)
        Me.Controls.Add(Me.Nationality)
        Me.Controls.Add(Me.TaxRateApp1)
        Me.Controls.Add(Me.PanelApp2)
        Me.Controls.Add(Me.txtDepend1)
        Me.Controls.Add(Me.lblDepends)
        Me.Controls.Add(Me.MortPanel)
        Me.Controls.Add(Me.PanelApp2Mort)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cboRelas1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.optDependants1)
        Me.Controls.Add(Me.PanelGI)
        Me.Name = "ClientAdditional"
        Me.Size = New System.Drawing.Size(712, 518)
        Me.MortPanel.ResumeLayout(False)
        Me.MortPanel.PerformLayout()
        Me.ElectoralRoleApp1.ResumeLayout(False)
        Me.RentingApp1.ResumeLayout(False)
        Me.RentingApp1.PerformLayout()
        Me.PanelApp2Mort.ResumeLayout(False)
        Me.ElectoralRoleApp2.ResumeLayout(False)
        Me.RentingApp2.ResumeLayout(False)
        Me.RentingApp2.PerformLayout()
        Me.PanelApp2.ResumeLayout(False)
        Me.PanelApp2.PerformLayout()
        Me.TaxRateApp2.ResumeLayout(False)
        Me.PanelGI.ResumeLayout(False)
        Me.Smokers.ResumeLayout(False)
        Me.TaxRateApp1.ResumeLayout(False)
        Me.Nationality.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TaxRateApp1 As System.Windows.Forms.Panel
    Public WithEvents RentingApp1 As System.Windows.Forms.Panel
    Public WithEvents RentingApp2 As System.Windows.Forms.Panel
    Friend WithEvents TaxRateApp2 As System.Windows.Forms.Panel
    Public WithEvents ElectoralRoleApp1 As System.Windows.Forms.Panel
    Public WithEvents ElectoralRoleApp2 As System.Windows.Forms.Panel
    Public WithEvents Smokers As System.Windows.Forms.Panel
    Public WithEvents optElecRoll1 As crm.OptionYesNo
    Public WithEvents Nationality As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents cboResidentStatus1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cboRentFeq1 As System.Windows.Forms.ComboBox
    Public WithEvents optDependants1 As crm.OptionYesNo
    Public WithEvents cboTax1 As System.Windows.Forms.ComboBox
    Public WithEvents MortPanel As System.Windows.Forms.Panel
    Public WithEvents txtDepend1 As System.Windows.Forms.TextBox
    Public WithEvents cboRelas1 As System.Windows.Forms.ComboBox
    Public WithEvents PanelApp2 As System.Windows.Forms.Panel
    Public WithEvents PanelApp2Mort As System.Windows.Forms.Panel
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents btnPrevAddr1 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents cboResidentStatus2 As System.Windows.Forms.ComboBox
    Public WithEvents cboRentFeq2 As System.Windows.Forms.ComboBox
    Public WithEvents optElecRoll2 As crm.OptionYesNo
    Public WithEvents btnPrevAddr2 As System.Windows.Forms.Button
    Public WithEvents txtDepend2 As System.Windows.Forms.TextBox
    Public WithEvents cboTax2 As System.Windows.Forms.ComboBox
    Public WithEvents cboRelas2 As System.Windows.Forms.ComboBox
    Public WithEvents optDependants2 As crm.OptionYesNo
    Public WithEvents PanelGI As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents dteMoved1 As crm.DateLookup
    Public WithEvents dteMoved2 As crm.DateLookup
    Friend WithEvents lblNationality1 As System.Windows.Forms.Label
    Public WithEvents lblDepends As System.Windows.Forms.Label
    Public WithEvents optMoreHealth1 As crm.OptMore
    Public WithEvents optMoreReligious1 As crm.OptMore
    Public WithEvents optMoreSmoking1 As crm.OptMore
    Public WithEvents optMoreHealth2 As crm.OptMore
    Public WithEvents optMoreReligious2 As crm.OptMore
    Public WithEvents optMoreSmoking2 As crm.OptMore
    Public WithEvents cboNationality2 As System.Windows.Forms.ComboBox
    Public WithEvents cboNationality1 As System.Windows.Forms.ComboBox
    Public WithEvents mandatoryExtenderClientAdditional As crm.MandatoryExtender
    Public WithEvents txtRentAmount1 As crm.NumberBox
    Public WithEvents txtRentAmount2 As crm.NumberBox
End Class
End Namespace
