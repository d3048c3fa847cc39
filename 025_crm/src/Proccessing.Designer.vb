<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Proccessing
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
    Friend WithEvents Admin1 As System.Windows.Forms.ComboBox
    Friend WithEvents Admin2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdvisor As System.Windows.Forms.Label
    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Admin1 = New System.Windows.Forms.ComboBox
        Me.Admin2 = New System.Windows.Forms.ComboBox
        Me.lblAdvisor = New System.Windows.Forms.Label
        Me.lblContact = New System.Windows.Forms.Label
        Me.lblEmail = New System.Windows.Forms.LinkLabel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Administrator"
        '
        'Admin1
        '
        Me.Admin1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Admin1.Location = New System.Drawing.Point(95, 8)
        Me.Admin1.Name = "Admin1"
        Me.Admin1.Size = New System.Drawing.Size(144, 21)
        Me.Admin1.TabIndex = 1
        '
        'Admin2
        '
        Me.Admin2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Admin2.Location = New System.Drawing.Point(352, 8)
        Me.Admin2.Name = "Admin2"
        Me.Admin2.Size = New System.Drawing.Size(144, 21)
        Me.Admin2.TabIndex = 2
        '
        'lblAdvisor
        '
        Me.lblAdvisor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvisor.Location = New System.Drawing.Point(24, 24)
        Me.lblAdvisor.Name = "lblAdvisor"
        Me.lblAdvisor.Size = New System.Drawing.Size(264, 16)
        Me.lblAdvisor.TabIndex = 4
        '
        'lblContact
        '
        Me.lblContact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContact.Location = New System.Drawing.Point(24, 48)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(272, 16)
        Me.lblContact.TabIndex = 5
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(24, 72)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(280, 16)
        Me.lblEmail.TabIndex = 6
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblAdvisor)
        Me.GroupBox1.Controls.Add(Me.lblEmail)
        Me.GroupBox1.Controls.Add(Me.lblContact)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(488, 96)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Advisor"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(254, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "2nd Administrator"
        '
        'Proccessing
        '
        Me.Controls.Add(Me.Admin2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Admin1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Proccessing"
        Me.Size = New System.Drawing.Size(576, 152)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
