<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Integrators
    Inherits System.Windows.Forms.UserControl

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

    Friend WithEvents lbltxtButtonLabel As System.Windows.Forms.Label
    Friend WithEvents txtButtonLabel As System.Windows.Forms.TextBox
    Friend WithEvents lblProviders As System.Windows.Forms.Label
    Friend WithEvents lstIntegrations As System.Windows.Forms.CheckedListBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbltxtButtonLabel = New System.Windows.Forms.Label
        Me.txtButtonLabel = New System.Windows.Forms.TextBox
        Me.lblProviders = New System.Windows.Forms.Label
        Me.lstIntegrations = New System.Windows.Forms.CheckedListBox
        Me.SuspendLayout()
        '
        'lbltxtButtonLabel
        '
        Me.lbltxtButtonLabel.Location = New System.Drawing.Point(4, 7)
        Me.lbltxtButtonLabel.Name = "lbltxtButtonLabel"
        Me.lbltxtButtonLabel.Size = New System.Drawing.Size(68, 16)
        Me.lbltxtButtonLabel.TabIndex = 0
        Me.lbltxtButtonLabel.Text = "Button label"
        Me.lbltxtButtonLabel.Visible = False
        '
        'txtButtonLabel
        '
        Me.txtButtonLabel.Location = New System.Drawing.Point(80, 4)
        Me.txtButtonLabel.Name = "txtButtonLabel"
        Me.txtButtonLabel.Size = New System.Drawing.Size(96, 20)
        Me.txtButtonLabel.TabIndex = 1
        Me.txtButtonLabel.MaxLength = 30
        Me.txtButtonLabel.Visible = False
        '
        'lblProviders
        '
        Me.lblProviders.Location = New System.Drawing.Point(4, 30)
        Me.lblProviders.Name = "lblProviders"
        Me.lblProviders.Size = New System.Drawing.Size(176, 16)
        Me.lblProviders.TabIndex = 2
        Me.lblProviders.Text = "Providers offered"
        '
        'lstIntegrations
        '
        Me.lstIntegrations.Location = New System.Drawing.Point(4, 48)
        Me.lstIntegrations.Name = "lstIntegrations"
        Me.lstIntegrations.Size = New System.Drawing.Size(176, 220)
        Me.lstIntegrations.TabIndex = 3
        Me.lstIntegrations.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstIntegrations.CheckOnClick = True
        Me.lstIntegrations.IntegralHeight = False
        '
        'Integrators
        '
        Me.Controls.Add(Me.lstIntegrations)
        Me.Controls.Add(Me.lblProviders)
        Me.Controls.Add(Me.txtButtonLabel)
        Me.Controls.Add(Me.lbltxtButtonLabel)
        Me.ClientSize = New System.Drawing.Size(183, 274)
        Me.Text = ""
        Me.Name = "Integrators"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
