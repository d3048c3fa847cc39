Namespace Exchange
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DiagnosticsForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso ZipFile IsNot Nothing Then ZipFile.Dispose()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DiagnosticsForm))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LbSessionId = New System.Windows.Forms.Label()
        Me.LabelSId = New System.Windows.Forms.Label()
        Me.ListBoxTrace = New System.Windows.Forms.ListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TextBoxExtranetLinkingMessage = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TextBoxXMLresults = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DataGridViewErrors = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DataGridViewMessages = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DataGridViewSession = New System.Windows.Forms.DataGridView()
        Me.TabControl1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DataGridViewErrors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DataGridViewMessages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridViewSession, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(526, 431)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.LinkLabel1)
        Me.TabPage5.Controls.Add(Me.LbSessionId)
        Me.TabPage5.Controls.Add(Me.LabelSId)
        Me.TabPage5.Controls.Add(Me.ListBoxTrace)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(518, 405)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Trace"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(433, 14)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(35, 13)
        Me.LinkLabel1.TabIndex = 6
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Zipfile"
        '
        'LbSessionId
        '
        Me.LbSessionId.AutoSize = True
        Me.LbSessionId.Location = New System.Drawing.Point(72, 14)
        Me.LbSessionId.Name = "LbSessionId"
        Me.LbSessionId.Size = New System.Drawing.Size(39, 13)
        Me.LbSessionId.TabIndex = 5
        Me.LbSessionId.Text = "Label1"
        '
        'LabelSId
        '
        Me.LabelSId.AutoSize = True
        Me.LabelSId.Location = New System.Drawing.Point(6, 14)
        Me.LabelSId.Name = "LabelSId"
        Me.LabelSId.Size = New System.Drawing.Size(59, 13)
        Me.LabelSId.TabIndex = 4
        Me.LabelSId.Text = "Session Id "
        '
        'ListBoxTrace
        '
        Me.ListBoxTrace.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBoxTrace.FormattingEnabled = True
        Me.ListBoxTrace.Location = New System.Drawing.Point(9, 44)
        Me.ListBoxTrace.Name = "ListBoxTrace"
        Me.ListBoxTrace.Size = New System.Drawing.Size(501, 355)
        Me.ListBoxTrace.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TextBoxExtranetLinkingMessage)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(518, 405)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Extranet Linking Message"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TextBoxExtranetLinkingMessage
        '
        Me.TextBoxExtranetLinkingMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxExtranetLinkingMessage.Location = New System.Drawing.Point(3, 3)
        Me.TextBoxExtranetLinkingMessage.Multiline = True
        Me.TextBoxExtranetLinkingMessage.Name = "TextBoxExtranetLinkingMessage"
        Me.TextBoxExtranetLinkingMessage.ReadOnly = True
        Me.TextBoxExtranetLinkingMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxExtranetLinkingMessage.Size = New System.Drawing.Size(512, 399)
        Me.TextBoxExtranetLinkingMessage.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TextBox1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(518, 405)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "HTML Post Page "
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Location = New System.Drawing.Point(3, 3)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(512, 399)
        Me.TextBox1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TextBoxXMLresults)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(518, 405)
        Me.TabPage1.TabIndex = 5
        Me.TabPage1.Text = "Extracted Quote XML"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TextBoxXMLresults
        '
        Me.TextBoxXMLresults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxXMLresults.Location = New System.Drawing.Point(3, 3)
        Me.TextBoxXMLresults.Multiline = True
        Me.TextBoxXMLresults.Name = "TextBoxXMLresults"
        Me.TextBoxXMLresults.Size = New System.Drawing.Size(512, 399)
        Me.TextBoxXMLresults.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox3)
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Controls.Add(Me.GroupBox1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(518, 405)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Data from QuotePersist2"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.DataGridViewErrors)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 289)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(505, 109)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Errors Logged Today"
        '
        'DataGridViewErrors
        '
        Me.DataGridViewErrors.AllowUserToAddRows = False
        Me.DataGridViewErrors.AllowUserToDeleteRows = False
        Me.DataGridViewErrors.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewErrors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewErrors.Location = New System.Drawing.Point(3, 16)
        Me.DataGridViewErrors.Name = "DataGridViewErrors"
        Me.DataGridViewErrors.ReadOnly = True
        Me.DataGridViewErrors.Size = New System.Drawing.Size(499, 90)
        Me.DataGridViewErrors.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.DataGridViewMessages)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 98)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(505, 185)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Messages"
        '
        'DataGridViewMessages
        '
        Me.DataGridViewMessages.AllowUserToAddRows = False
        Me.DataGridViewMessages.AllowUserToDeleteRows = False
        Me.DataGridViewMessages.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewMessages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewMessages.Location = New System.Drawing.Point(3, 16)
        Me.DataGridViewMessages.Name = "DataGridViewMessages"
        Me.DataGridViewMessages.Size = New System.Drawing.Size(499, 166)
        Me.DataGridViewMessages.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.DataGridViewSession)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(508, 94)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Session Details"
        '
        'DataGridViewSession
        '
        Me.DataGridViewSession.AllowUserToAddRows = False
        Me.DataGridViewSession.AllowUserToDeleteRows = False
        Me.DataGridViewSession.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewSession.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewSession.Location = New System.Drawing.Point(3, 16)
        Me.DataGridViewSession.Name = "DataGridViewSession"
        Me.DataGridViewSession.ReadOnly = True
        Me.DataGridViewSession.Size = New System.Drawing.Size(502, 75)
        Me.DataGridViewSession.TabIndex = 0
        '
        'DiagnosticsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(526, 431)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DiagnosticsForm"
        Me.Text = "Diagnostics For the Exchange Integration"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DataGridViewErrors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DataGridViewMessages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridViewSession, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewSession As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridViewErrors As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridViewMessages As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxExtranetLinkingMessage As System.Windows.Forms.TextBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents ListBoxTrace As System.Windows.Forms.ListBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LbSessionId As System.Windows.Forms.Label
    Friend WithEvents LabelSId As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TextBoxXMLresults As System.Windows.Forms.TextBox
End Class
End Namespace
