Partial Class Adverse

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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PanelApp2 As System.Windows.Forms.Panel
    Friend WithEvents optRefused1 As crm.OptionYesNo
    Friend WithEvents optRefused2 As crm.OptionYesNo
    Friend WithEvents optCCJ1 As crm.OptionYesNo
    Friend WithEvents optBank1 As crm.OptionYesNo
    Friend WithEvents optCCJ2 As crm.OptionYesNo
    Friend WithEvents optBank2 As crm.OptionYesNo
    Friend WithEvents optArrears1 As crm.OptionYesNo
    Friend WithEvents optArrears2 As crm.OptionYesNo
    Friend WithEvents lblCurArrears As System.Windows.Forms.Label
    Friend WithEvents optCurArrears1 As crm.OptionYesNo
    Friend WithEvents optCurArrears2 As crm.OptionYesNo
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.optRefused1 = New crm.OptionYesNo
        Me.optRefused2 = New crm.OptionYesNo
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.optCCJ1 = New crm.OptionYesNo
        Me.optBank1 = New crm.OptionYesNo
        Me.optArrears1 = New crm.OptionYesNo
        Me.optCCJ2 = New crm.OptionYesNo
        Me.optBank2 = New crm.OptionYesNo
        Me.optArrears2 = New crm.OptionYesNo
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.PanelApp2 = New System.Windows.Forms.Panel
        Me.optCurArrears2 = New crm.OptionYesNo
        Me.lblCurArrears = New System.Windows.Forms.Label
        Me.optCurArrears1 = New crm.OptionYesNo
        Me.PanelApp2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(328, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Have you ever had a mortgage or a loan application refused?"
        '
        'optRefused1
        '
        Me.optRefused1.BackColor = System.Drawing.Color.Transparent
        Me.optRefused1.Location = New System.Drawing.Point(336, 48)
        Me.optRefused1.Name = "optRefused1"
        Me.optRefused1.Size = New System.Drawing.Size(94, 16)
        Me.optRefused1.TabIndex = 0
        '
        'optRefused2
        '
        Me.optRefused2.BackColor = System.Drawing.Color.Transparent
        Me.optRefused2.Location = New System.Drawing.Point(3, 32)
        Me.optRefused2.Name = "optRefused2"
        Me.optRefused2.Size = New System.Drawing.Size(88, 16)
        Me.optRefused2.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(328, 32)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Have you ever had a judgment for debt or a loan default registered against you?" & _
            ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(328, 32)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Have you ever been declared bankrupt or made an arrangement with your creditors?"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(328, 40)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Have you ever failed to keep up your payments under any previous or current mortg" & _
            "age, rental or loan agreement?"
        '
        'optCCJ1
        '
        Me.optCCJ1.BackColor = System.Drawing.Color.Transparent
        Me.optCCJ1.Location = New System.Drawing.Point(336, 80)
        Me.optCCJ1.Name = "optCCJ1"
        Me.optCCJ1.Size = New System.Drawing.Size(94, 16)
        Me.optCCJ1.TabIndex = 1
        '
        'optBank1
        '
        Me.optBank1.BackColor = System.Drawing.Color.Transparent
        Me.optBank1.Location = New System.Drawing.Point(336, 120)
        Me.optBank1.Name = "optBank1"
        Me.optBank1.Size = New System.Drawing.Size(94, 16)
        Me.optBank1.TabIndex = 2
        '
        'optArrears1
        '
        Me.optArrears1.BackColor = System.Drawing.Color.Transparent
        Me.optArrears1.Location = New System.Drawing.Point(336, 160)
        Me.optArrears1.Name = "optArrears1"
        Me.optArrears1.Size = New System.Drawing.Size(94, 16)
        Me.optArrears1.TabIndex = 3
        '
        'optCCJ2
        '
        Me.optCCJ2.BackColor = System.Drawing.Color.Transparent
        Me.optCCJ2.Location = New System.Drawing.Point(3, 64)
        Me.optCCJ2.Name = "optCCJ2"
        Me.optCCJ2.Size = New System.Drawing.Size(88, 16)
        Me.optCCJ2.TabIndex = 1
        '
        'optBank2
        '
        Me.optBank2.BackColor = System.Drawing.Color.Transparent
        Me.optBank2.Location = New System.Drawing.Point(3, 104)
        Me.optBank2.Name = "optBank2"
        Me.optBank2.Size = New System.Drawing.Size(88, 16)
        Me.optBank2.TabIndex = 2
        '
        'optArrears2
        '
        Me.optArrears2.BackColor = System.Drawing.Color.Transparent
        Me.optArrears2.Location = New System.Drawing.Point(3, 144)
        Me.optArrears2.Name = "optArrears2"
        Me.optArrears2.Size = New System.Drawing.Size(88, 16)
        Me.optArrears2.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 251)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(488, 16)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "If you answered ‘Yes’ to any of the above, please enter details in the notes sect" & _
            "ion"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(454, 273)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(88, 24)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(333, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 16)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Applicant 1"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 16)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Applicant 2"
        '
        'PanelApp2
        '
        Me.PanelApp2.Controls.Add(Me.optCurArrears2)
        Me.PanelApp2.Controls.Add(Me.optRefused2)
        Me.PanelApp2.Controls.Add(Me.optCCJ2)
        Me.PanelApp2.Controls.Add(Me.optBank2)
        Me.PanelApp2.Controls.Add(Me.optArrears2)
        Me.PanelApp2.Controls.Add(Me.Label6)
        Me.PanelApp2.Location = New System.Drawing.Point(451, 16)
        Me.PanelApp2.Name = "PanelApp2"
        Me.PanelApp2.Size = New System.Drawing.Size(120, 208)
        Me.PanelApp2.TabIndex = 5
        '
        'optCurArrears2
        '
        Me.optCurArrears2.BackColor = System.Drawing.Color.Transparent
        Me.optCurArrears2.Location = New System.Drawing.Point(3, 184)
        Me.optCurArrears2.Name = "optCurArrears2"
        Me.optCurArrears2.Size = New System.Drawing.Size(88, 16)
        Me.optCurArrears2.TabIndex = 4
        Me.optCurArrears2.Visible = False
        '
        'lblCurArrears
        '
        Me.lblCurArrears.Location = New System.Drawing.Point(8, 200)
        Me.lblCurArrears.Name = "lblCurArrears"
        Me.lblCurArrears.Size = New System.Drawing.Size(200, 16)
        Me.lblCurArrears.TabIndex = 25
        Me.lblCurArrears.Text = "Is your mortgage currently in arrears?"
        Me.lblCurArrears.Visible = False
        '
        'optCurArrears1
        '
        Me.optCurArrears1.BackColor = System.Drawing.Color.Transparent
        Me.optCurArrears1.Location = New System.Drawing.Point(336, 199)
        Me.optCurArrears1.Name = "optCurArrears1"
        Me.optCurArrears1.Size = New System.Drawing.Size(94, 16)
        Me.optCurArrears1.TabIndex = 4
        Me.optCurArrears1.Visible = False
        '
        'Adverse
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(575, 309)
        Me.Controls.Add(Me.optCurArrears1)
        Me.Controls.Add(Me.lblCurArrears)
        Me.Controls.Add(Me.PanelApp2)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.optArrears1)
        Me.Controls.Add(Me.optBank1)
        Me.Controls.Add(Me.optCCJ1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.optRefused1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Adverse"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Credit History"
        Me.PanelApp2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
