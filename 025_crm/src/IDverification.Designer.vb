Partial Class IDverification
    Inherits System.Windows.Forms.Form

    'Overrides dispose so that you can clean up the component list.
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
    Friend WithEvents TextPassPortNumber As System.Windows.Forms.TextBox
    Friend WithEvents LabelPassPortNumber As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEvidID As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtEvidAddress As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkOnFile As System.Windows.Forms.CheckBox
    Friend WithEvents IDdate As DateLookup
    Friend WithEvents AddrDate As DateLookup
    Friend WithEvents Label4 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
     Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtEvidID = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtEvidAddress = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.chkOnFile = New System.Windows.Forms.CheckBox
        Me.IDdate = New crm.DateLookup
        Me.AddrDate = New crm.DateLookup
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextPassPortNumber = New System.Windows.Forms.TextBox
        Me.LabelPassPortNumber = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Client ID verified "
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Evidence seen"
        '
        'txtEvidID
        '
        Me.txtEvidID.Location = New System.Drawing.Point(132, 33)
        Me.txtEvidID.Multiline = True
        Me.txtEvidID.Name = "txtEvidID"
        Me.txtEvidID.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEvidID.Size = New System.Drawing.Size(424, 48)
        Me.txtEvidID.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Client Address verified "
        '
        'txtEvidAddress
        '
        Me.txtEvidAddress.Location = New System.Drawing.Point(132, 138)
        Me.txtEvidAddress.Multiline = True
        Me.txtEvidAddress.Name = "txtEvidAddress"
        Me.txtEvidAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEvidAddress.Size = New System.Drawing.Size(424, 48)
        Me.txtEvidAddress.TabIndex = 5
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(452, 204)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(104, 24)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        '
        'chkOnFile
        '
        Me.chkOnFile.Location = New System.Drawing.Point(132, 192)
        Me.chkOnFile.Name = "chkOnFile"
        Me.chkOnFile.Size = New System.Drawing.Size(264, 16)
        Me.chkOnFile.TabIndex = 6
        Me.chkOnFile.Text = "Certified copies of evidence retained on file"
        '
        'IDdate
        '
        Me.IDdate.BackColor = System.Drawing.Color.Transparent
        Me.IDdate.DateString = ""
        Me.IDdate.DisplayTime = False
        Me.IDdate.DontAllowFutureDates = False
        Me.IDdate.FutureDate = False
        Me.IDdate.Location = New System.Drawing.Point(132, 9)
        Me.IDdate.Name = "IDdate"
        Me.IDdate.Size = New System.Drawing.Size(184, 24)
        Me.IDdate.TabIndex = 1
        '
        'AddrDate
        '
        Me.AddrDate.BackColor = System.Drawing.Color.Transparent
        Me.AddrDate.DateString = ""
        Me.AddrDate.DisplayTime = False
        Me.AddrDate.DontAllowFutureDates = False
        Me.AddrDate.FutureDate = False
        Me.AddrDate.Location = New System.Drawing.Point(132, 114)
        Me.AddrDate.Name = "AddrDate"
        Me.AddrDate.Size = New System.Drawing.Size(208, 24)
        Me.AddrDate.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 138)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Evidence seen"
        '
        'TextPassPortNumber
        '
        Me.TextPassPortNumber.Location = New System.Drawing.Point(132, 88)
        Me.TextPassPortNumber.MaxLength = 32
        Me.TextPassPortNumber.Name = "TextPassPortNumber"
        Me.TextPassPortNumber.Size = New System.Drawing.Size(424, 20)
        Me.TextPassPortNumber.TabIndex = 3
        '
        'LabelPassPortNumber
        '
        Me.LabelPassPortNumber.AutoSize = True
        Me.LabelPassPortNumber.Location = New System.Drawing.Point(15, 88)
        Me.LabelPassPortNumber.Name = "LabelPassPortNumber"
        Me.LabelPassPortNumber.Size = New System.Drawing.Size(88, 13)
        Me.LabelPassPortNumber.TabIndex = 4
        Me.LabelPassPortNumber.Text = "Passport Number"
        '
        'IDverification
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(562, 237)
        Me.Controls.Add(Me.LabelPassPortNumber)
        Me.Controls.Add(Me.TextPassPortNumber)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.AddrDate)
        Me.Controls.Add(Me.IDdate)
        Me.Controls.Add(Me.chkOnFile)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtEvidAddress)
        Me.Controls.Add(Me.txtEvidID)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "IDverification"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ID Verification"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
