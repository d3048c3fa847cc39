<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainMenu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Network As System.Windows.Forms.Button
    Friend WithEvents Sync As System.Windows.Forms.Button
    Friend WithEvents SupportLog As System.Windows.Forms.Button
    Friend WithEvents cmdRestoreConfig As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnControl As System.Windows.Forms.Button
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents btnRestartTrial As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainMenu))
        Me.Network = New System.Windows.Forms.Button
        Me.Sync = New System.Windows.Forms.Button
        Me.SupportLog = New System.Windows.Forms.Button
        Me.cmdRestoreConfig = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnControl = New System.Windows.Forms.Button
        Me.btnSubmit = New System.Windows.Forms.Button
        Me.btnRestartTrial = New System.Windows.Forms.Button
        Me.SuspendLayout()
        'Network
        Me.Network.Location = New System.Drawing.Point(16, 56)
        Me.Network.Name = "Network"
        Me.Network.Size = New System.Drawing.Size(152, 24)
        Me.Network.TabIndex = 0
        Me.Network.Text = "Network Settings"
        'Sync
        Me.Sync.Location = New System.Drawing.Point(264, 64)
        Me.Sync.Name = "Sync"
        Me.Sync.Size = New System.Drawing.Size(152, 24)
        Me.Sync.TabIndex = 1
        Me.Sync.Text = "Sync - System Data"
        Me.Sync.Visible = False
        'SupportLog
        Me.SupportLog.Location = New System.Drawing.Point(16, 96)
        Me.SupportLog.Name = "SupportLog"
        Me.SupportLog.Size = New System.Drawing.Size(152, 24)
        Me.SupportLog.TabIndex = 4
        Me.SupportLog.Text = "Support Request"
        'cmdRestoreConfig
        Me.cmdRestoreConfig.Location = New System.Drawing.Point(264, 88)
        Me.cmdRestoreConfig.Name = "cmdRestoreConfig"
        Me.cmdRestoreConfig.Size = New System.Drawing.Size(152, 24)
        Me.cmdRestoreConfig.TabIndex = 5
        Me.cmdRestoreConfig.Text = "Restore Configuration"
        Me.cmdRestoreConfig.Visible = False
        'Label1
        Me.Label1.ForeColor = System.Drawing.Color.Firebrick
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(376, 40)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Please only use these options when asked to do so by The Key support."
        'btnControl
        Me.btnControl.Location = New System.Drawing.Point(16, 136)
        Me.btnControl.Name = "btnControl"
        Me.btnControl.Size = New System.Drawing.Size(208, 24)
        Me.btnControl.TabIndex = 8
        Me.btnControl.Text = "Let Support take control of my PC"
        'btnSubmit
        Me.btnSubmit.Location = New System.Drawing.Point(16, 216)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(152, 24)
        Me.btnSubmit.TabIndex = 9
        Me.btnSubmit.Text = "Resubmit Data"
        'btnRestartTrial
        Me.btnRestartTrial.Location = New System.Drawing.Point(16, 176)
        Me.btnRestartTrial.Name = "btnRestartTrial"
        Me.btnRestartTrial.Size = New System.Drawing.Size(152, 24)
        Me.btnRestartTrial.TabIndex = 10
        Me.btnRestartTrial.Text = "Restart Trial"
        Me.btnRestartTrial.Visible = False
        'MainMenu
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(418, 272)
        Me.Controls.Add(Me.btnRestartTrial)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.btnControl)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdRestoreConfig)
        Me.Controls.Add(Me.SupportLog)
        Me.Controls.Add(Me.Network)
        Me.Controls.Add(Me.Sync)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MainMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Support Main Menu"
        Me.ResumeLayout(False)

    End Sub

End Class
