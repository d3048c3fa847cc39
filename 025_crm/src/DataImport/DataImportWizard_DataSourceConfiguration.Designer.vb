Namespace DataImport
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataImportWizard_DataSourceConfiguration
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

    Friend WithEvents lblcboSource As System.Windows.Forms.Label
    Friend WithEvents cboSource As System.Windows.Forms.ComboBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents SettingsGrid As System.Windows.Forms.PropertyGrid
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblcboSource = New System.Windows.Forms.Label
        Me.cboSource = New System.Windows.Forms.ComboBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.SettingsGrid = New System.Windows.Forms.PropertyGrid
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        '
        'lblcboSource
        '
        Me.lblcboSource.Location = New System.Drawing.Point(8, 11)
        Me.lblcboSource.Name = "lblcboSource"
        Me.lblcboSource.Size = New System.Drawing.Size(80, 16)
        Me.lblcboSource.TabIndex = 0
        Me.lblcboSource.Text = "Import from"
        '
        'cboSource
        '
        Me.cboSource.Location = New System.Drawing.Point(96, 8)
        Me.cboSource.Name = "cboSource"
        Me.cboSource.Size = New System.Drawing.Size(180, 21)
        Me.cboSource.TabIndex = 1
        Me.cboSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(392, 6)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(96, 24)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowse.Text = "Browse..."
        '
        'SettingsGrid
        '
        Me.SettingsGrid.Location = New System.Drawing.Point(8, 40)
        Me.SettingsGrid.Name = "SettingsGrid"
        Me.SettingsGrid.Size = New System.Drawing.Size(480, 232)
        Me.SettingsGrid.TabIndex = 3
        Me.SettingsGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SettingsGrid.HelpVisible = False
        Me.SettingsGrid.PropertySort = System.Windows.Forms.PropertySort.NoSort
        Me.SettingsGrid.ToolbarVisible = False
        '
        'DataImportWizard_DataSourceConfiguration
        '
        Me.Controls.Add(Me.SettingsGrid)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.cboSource)
        Me.Controls.Add(Me.lblcboSource)
        Me.ClientSize = New System.Drawing.Size(491, 280)
        Me.Text = ""
        Me.Name = "DataImportWizard_DataSourceConfiguration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
