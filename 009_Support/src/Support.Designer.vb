<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Support
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.CmdSend = New System.Windows.Forms.Button
        Me.SendData = New System.Windows.Forms.CheckBox
        Me.Problem = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ClientData = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboProbArea = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'CmdSend
        '
        Me.CmdSend.Location = New System.Drawing.Point(288, 216)
        Me.CmdSend.Name = "CmdSend"
        Me.CmdSend.Size = New System.Drawing.Size(112, 24)
        Me.CmdSend.TabIndex = 0
        Me.CmdSend.Text = "Send"
        '
        'SendData
        '
        Me.SendData.Checked = True
        Me.SendData.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SendData.Location = New System.Drawing.Point(8, 184)
        Me.SendData.Name = "SendData"
        Me.SendData.Size = New System.Drawing.Size(216, 16)
        Me.SendData.TabIndex = 1
        Me.SendData.Text = "Send Error Diagnostics Report "
        '
        'Problem
        '
        Me.Problem.Location = New System.Drawing.Point(8, 64)
        Me.Problem.Multiline = True
        Me.Problem.Name = "Problem"
        Me.Problem.Size = New System.Drawing.Size(392, 112)
        Me.Problem.TabIndex = 2
        Me.Problem.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(224, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Please enter problem details"
        '
        'ClientData
        '
        Me.ClientData.Location = New System.Drawing.Point(8, 208)
        Me.ClientData.Name = "ClientData"
        Me.ClientData.Size = New System.Drawing.Size(216, 16)
        Me.ClientData.TabIndex = 4
        Me.ClientData.Text = "Include Client Data"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Problem Area"
        '
        'cboProbArea
        '
        Me.cboProbArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProbArea.Items.AddRange(New Object() {"Login", "Fact Find", "Creating documents", "Commissions", "Reporting ", "System setup ", "Marketing ", "", "Trigold link", "MBL link", "Assureweb link"})
        Me.cboProbArea.Location = New System.Drawing.Point(80, 16)
        Me.cboProbArea.Name = "cboProbArea"
        Me.cboProbArea.Size = New System.Drawing.Size(192, 21)
        Me.cboProbArea.TabIndex = 6
        '
        'Support
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(410, 247)
        Me.Controls.Add(Me.cboProbArea)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ClientData)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Problem)
        Me.Controls.Add(Me.SendData)
        Me.Controls.Add(Me.CmdSend)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Support"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Log Support Call"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CmdSend As System.Windows.Forms.Button
    Friend WithEvents Problem As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SendData As System.Windows.Forms.CheckBox
    Friend WithEvents ClientData As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboProbArea As System.Windows.Forms.ComboBox
End Class
