<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OLPDialog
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.FirstLife = New System.Windows.Forms.RadioButton
        Me.Quote = New System.Windows.Forms.Button
        Me.SecondLife = New System.Windows.Forms.RadioButton
        Me.JointLives = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(25, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(345, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Legal && General Online Protection Quotes"
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(295, 284)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Cancel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'FirstLife
        '
        Me.FirstLife.AutoSize = True
        Me.FirstLife.Location = New System.Drawing.Point(0, 0)
        Me.FirstLife.Name = "FirstLife"
        Me.FirstLife.Size = New System.Drawing.Size(64, 17)
        Me.FirstLife.TabIndex = 2
        Me.FirstLife.TabStop = True
        Me.FirstLife.Text = "First Life"
        Me.FirstLife.UseVisualStyleBackColor = True
        '
        'Quote
        '
        Me.Quote.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Quote.Enabled = False
        Me.Quote.Location = New System.Drawing.Point(29, 284)
        Me.Quote.Name = "Quote"
        Me.Quote.Size = New System.Drawing.Size(75, 23)
        Me.Quote.TabIndex = 3
        Me.Quote.Text = "Quote"
        Me.Quote.UseVisualStyleBackColor = True
        '
        'SecondLife
        '
        Me.SecondLife.AutoSize = True
        Me.SecondLife.Location = New System.Drawing.Point(0, 42)
        Me.SecondLife.Name = "SecondLife"
        Me.SecondLife.Size = New System.Drawing.Size(82, 17)
        Me.SecondLife.TabIndex = 4
        Me.SecondLife.TabStop = True
        Me.SecondLife.Text = "Second Life"
        Me.SecondLife.UseVisualStyleBackColor = True
        '
        'JointLives
        '
        Me.JointLives.AutoSize = True
        Me.JointLives.Location = New System.Drawing.Point(0, 85)
        Me.JointLives.Name = "JointLives"
        Me.JointLives.Size = New System.Drawing.Size(75, 17)
        Me.JointLives.TabIndex = 5
        Me.JointLives.TabStop = True
        Me.JointLives.Text = "Joint Lives"
        Me.JointLives.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(46, 97)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(290, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Please select which life/lives you want to obtain a quote for:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FirstLife)
        Me.Panel1.Controls.Add(Me.SecondLife)
        Me.Panel1.Controls.Add(Me.JointLives)
        Me.Panel1.Location = New System.Drawing.Point(134, 148)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(101, 102)
        Me.Panel1.TabIndex = 7
        '
        'OLPDialog
        '
        Me.AcceptButton = Me.Quote
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(398, 337)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Quote)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OLPDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "OLPInterface"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents FirstLife As System.Windows.Forms.RadioButton
    Friend WithEvents Quote As System.Windows.Forms.Button
    Friend WithEvents SecondLife As System.Windows.Forms.RadioButton
    Friend WithEvents JointLives As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
