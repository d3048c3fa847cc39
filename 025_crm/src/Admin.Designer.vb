<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Admin
    Inherits BaseScreen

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

    Friend WithEvents Header1 As crm.Header
    Friend WithEvents LinkNewBusiness As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkReviews As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkTasks As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkDiary As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkComplaints As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkContacts As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkCompliance As System.Windows.Forms.LinkLabel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Header1 = New crm.Header
        Me.LinkNewBusiness = New System.Windows.Forms.LinkLabel
        Me.LinkReviews = New System.Windows.Forms.LinkLabel
        Me.LinkTasks = New System.Windows.Forms.LinkLabel
        Me.LinkDiary = New System.Windows.Forms.LinkLabel
        Me.LinkComplaints = New System.Windows.Forms.LinkLabel
        Me.LinkContacts = New System.Windows.Forms.LinkLabel
        Me.LinkCompliance = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'Header1
        '
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(850, 48)
        Me.Header1.Title = "Administration"
        '
        'LinkNewBusiness
        '
        Me.LinkNewBusiness.Location = New System.Drawing.Point(24, 80)
        Me.LinkNewBusiness.Name = "LinkNewBusiness"
        Me.LinkNewBusiness.Size = New System.Drawing.Size(264, 16)
        Me.LinkNewBusiness.TabIndex = 1
        Me.LinkNewBusiness.TabStop = True
        Me.LinkNewBusiness.Text = "New business pipeline"
        '
        'LinkReviews
        '
        Me.LinkReviews.Location = New System.Drawing.Point(24, 108)
        Me.LinkReviews.Name = "LinkReviews"
        Me.LinkReviews.Size = New System.Drawing.Size(264, 16)
        Me.LinkReviews.TabIndex = 2
        Me.LinkReviews.TabStop = True
        Me.LinkReviews.Text = "Reviews and maturities"
        '
        'LinkTasks
        '
        Me.LinkTasks.Location = New System.Drawing.Point(24, 136)
        Me.LinkTasks.Name = "LinkTasks"
        Me.LinkTasks.Size = New System.Drawing.Size(264, 16)
        Me.LinkTasks.TabIndex = 3
        Me.LinkTasks.TabStop = True
        Me.LinkTasks.Text = "Tasks"
        '
        'LinkDiary
        '
        Me.LinkDiary.Location = New System.Drawing.Point(24, 164)
        Me.LinkDiary.Name = "LinkDiary"
        Me.LinkDiary.Size = New System.Drawing.Size(264, 16)
        Me.LinkDiary.TabIndex = 4
        Me.LinkDiary.TabStop = True
        Me.LinkDiary.Text = "Diary"
        '
        'LinkComplaints
        '
        Me.LinkComplaints.Location = New System.Drawing.Point(24, 192)
        Me.LinkComplaints.Name = "LinkComplaints"
        Me.LinkComplaints.Size = New System.Drawing.Size(264, 16)
        Me.LinkComplaints.TabIndex = 5
        Me.LinkComplaints.TabStop = True
        Me.LinkComplaints.Text = "Complaints"
        '
        'LinkContacts
        '
        Me.LinkContacts.Location = New System.Drawing.Point(24, 220)
        Me.LinkContacts.Name = "LinkContacts"
        Me.LinkContacts.Size = New System.Drawing.Size(264, 16)
        Me.LinkContacts.TabIndex = 6
        Me.LinkContacts.TabStop = True
        Me.LinkContacts.Text = "Contacts"
        '
        'LinkCompliance
        '
        Me.LinkCompliance.Location = New System.Drawing.Point(24, 248)
        Me.LinkCompliance.Name = "LinkCompliance"
        Me.LinkCompliance.Size = New System.Drawing.Size(264, 16)
        Me.LinkCompliance.TabIndex = 7
        Me.LinkCompliance.TabStop = True
        Me.LinkCompliance.Text = "Compliance"
        '
        'Admin
        '
        Me.Controls.Add(Me.LinkNewBusiness)
        Me.Controls.Add(Me.LinkReviews)
        Me.Controls.Add(Me.LinkTasks)
        Me.Controls.Add(Me.LinkDiary)
        Me.Controls.Add(Me.LinkComplaints)
        Me.Controls.Add(Me.LinkContacts)
        Me.Controls.Add(Me.LinkCompliance)
        Me.Controls.Add(Me.Header1)
        Me.Name = "Admin"
        Me.Size = New System.Drawing.Size(750, 500)
        Me.ResumeLayout(False)

    End Sub

End Class
