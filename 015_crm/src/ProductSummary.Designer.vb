<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProductSummary
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Public WithEvents ContractNo As System.Windows.Forms.TextBox
    Public WithEvents Freq As System.Windows.Forms.ComboBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Public WithEvents Descption As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Private WithEvents Label53 As System.Windows.Forms.Label
    Private WithEvents insContractno As System.Windows.Forms.Label
    Private WithEvents Label44 As System.Windows.Forms.Label
    Private WithEvents Label38 As System.Windows.Forms.Label
    Private WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents AllDates As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents AppDate As crm.DateLookup
    Public WithEvents Effective As DateLookup
    Public WithEvents EndDate As crm.DateLookup
    Public WithEvents Premium As NumberBox
    Friend WithEvents LabelCountyAdviseGivenIn As Label
    Friend WithEvents ComboBoxCountyAdviseGivenIn As ComboBox
    Public WithEvents InsuranceNotTakenUpDateLabel As System.Windows.Forms.Label
    Public WithEvents InsuranceNotTakenUpDateLookup As crm.DateLookup
    Public WithEvents ProviderContact As crm.ContactView


#Region " Web Form Designer Generated Code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.ContractNo = New System.Windows.Forms.TextBox()
        Me.insContractno = New System.Windows.Forms.Label()
        Me.Freq = New System.Windows.Forms.ComboBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Descption = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.AllDates = New System.Windows.Forms.Panel()
        Me.InsuranceNotTakenUpDateLabel = New System.Windows.Forms.Label()
        Me.InsuranceNotTakenUpDateLookup = New crm.DateLookup()
        Me.EndDate = New crm.DateLookup()
        Me.Effective = New crm.DateLookup()
        Me.AppDate = New crm.DateLookup()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LabelCountyAdviseGivenIn = New System.Windows.Forms.Label()
        Me.ComboBoxCountyAdviseGivenIn = New System.Windows.Forms.ComboBox()
        Me.Premium = New crm.NumberBox()
        Me.ProviderContact = New crm.ContactView()
        Me.AllDates.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(0, 48)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(96, 16)
        Me.Label53.TabIndex = 75
        Me.Label53.Text = "End Date"
        '
        'ContractNo
        '
        Me.ContractNo.Location = New System.Drawing.Point(112, 72)
        Me.ContractNo.Name = "ContractNo"
        Me.ContractNo.Size = New System.Drawing.Size(112, 20)
        Me.ContractNo.TabIndex = 3
        '
        'insContractno
        '
        Me.insContractno.Location = New System.Drawing.Point(0, 72)
        Me.insContractno.Name = "insContractno"
        Me.insContractno.Size = New System.Drawing.Size(96, 16)
        Me.insContractno.TabIndex = 73
        Me.insContractno.Text = "Contract No"
        '
        'Freq
        '
        Me.Freq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Freq.Items.AddRange(New Object() {"Weekly", "Monthly", "Quarterly", "Annually", "Single Payment"})
        Me.Freq.Location = New System.Drawing.Point(253, 112)
        Me.Freq.Name = "Freq"
        Me.Freq.Size = New System.Drawing.Size(144, 21)
        Me.Freq.TabIndex = 2
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(180, 114)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(67, 16)
        Me.Label46.TabIndex = 71
        Me.Label46.Text = "Frequency"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(8, 112)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(72, 16)
        Me.Label44.TabIndex = 70
        Me.Label44.Text = "Premium £"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Descption
        '
        Me.Descption.Location = New System.Drawing.Point(8, 208)
        Me.Descption.Multiline = True
        Me.Descption.Name = "Descption"
        Me.Descption.Size = New System.Drawing.Size(656, 80)
        Me.Descption.TabIndex = 5
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(8, 192)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(120, 16)
        Me.Label50.TabIndex = 67
        Me.Label50.Text = "Product Description"
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(0, 24)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(96, 16)
        Me.Label38.TabIndex = 64
        Me.Label38.Text = "Start Date"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(0, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(96, 16)
        Me.Label41.TabIndex = 63
        Me.Label41.Text = "Application Date"
        '
        'AllDates
        '
        Me.AllDates.Controls.Add(Me.InsuranceNotTakenUpDateLabel)
        Me.AllDates.Controls.Add(Me.InsuranceNotTakenUpDateLookup)
        Me.AllDates.Controls.Add(Me.EndDate)
        Me.AllDates.Controls.Add(Me.Effective)
        Me.AllDates.Controls.Add(Me.AppDate)
        Me.AllDates.Controls.Add(Me.ContractNo)
        Me.AllDates.Controls.Add(Me.insContractno)
        Me.AllDates.Controls.Add(Me.Label38)
        Me.AllDates.Controls.Add(Me.Label41)
        Me.AllDates.Controls.Add(Me.Label53)
        Me.AllDates.Location = New System.Drawing.Point(8, 8)
        Me.AllDates.Name = "AllDates"
        Me.AllDates.Size = New System.Drawing.Size(656, 96)
        Me.AllDates.TabIndex = 0
        '
        'InsuranceNotTakenUpDateLabel
        '
        Me.InsuranceNotTakenUpDateLabel.Location = New System.Drawing.Point(349, 2)
        Me.InsuranceNotTakenUpDateLabel.Name = "InsuranceNotTakenUpDateLabel"
        Me.InsuranceNotTakenUpDateLabel.Size = New System.Drawing.Size(104, 16)
        Me.InsuranceNotTakenUpDateLabel.TabIndex = 77
        Me.InsuranceNotTakenUpDateLabel.Text = "Not Taken Up Date"
        Me.InsuranceNotTakenUpDateLabel.Visible = False
        '
        'InsuranceNotTakenUpDateLookup
        '
        Me.InsuranceNotTakenUpDateLookup.BackColor = System.Drawing.Color.Transparent
        Me.InsuranceNotTakenUpDateLookup.DateString = ""
        Me.InsuranceNotTakenUpDateLookup.DisplayTime = False
        Me.InsuranceNotTakenUpDateLookup.DontAllowFutureDates = True
        Me.InsuranceNotTakenUpDateLookup.FutureDate = False
        Me.InsuranceNotTakenUpDateLookup.Location = New System.Drawing.Point(453, 0)
        Me.InsuranceNotTakenUpDateLookup.Name = "InsuranceNotTakenUpDateLookup"
        Me.InsuranceNotTakenUpDateLookup.NotMoreThan12MonthsAgo = False
        Me.InsuranceNotTakenUpDateLookup.Size = New System.Drawing.Size(200, 24)
        Me.InsuranceNotTakenUpDateLookup.TabIndex = 4
        Me.InsuranceNotTakenUpDateLookup.Visible = False
        '
        'EndDate
        '
        Me.EndDate.BackColor = System.Drawing.Color.Transparent
        Me.EndDate.DateString = ""
        Me.EndDate.DisplayTime = False
        Me.EndDate.DontAllowFutureDates = False
        Me.EndDate.FutureDate = False
        Me.EndDate.Location = New System.Drawing.Point(112, 48)
        Me.EndDate.Name = "EndDate"
        Me.EndDate.NotMoreThan12MonthsAgo = False
        Me.EndDate.Size = New System.Drawing.Size(200, 24)
        Me.EndDate.TabIndex = 2
        '
        'Effective
        '
        Me.Effective.BackColor = System.Drawing.Color.Transparent
        Me.Effective.DateString = ""
        Me.Effective.DisplayTime = False
        Me.Effective.DontAllowFutureDates = False
        Me.Effective.FutureDate = False
        Me.Effective.Location = New System.Drawing.Point(112, 24)
        Me.Effective.Name = "Effective"
        Me.Effective.NotMoreThan12MonthsAgo = False
        Me.Effective.Size = New System.Drawing.Size(200, 24)
        Me.Effective.TabIndex = 1
        '
        'AppDate
        '
        Me.AppDate.BackColor = System.Drawing.Color.Transparent
        Me.AppDate.DateString = ""
        Me.AppDate.DisplayTime = False
        Me.AppDate.DontAllowFutureDates = False
        Me.AppDate.FutureDate = False
        Me.AppDate.Location = New System.Drawing.Point(112, 0)
        Me.AppDate.Name = "AppDate"
        Me.AppDate.NotMoreThan12MonthsAgo = False
        Me.AppDate.Size = New System.Drawing.Size(200, 24)
        Me.AppDate.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 136)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(136, 16)
        Me.Label10.TabIndex = 79
        Me.Label10.Text = "Provider Contact Details"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCountyAdviseGivenIn
        '
        Me.LabelCountyAdviseGivenIn.Location = New System.Drawing.Point(403, 116)
        Me.LabelCountyAdviseGivenIn.Name = "LabelCountyAdviseGivenIn"
        Me.LabelCountyAdviseGivenIn.Size = New System.Drawing.Size(130, 13)
        Me.LabelCountyAdviseGivenIn.TabIndex = 80
        Me.LabelCountyAdviseGivenIn.Text = "County Advise Given In"
        Me.LabelCountyAdviseGivenIn.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'ComboBoxCountyAdviseGivenIn
        '
        Me.ComboBoxCountyAdviseGivenIn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCountyAdviseGivenIn.FormattingEnabled = True
        Me.ComboBoxCountyAdviseGivenIn.Location = New System.Drawing.Point(539, 112)
        Me.ComboBoxCountyAdviseGivenIn.Name = "ComboBoxCountyAdviseGivenIn"
        Me.ComboBoxCountyAdviseGivenIn.Size = New System.Drawing.Size(125, 21)
        Me.ComboBoxCountyAdviseGivenIn.TabIndex = 3
        '
        'Premium
        '
        Me.Premium.DecimalPlaces = 2
        Me.Premium.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Premium.Location = New System.Drawing.Point(86, 112)
        Me.Premium.MaxLength = 8
        Me.Premium.Name = "Premium"
        Me.Premium.Readonly = False
        Me.Premium.Size = New System.Drawing.Size(88, 20)
        Me.Premium.TabIndex = 1
        Me.Premium.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Premium.Value = Nothing
        '
        'ProviderContact
        '
        Me.ProviderContact.ContactRef = ""
        Me.ProviderContact.ContactType = "Provider"
        Me.ProviderContact.Location = New System.Drawing.Point(8, 152)
        Me.ProviderContact.Name = "ProviderContact"
        Me.ProviderContact.ProductID = Nothing
        Me.ProviderContact.Size = New System.Drawing.Size(624, 32)
        Me.ProviderContact.TabIndex = 4
        '
        'ProductSummary
        '
        Me.Controls.Add(Me.ComboBoxCountyAdviseGivenIn)
        Me.Controls.Add(Me.LabelCountyAdviseGivenIn)
        Me.Controls.Add(Me.Premium)
        Me.Controls.Add(Me.ProviderContact)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.AllDates)
        Me.Controls.Add(Me.Freq)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Descption)
        Me.Controls.Add(Me.Label50)
        Me.Name = "ProductSummary"
        Me.Size = New System.Drawing.Size(672, 296)
        Me.AllDates.ResumeLayout(False)
        Me.AllDates.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
