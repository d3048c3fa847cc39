Partial Class YearsMonths
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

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
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Years As System.Windows.Forms.TextBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Months As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Years = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Months = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Years"
        '
        'Years
        '
        Me.Years.Location = New System.Drawing.Point(40, 0)
        Me.Years.MaxLength = 3
        Me.Years.Name = "Years"
        Me.Years.Size = New System.Drawing.Size(56, 20)
        Me.Years.TabIndex = 1
        Me.Years.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(104, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Months"
        '
        'Months
        '
        Me.Months.Location = New System.Drawing.Point(160, 0)
        Me.Months.MaxLength = 2
        Me.Months.Name = "Months"
        Me.Months.Size = New System.Drawing.Size(40, 20)
        Me.Months.TabIndex = 3
        Me.Months.Text = ""
        '
        'YearsMonths
        '
        Me.Controls.Add(Me.Months)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Years)
        Me.Controls.Add(Me.Label1)
        Me.Name = "YearsMonths"
        Me.Size = New System.Drawing.Size(208, 24)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
