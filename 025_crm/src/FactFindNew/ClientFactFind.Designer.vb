Namespace FactFindNew
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientFactFind
    Inherits crm.BaseScreen

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            If disposing AndAlso Controller IsNot Nothing Then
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClientFactFind))
        Me.ClientSummary1 = New crm.ClientSummary
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lnkPrevoius = New System.Windows.Forms.LinkLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.FactFindDllLabel = New System.Windows.Forms.Label
        Me.btnGenerateTabsAvailable = New System.Windows.Forms.Button
        Me.btnFactFindSummary = New System.Windows.Forms.Button
        Me.btnMortgageLinks = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPrintPreview = New System.Windows.Forms.Button
        Me.FactFindPanel = New System.Windows.Forms.Panel
        Me.Notes1 = New crm.Notes
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ClientSummary1
        '
        Me.ClientSummary1.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSummary1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ClientSummary1.Location = New System.Drawing.Point(0, 0)
        Me.ClientSummary1.Name = "ClientSummary1"
        Me.ClientSummary1.Size = New System.Drawing.Size(1151, 64)
        Me.ClientSummary1.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        '
        'lnkPrevoius
        '
        Me.lnkPrevoius.Location = New System.Drawing.Point(640, 3)
        Me.lnkPrevoius.Name = "lnkPrevoius"
        Me.lnkPrevoius.Size = New System.Drawing.Size(120, 16)
        Me.lnkPrevoius.TabIndex = 0
        Me.lnkPrevoius.TabStop = True
        Me.lnkPrevoius.Text = "View previous versions"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FactFindDllLabel)
        Me.Panel1.Controls.Add(Me.btnGenerateTabsAvailable)
        Me.Panel1.Controls.Add(Me.btnFactFindSummary)
        Me.Panel1.Controls.Add(Me.btnMortgageLinks)
        Me.Panel1.Controls.Add(Me.btnNext)
        Me.Panel1.Controls.Add(Me.btnPrintPreview)
        Me.Panel1.Controls.Add(Me.lnkPrevoius)
        Me.Panel1.Controls.Add(Me.FactFindPanel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(783, 653)
        Me.Panel1.TabIndex = 1
        '
        'FactFindDllLabel
        '
        Me.FactFindDllLabel.AutoSize = True
        Me.FactFindDllLabel.Location = New System.Drawing.Point(248, 598)
        Me.FactFindDllLabel.Name = "FactFindDllLabel"
        Me.FactFindDllLabel.Size = New System.Drawing.Size(0, 13)
        Me.FactFindDllLabel.TabIndex = 7
        '
        'btnGenerateTabsAvailable
        '
        Me.btnGenerateTabsAvailable.Location = New System.Drawing.Point(3, 623)
        Me.btnGenerateTabsAvailable.Name = "btnGenerateTabsAvailable"
        Me.btnGenerateTabsAvailable.Size = New System.Drawing.Size(358, 27)
        Me.btnGenerateTabsAvailable.TabIndex = 6
        Me.btnGenerateTabsAvailable.Text = "Generate XML for OnlineFactFindTabs.xml and copy to clipboard" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnGenerateTabsAvailable.UseVisualStyleBackColor = True
        Me.btnGenerateTabsAvailable.Visible = False
        '
        'btnFactFindSummary
        '
        Me.btnFactFindSummary.Location = New System.Drawing.Point(102, 594)
        Me.btnFactFindSummary.Name = "btnFactFindSummary"
        Me.btnFactFindSummary.Size = New System.Drawing.Size(118, 23)
        Me.btnFactFindSummary.TabIndex = 3
        Me.btnFactFindSummary.Text = "Fact Find Summary"
        Me.btnFactFindSummary.UseVisualStyleBackColor = True
        '
        'btnMortgageLinks
        '
        Me.btnMortgageLinks.Enabled = False
        Me.btnMortgageLinks.Location = New System.Drawing.Point(631, 621)
        Me.btnMortgageLinks.Name = "btnMortgageLinks"
        Me.btnMortgageLinks.Size = New System.Drawing.Size(146, 23)
        Me.btnMortgageLinks.TabIndex = 5
        Me.btnMortgageLinks.Text = "Mortgage Sourcing >>"
        Me.btnMortgageLinks.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(693, 594)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(84, 23)
        Me.btnNext.TabIndex = 4
        Me.btnNext.Text = "Next >>"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPrintPreview
        '
        Me.btnPrintPreview.Location = New System.Drawing.Point(3, 594)
        Me.btnPrintPreview.Name = "btnPrintPreview"
        Me.btnPrintPreview.Size = New System.Drawing.Size(84, 23)
        Me.btnPrintPreview.TabIndex = 2
        Me.btnPrintPreview.Text = "Print Preview"
        Me.btnPrintPreview.UseVisualStyleBackColor = True
        Me.btnPrintPreview.Visible = False
        '
        'FactFindPanel
        '
        Me.FactFindPanel.Location = New System.Drawing.Point(3, 6)
        Me.FactFindPanel.Name = "FactFindPanel"
        Me.FactFindPanel.Size = New System.Drawing.Size(783, 585)
        Me.FactFindPanel.TabIndex = 1
        '
        'Notes1
        '
        Me.Notes1.AllowFilteringWhenReadOnly = False
        Me.Notes1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Notes1.Location = New System.Drawing.Point(783, 64)
        Me.Notes1.Name = "Notes1"
        Me.Notes1.NotesContext = crm.Notes.NotesContextEnum.Sales
        Me.Notes1.Size = New System.Drawing.Size(368, 653)
        Me.Notes1.TabIndex = 2
        '
        'ClientFactFind
        '
        Me.Controls.Add(Me.Notes1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ClientSummary1)
        Me.Name = "ClientFactFind"
        Me.Size = New System.Drawing.Size(1151, 717)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ClientSummary1 As crm.ClientSummary
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lnkPrevoius As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Notes1 As crm.Notes
    Friend WithEvents btnPrintPreview As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnMortgageLinks As System.Windows.Forms.Button
    Friend WithEvents btnFactFindSummary As System.Windows.Forms.Button
    Friend WithEvents btnGenerateTabsAvailable As System.Windows.Forms.Button
    Friend WithEvents FactFindPanel As System.Windows.Forms.Panel
    Friend WithEvents FactFindDllLabel As System.Windows.Forms.Label
End Class
End Namespace
