Namespace DataImport
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataImportWizard_ImportSpecification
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CreateNewImport = New System.Windows.Forms.RadioButton()
        Me.UseExistingImport = New System.Windows.Forms.RadioButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FileNames = New System.Windows.Forms.ListBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.CreateNewImport)
        Me.Panel1.Controls.Add(Me.UseExistingImport)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(431, 97)
        Me.Panel1.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoEllipsis = True
        Me.Label1.Location = New System.Drawing.Point(20, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(407, 42)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "You will have the opportunity to save this new specification when the import pro" & _
            "cess has been completed."
        '
        'CreateNewImport
        '
        Me.CreateNewImport.AutoSize = True
        Me.CreateNewImport.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CreateNewImport.Checked = True
        Me.CreateNewImport.Location = New System.Drawing.Point(3, 3)
        Me.CreateNewImport.Name = "CreateNewImport"
        Me.CreateNewImport.Size = New System.Drawing.Size(181, 17)
        Me.CreateNewImport.TabIndex = 1
        Me.CreateNewImport.TabStop = True
        Me.CreateNewImport.Text = "Create a new import specification"
        Me.CreateNewImport.UseVisualStyleBackColor = True
        '
        'UseExistingImport
        '
        Me.UseExistingImport.AutoSize = True
        Me.UseExistingImport.Location = New System.Drawing.Point(3, 78)
        Me.UseExistingImport.Name = "UseExistingImport"
        Me.UseExistingImport.Size = New System.Drawing.Size(193, 17)
        Me.UseExistingImport.TabIndex = 2
        Me.UseExistingImport.Text = "Use an existing import specification:"
        Me.UseExistingImport.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FileNames
        '
        Me.FileNames.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FileNames.FormattingEnabled = True
        Me.FileNames.Location = New System.Drawing.Point(3, 103)
        Me.FileNames.Name = "FileNames"
        Me.FileNames.Size = New System.Drawing.Size(424, 121)
        Me.FileNames.Sorted = True
        Me.FileNames.TabIndex = 20
        '
        'DataImportWizard_ImportSpecification
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.FileNames)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "DataImportWizard_ImportSpecification"
        Me.Size = New System.Drawing.Size(431, 225)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CreateNewImport As System.Windows.Forms.RadioButton
    Friend WithEvents UseExistingImport As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FileNames As System.Windows.Forms.ListBox

End Class
End Namespace
