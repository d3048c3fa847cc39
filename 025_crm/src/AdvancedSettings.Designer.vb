<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdvancedSettings
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabSetup As System.Windows.Forms.TabPage
    Friend WithEvents TabValues As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ChckBlockaddTif As System.Windows.Forms.CheckBox
    Friend WithEvents ChckProductLocking As System.Windows.Forms.CheckBox
    Friend WithEvents TxtMaxDocBytes As System.Windows.Forms.TextBox
    Friend WithEvents TxtLargeFileWarning As System.Windows.Forms.TextBox
    Friend WithEvents DGsetupvalues As System.Windows.Forms.DataGrid
    Friend WithEvents Bclose As System.Windows.Forms.Button
    Friend WithEvents Bok As System.Windows.Forms.Button
    Friend WithEvents chkAssignIntroducerNewProd As System.Windows.Forms.CheckBox
    Friend WithEvents Lbtrigoldintegration As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTG As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxFilepath As System.Windows.Forms.TextBox

    Friend WithEvents ButtonInsuranceConfig As System.Windows.Forms.Button
    Friend WithEvents chkMultiFactFind As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonSystemColours As System.Windows.Forms.Button
    Friend WithEvents LockProviderCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OriginalRWLCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxfactFind As System.Windows.Forms.ComboBox
    Friend WithEvents ReconcileGrossAmountCheckBox As System.Windows.Forms.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdvancedSettings))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabSetup = New System.Windows.Forms.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboBoxfactFind = New System.Windows.Forms.ComboBox
        Me.OriginalRWLCheckBox = New System.Windows.Forms.CheckBox
        Me.LockProviderCheckBox = New System.Windows.Forms.CheckBox
        Me.ButtonSystemColours = New System.Windows.Forms.Button
        Me.chkMultiFactFind = New System.Windows.Forms.CheckBox
        Me.ButtonInsuranceConfig = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboBoxTG = New System.Windows.Forms.ComboBox
        Me.TextBoxFilepath = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Lbtrigoldintegration = New System.Windows.Forms.Label
        Me.chkAssignIntroducerNewProd = New System.Windows.Forms.CheckBox
        Me.TxtLargeFileWarning = New System.Windows.Forms.TextBox
        Me.TxtMaxDocBytes = New System.Windows.Forms.TextBox
        Me.ChckProductLocking = New System.Windows.Forms.CheckBox
        Me.ChckBlockaddTif = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabValues = New System.Windows.Forms.TabPage
        Me.DGsetupvalues = New System.Windows.Forms.DataGrid
        Me.Bclose = New System.Windows.Forms.Button
        Me.Bok = New System.Windows.Forms.Button
        Me.ReconcileGrossAmountCheckBox = New System.Windows.Forms.CheckBox
        Me.TabControl1.SuspendLayout()
        Me.TabSetup.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabValues.SuspendLayout()
        CType(Me.DGsetupvalues, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabSetup)
        Me.TabControl1.Controls.Add(Me.TabValues)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(856, 416)
        Me.TabControl1.TabIndex = 0
        '
        'TabSetup
        '
        Me.TabSetup.Controls.Add(Me.ReconcileGrossAmountCheckBox)
        Me.TabSetup.Controls.Add(Me.Label5)
        Me.TabSetup.Controls.Add(Me.ComboBoxfactFind)
        Me.TabSetup.Controls.Add(Me.OriginalRWLCheckBox)
        Me.TabSetup.Controls.Add(Me.LockProviderCheckBox)
        Me.TabSetup.Controls.Add(Me.ButtonSystemColours)
        Me.TabSetup.Controls.Add(Me.chkMultiFactFind)
        Me.TabSetup.Controls.Add(Me.ButtonInsuranceConfig)
        Me.TabSetup.Controls.Add(Me.GroupBox1)
        Me.TabSetup.Controls.Add(Me.chkAssignIntroducerNewProd)
        Me.TabSetup.Controls.Add(Me.TxtLargeFileWarning)
        Me.TabSetup.Controls.Add(Me.TxtMaxDocBytes)
        Me.TabSetup.Controls.Add(Me.ChckProductLocking)
        Me.TabSetup.Controls.Add(Me.ChckBlockaddTif)
        Me.TabSetup.Controls.Add(Me.Label2)
        Me.TabSetup.Controls.Add(Me.Label1)
        Me.TabSetup.Location = New System.Drawing.Point(4, 22)
        Me.TabSetup.Name = "TabSetup"
        Me.TabSetup.Size = New System.Drawing.Size(848, 390)
        Me.TabSetup.TabIndex = 0
        Me.TabSetup.Text = "Advanced Settings"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(308, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Fact Find DLL"
        '
        'ComboBoxfactFind
        '
        Me.ComboBoxfactFind.FormattingEnabled = True
        Me.ComboBoxfactFind.Location = New System.Drawing.Point(388, 122)
        Me.ComboBoxfactFind.Name = "ComboBoxfactFind"
        Me.ComboBoxfactFind.Size = New System.Drawing.Size(276, 21)
        Me.ComboBoxfactFind.TabIndex = 11
        '
        'OriginalRWLCheckBox
        '
        Me.OriginalRWLCheckBox.AutoSize = True
        Me.OriginalRWLCheckBox.Location = New System.Drawing.Point(308, 102)
        Me.OriginalRWLCheckBox.Name = "OriginalRWLCheckBox"
        Me.OriginalRWLCheckBox.Size = New System.Drawing.Size(215, 17)
        Me.OriginalRWLCheckBox.TabIndex = 10
        Me.OriginalRWLCheckBox.Text = "Disable RWL on Sales Selection screen"
        '
        'LockProviderCheckBox
        '
        Me.LockProviderCheckBox.AutoSize = True
        Me.LockProviderCheckBox.Location = New System.Drawing.Point(308, 80)
        Me.LockProviderCheckBox.Name = "LockProviderCheckBox"
        Me.LockProviderCheckBox.Size = New System.Drawing.Size(283, 17)
        Me.LockProviderCheckBox.TabIndex = 9
        Me.LockProviderCheckBox.Text = "Restrict provider list to existing values (Product Details)"
        '
        'ButtonSystemColours
        '
        Me.ButtonSystemColours.Location = New System.Drawing.Point(372, 306)
        Me.ButtonSystemColours.Name = "ButtonSystemColours"
        Me.ButtonSystemColours.Size = New System.Drawing.Size(145, 23)
        Me.ButtonSystemColours.TabIndex = 8
        Me.ButtonSystemColours.Text = "System Colours "
        Me.ButtonSystemColours.UseVisualStyleBackColor = True
        '
        'chkMultiFactFind
        '
        Me.chkMultiFactFind.Location = New System.Drawing.Point(8, 146)
        Me.chkMultiFactFind.Name = "chkMultiFactFind"
        Me.chkMultiFactFind.Size = New System.Drawing.Size(280, 16)
        Me.chkMultiFactFind.TabIndex = 5
        Me.chkMultiFactFind.Text = "Multiple fact finds per client (Multiple Sales)"
        '
        'ButtonInsuranceConfig
        '
        Me.ButtonInsuranceConfig.Location = New System.Drawing.Point(372, 341)
        Me.ButtonInsuranceConfig.Name = "ButtonInsuranceConfig"
        Me.ButtonInsuranceConfig.Size = New System.Drawing.Size(145, 23)
        Me.ButtonInsuranceConfig.TabIndex = 7
        Me.ButtonInsuranceConfig.Text = "Insurance config "
        Me.ButtonInsuranceConfig.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ComboBoxTG)
        Me.GroupBox1.Controls.Add(Me.TextBoxFilepath)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Lbtrigoldintegration)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 184)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(344, 181)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Trigold Integration "
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(296, 39)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Label4"
        '
        'ComboBoxTG
        '
        Me.ComboBoxTG.FormattingEnabled = True
        Me.ComboBoxTG.Location = New System.Drawing.Point(11, 36)
        Me.ComboBoxTG.Name = "ComboBoxTG"
        Me.ComboBoxTG.Size = New System.Drawing.Size(293, 21)
        Me.ComboBoxTG.TabIndex = 1
        '
        'TextBoxFilepath
        '
        Me.TextBoxFilepath.Location = New System.Drawing.Point(11, 104)
        Me.TextBoxFilepath.Name = "TextBoxFilepath"
        Me.TextBoxFilepath.Size = New System.Drawing.Size(293, 20)
        Me.TextBoxFilepath.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(330, 32)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "folder name for the Quotes xml file if not the same as above  (TrigoldIntegration" & _
            "FilePath)"
        '
        'Lbtrigoldintegration
        '
        Me.Lbtrigoldintegration.Location = New System.Drawing.Point(8, 16)
        Me.Lbtrigoldintegration.Name = "Lbtrigoldintegration"
        Me.Lbtrigoldintegration.Size = New System.Drawing.Size(144, 16)
        Me.Lbtrigoldintegration.TabIndex = 10
        Me.Lbtrigoldintegration.Text = "name (TrigoldIntegration)"
        '
        'chkAssignIntroducerNewProd
        '
        Me.chkAssignIntroducerNewProd.Location = New System.Drawing.Point(8, 124)
        Me.chkAssignIntroducerNewProd.Name = "chkAssignIntroducerNewProd"
        Me.chkAssignIntroducerNewProd.Size = New System.Drawing.Size(208, 16)
        Me.chkAssignIntroducerNewProd.TabIndex = 4
        Me.chkAssignIntroducerNewProd.Text = "Assign Introducer on New Products"
        '
        'TxtLargeFileWarning
        '
        Me.TxtLargeFileWarning.Location = New System.Drawing.Point(200, 40)
        Me.TxtLargeFileWarning.Name = "TxtLargeFileWarning"
        Me.TxtLargeFileWarning.Size = New System.Drawing.Size(240, 20)
        Me.TxtLargeFileWarning.TabIndex = 1
        '
        'TxtMaxDocBytes
        '
        Me.TxtMaxDocBytes.Location = New System.Drawing.Point(200, 8)
        Me.TxtMaxDocBytes.Name = "TxtMaxDocBytes"
        Me.TxtMaxDocBytes.Size = New System.Drawing.Size(240, 20)
        Me.TxtMaxDocBytes.TabIndex = 0
        '
        'ChckProductLocking
        '
        Me.ChckProductLocking.Location = New System.Drawing.Point(8, 102)
        Me.ChckProductLocking.Name = "ChckProductLocking"
        Me.ChckProductLocking.Size = New System.Drawing.Size(208, 16)
        Me.ChckProductLocking.TabIndex = 3
        Me.ChckProductLocking.Text = "Product Level locking(2,5,1)"
        '
        'ChckBlockaddTif
        '
        Me.ChckBlockaddTif.AutoSize = True
        Me.ChckBlockaddTif.Location = New System.Drawing.Point(8, 80)
        Me.ChckBlockaddTif.Name = "ChckBlockaddTif"
        Me.ChckBlockaddTif.Size = New System.Drawing.Size(147, 17)
        Me.ChckBlockaddTif.TabIndex = 2
        Me.ChckBlockaddTif.Text = "Block Adding of TIFF files"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 24)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Large File Warning"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Max Document File Save (in bytes)"
        '
        'TabValues
        '
        Me.TabValues.Controls.Add(Me.DGsetupvalues)
        Me.TabValues.Location = New System.Drawing.Point(4, 22)
        Me.TabValues.Name = "TabValues"
        Me.TabValues.Size = New System.Drawing.Size(848, 390)
        Me.TabValues.TabIndex = 1
        Me.TabValues.Text = "Values Grid"
        '
        'DGsetupvalues
        '
        Me.DGsetupvalues.DataMember = ""
        Me.DGsetupvalues.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGsetupvalues.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DGsetupvalues.Location = New System.Drawing.Point(0, 0)
        Me.DGsetupvalues.Name = "DGsetupvalues"
        Me.DGsetupvalues.PreferredColumnWidth = 150
        Me.DGsetupvalues.Size = New System.Drawing.Size(848, 390)
        Me.DGsetupvalues.TabIndex = 0
        '
        'Bclose
        '
        Me.Bclose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Bclose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Bclose.Location = New System.Drawing.Point(8, 424)
        Me.Bclose.Name = "Bclose"
        Me.Bclose.Size = New System.Drawing.Size(64, 24)
        Me.Bclose.TabIndex = 9
        Me.Bclose.Text = "Cancel"
        '
        'Bok
        '
        Me.Bok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Bok.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Bok.Location = New System.Drawing.Point(800, 424)
        Me.Bok.Name = "Bok"
        Me.Bok.Size = New System.Drawing.Size(48, 24)
        Me.Bok.TabIndex = 10
        Me.Bok.Text = "OK"
        '
        'ReconcileGrossAmountCheckBox
        '
        Me.ReconcileGrossAmountCheckBox.AutoSize = True
        Me.ReconcileGrossAmountCheckBox.Location = New System.Drawing.Point(308, 149)
        Me.ReconcileGrossAmountCheckBox.Name = "ReconcileGrossAmountCheckBox"
        Me.ReconcileGrossAmountCheckBox.Size = New System.Drawing.Size(212, 17)
        Me.ReconcileGrossAmountCheckBox.TabIndex = 13
        Me.ReconcileGrossAmountCheckBox.Text = "Commissions - Reconcile Gross Amount"
        '
        'AdvancedSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(856, 454)
        Me.Controls.Add(Me.Bok)
        Me.Controls.Add(Me.Bclose)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AdvancedSettings"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Advanced Settings"
        Me.TabControl1.ResumeLayout(False)
        Me.TabSetup.ResumeLayout(False)
        Me.TabSetup.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabValues.ResumeLayout(False)
        CType(Me.DGsetupvalues, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
