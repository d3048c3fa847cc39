<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewSalesInfoDetail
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
        Me.btnCreateIDD = New System.Windows.Forms.Button
        Me.txtCompletedApplication = New System.Windows.Forms.TextBox
        Me.lblCompletedApplication = New System.Windows.Forms.Label
        Me.lblProduceKFI = New System.Windows.Forms.Label
        Me.lblSourceSelect = New System.Windows.Forms.Label
        Me.lblRWL = New System.Windows.Forms.Label
        Me.lblFactFind = New System.Windows.Forms.Label
        Me.lblProduceIDD = New System.Windows.Forms.Label
        Me.pnlCID = New System.Windows.Forms.Panel
        Me.btnCreateCID = New System.Windows.Forms.Button
        Me.dtlProduceCID = New crm.DateLookup
        Me.Label21 = New System.Windows.Forms.Label
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.lblInitialContactMade = New System.Windows.Forms.Label
        Me.dtlProduceIDD = New crm.DateLookup
        Me.dtlProduceKFI = New crm.DateLookup
        Me.dtlSourceSelect = New crm.DateLookup
        Me.dtlRWL = New crm.DateLookup
        Me.dtlFactFind = New crm.DateLookup
        Me.dtlInitialContactMade = New crm.DateLookup
        Me.btnCreateReasonWhyLetter = New System.Windows.Forms.Button
        Me.HasIssuedIDD = New crm.OptionYesNo
        Me.Label9 = New System.Windows.Forms.Label
        Me.pnlCID.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCreateIDD
        '
        Me.btnCreateIDD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCreateIDD.Enabled = False
        Me.btnCreateIDD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCreateIDD.Location = New System.Drawing.Point(329, 49)
        Me.btnCreateIDD.Name = "btnCreateIDD"
        Me.btnCreateIDD.Size = New System.Drawing.Size(159, 23)
        Me.btnCreateIDD.TabIndex = 5
        Me.btnCreateIDD.Text = "Create IDD for Sale"
        Me.btnCreateIDD.UseVisualStyleBackColor = True
        '
        'txtCompletedApplication
        '
        Me.txtCompletedApplication.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCompletedApplication.Enabled = False
        Me.txtCompletedApplication.Location = New System.Drawing.Point(132, 171)
        Me.txtCompletedApplication.Name = "txtCompletedApplication"
        Me.txtCompletedApplication.ReadOnly = True
        Me.txtCompletedApplication.Size = New System.Drawing.Size(160, 20)
        Me.txtCompletedApplication.TabIndex = 15
        '
        'lblCompletedApplication
        '
        Me.lblCompletedApplication.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCompletedApplication.AutoSize = True
        Me.lblCompletedApplication.Location = New System.Drawing.Point(1, 171)
        Me.lblCompletedApplication.Name = "lblCompletedApplication"
        Me.lblCompletedApplication.Size = New System.Drawing.Size(112, 13)
        Me.lblCompletedApplication.TabIndex = 14
        Me.lblCompletedApplication.Text = "Completed Application"
        '
        'lblProduceKFI
        '
        Me.lblProduceKFI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblProduceKFI.AutoSize = True
        Me.lblProduceKFI.Location = New System.Drawing.Point(1, 123)
        Me.lblProduceKFI.Name = "lblProduceKFI"
        Me.lblProduceKFI.Size = New System.Drawing.Size(66, 13)
        Me.lblProduceKFI.TabIndex = 10
        Me.lblProduceKFI.Text = "Produce KFI"
        '
        'lblSourceSelect
        '
        Me.lblSourceSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSourceSelect.AutoSize = True
        Me.lblSourceSelect.Location = New System.Drawing.Point(1, 99)
        Me.lblSourceSelect.Name = "lblSourceSelect"
        Me.lblSourceSelect.Size = New System.Drawing.Size(83, 13)
        Me.lblSourceSelect.TabIndex = 8
        Me.lblSourceSelect.Text = "Source && Select"
        '
        'lblRWL
        '
        Me.lblRWL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblRWL.AutoSize = True
        Me.lblRWL.Location = New System.Drawing.Point(1, 147)
        Me.lblRWL.Name = "lblRWL"
        Me.lblRWL.Size = New System.Drawing.Size(32, 13)
        Me.lblRWL.TabIndex = 12
        Me.lblRWL.Text = "RWL"
        '
        'lblFactFind
        '
        Me.lblFactFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFactFind.AutoSize = True
        Me.lblFactFind.Location = New System.Drawing.Point(1, 75)
        Me.lblFactFind.Name = "lblFactFind"
        Me.lblFactFind.Size = New System.Drawing.Size(51, 13)
        Me.lblFactFind.TabIndex = 6
        Me.lblFactFind.Text = "Fact Find"
        '
        'lblProduceIDD
        '
        Me.lblProduceIDD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblProduceIDD.AutoSize = True
        Me.lblProduceIDD.Location = New System.Drawing.Point(1, 51)
        Me.lblProduceIDD.Name = "lblProduceIDD"
        Me.lblProduceIDD.Size = New System.Drawing.Size(69, 13)
        Me.lblProduceIDD.TabIndex = 3
        Me.lblProduceIDD.Text = "Produce IDD"
        '
        'pnlCID
        '
        Me.pnlCID.Controls.Add(Me.btnCreateCID)
        Me.pnlCID.Controls.Add(Me.dtlProduceCID)
        Me.pnlCID.Controls.Add(Me.Label21)
        Me.pnlCID.Location = New System.Drawing.Point(-1, 24)
        Me.pnlCID.Name = "pnlCID"
        Me.pnlCID.Size = New System.Drawing.Size(500, 24)
        Me.pnlCID.TabIndex = 2
        '
        'btnCreateCID
        '
        Me.btnCreateCID.Enabled = False
        Me.btnCreateCID.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCreateCID.Location = New System.Drawing.Point(330, 2)
        Me.btnCreateCID.Name = "btnCreateCID"
        Me.btnCreateCID.Size = New System.Drawing.Size(159, 23)
        Me.btnCreateCID.TabIndex = 2
        Me.btnCreateCID.Text = "Create CID for Sale"
        Me.btnCreateCID.UseVisualStyleBackColor = True
        '
        'dtlProduceCID
        '
        Me.dtlProduceCID.BackColor = System.Drawing.Color.Transparent
        Me.dtlProduceCID.DateString = ""
        Me.dtlProduceCID.DisplayTime = True
        Me.dtlProduceCID.DontAllowFutureDates = False
        Me.dtlProduceCID.FutureDate = False
        Me.dtlProduceCID.Location = New System.Drawing.Point(133, 3)
        Me.dtlProduceCID.Name = "dtlProduceCID"
        Me.dtlProduceCID.NotMoreThan12MonthsAgo = False
        Me.dtlProduceCID.ReadOnly = True
        Me.dtlProduceCID.Size = New System.Drawing.Size(193, 21)
        Me.dtlProduceCID.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(2, 4)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(102, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Client Interview Doc"
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'lblInitialContactMade
        '
        Me.lblInitialContactMade.AutoSize = True
        Me.lblInitialContactMade.Location = New System.Drawing.Point(1, 4)
        Me.lblInitialContactMade.Name = "lblInitialContactMade"
        Me.lblInitialContactMade.Size = New System.Drawing.Size(101, 13)
        Me.lblInitialContactMade.TabIndex = 0
        Me.lblInitialContactMade.Text = "Initial Contact Made"
        '
        'dtlProduceIDD
        '
        Me.dtlProduceIDD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtlProduceIDD.BackColor = System.Drawing.Color.Transparent
        Me.dtlProduceIDD.DateString = ""
        Me.dtlProduceIDD.DisplayTime = True
        Me.dtlProduceIDD.DontAllowFutureDates = False
        Me.dtlProduceIDD.FutureDate = False
        Me.dtlProduceIDD.Location = New System.Drawing.Point(132, 51)
        Me.dtlProduceIDD.Name = "dtlProduceIDD"
        Me.dtlProduceIDD.NotMoreThan12MonthsAgo = False
        Me.dtlProduceIDD.ReadOnly = True
        Me.dtlProduceIDD.Size = New System.Drawing.Size(193, 24)
        Me.dtlProduceIDD.TabIndex = 4
        '
        'dtlProduceKFI
        '
        Me.dtlProduceKFI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtlProduceKFI.BackColor = System.Drawing.Color.Transparent
        Me.dtlProduceKFI.DateString = ""
        Me.dtlProduceKFI.DisplayTime = True
        Me.dtlProduceKFI.DontAllowFutureDates = False
        Me.dtlProduceKFI.FutureDate = False
        Me.dtlProduceKFI.Location = New System.Drawing.Point(132, 123)
        Me.dtlProduceKFI.Name = "dtlProduceKFI"
        Me.dtlProduceKFI.NotMoreThan12MonthsAgo = False
        Me.dtlProduceKFI.ReadOnly = True
        Me.dtlProduceKFI.Size = New System.Drawing.Size(193, 24)
        Me.dtlProduceKFI.TabIndex = 11
        '
        'dtlSourceSelect
        '
        Me.dtlSourceSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtlSourceSelect.BackColor = System.Drawing.Color.Transparent
        Me.dtlSourceSelect.DateString = ""
        Me.dtlSourceSelect.DisplayTime = True
        Me.dtlSourceSelect.DontAllowFutureDates = False
        Me.dtlSourceSelect.FutureDate = False
        Me.dtlSourceSelect.Location = New System.Drawing.Point(132, 99)
        Me.dtlSourceSelect.Name = "dtlSourceSelect"
        Me.dtlSourceSelect.NotMoreThan12MonthsAgo = False
        Me.dtlSourceSelect.ReadOnly = True
        Me.dtlSourceSelect.Size = New System.Drawing.Size(193, 24)
        Me.dtlSourceSelect.TabIndex = 9
        '
        'dtlRWL
        '
        Me.dtlRWL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtlRWL.BackColor = System.Drawing.Color.Transparent
        Me.dtlRWL.DateString = ""
        Me.dtlRWL.DisplayTime = True
        Me.dtlRWL.DontAllowFutureDates = False
        Me.dtlRWL.FutureDate = False
        Me.dtlRWL.Location = New System.Drawing.Point(132, 147)
        Me.dtlRWL.Name = "dtlRWL"
        Me.dtlRWL.NotMoreThan12MonthsAgo = False
        Me.dtlRWL.ReadOnly = True
        Me.dtlRWL.Size = New System.Drawing.Size(193, 24)
        Me.dtlRWL.TabIndex = 13
        '
        'dtlFactFind
        '
        Me.dtlFactFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtlFactFind.BackColor = System.Drawing.Color.Transparent
        Me.dtlFactFind.DateString = ""
        Me.dtlFactFind.DisplayTime = True
        Me.dtlFactFind.DontAllowFutureDates = False
        Me.dtlFactFind.FutureDate = False
        Me.dtlFactFind.Location = New System.Drawing.Point(132, 75)
        Me.dtlFactFind.Name = "dtlFactFind"
        Me.dtlFactFind.NotMoreThan12MonthsAgo = False
        Me.dtlFactFind.ReadOnly = True
        Me.dtlFactFind.Size = New System.Drawing.Size(193, 24)
        Me.dtlFactFind.TabIndex = 7
        '
        'dtlInitialContactMade
        '
        Me.dtlInitialContactMade.BackColor = System.Drawing.Color.Transparent
        Me.dtlInitialContactMade.DateString = ""
        Me.dtlInitialContactMade.DisplayTime = True
        Me.dtlInitialContactMade.DontAllowFutureDates = False
        Me.dtlInitialContactMade.FutureDate = False
        Me.dtlInitialContactMade.Location = New System.Drawing.Point(132, 3)
        Me.dtlInitialContactMade.Name = "dtlInitialContactMade"
        Me.dtlInitialContactMade.NotMoreThan12MonthsAgo = False
        Me.dtlInitialContactMade.ReadOnly = True
        Me.dtlInitialContactMade.Size = New System.Drawing.Size(193, 24)
        Me.dtlInitialContactMade.TabIndex = 1
        '
        'btnCreateReasonWhyLetter
        '
        Me.btnCreateReasonWhyLetter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCreateReasonWhyLetter.Enabled = False
        Me.btnCreateReasonWhyLetter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCreateReasonWhyLetter.Location = New System.Drawing.Point(331, 142)
        Me.btnCreateReasonWhyLetter.Name = "btnCreateReasonWhyLetter"
        Me.btnCreateReasonWhyLetter.Size = New System.Drawing.Size(159, 23)
        Me.btnCreateReasonWhyLetter.TabIndex = 16
        Me.btnCreateReasonWhyLetter.Text = "Create Reason Why Letter"
        Me.btnCreateReasonWhyLetter.UseVisualStyleBackColor = True
        '
        'HasIssuedIDD
        '
        Me.HasIssuedIDD.BackColor = System.Drawing.Color.Transparent
        Me.HasIssuedIDD.Location = New System.Drawing.Point(598, 28)
        Me.HasIssuedIDD.Name = "HasIssuedIDD"
        Me.HasIssuedIDD.Size = New System.Drawing.Size(105, 21)
        Me.HasIssuedIDD.TabIndex = 18
        Me.HasIssuedIDD.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(515, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "IDD issued?"
        Me.Label9.Visible = False
        '
        'ViewSalesInfoDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.HasIssuedIDD)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnCreateReasonWhyLetter)
        Me.Controls.Add(Me.lblInitialContactMade)
        Me.Controls.Add(Me.pnlCID)
        Me.Controls.Add(Me.btnCreateIDD)
        Me.Controls.Add(Me.dtlProduceIDD)
        Me.Controls.Add(Me.txtCompletedApplication)
        Me.Controls.Add(Me.lblCompletedApplication)
        Me.Controls.Add(Me.dtlProduceKFI)
        Me.Controls.Add(Me.lblProduceKFI)
        Me.Controls.Add(Me.dtlSourceSelect)
        Me.Controls.Add(Me.lblSourceSelect)
        Me.Controls.Add(Me.dtlRWL)
        Me.Controls.Add(Me.lblRWL)
        Me.Controls.Add(Me.dtlFactFind)
        Me.Controls.Add(Me.lblFactFind)
        Me.Controls.Add(Me.lblProduceIDD)
        Me.Controls.Add(Me.dtlInitialContactMade)
        Me.Name = "ViewSalesInfoDetail"
        Me.Size = New System.Drawing.Size(703, 195)
        Me.pnlCID.ResumeLayout(False)
        Me.pnlCID.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents btnCreateIDD As System.Windows.Forms.Button
    Protected WithEvents dtlProduceIDD As crm.DateLookup
    Protected WithEvents txtCompletedApplication As System.Windows.Forms.TextBox
    Protected WithEvents lblCompletedApplication As System.Windows.Forms.Label
    Protected WithEvents dtlProduceKFI As crm.DateLookup
    Protected WithEvents lblProduceKFI As System.Windows.Forms.Label
    Protected WithEvents dtlSourceSelect As crm.DateLookup
    Protected WithEvents lblSourceSelect As System.Windows.Forms.Label
    Protected WithEvents dtlRWL As crm.DateLookup
    Protected WithEvents lblRWL As System.Windows.Forms.Label
    Protected WithEvents dtlFactFind As crm.DateLookup
    Protected WithEvents lblFactFind As System.Windows.Forms.Label
    Protected WithEvents lblProduceIDD As System.Windows.Forms.Label
    Friend WithEvents pnlCID As System.Windows.Forms.Panel
    Friend WithEvents dtlProduceCID As crm.DateLookup
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Protected WithEvents btnCreateCID As System.Windows.Forms.Button
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Protected WithEvents lblInitialContactMade As System.Windows.Forms.Label
    Protected WithEvents dtlInitialContactMade As crm.DateLookup
    Protected WithEvents btnCreateReasonWhyLetter As System.Windows.Forms.Button
    Protected WithEvents HasIssuedIDD As crm.OptionYesNo
    Protected WithEvents Label9 As System.Windows.Forms.Label

End Class
