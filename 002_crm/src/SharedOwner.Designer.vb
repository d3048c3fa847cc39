Option Strict Off
Option Explicit On

Partial Class SharedOwner

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtBody As System.Windows.Forms.TextBox
    Friend WithEvents txtImprove As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtRent As NumberBox
    Friend WithEvents txtPercent As NumberBox
    Friend WithEvents PanelHomeImprove As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtBody = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.txtImprove = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.PanelHomeImprove = New System.Windows.Forms.Panel
        Me.txtRent = New crm.NumberBox
        Me.txtPercent = New crm.NumberBox
        Me.PanelHomeImprove.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(208, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Percentage of property to be purchased"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(280, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Which Shared Ownership body are you buying from"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(0, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(288, 32)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Are any home improvements planned, please provide approximate costs and brief deta" & _
            "ils"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(280, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "%"
        '
        'txtBody
        '
        Me.txtBody.Location = New System.Drawing.Point(8, 64)
        Me.txtBody.MaxLength = 100
        Me.txtBody.Name = "txtBody"
        Me.txtBody.Size = New System.Drawing.Size(296, 20)
        Me.txtBody.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(208, 216)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 24)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'txtImprove
        '
        Me.txtImprove.Location = New System.Drawing.Point(0, 37)
        Me.txtImprove.MaxLength = 150
        Me.txtImprove.Name = "txtImprove"
        Me.txtImprove.Size = New System.Drawing.Size(296, 20)
        Me.txtImprove.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Monthly Rent Payment £"
        '
        'PanelHomeImprove
        '
        Me.PanelHomeImprove.Controls.Add(Me.Label3)
        Me.PanelHomeImprove.Controls.Add(Me.txtImprove)
        Me.PanelHomeImprove.Location = New System.Drawing.Point(8, 131)
        Me.PanelHomeImprove.Name = "PanelHomeImprove"
        Me.PanelHomeImprove.Size = New System.Drawing.Size(312, 69)
        Me.PanelHomeImprove.TabIndex = 3
        '
        'txtRent
        '
        Me.txtRent.Location = New System.Drawing.Point(135, 93)
        Me.txtRent.MaxLength = 9
        Me.txtRent.Name = "txtRent"
        Me.txtRent.Readonly = False
        Me.txtRent.Size = New System.Drawing.Size(81, 20)
        Me.txtRent.TabIndex = 2
        Me.txtRent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRent.Value = Nothing
        '
        'txtPercent
        '
        Me.txtPercent.Location = New System.Drawing.Point(208, 13)
        Me.txtPercent.MaxLength = 3
        Me.txtPercent.Name = "txtPercent"
        Me.txtPercent.Readonly = False
        Me.txtPercent.ShortcutsEnabled = False
        Me.txtPercent.Size = New System.Drawing.Size(54, 20)
        Me.txtPercent.TabIndex = 0
        Me.txtPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPercent.Value = Nothing
        '
        'SharedOwner
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(314, 255)
        Me.Controls.Add(Me.txtPercent)
        Me.Controls.Add(Me.txtRent)
        Me.Controls.Add(Me.PanelHomeImprove)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.txtBody)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SharedOwner"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Shared Ownership Details"
        Me.PanelHomeImprove.ResumeLayout(False)
        Me.PanelHomeImprove.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
