Partial Class frmAFDLookup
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Address As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAdd3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAdd4 As System.Windows.Forms.TextBox
    Friend WithEvents butFind As System.Windows.Forms.Button
    Friend WithEvents txtlookup As System.Windows.Forms.TextBox
    Friend WithEvents butSelect As System.Windows.Forms.Button
    Friend WithEvents butClear As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPostcode As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtOrg As System.Windows.Forms.TextBox
    Friend WithEvents AddressList As System.Windows.Forms.ListView
    Friend WithEvents butUse As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents nutInfo As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAFDLookup))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.butClear = New System.Windows.Forms.Button()
        Me.butSelect = New System.Windows.Forms.Button()
        Me.AddressList = New System.Windows.Forms.ListView()
        Me.Address = New System.Windows.Forms.ColumnHeader()
        Me.txtlookup = New System.Windows.Forms.TextBox()
        Me.butFind = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtOrg = New System.Windows.Forms.TextBox()
        Me.txtPostcode = New System.Windows.Forms.TextBox()
        Me.txtAdd4 = New System.Windows.Forms.TextBox()
        Me.txtAdd3 = New System.Windows.Forms.TextBox()
        Me.txtAdd2 = New System.Windows.Forms.TextBox()
        Me.txtAdd1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butUse = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.nutInfo = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.butClear)
        Me.GroupBox1.Controls.Add(Me.butSelect)
        Me.GroupBox1.Controls.Add(Me.AddressList)
        Me.GroupBox1.Controls.Add(Me.txtlookup)
        Me.GroupBox1.Controls.Add(Me.butFind)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(216, 216)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Postcode Lookup"
        '
        'butClear
        '
        Me.butClear.Location = New System.Drawing.Point(8, 184)
        Me.butClear.Name = "butClear"
        Me.butClear.Size = New System.Drawing.Size(56, 23)
        Me.butClear.TabIndex = 3
        Me.butClear.Text = "Clear"
        '
        'butSelect
        '
        Me.butSelect.Location = New System.Drawing.Point(112, 184)
        Me.butSelect.Name = "butSelect"
        Me.butSelect.Size = New System.Drawing.Size(96, 23)
        Me.butSelect.TabIndex = 4
        Me.butSelect.Text = "Select >>>"
        '
        'AddressList
        '
        Me.AddressList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Address})
        Me.AddressList.FullRowSelect = True
        Me.AddressList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.AddressList.Location = New System.Drawing.Point(8, 56)
        Me.AddressList.MultiSelect = False
        Me.AddressList.Name = "AddressList"
        Me.AddressList.Size = New System.Drawing.Size(200, 120)
        Me.AddressList.TabIndex = 2
        Me.AddressList.View = System.Windows.Forms.View.Details
        '
        'Address
        '
        Me.Address.Text = "Address"
        Me.Address.Width = 195
        '
        'txtlookup
        '
        Me.txtlookup.Location = New System.Drawing.Point(8, 24)
        Me.txtlookup.Name = "txtlookup"
        Me.txtlookup.Size = New System.Drawing.Size(144, 20)
        Me.txtlookup.TabIndex = 0
        Me.txtlookup.Text = ""
        '
        'butFind
        '
        Me.butFind.Location = New System.Drawing.Point(160, 24)
        Me.butFind.Name = "butFind"
        Me.butFind.Size = New System.Drawing.Size(48, 23)
        Me.butFind.TabIndex = 1
        Me.butFind.Text = "Find"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtOrg)
        Me.GroupBox2.Controls.Add(Me.txtPostcode)
        Me.GroupBox2.Controls.Add(Me.txtAdd4)
        Me.GroupBox2.Controls.Add(Me.txtAdd3)
        Me.GroupBox2.Controls.Add(Me.txtAdd2)
        Me.GroupBox2.Controls.Add(Me.txtAdd1)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(232, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(232, 176)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Manual Entry / Lookup Details"
        '
        'txtOrg
        '
        Me.txtOrg.Location = New System.Drawing.Point(93, 21)
        Me.txtOrg.Name = "txtOrg"
        Me.txtOrg.Size = New System.Drawing.Size(112, 20)
        Me.txtOrg.TabIndex = 1
        Me.txtOrg.Text = ""
        '
        'txtPostcode
        '
        Me.txtPostcode.Location = New System.Drawing.Point(93, 136)
        Me.txtPostcode.Name = "txtPostcode"
        Me.txtPostcode.Size = New System.Drawing.Size(80, 20)
        Me.txtPostcode.TabIndex = 11
        Me.txtPostcode.Text = ""
        '
        'txtAdd4
        '
        Me.txtAdd4.Location = New System.Drawing.Point(93, 113)
        Me.txtAdd4.Name = "txtAdd4"
        Me.txtAdd4.Size = New System.Drawing.Size(112, 20)
        Me.txtAdd4.TabIndex = 9
        Me.txtAdd4.Text = ""
        '
        'txtAdd3
        '
        Me.txtAdd3.Location = New System.Drawing.Point(93, 90)
        Me.txtAdd3.Name = "txtAdd3"
        Me.txtAdd3.Size = New System.Drawing.Size(112, 20)
        Me.txtAdd3.TabIndex = 7
        Me.txtAdd3.Text = ""
        '
        'txtAdd2
        '
        Me.txtAdd2.Location = New System.Drawing.Point(93, 67)
        Me.txtAdd2.Name = "txtAdd2"
        Me.txtAdd2.Size = New System.Drawing.Size(112, 20)
        Me.txtAdd2.TabIndex = 5
        Me.txtAdd2.Text = ""
        '
        'txtAdd1
        '
        Me.txtAdd1.Location = New System.Drawing.Point(93, 44)
        Me.txtAdd1.Name = "txtAdd1"
        Me.txtAdd1.Size = New System.Drawing.Size(112, 20)
        Me.txtAdd1.TabIndex = 3
        Me.txtAdd1.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(17, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Organisation"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(17, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Postcode"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(17, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Line 4"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(17, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Line 3"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(17, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Line 2"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(17, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Line 1"
        '
        'butUse
        '
        Me.butUse.Location = New System.Drawing.Point(336, 192)
        Me.butUse.Name = "butUse"
        Me.butUse.Size = New System.Drawing.Size(128, 23)
        Me.butUse.TabIndex = 3
        Me.butUse.Text = "Use Above && Close"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(232, 192)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Cancel"
        '
        'nutInfo
        '
        Me.nutInfo.Location = New System.Drawing.Point(308, 192)
        Me.nutInfo.Name = "nutInfo"
        Me.nutInfo.Size = New System.Drawing.Size(24, 23)
        Me.nutInfo.TabIndex = 4
        Me.nutInfo.Text = "i"
        '
        'frmAFDLookup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(474, 232)
        Me.Controls.Add(Me.nutInfo)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.butUse)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAFDLookup"
        Me.ShowInTaskbar = False
        Me.Text = "Address Finder"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
