Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProductBasic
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
        Me.components = New System.ComponentModel.Container()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.Holders = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Provider = New System.Windows.Forms.ComboBox()
        Me.SubType = New System.Windows.Forms.ComboBox()
        Me.TypeList = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ErrorProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Cancel = New System.Windows.Forms.Button()
        Me.lblIns = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PanelDiscontinued = New System.Windows.Forms.Panel()
        Me.btnDisConPlans = New System.Windows.Forms.Button()
        Me.LbProductReplacement = New System.Windows.Forms.Label()
        Me.sumAssured = New NumberBox()
        Me.optReplace = New OptionYesNo()
        Me.ProductSummary1 = New ProductSummary()
        CType(Me.ErrorProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDiscontinued.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdClose.Location = New System.Drawing.Point(568, 376)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(96, 24)
        Me.cmdClose.TabIndex = 9
        Me.cmdClose.Text = "Close"
        '
        'Holders
        '
        Me.Holders.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Holders.Location = New System.Drawing.Point(120, 35)
        Me.Holders.Name = "Holders"
        Me.Holders.Size = New System.Drawing.Size(184, 21)
        Me.Holders.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 38)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 16)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Client(s)"
        '
        'Provider
        '
        Me.Provider.Location = New System.Drawing.Point(456, 35)
        Me.Provider.MaxLength = 50
        Me.Provider.Name = "Provider"
        Me.Provider.Size = New System.Drawing.Size(184, 21)
        Me.Provider.Sorted = True
        Me.Provider.TabIndex = 3
        '
        'SubType
        '
        Me.SubType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SubType.Location = New System.Drawing.Point(456, 8)
        Me.SubType.Name = "SubType"
        Me.SubType.Size = New System.Drawing.Size(184, 21)
        Me.SubType.TabIndex = 1
        '
        'TypeList
        '
        Me.TypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TypeList.Items.AddRange(New Object() {"Please Select"})
        Me.TypeList.Location = New System.Drawing.Point(120, 8)
        Me.TypeList.Name = "TypeList"
        Me.TypeList.Size = New System.Drawing.Size(160, 21)
        Me.TypeList.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Product Type"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(392, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Provider"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(392, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Sub Type"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ErrorProv
        '
        Me.ErrorProv.BlinkRate = 0
        Me.ErrorProv.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ErrorProv.ContainerControl = Me
        '
        'Cancel
        '
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Cancel.Location = New System.Drawing.Point(456, 376)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(104, 24)
        Me.Cancel.TabIndex = 8
        Me.Cancel.Text = "Cancel"
        Me.Cancel.Visible = False
        '
        'lblIns
        '
        Me.lblIns.Location = New System.Drawing.Point(288, 88)
        Me.lblIns.Name = "lblIns"
        Me.lblIns.Size = New System.Drawing.Size(168, 16)
        Me.lblIns.TabIndex = 24
        Me.lblIns.Text = "Sum Assured/Benefit Amount £"
        Me.lblIns.Visible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(153, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(295, 16)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Will this policy be replaced by a new policy?"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelDiscontinued
        '
        Me.PanelDiscontinued.Controls.Add(Me.btnDisConPlans)
        Me.PanelDiscontinued.Controls.Add(Me.LbProductReplacement)
        Me.PanelDiscontinued.Location = New System.Drawing.Point(261, 114)
        Me.PanelDiscontinued.Name = "PanelDiscontinued"
        Me.PanelDiscontinued.Size = New System.Drawing.Size(420, 40)
        Me.PanelDiscontinued.TabIndex = 6
        Me.PanelDiscontinued.Visible = False
        '
        'btnDisConPlans
        '
        Me.btnDisConPlans.Location = New System.Drawing.Point(191, 8)
        Me.btnDisConPlans.Name = "btnDisConPlans"
        Me.btnDisConPlans.Size = New System.Drawing.Size(155, 23)
        Me.btnDisConPlans.TabIndex = 0
        Me.btnDisConPlans.Text = "Discontinued Plans form"
        Me.btnDisConPlans.UseVisualStyleBackColor = True
        '
        'LbProductReplacement
        '
        Me.LbProductReplacement.AutoSize = True
        Me.LbProductReplacement.Location = New System.Drawing.Point(12, 13)
        Me.LbProductReplacement.Name = "LbProductReplacement"
        Me.LbProductReplacement.Size = New System.Drawing.Size(173, 13)
        Me.LbProductReplacement.TabIndex = 2
        Me.LbProductReplacement.Text = "Please ensure that you complete a "
        '
        'sumAssured
        '
        Me.sumAssured.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sumAssured.Location = New System.Drawing.Point(456, 88)
        Me.sumAssured.MaxLength = 8
        Me.sumAssured.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sumAssured.Name = "sumAssured"
        Me.sumAssured.Readonly = False
        Me.sumAssured.Size = New System.Drawing.Size(120, 20)
        Me.sumAssured.TabIndex = 5
        Me.sumAssured.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.sumAssured.Value = CType(Nothing, Double?)
        '
        'optReplace
        '
        Me.optReplace.BackColor = System.Drawing.Color.Transparent
        Me.optReplace.Location = New System.Drawing.Point(456, 62)
        Me.optReplace.Name = "optReplace"
        Me.optReplace.Size = New System.Drawing.Size(120, 16)
        Me.optReplace.TabIndex = 4
        '
        'ProductSummary1
        '
        Me.ProductSummary1.CountryAdviseGivenInVisible = False
        Me.ProductSummary1.Location = New System.Drawing.Point(0, 80)
        Me.ProductSummary1.Name = "ProductSummary1"
        Me.ProductSummary1.Size = New System.Drawing.Size(672, 296)
        Me.ProductSummary1.TabIndex = 7
        '
        'ProductBasic
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(674, 405)
        Me.Controls.Add(Me.PanelDiscontinued)
        Me.Controls.Add(Me.sumAssured)
        Me.Controls.Add(Me.optReplace)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblIns)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Holders)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Provider)
        Me.Controls.Add(Me.SubType)
        Me.Controls.Add(Me.TypeList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.ProductSummary1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ProductBasic"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Product Summary"
        CType(Me.ErrorProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDiscontinued.ResumeLayout(False)
        Me.PanelDiscontinued.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProductSummary1 As ProductSummary
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Holders As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Provider As System.Windows.Forms.ComboBox
    Friend WithEvents SubType As System.Windows.Forms.ComboBox
    Friend WithEvents TypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ErrorProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents lblIns As System.Windows.Forms.Label
    Friend WithEvents optReplace As OptionYesNo
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents sumAssured As NumberBox
    Friend WithEvents PanelDiscontinued As System.Windows.Forms.Panel
    Friend WithEvents btnDisConPlans As System.Windows.Forms.Button
    Public WithEvents LbProductReplacement As System.Windows.Forms.Label
End Class
End Namespace
