<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContactSelection
    Inherits System.Windows.Forms.UserControl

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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtContactReference = New System.Windows.Forms.TextBox
        Me.lblContactReference = New System.Windows.Forms.Label
        Me.cboBranch = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtContactName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CompanyNameSearch = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Search = New System.Windows.Forms.Button
        Me.PostCode = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ConType = New System.Windows.Forms.ComboBox
        Me.LabelType = New System.Windows.Forms.Label
        Me.NewContact = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.CopyContact = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.ViewProducts = New System.Windows.Forms.Button
        Me.SelectContact = New System.Windows.Forms.Button
        Me.ContactsResultsPanel = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.NewContact)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(432, 230)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtContactReference)
        Me.GroupBox1.Controls.Add(Me.lblContactReference)
        Me.GroupBox1.Controls.Add(Me.cboBranch)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtContactName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CompanyNameSearch)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Search)
        Me.GroupBox1.Controls.Add(Me.PostCode)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ConType)
        Me.GroupBox1.Controls.Add(Me.LabelType)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(432, 192)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filter"
        '
        'txtContactReference
        '
        Me.txtContactReference.Location = New System.Drawing.Point(128, 161)
        Me.txtContactReference.Name = "txtContactReference"
        Me.txtContactReference.Size = New System.Drawing.Size(152, 20)
        Me.txtContactReference.TabIndex = 5
        '
        'lblContactReference
        '
        Me.lblContactReference.Location = New System.Drawing.Point(8, 164)
        Me.lblContactReference.Name = "lblContactReference"
        Me.lblContactReference.Size = New System.Drawing.Size(114, 16)
        Me.lblContactReference.TabIndex = 13
        Me.lblContactReference.Text = "Contact Reference"
        '
        'cboBranch
        '
        Me.cboBranch.Items.AddRange(New Object() {"", "All"})
        Me.cboBranch.Location = New System.Drawing.Point(128, 133)
        Me.cboBranch.Name = "cboBranch"
        Me.cboBranch.Size = New System.Drawing.Size(152, 21)
        Me.cboBranch.Sorted = True
        Me.cboBranch.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 138)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Branch"
        '
        'txtContactName
        '
        Me.txtContactName.Location = New System.Drawing.Point(128, 106)
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.Size = New System.Drawing.Size(152, 20)
        Me.txtContactName.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Contact Name"
        '
        'CompanyNameSearch
        '
        Me.CompanyNameSearch.Location = New System.Drawing.Point(128, 79)
        Me.CompanyNameSearch.Name = "CompanyNameSearch"
        Me.CompanyNameSearch.Size = New System.Drawing.Size(152, 20)
        Me.CompanyNameSearch.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Company Name"
        '
        'Search
        '
        Me.Search.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Search.Location = New System.Drawing.Point(286, 132)
        Me.Search.Name = "Search"
        Me.Search.Size = New System.Drawing.Size(56, 24)
        Me.Search.TabIndex = 6
        Me.Search.Text = "Search"
        '
        'PostCode
        '
        Me.PostCode.Location = New System.Drawing.Point(128, 52)
        Me.PostCode.Name = "PostCode"
        Me.PostCode.Size = New System.Drawing.Size(80, 20)
        Me.PostCode.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Post Code"
        '
        'ConType
        '
        Me.ConType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ConType.Items.AddRange(New Object() {"All", "Accountant", "Estate Agent", "Introducer", "Mortgage Club", "Network", "Packager", "Provider", "Solicitor", "Surveyor"})
        Me.ConType.Location = New System.Drawing.Point(128, 24)
        Me.ConType.Name = "ConType"
        Me.ConType.Size = New System.Drawing.Size(152, 21)
        Me.ConType.TabIndex = 0
        '
        'LabelType
        '
        Me.LabelType.Location = New System.Drawing.Point(8, 27)
        Me.LabelType.Name = "LabelType"
        Me.LabelType.Size = New System.Drawing.Size(40, 16)
        Me.LabelType.TabIndex = 2
        Me.LabelType.Text = "Type"
        '
        'NewContact
        '
        Me.NewContact.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.NewContact.Location = New System.Drawing.Point(0, 198)
        Me.NewContact.Name = "NewContact"
        Me.NewContact.Size = New System.Drawing.Size(128, 24)
        Me.NewContact.TabIndex = 1
        Me.NewContact.Text = "Create New Contact"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CopyContact)
        Me.Panel2.Controls.Add(Me.cmdDelete)
        Me.Panel2.Controls.Add(Me.ViewProducts)
        Me.Panel2.Controls.Add(Me.SelectContact)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 445)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(432, 33)
        Me.Panel2.TabIndex = 2
        '
        'CopyContact
        '
        Me.CopyContact.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CopyContact.Location = New System.Drawing.Point(240, 6)
        Me.CopyContact.Name = "CopyContact"
        Me.CopyContact.Size = New System.Drawing.Size(75, 24)
        Me.CopyContact.TabIndex = 2
        Me.CopyContact.Text = "Copy"
        Me.CopyContact.Visible = False
        '
        'cmdDelete
        '
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdDelete.Location = New System.Drawing.Point(128, 6)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(104, 24)
        Me.cmdDelete.TabIndex = 1
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.Visible = False
        '
        'ViewProducts
        '
        Me.ViewProducts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ViewProducts.Location = New System.Drawing.Point(0, 6)
        Me.ViewProducts.Name = "ViewProducts"
        Me.ViewProducts.Size = New System.Drawing.Size(120, 24)
        Me.ViewProducts.TabIndex = 0
        Me.ViewProducts.Text = "View Work"
        Me.ViewProducts.Visible = False
        '
        'SelectContact
        '
        Me.SelectContact.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SelectContact.Location = New System.Drawing.Point(320, 6)
        Me.SelectContact.Name = "SelectContact"
        Me.SelectContact.Size = New System.Drawing.Size(112, 24)
        Me.SelectContact.TabIndex = 3
        Me.SelectContact.Text = "Select"
        '
        'ContactsResultsPanel
        '
        Me.ContactsResultsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContactsResultsPanel.Location = New System.Drawing.Point(0, 230)
        Me.ContactsResultsPanel.Name = "ContactsResultsPanel"
        Me.ContactsResultsPanel.Size = New System.Drawing.Size(432, 215)
        Me.ContactsResultsPanel.TabIndex = 1
        '
        'ContactSelection
        '
        Me.Controls.Add(Me.ContactsResultsPanel)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ContactSelection"
        Me.Size = New System.Drawing.Size(432, 478)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cboBranch As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtContactName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtContactReference As System.Windows.Forms.TextBox
    Friend WithEvents lblContactReference As System.Windows.Forms.Label
    Friend WithEvents ContactsResultsPanel As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents NewContact As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SelectContact As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PostCode As System.Windows.Forms.TextBox
    Friend WithEvents Search As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ConType As System.Windows.Forms.ComboBox
    Friend WithEvents CompanyNameSearch As System.Windows.Forms.TextBox
    Friend WithEvents LabelType As System.Windows.Forms.Label
    Friend WithEvents ViewProducts As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents CopyContact As System.Windows.Forms.Button

End Class
