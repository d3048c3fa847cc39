Partial Class ContactView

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
    Private WithEvents Edit As System.Windows.Forms.Button
    Private WithEvents Search As System.Windows.Forms.Button
    Public WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Email As System.Windows.Forms.LinkLabel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Edit = New System.Windows.Forms.Button
        Me.NameLabel = New System.Windows.Forms.Label
        Me.Search = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Email = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'Edit
        '
        Me.Edit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Edit.Location = New System.Drawing.Point(544, 0)
        Me.Edit.Name = "Edit"
        Me.Edit.Size = New System.Drawing.Size(80, 24)
        Me.Edit.TabIndex = 3
        Me.Edit.Text = "View/Edit"
        '
        'NameLabel
        '
        Me.NameLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NameLabel.Location = New System.Drawing.Point(0, 0)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(216, 32)
        Me.NameLabel.TabIndex = 2
        '
        'Search
        '
        Me.Search.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Search.Location = New System.Drawing.Point(456, 0)
        Me.Search.Name = "Search"
        Me.Search.Size = New System.Drawing.Size(80, 24)
        Me.Search.TabIndex = 2
        Me.Search.Text = "Search"
        Me.ToolTip1.SetToolTip(Me.Search, "Search/Create Contact")
        '
        'Email
        '
        Me.Email.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Email.Location = New System.Drawing.Point(224, 0)
        Me.Email.Name = "Email"
        Me.Email.Size = New System.Drawing.Size(224, 32)
        Me.Email.TabIndex = 1
        '
        'ContactView
        '
        Me.Controls.Add(Me.Email)
        Me.Controls.Add(Me.Search)
        Me.Controls.Add(Me.NameLabel)
        Me.Controls.Add(Me.Edit)
        Me.Name = "ContactView"
        Me.Size = New System.Drawing.Size(624, 32)
        Me.ResumeLayout(False)

    End Sub

End Class
