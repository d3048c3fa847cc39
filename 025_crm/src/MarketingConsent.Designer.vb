<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MarketingConsent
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
        Me.GroupBoxApp1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OptionYesNoByEmailApp1 = New OptionYesNo()
        Me.LabelByEmailApp1 = New System.Windows.Forms.Label()
        Me.LabelByMailApp1 = New System.Windows.Forms.Label()
        Me.OptionYesNoByMailApp1 = New OptionYesNo()
        Me.GroupBoxApp2 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelEmailApp2 = New System.Windows.Forms.Label()
        Me.LabelMailApp2 = New System.Windows.Forms.Label()
        Me.OptionYesNoByEmailApp2 = New OptionYesNo()
        Me.OptionYesNoByMailApp2 = New OptionYesNo()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxApp1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBoxApp2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxApp1
        '
        Me.GroupBoxApp1.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBoxApp1.Location = New System.Drawing.Point(6, 19)
        Me.GroupBoxApp1.Name = "GroupBoxApp1"
        Me.GroupBoxApp1.Size = New System.Drawing.Size(254, 72)
        Me.GroupBoxApp1.TabIndex = 0
        Me.GroupBoxApp1.TabStop = False
        Me.GroupBoxApp1.Text = "Applicant 1"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OptionYesNoByEmailApp1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelByEmailApp1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelByMailApp1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OptionYesNoByMailApp1, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 19)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(243, 48)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'OptionYesNoByEmailApp1
        '
        Me.OptionYesNoByEmailApp1.BackColor = System.Drawing.Color.Transparent
        Me.OptionYesNoByEmailApp1.Location = New System.Drawing.Point(124, 27)
        Me.OptionYesNoByEmailApp1.Name = "OptionYesNoByEmailApp1"
        Me.OptionYesNoByEmailApp1.Size = New System.Drawing.Size(107, 16)
        Me.OptionYesNoByEmailApp1.TabIndex = 1
        '
        'LabelByEmailApp1
        '
        Me.LabelByEmailApp1.AutoSize = True
        Me.LabelByEmailApp1.Location = New System.Drawing.Point(3, 24)
        Me.LabelByEmailApp1.Name = "LabelByEmailApp1"
        Me.LabelByEmailApp1.Size = New System.Drawing.Size(90, 13)
        Me.LabelByEmailApp1.TabIndex = 2
        Me.LabelByEmailApp1.Text = "Contact By Email "
        '
        'LabelByMailApp1
        '
        Me.LabelByMailApp1.AutoSize = True
        Me.LabelByMailApp1.Location = New System.Drawing.Point(3, 0)
        Me.LabelByMailApp1.Name = "LabelByMailApp1"
        Me.LabelByMailApp1.Size = New System.Drawing.Size(81, 13)
        Me.LabelByMailApp1.TabIndex = 3
        Me.LabelByMailApp1.Text = "Contact By Mail"
        '
        'OptionYesNoByMailApp1
        '
        Me.OptionYesNoByMailApp1.BackColor = System.Drawing.Color.Transparent
        Me.OptionYesNoByMailApp1.Location = New System.Drawing.Point(124, 3)
        Me.OptionYesNoByMailApp1.Name = "OptionYesNoByMailApp1"
        Me.OptionYesNoByMailApp1.Size = New System.Drawing.Size(107, 16)
        Me.OptionYesNoByMailApp1.TabIndex = 0
        '
        'GroupBoxApp2
        '
        Me.GroupBoxApp2.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBoxApp2.Location = New System.Drawing.Point(266, 19)
        Me.GroupBoxApp2.Name = "GroupBoxApp2"
        Me.GroupBoxApp2.Size = New System.Drawing.Size(254, 72)
        Me.GroupBoxApp2.TabIndex = 1
        Me.GroupBoxApp2.TabStop = False
        Me.GroupBoxApp2.Text = "Applicant 2"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.LabelEmailApp2, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelMailApp2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.OptionYesNoByEmailApp2, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.OptionYesNoByMailApp2, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(6, 19)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(240, 48)
        Me.TableLayoutPanel2.TabIndex = 2
        '
        'LabelEmailApp2
        '
        Me.LabelEmailApp2.AutoSize = True
        Me.LabelEmailApp2.Location = New System.Drawing.Point(3, 24)
        Me.LabelEmailApp2.Name = "LabelEmailApp2"
        Me.LabelEmailApp2.Size = New System.Drawing.Size(90, 13)
        Me.LabelEmailApp2.TabIndex = 2
        Me.LabelEmailApp2.Text = "Contact By Email "
        '
        'LabelMailApp2
        '
        Me.LabelMailApp2.AutoSize = True
        Me.LabelMailApp2.Location = New System.Drawing.Point(3, 0)
        Me.LabelMailApp2.Name = "LabelMailApp2"
        Me.LabelMailApp2.Size = New System.Drawing.Size(81, 13)
        Me.LabelMailApp2.TabIndex = 3
        Me.LabelMailApp2.Text = "Contact By Mail"
        '
        'OptionYesNoByEmailApp2
        '
        Me.OptionYesNoByEmailApp2.BackColor = System.Drawing.Color.Transparent
        Me.OptionYesNoByEmailApp2.Location = New System.Drawing.Point(123, 27)
        Me.OptionYesNoByEmailApp2.Name = "OptionYesNoByEmailApp2"
        Me.OptionYesNoByEmailApp2.Size = New System.Drawing.Size(107, 16)
        Me.OptionYesNoByEmailApp2.TabIndex = 3
        '
        'OptionYesNoByMailApp2
        '
        Me.OptionYesNoByMailApp2.BackColor = System.Drawing.Color.Transparent
        Me.OptionYesNoByMailApp2.Location = New System.Drawing.Point(123, 3)
        Me.OptionYesNoByMailApp2.Name = "OptionYesNoByMailApp2"
        Me.OptionYesNoByMailApp2.Size = New System.Drawing.Size(107, 16)
        Me.OptionYesNoByMailApp2.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBoxApp1)
        Me.GroupBox1.Controls.Add(Me.GroupBoxApp2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(528, 102)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Marketing Consent"
        '
        'MarketingConsent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "MarketingConsent"
        Me.Size = New System.Drawing.Size(543, 108)
        Me.GroupBoxApp1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBoxApp2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxApp1 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OptionYesNoByEmailApp1 As crm.OptionYesNo
    Friend WithEvents OptionYesNoByMailApp1 As crm.OptionYesNo
    Friend WithEvents LabelByEmailApp1 As System.Windows.Forms.Label
    Friend WithEvents LabelByMailApp1 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxApp2 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OptionYesNoByEmailApp2 As crm.OptionYesNo
    Friend WithEvents LabelEmailApp2 As System.Windows.Forms.Label
    Friend WithEvents OptionYesNoByMailApp2 As crm.OptionYesNo
    Friend WithEvents LabelMailApp2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

End Class
