<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComsDetail
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents lblcboProvider As System.Windows.Forms.Label
    Friend WithEvents cboProvider As System.Windows.Forms.ComboBox
    Friend WithEvents lblcboBasis As System.Windows.Forms.Label
    Friend WithEvents cboBasis As System.Windows.Forms.ComboBox
    Friend WithEvents lbltxtDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lbldteDueDate As System.Windows.Forms.Label
    Friend WithEvents dteDueDate As crm.DateLookup
    Friend WithEvents lblTextBoxGrossAmount As System.Windows.Forms.Label
    Friend WithEvents TextBoxGrossAmount As crm.NumberBox
    Friend WithEvents chkProcessSplits As System.Windows.Forms.CheckBox
    Friend WithEvents PanelSplits As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnAddSplit As System.Windows.Forms.Button
    Friend WithEvents lblNetAmount As System.Windows.Forms.Label
    Friend WithEvents NetAmount As crm.NumberBox
    Friend WithEvents lblDueAmount As System.Windows.Forms.Label
    Friend WithEvents DueAmount As crm.NumberBox
    Friend WithEvents chkRenewal As System.Windows.Forms.CheckBox
    Friend WithEvents cboFrequency As System.Windows.Forms.ComboBox
    Friend WithEvents lbldteEndDate As System.Windows.Forms.Label
    Friend WithEvents dteEndDate As crm.DateLookup
    Friend WithEvents lbldtePaidDate As System.Windows.Forms.Label
    Friend WithEvents dtePaidDate As crm.DateLookup
    Friend WithEvents lblPaidAmount As System.Windows.Forms.Label
    Friend WithEvents PaidAmount As crm.NumberBox
    Friend WithEvents lblcboPaidMethod As System.Windows.Forms.Label
    Friend WithEvents cboPaidMethod As System.Windows.Forms.ComboBox
    Friend WithEvents lbltxtReason As System.Windows.Forms.Label
    Friend WithEvents txtReason As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblcboProvider = New System.Windows.Forms.Label
        Me.cboProvider = New System.Windows.Forms.ComboBox
        Me.lblcboBasis = New System.Windows.Forms.Label
        Me.cboBasis = New System.Windows.Forms.ComboBox
        Me.lbltxtDescription = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lbldteDueDate = New System.Windows.Forms.Label
        Me.dteDueDate = New crm.DateLookup
        Me.lblTextBoxGrossAmount = New System.Windows.Forms.Label
        Me.TextBoxGrossAmount = New crm.NumberBox
        Me.chkProcessSplits = New System.Windows.Forms.CheckBox
        Me.PanelSplits = New System.Windows.Forms.FlowLayoutPanel
        Me.btnAddSplit = New System.Windows.Forms.Button
        Me.lblNetAmount = New System.Windows.Forms.Label
        Me.NetAmount = New crm.NumberBox
        Me.lblDueAmount = New System.Windows.Forms.Label
        Me.DueAmount = New crm.NumberBox
        Me.chkRenewal = New System.Windows.Forms.CheckBox
        Me.cboFrequency = New System.Windows.Forms.ComboBox
        Me.lbldteEndDate = New System.Windows.Forms.Label
        Me.dteEndDate = New crm.DateLookup
        Me.lbldtePaidDate = New System.Windows.Forms.Label
        Me.dtePaidDate = New crm.DateLookup
        Me.lblPaidAmount = New System.Windows.Forms.Label
        Me.PaidAmount = New crm.NumberBox
        Me.lblcboPaidMethod = New System.Windows.Forms.Label
        Me.cboPaidMethod = New System.Windows.Forms.ComboBox
        Me.lbltxtReason = New System.Windows.Forms.Label
        Me.txtReason = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblcboProvider
        '
        Me.lblcboProvider.Location = New System.Drawing.Point(8, 15)
        Me.lblcboProvider.Name = "lblcboProvider"
        Me.lblcboProvider.Size = New System.Drawing.Size(120, 16)
        Me.lblcboProvider.TabIndex = 0
        Me.lblcboProvider.Text = "Provider"
        '
        'cboProvider
        '
        Me.cboProvider.Location = New System.Drawing.Point(136, 12)
        Me.cboProvider.Name = "cboProvider"
        Me.cboProvider.Size = New System.Drawing.Size(180, 21)
        Me.cboProvider.TabIndex = 1
        '
        'lblcboBasis
        '
        Me.lblcboBasis.Location = New System.Drawing.Point(344, 15)
        Me.lblcboBasis.Name = "lblcboBasis"
        Me.lblcboBasis.Size = New System.Drawing.Size(120, 16)
        Me.lblcboBasis.TabIndex = 2
        Me.lblcboBasis.Text = "Basis"
        '
        'cboBasis
        '
        Me.cboBasis.Location = New System.Drawing.Point(472, 12)
        Me.cboBasis.Name = "cboBasis"
        Me.cboBasis.Size = New System.Drawing.Size(160, 21)
        Me.cboBasis.TabIndex = 3
        Me.cboBasis.Items.AddRange(New Object() {"Indemnity", "Non Indemnity", "Procuration Fee", "Client Fee", "Renewal", "Trail"})
        '
        'lbltxtDescription
        '
        Me.lbltxtDescription.Location = New System.Drawing.Point(8, 43)
        Me.lbltxtDescription.Name = "lbltxtDescription"
        Me.lbltxtDescription.Size = New System.Drawing.Size(120, 16)
        Me.lbltxtDescription.TabIndex = 4
        Me.lbltxtDescription.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(136, 40)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(496, 20)
        Me.txtDescription.TabIndex = 5
        '
        'lbldteDueDate
        '
        Me.lbldteDueDate.Location = New System.Drawing.Point(8, 71)
        Me.lbldteDueDate.Name = "lbldteDueDate"
        Me.lbldteDueDate.Size = New System.Drawing.Size(120, 16)
        Me.lbldteDueDate.TabIndex = 6
        Me.lbldteDueDate.Text = "Due date"
        '
        'dteDueDate
        '
        Me.dteDueDate.Location = New System.Drawing.Point(136, 68)
        Me.dteDueDate.Name = "dteDueDate"
        Me.dteDueDate.Size = New System.Drawing.Size(120, 21)
        Me.dteDueDate.TabIndex = 7
        '
        'lblTextBoxGrossAmount
        '
        Me.lblTextBoxGrossAmount.Location = New System.Drawing.Point(344, 71)
        Me.lblTextBoxGrossAmount.Name = "lblTextBoxGrossAmount"
        Me.lblTextBoxGrossAmount.Size = New System.Drawing.Size(120, 16)
        Me.lblTextBoxGrossAmount.TabIndex = 8
        Me.lblTextBoxGrossAmount.Text = "Gross amount"
        '
        'TextBoxGrossAmount
        '
        Me.TextBoxGrossAmount.Location = New System.Drawing.Point(472, 68)
        Me.TextBoxGrossAmount.Name = "TextBoxGrossAmount"
        Me.TextBoxGrossAmount.Size = New System.Drawing.Size(120, 20)
        Me.TextBoxGrossAmount.TabIndex = 9
        '
        'chkProcessSplits
        '
        Me.chkProcessSplits.Location = New System.Drawing.Point(136, 96)
        Me.chkProcessSplits.Name = "chkProcessSplits"
        Me.chkProcessSplits.Size = New System.Drawing.Size(300, 20)
        Me.chkProcessSplits.TabIndex = 10
        Me.chkProcessSplits.Text = "Deduct the splits below from the gross amount"
        '
        'PanelSplits
        '
        Me.PanelSplits.Location = New System.Drawing.Point(16, 122)
        Me.PanelSplits.Name = "PanelSplits"
        Me.PanelSplits.Size = New System.Drawing.Size(616, 150)
        Me.PanelSplits.TabIndex = 11
        Me.PanelSplits.AutoScroll = True
        Me.PanelSplits.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSplits.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.PanelSplits.WrapContents = False
        '
        'btnAddSplit
        '
        Me.btnAddSplit.Location = New System.Drawing.Point(16, 278)
        Me.btnAddSplit.Name = "btnAddSplit"
        Me.btnAddSplit.Size = New System.Drawing.Size(96, 24)
        Me.btnAddSplit.TabIndex = 12
        Me.btnAddSplit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddSplit.Text = "Add Split"
        '
        'lblNetAmount
        '
        Me.lblNetAmount.Location = New System.Drawing.Point(344, 283)
        Me.lblNetAmount.Name = "lblNetAmount"
        Me.lblNetAmount.Size = New System.Drawing.Size(120, 16)
        Me.lblNetAmount.TabIndex = 13
        Me.lblNetAmount.Text = "Net amount"
        '
        'NetAmount
        '
        Me.NetAmount.Location = New System.Drawing.Point(472, 280)
        Me.NetAmount.Name = "NetAmount"
        Me.NetAmount.Size = New System.Drawing.Size(120, 20)
        Me.NetAmount.TabIndex = 14
        Me.NetAmount.ReadOnly = True
        '
        'lblDueAmount
        '
        Me.lblDueAmount.Location = New System.Drawing.Point(8, 315)
        Me.lblDueAmount.Name = "lblDueAmount"
        Me.lblDueAmount.Size = New System.Drawing.Size(120, 16)
        Me.lblDueAmount.TabIndex = 15
        Me.lblDueAmount.Text = "Amount due"
        '
        'DueAmount
        '
        Me.DueAmount.Location = New System.Drawing.Point(136, 312)
        Me.DueAmount.Name = "DueAmount"
        Me.DueAmount.Size = New System.Drawing.Size(120, 20)
        Me.DueAmount.TabIndex = 16
        '
        'chkRenewal
        '
        Me.chkRenewal.Location = New System.Drawing.Point(336, 312)
        Me.chkRenewal.Name = "chkRenewal"
        Me.chkRenewal.Size = New System.Drawing.Size(110, 20)
        Me.chkRenewal.TabIndex = 17
        Me.chkRenewal.Text = "Renewal/regular"
        '
        'cboFrequency
        '
        Me.cboFrequency.Location = New System.Drawing.Point(472, 312)
        Me.cboFrequency.Name = "cboFrequency"
        Me.cboFrequency.Size = New System.Drawing.Size(120, 21)
        Me.cboFrequency.TabIndex = 18
        Me.cboFrequency.Items.AddRange(New Object() {"Monthly", "Quarterly", "Half Yearly", "Annually"})
        '
        'lbldteEndDate
        '
        Me.lbldteEndDate.Location = New System.Drawing.Point(344, 343)
        Me.lbldteEndDate.Name = "lbldteEndDate"
        Me.lbldteEndDate.Size = New System.Drawing.Size(120, 16)
        Me.lbldteEndDate.TabIndex = 19
        Me.lbldteEndDate.Text = "End date"
        '
        'dteEndDate
        '
        Me.dteEndDate.Location = New System.Drawing.Point(472, 340)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(120, 21)
        Me.dteEndDate.TabIndex = 20
        '
        'lbldtePaidDate
        '
        Me.lbldtePaidDate.Location = New System.Drawing.Point(8, 343)
        Me.lbldtePaidDate.Name = "lbldtePaidDate"
        Me.lbldtePaidDate.Size = New System.Drawing.Size(120, 16)
        Me.lbldtePaidDate.TabIndex = 21
        Me.lbldtePaidDate.Text = "Paid date"
        '
        'dtePaidDate
        '
        Me.dtePaidDate.Location = New System.Drawing.Point(136, 340)
        Me.dtePaidDate.Name = "dtePaidDate"
        Me.dtePaidDate.Size = New System.Drawing.Size(120, 21)
        Me.dtePaidDate.TabIndex = 22
        '
        'lblPaidAmount
        '
        Me.lblPaidAmount.Location = New System.Drawing.Point(8, 371)
        Me.lblPaidAmount.Name = "lblPaidAmount"
        Me.lblPaidAmount.Size = New System.Drawing.Size(120, 16)
        Me.lblPaidAmount.TabIndex = 23
        Me.lblPaidAmount.Text = "Paid amount"
        '
        'PaidAmount
        '
        Me.PaidAmount.Location = New System.Drawing.Point(136, 368)
        Me.PaidAmount.Name = "PaidAmount"
        Me.PaidAmount.Size = New System.Drawing.Size(120, 20)
        Me.PaidAmount.TabIndex = 24
        '
        'lblcboPaidMethod
        '
        Me.lblcboPaidMethod.Location = New System.Drawing.Point(344, 371)
        Me.lblcboPaidMethod.Name = "lblcboPaidMethod"
        Me.lblcboPaidMethod.Size = New System.Drawing.Size(120, 16)
        Me.lblcboPaidMethod.TabIndex = 25
        Me.lblcboPaidMethod.Text = "Paid method"
        '
        'cboPaidMethod
        '
        Me.cboPaidMethod.Location = New System.Drawing.Point(472, 368)
        Me.cboPaidMethod.Name = "cboPaidMethod"
        Me.cboPaidMethod.Size = New System.Drawing.Size(120, 21)
        Me.cboPaidMethod.TabIndex = 26
        Me.cboPaidMethod.Items.AddRange(New Object() {"Cheque", "BACS", "Cash", "Card", "Offset"})
        '
        'lbltxtReason
        '
        Me.lbltxtReason.Location = New System.Drawing.Point(8, 399)
        Me.lbltxtReason.Name = "lbltxtReason"
        Me.lbltxtReason.Size = New System.Drawing.Size(120, 16)
        Me.lbltxtReason.TabIndex = 27
        Me.lbltxtReason.Text = "Reason"
        '
        'txtReason
        '
        Me.txtReason.Location = New System.Drawing.Point(136, 396)
        Me.txtReason.Name = "txtReason"
        Me.txtReason.Size = New System.Drawing.Size(496, 20)
        Me.txtReason.TabIndex = 28
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(482, 432)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 24)
        Me.btnOK.TabIndex = 29
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(565, 432)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 30
        Me.btnCancel.Text = "Cancel"
        '
        'ComsDetail
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtReason)
        Me.Controls.Add(Me.lbltxtReason)
        Me.Controls.Add(Me.cboPaidMethod)
        Me.Controls.Add(Me.lblcboPaidMethod)
        Me.Controls.Add(Me.PaidAmount)
        Me.Controls.Add(Me.lblPaidAmount)
        Me.Controls.Add(Me.dtePaidDate)
        Me.Controls.Add(Me.lbldtePaidDate)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.lbldteEndDate)
        Me.Controls.Add(Me.cboFrequency)
        Me.Controls.Add(Me.chkRenewal)
        Me.Controls.Add(Me.DueAmount)
        Me.Controls.Add(Me.lblDueAmount)
        Me.Controls.Add(Me.NetAmount)
        Me.Controls.Add(Me.lblNetAmount)
        Me.Controls.Add(Me.btnAddSplit)
        Me.Controls.Add(Me.PanelSplits)
        Me.Controls.Add(Me.chkProcessSplits)
        Me.Controls.Add(Me.TextBoxGrossAmount)
        Me.Controls.Add(Me.lblTextBoxGrossAmount)
        Me.Controls.Add(Me.dteDueDate)
        Me.Controls.Add(Me.lbldteDueDate)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lbltxtDescription)
        Me.Controls.Add(Me.cboBasis)
        Me.Controls.Add(Me.lblcboBasis)
        Me.Controls.Add(Me.cboProvider)
        Me.Controls.Add(Me.lblcboProvider)
        Me.ClientSize = New System.Drawing.Size(648, 464)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Commission"
        Me.Name = "ComsDetail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
