<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIDD
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtLogo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butBrowse As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFSA As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtFAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCtPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtOwner As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTypes As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lstTypes As System.Windows.Forms.ListBox
    Friend WithEvents butAdd As System.Windows.Forms.Button
    Friend WithEvents butRemove As System.Windows.Forms.Button
    Friend WithEvents cdFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents butGenerate As System.Windows.Forms.Button
    Friend WithEvents cdSave As System.Windows.Forms.SaveFileDialog

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmIDD))
        Me.txtLogo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butBrowse = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCAddress = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFSA = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtFAddress = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtFName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCtAddress = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCtPhone = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtOwner = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTypes = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lstTypes = New System.Windows.Forms.ListBox()
        Me.butAdd = New System.Windows.Forms.Button()
        Me.butRemove = New System.Windows.Forms.Button()
        Me.cdFile = New System.Windows.Forms.OpenFileDialog()
        Me.butGenerate = New System.Windows.Forms.Button()
        Me.cdSave = New System.Windows.Forms.SaveFileDialog()
        Me.SuspendLayout
        '
        'txtLogo
        '
        Me.txtLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLogo.Location = New System.Drawing.Point(16, 40)
        Me.txtLogo.Name = "txtLogo"
        Me.txtLogo.Size = New System.Drawing.Size(248, 22)
        Me.txtLogo.TabIndex = 0
        Me.txtLogo.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Company Logo"
        '
        'butBrowse
        '
        Me.butBrowse.BackColor = System.Drawing.Color.White
        Me.butBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butBrowse.Location = New System.Drawing.Point(272, 40)
        Me.butBrowse.Name = "butBrowse"
        Me.butBrowse.Size = New System.Drawing.Size(80, 23)
        Me.butBrowse.TabIndex = 1
        Me.butBrowse.Text = "Browse"
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(16, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 18)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Company Name"
        '
        'txtCName
        '
        Me.txtCName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCName.Location = New System.Drawing.Point(16, 96)
        Me.txtCName.Name = "txtCName"
        Me.txtCName.Size = New System.Drawing.Size(160, 22)
        Me.txtCName.TabIndex = 3
        Me.txtCName.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(16, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 18)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Company Address"
        '
        'txtCAddress
        '
        Me.txtCAddress.AcceptsReturn = true
        Me.txtCAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCAddress.Location = New System.Drawing.Point(16, 152)
        Me.txtCAddress.Multiline = true
        Me.txtCAddress.Name = "txtCAddress"
        Me.txtCAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCAddress.Size = New System.Drawing.Size(160, 64)
        Me.txtCAddress.TabIndex = 4
        Me.txtCAddress.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Location = New System.Drawing.Point(368, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(141, 18)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "FSA Registration Number"
        '
        'txtFSA
        '
        Me.txtFSA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFSA.Location = New System.Drawing.Point(368, 40)
        Me.txtFSA.Name = "txtFSA"
        Me.txtFSA.Size = New System.Drawing.Size(160, 22)
        Me.txtFSA.TabIndex = 2
        Me.txtFSA.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Location = New System.Drawing.Point(192, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(138, 18)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Authorised Firm Address"
        '
        'txtFAddress
        '
        Me.txtFAddress.AcceptsReturn = true
        Me.txtFAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFAddress.Location = New System.Drawing.Point(192, 152)
        Me.txtFAddress.Multiline = true
        Me.txtFAddress.Name = "txtFAddress"
        Me.txtFAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFAddress.Size = New System.Drawing.Size(160, 64)
        Me.txtFAddress.TabIndex = 6
        Me.txtFAddress.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Location = New System.Drawing.Point(192, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(126, 18)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Authorised Firm Name"
        '
        'txtFName
        '
        Me.txtFName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFName.Location = New System.Drawing.Point(192, 96)
        Me.txtFName.Name = "txtFName"
        Me.txtFName.Size = New System.Drawing.Size(160, 22)
        Me.txtFName.TabIndex = 5
        Me.txtFName.Text = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Location = New System.Drawing.Point(368, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 18)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Complaint Address"
        '
        'txtCtAddress
        '
        Me.txtCtAddress.AcceptsReturn = true
        Me.txtCtAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCtAddress.Location = New System.Drawing.Point(368, 152)
        Me.txtCtAddress.Multiline = true
        Me.txtCtAddress.Name = "txtCtAddress"
        Me.txtCtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCtAddress.Size = New System.Drawing.Size(160, 64)
        Me.txtCtAddress.TabIndex = 8
        Me.txtCtAddress.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Location = New System.Drawing.Point(368, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(144, 18)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Complaint Phone Number"
        '
        'txtCtPhone
        '
        Me.txtCtPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCtPhone.Location = New System.Drawing.Point(368, 96)
        Me.txtCtPhone.Name = "txtCtPhone"
        Me.txtCtPhone.Size = New System.Drawing.Size(160, 22)
        Me.txtCtPhone.TabIndex = 7
        Me.txtCtPhone.Text = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Location = New System.Drawing.Point(192, 288)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 18)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Ownership"
        '
        'txtOwner
        '
        Me.txtOwner.AcceptsReturn = true
        Me.txtOwner.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOwner.Location = New System.Drawing.Point(192, 312)
        Me.txtOwner.Multiline = true
        Me.txtOwner.Name = "txtOwner"
        Me.txtOwner.Size = New System.Drawing.Size(336, 48)
        Me.txtOwner.TabIndex = 12
        Me.txtOwner.Text = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.Location = New System.Drawing.Point(192, 232)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(189, 18)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Permitted Business Types Caption"
        '
        'txtTypes
        '
        Me.txtTypes.AcceptsReturn = true
        Me.txtTypes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTypes.Location = New System.Drawing.Point(192, 256)
        Me.txtTypes.Name = "txtTypes"
        Me.txtTypes.Size = New System.Drawing.Size(336, 22)
        Me.txtTypes.TabIndex = 11
        Me.txtTypes.Text = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.Location = New System.Drawing.Point(16, 232)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(144, 18)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Permitted Business Types"
        '
        'lstTypes
        '
        Me.lstTypes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstTypes.ItemHeight = 14
        Me.lstTypes.Location = New System.Drawing.Point(16, 256)
        Me.lstTypes.Name = "lstTypes"
        Me.lstTypes.Size = New System.Drawing.Size(160, 72)
        Me.lstTypes.TabIndex = 22
        '
        'butAdd
        '
        Me.butAdd.BackColor = System.Drawing.Color.White
        Me.butAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butAdd.Location = New System.Drawing.Point(16, 336)
        Me.butAdd.Name = "butAdd"
        Me.butAdd.Size = New System.Drawing.Size(72, 23)
        Me.butAdd.TabIndex = 9
        Me.butAdd.Text = "Add"
        '
        'butRemove
        '
        Me.butRemove.BackColor = System.Drawing.Color.White
        Me.butRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butRemove.Location = New System.Drawing.Point(104, 336)
        Me.butRemove.Name = "butRemove"
        Me.butRemove.Size = New System.Drawing.Size(72, 23)
        Me.butRemove.TabIndex = 10
        Me.butRemove.Text = "Remove"
        '
        'cdFile
        '
        Me.cdFile.Title = "Select Company Logo"
        '
        'butGenerate
        '
        Me.butGenerate.BackColor = System.Drawing.Color.White
        Me.butGenerate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butGenerate.Location = New System.Drawing.Point(440, 376)
        Me.butGenerate.Name = "butGenerate"
        Me.butGenerate.Size = New System.Drawing.Size(88, 23)
        Me.butGenerate.TabIndex = 20
        Me.butGenerate.Text = "Generate"
        '
        'cdSave
        '
        Me.cdSave.DefaultExt = "doc"
        Me.cdSave.Title = "Save IDD as"
        '
        'frmIDD
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(544, 416)
        Me.Controls.Add(Me.butGenerate)
        Me.Controls.Add(Me.butRemove)
        Me.Controls.Add(Me.butAdd)
        Me.Controls.Add(Me.lstTypes)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtTypes)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtOwner)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtCtAddress)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtCtPhone)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtFAddress)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtFName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtFSA)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtCAddress)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCName)
        Me.Controls.Add(Me.butBrowse)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtLogo)
        Me.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmIDD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IDD Data Entry"
        Me.ResumeLayout(false)

End Sub

End Class
