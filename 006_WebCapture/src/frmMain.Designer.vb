<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btnNavigate = New System.Windows.Forms.Button
        Me.lblPage = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.WebBrowser = New System.Windows.Forms.WebBrowser
        Me.lbxRemaining = New System.Windows.Forms.ListBox
        Me.lblRemaining = New System.Windows.Forms.Label
        Me.lblIntegration = New System.Windows.Forms.Label
        Me.lblLink = New System.Windows.Forms.Label
        Me.lblCollected = New System.Windows.Forms.Label
        Me.btnTestPostback = New System.Windows.Forms.Button
        Me.tbxForceNav = New System.Windows.Forms.TextBox
        Me.btnForceNav = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnNavigate
        '
        Me.btnNavigate.Location = New System.Drawing.Point(12, 6)
        Me.btnNavigate.Name = "btnNavigate"
        Me.btnNavigate.Size = New System.Drawing.Size(88, 45)
        Me.btnNavigate.TabIndex = 2
        Me.btnNavigate.Text = "Navigate"
        Me.btnNavigate.UseVisualStyleBackColor = True
        '
        'lblPage
        '
        Me.lblPage.AutoSize = True
        Me.lblPage.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lblPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblPage.Location = New System.Drawing.Point(12, 60)
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Size = New System.Drawing.Size(63, 15)
        Me.lblPage.TabIndex = 16
        Me.lblPage.Text = "[Page Title]"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.WebBrowser)
        Me.Panel1.Location = New System.Drawing.Point(0, 78)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(983, 619)
        Me.Panel1.TabIndex = 17
        '
        'WebBrowser
        '
        Me.WebBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser.Name = "WebBrowser"
        Me.WebBrowser.Size = New System.Drawing.Size(983, 619)
        Me.WebBrowser.TabIndex = 0
        '
        'lbxRemaining
        '
        Me.lbxRemaining.FormattingEnabled = True
        Me.lbxRemaining.Items.AddRange(New Object() {"[None]"})
        Me.lbxRemaining.Location = New System.Drawing.Point(403, 6)
        Me.lbxRemaining.Name = "lbxRemaining"
        Me.lbxRemaining.Size = New System.Drawing.Size(106, 56)
        Me.lbxRemaining.TabIndex = 18
        '
        'lblRemaining
        '
        Me.lblRemaining.AutoSize = True
        Me.lblRemaining.Location = New System.Drawing.Point(309, 7)
        Me.lblRemaining.Name = "lblRemaining"
        Me.lblRemaining.Size = New System.Drawing.Size(88, 13)
        Me.lblRemaining.TabIndex = 19
        Me.lblRemaining.Text = "Remaining Items:"
        '
        'lblIntegration
        '
        Me.lblIntegration.Location = New System.Drawing.Point(112, 11)
        Me.lblIntegration.Name = "lblIntegration"
        Me.lblIntegration.Size = New System.Drawing.Size(191, 21)
        Me.lblIntegration.TabIndex = 20
        Me.lblIntegration.Text = "Integration Type:"
        '
        'lblLink
        '
        Me.lblLink.Location = New System.Drawing.Point(112, 32)
        Me.lblLink.Name = "lblLink"
        Me.lblLink.Size = New System.Drawing.Size(191, 23)
        Me.lblLink.TabIndex = 21
        Me.lblLink.Text = "Link Type:"
        '
        'lblCollected
        '
        Me.lblCollected.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCollected.ForeColor = System.Drawing.Color.Black
        Me.lblCollected.Location = New System.Drawing.Point(515, 6)
        Me.lblCollected.Name = "lblCollected"
        Me.lblCollected.Size = New System.Drawing.Size(455, 23)
        Me.lblCollected.TabIndex = 22
        '
        'btnTestPostback
        '
        Me.btnTestPostback.Location = New System.Drawing.Point(312, 23)
        Me.btnTestPostback.Name = "btnTestPostback"
        Me.btnTestPostback.Size = New System.Drawing.Size(85, 43)
        Me.btnTestPostback.TabIndex = 23
        Me.btnTestPostback.Text = "Load Postback"
        Me.btnTestPostback.UseVisualStyleBackColor = True
        '
        'tbxForceNav
        '
        Me.tbxForceNav.Location = New System.Drawing.Point(517, 39)
        Me.tbxForceNav.Name = "tbxForceNav"
        Me.tbxForceNav.Size = New System.Drawing.Size(419, 20)
        Me.tbxForceNav.TabIndex = 24
        Me.tbxForceNav.Text = "[Force Navigation Address]"
        '
        'btnForceNav
        '
        Me.btnForceNav.Location = New System.Drawing.Point(943, 39)
        Me.btnForceNav.Name = "btnForceNav"
        Me.btnForceNav.Size = New System.Drawing.Size(27, 23)
        Me.btnForceNav.TabIndex = 25
        Me.btnForceNav.Text = "go"
        Me.btnForceNav.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(982, 694)
        Me.Controls.Add(Me.btnForceNav)
        Me.Controls.Add(Me.tbxForceNav)
        Me.Controls.Add(Me.btnTestPostback)
        Me.Controls.Add(Me.lblCollected)
        Me.Controls.Add(Me.lblLink)
        Me.Controls.Add(Me.lblIntegration)
        Me.Controls.Add(Me.lblRemaining)
        Me.Controls.Add(Me.lbxRemaining)
        Me.Controls.Add(Me.lblPage)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnNavigate)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.Text = "GalnoRix Insurance Web Capture Interface"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnNavigate As System.Windows.Forms.Button
    Friend WithEvents lblPage As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents WebBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents lbxRemaining As System.Windows.Forms.ListBox
    Friend WithEvents lblRemaining As System.Windows.Forms.Label
    Friend WithEvents lblIntegration As System.Windows.Forms.Label
    Friend WithEvents lblLink As System.Windows.Forms.Label
    Friend WithEvents lblCollected As System.Windows.Forms.Label
    Friend WithEvents btnTestPostback As System.Windows.Forms.Button
    Friend WithEvents tbxForceNav As System.Windows.Forms.TextBox
    Friend WithEvents btnForceNav As System.Windows.Forms.Button
End Class
