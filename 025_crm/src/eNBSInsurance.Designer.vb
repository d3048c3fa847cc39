<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eNBSInsurance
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
        Me.ComboBoxFrequency = New System.Windows.Forms.ComboBox
        Me.ComboBoxBasisOfAdvice = New System.Windows.Forms.ComboBox
        Me.NumberBoxPremium = New crm.NumberBox
        Me.NumberBoxClientFee = New crm.NumberBox
        Me.LabelFrequency = New System.Windows.Forms.Label
        Me.LabelPremium = New System.Windows.Forms.Label
        Me.LabelClientFee = New System.Windows.Forms.Label
        Me.LabelBasisOfAdvice = New System.Windows.Forms.Label
        Me.LabelProcFee = New System.Windows.Forms.Label
        Me.NumberBoxProcfeeAmount = New crm.NumberBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.LabelPassporting = New System.Windows.Forms.Label
        Me.ComboBoxPassporting = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComboBoxFrequency
        '
        Me.ComboBoxFrequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFrequency.FormattingEnabled = True
        Me.ComboBoxFrequency.Items.AddRange(New Object() {"Weekly", "Monthly", "Quarterly", "Half Yearly", "Annually", "Single Payment"})
        Me.ComboBoxFrequency.Location = New System.Drawing.Point(133, 108)
        Me.ComboBoxFrequency.Name = "ComboBoxFrequency"
        Me.ComboBoxFrequency.Size = New System.Drawing.Size(156, 21)
        Me.ComboBoxFrequency.TabIndex = 4
        '
        'ComboBoxBasisOfAdvice
        '
        Me.ComboBoxBasisOfAdvice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBasisOfAdvice.FormattingEnabled = True
        Me.ComboBoxBasisOfAdvice.Items.AddRange(New Object() {"", "Advised", "Non Advised"})
        Me.ComboBoxBasisOfAdvice.Location = New System.Drawing.Point(133, 3)
        Me.ComboBoxBasisOfAdvice.Name = "ComboBoxBasisOfAdvice"
        Me.ComboBoxBasisOfAdvice.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxBasisOfAdvice.TabIndex = 0
        '
        'NumberBoxPremium
        '
        Me.NumberBoxPremium.DecimalPlaces = 2
        Me.NumberBoxPremium.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NumberBoxPremium.Location = New System.Drawing.Point(133, 82)
        Me.NumberBoxPremium.LostFocusFormat = "#,###"
        Me.NumberBoxPremium.MaxLength = 8
        Me.NumberBoxPremium.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumberBoxPremium.Name = "NumberBoxPremium"
        Me.NumberBoxPremium.Readonly = False
        Me.NumberBoxPremium.Size = New System.Drawing.Size(121, 20)
        Me.NumberBoxPremium.TabIndex = 3
        Me.NumberBoxPremium.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumberBoxPremium.Value = Nothing
        '
        'NumberBoxClientFee
        '
        Me.NumberBoxClientFee.DecimalPlaces = 2
        Me.NumberBoxClientFee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NumberBoxClientFee.Location = New System.Drawing.Point(133, 30)
        Me.NumberBoxClientFee.LostFocusFormat = "#,###"
        Me.NumberBoxClientFee.MaxLength = 11
        Me.NumberBoxClientFee.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumberBoxClientFee.Name = "NumberBoxClientFee"
        Me.NumberBoxClientFee.Readonly = False
        Me.NumberBoxClientFee.Size = New System.Drawing.Size(121, 20)
        Me.NumberBoxClientFee.TabIndex = 1
        Me.NumberBoxClientFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumberBoxClientFee.Value = Nothing
        '
        'LabelFrequency
        '
        Me.LabelFrequency.AutoSize = True
        Me.LabelFrequency.Location = New System.Drawing.Point(3, 105)
        Me.LabelFrequency.Name = "LabelFrequency"
        Me.LabelFrequency.Size = New System.Drawing.Size(57, 13)
        Me.LabelFrequency.TabIndex = 26
        Me.LabelFrequency.Text = "Frequency"
        '
        'LabelPremium
        '
        Me.LabelPremium.AutoSize = True
        Me.LabelPremium.Location = New System.Drawing.Point(3, 79)
        Me.LabelPremium.Name = "LabelPremium"
        Me.LabelPremium.Size = New System.Drawing.Size(47, 13)
        Me.LabelPremium.TabIndex = 23
        Me.LabelPremium.Text = "Premium"
        '
        'LabelClientFee
        '
        Me.LabelClientFee.AutoSize = True
        Me.LabelClientFee.Location = New System.Drawing.Point(3, 27)
        Me.LabelClientFee.Name = "LabelClientFee"
        Me.LabelClientFee.Size = New System.Drawing.Size(116, 13)
        Me.LabelClientFee.TabIndex = 27
        Me.LabelClientFee.Text = "Client Fee Amount Due"
        '
        'LabelBasisOfAdvice
        '
        Me.LabelBasisOfAdvice.AutoSize = True
        Me.LabelBasisOfAdvice.Location = New System.Drawing.Point(3, 0)
        Me.LabelBasisOfAdvice.Name = "LabelBasisOfAdvice"
        Me.LabelBasisOfAdvice.Size = New System.Drawing.Size(82, 13)
        Me.LabelBasisOfAdvice.TabIndex = 21
        Me.LabelBasisOfAdvice.Text = "Basis Of Advice"
        '
        'LabelProcFee
        '
        Me.LabelProcFee.AutoSize = True
        Me.LabelProcFee.Location = New System.Drawing.Point(3, 53)
        Me.LabelProcFee.Name = "LabelProcFee"
        Me.LabelProcFee.Size = New System.Drawing.Size(124, 13)
        Me.LabelProcFee.TabIndex = 22
        Me.LabelProcFee.Text = "Commission Amount Due"
        '
        'NumberBoxProcfeeAmount
        '
        Me.NumberBoxProcfeeAmount.DecimalPlaces = 2
        Me.NumberBoxProcfeeAmount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NumberBoxProcfeeAmount.Location = New System.Drawing.Point(133, 56)
        Me.NumberBoxProcfeeAmount.LostFocusFormat = "#,###"
        Me.NumberBoxProcfeeAmount.MaxLength = 11
        Me.NumberBoxProcfeeAmount.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumberBoxProcfeeAmount.Name = "NumberBoxProcfeeAmount"
        Me.NumberBoxProcfeeAmount.Readonly = False
        Me.NumberBoxProcfeeAmount.Size = New System.Drawing.Size(121, 20)
        Me.NumberBoxProcfeeAmount.TabIndex = 2
        Me.NumberBoxProcfeeAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumberBoxProcfeeAmount.Value = Nothing
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxFrequency, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.NumberBoxProcfeeAmount, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelFrequency, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.NumberBoxPremium, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelBasisOfAdvice, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelPremium, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxBasisOfAdvice, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.NumberBoxClientFee, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelClientFee, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelProcFee, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelPassporting, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxPassporting, 1, 5)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(324, 159)
        Me.TableLayoutPanel1.TabIndex = 30
        '
        'LabelPassporting
        '
        Me.LabelPassporting.AutoSize = True
        Me.LabelPassporting.Location = New System.Drawing.Point(3, 132)
        Me.LabelPassporting.Name = "LabelPassporting"
        Me.LabelPassporting.Size = New System.Drawing.Size(62, 13)
        Me.LabelPassporting.TabIndex = 30
        Me.LabelPassporting.Text = "Passporting"
        '
        'ComboBoxPassporting
        '
        Me.ComboBoxPassporting.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPassporting.FormattingEnabled = True
        Me.ComboBoxPassporting.Location = New System.Drawing.Point(133, 135)
        Me.ComboBoxPassporting.Name = "ComboBoxPassporting"
        Me.ComboBoxPassporting.Size = New System.Drawing.Size(156, 21)
        Me.ComboBoxPassporting.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(330, 178)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Insurance"
        '
        'ErrorProvider
        '
        Me.ErrorProvider.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ErrorProvider.ContainerControl = Me
        '
        'eNBSInsurance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "eNBSInsurance"
        Me.Size = New System.Drawing.Size(337, 186)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ComboBoxFrequency As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxBasisOfAdvice As System.Windows.Forms.ComboBox
    Friend WithEvents NumberBoxPremium As crm.NumberBox
    Friend WithEvents NumberBoxClientFee As crm.NumberBox
    Private WithEvents LabelClientFee As System.Windows.Forms.Label
    Private WithEvents LabelBasisOfAdvice As System.Windows.Forms.Label
    Private WithEvents LabelProcFee As System.Windows.Forms.Label
    Friend WithEvents NumberBoxProcfeeAmount As crm.NumberBox
    Friend WithEvents ComboBoxPassporting As System.Windows.Forms.ComboBox
    Friend WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
    Private WithEvents LabelFrequency As System.Windows.Forms.Label
    Private WithEvents LabelPremium As System.Windows.Forms.Label
    Private WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents LabelPassporting As System.Windows.Forms.Label

End Class
